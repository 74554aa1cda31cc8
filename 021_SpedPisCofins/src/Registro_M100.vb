''' <summary>
''' Builds the pipe-delimited text lines for several M-block records. Each class holds its field
''' values as properties, and its RetornaRegistro method joins them in a fixed order: first "|" plus
''' the record code, then each field followed by "|". Numbers are written with Format and the "0.00"
''' pattern, so the decimal separator follows the current culture. M100 holds lists for child M105
''' and M110 records. Its RetornaRegistro writes only its own line, and none of these classes writes
''' the children, so the caller must emit those lines after their parent.
''' </summary>
Public Class REGISTRO_M205
    Public Property NUM_CAMPO As String
    Public Property COD_REC As String
    Public Property VL_DEBITO As Nullable(Of Double)

    Public Function RetornaRegistro() As String
        Dim strRetorno As String = ""

        '[REG]
        strRetorno &= "|M205|"

        '[NUM_CAMPO]
        strRetorno &= "12|"

        '[COD_REC]
        strRetorno &= "810902|" 'ms 810902

        '[VL_DEBITO]
        If VL_DEBITO.HasValue Then
            ' A value such as 1234.5 is written as "1234.50|", rounded to two decimals.
            strRetorno &= Format(VL_DEBITO, "0.00") & "|"
        Else
            ' With no value the field is left empty, which keeps the field count fixed. The line
            ' then ends "|810902||".
            strRetorno &= "|"
        End If

        '[FIM DO REGISTRO]
        Return strRetorno
    End Function
End Class

Public Class REGISTRO_M605
    Public Property NUM_CAMPO As String
    Public Property COD_REC As String
    Public Property VL_DEBITO As Nullable(Of Double)

    Public Function RetornaRegistro() As String
        Dim strRetorno As String = ""

        '[REG]
        strRetorno &= "|M605|"

        '[NUM_CAMPO]
        strRetorno &= "12|"

        '[COD_REC]
        strRetorno &= "217201|" 'ms 217201

        '[VL_DEBITO]
        If VL_DEBITO.HasValue Then
            ' This uses the same layout as M205 but a different fixed code. An empty debit also
            ' leaves an empty field here.
            strRetorno &= Format(VL_DEBITO, "0.00") & "|"
        Else
            strRetorno &= "|"
        End If

        '[FIM DO REGISTRO]
        Return strRetorno
    End Function
End Class

Public Class REGISTRO_M001
    ''' <summary>
    ''' Concatenating an Enum with &amp; writes its underlying numeric value, not the member name.
    ''' </summary>
    Public Property IND_MOV As T_IND_MOV

    Public Function RetornaRegistro() As String
        Dim strRetorno As String = ""

        '[REG]
        strRetorno &= "|M001|"

        '[IND_MOV]
        strRetorno &= IND_MOV & "|"

        '[FIM DO REGISTRO]
        Return strRetorno
    End Function
End Class

Public Class REGISTRO_M100
    Public Property COD_CRED As T_COD_CRED2
    Public Property IND_CRED_ORI As T_IND_CRED_ORI
    Public Property VL_BC_PIS As Nullable(Of Double)
    Public Property ALIQ_PIS As Nullable(Of Double)
    Public Property QUANT_BC_PIS As Nullable(Of Double)
    Public Property ALIQ_PIS_QUANT As Nullable(Of Double)
    Public Property VL_CRED As Nullable(Of Double)
    Public Property VL_AJUS_ACRES As Nullable(Of Double)
    Public Property VL_AJUS_REDUC As Nullable(Of Double)
    Public Property VL_CRED_DIF As Nullable(Of Double)
    Public Property VL_CRED_DISP As Nullable(Of Double)
    Public Property IND_DESC_CRED As T_IND_DESC_CRED
    ''' <summary>
    ''' These two are plain Double rather than Nullable. An unset value is therefore written as
    ''' "0.00", never as an empty field.
    ''' </summary>
    Public Property VL_CRED_DESC As Double
    Public Property SLD_CRED As Double

    '[REGISTRO PAI] - M105 / M110
    'Sub Registros
    Public Property REG_M105 As List(Of REGISTRO_M105)
    ''' <summary>
    ''' REG_M110 starts as an empty list. REG_M105 has no initializer, so it stays Nothing until a
    ''' caller assigns a list to it.
    ''' </summary>
    Public Property REG_M110 As New List(Of REGISTRO_M110)

    Public Function RetornaRegistro() As String
        Dim strRetorno As String = ""

        '[REG]
        strRetorno &= "|M100|"

        '[COD_CRED]
        strRetorno &= COD_CRED & "|"

        '[IND_CRED_ORI]
        strRetorno &= IND_CRED_ORI & "|"

        '[VL_BC_PIS]
        strRetorno &= Format(VL_BC_PIS, "0.00") & "|"

        '[ALIQ_PIS]
        If ALIQ_PIS.HasValue Then
            ' ALIQ_PIS is the only field in this record that gets a HasValue check. When it is
            ' missing, its field is written as "||" so the later fields keep their positions.
            strRetorno &= Format(ALIQ_PIS, "0.00") & "|"
        Else
            strRetorno &= "|"
        End If

        '[QUANT_BC_PIS]
        strRetorno &= Format(QUANT_BC_PIS, "0.00") & "|"

        '[ALIQ_PIS_QUANT]
        strRetorno &= Format(ALIQ_PIS_QUANT, "0.00") & "|"

        '[VL_CRED]
        strRetorno &= Format(VL_CRED, "0.00") & "|"

        '[VL_AJUS_ACRES]
        strRetorno &= Format(VL_AJUS_ACRES, "0.00") & "|"

        '[VL_AJUS_REDUC]
        strRetorno &= Format(VL_AJUS_REDUC, "0.00") & "|"

        '[VL_CRED_DIF]
        strRetorno &= Format(VL_CRED_DIF, "0.00") & "|"

        '[VL_CRED_DISP]
        strRetorno &= Format(VL_CRED_DISP, "0.00") & "|"

        '[IND_DESC_CRED]-prenchimento obrigatório se o arquivo contiver registro M610
        strRetorno &= IND_DESC_CRED & "|"

        '[VL_CRED_DESC]
        strRetorno &= Format(VL_CRED_DESC, "0.00") & "|"

        '[SLD_CRED]
        strRetorno &= Format(SLD_CRED, "0.00") & "|"

        '[FIM DO REGISTRO]
        Return strRetorno
    End Function

End Class

Public Class REGISTRO_M105
    ''' <summary>
    ''' Both coded fields below are written with ToString and padded on the left to two characters.
    ''' For example, "5" becomes "05", and text that is already longer is left unchanged.
    ''' </summary>
    Public Property NAT_BC_CRED As T_NAT_BC_CRED
    Public Property CST_PIS As T_COD_SIT_PIS
    ''' <summary>
    ''' All values here are non-nullable Doubles, so every numeric field is written with two
    ''' decimals. A zero is written as "0.00".
    ''' </summary>
    Public Property VL_BC_PIS_TOT As Double
    Public Property VL_BC_PIS_CUM As Double
    Public Property VL_BC_PIS_NC As Double
    Public Property VL_BC_PIS As Double
    Public Property QUANT_BC_PIS_TOT As Double
    Public Property QUANT_BC_PIS As Double
    Public Property DESC_CRED As String

    Public Function RetornaRegistro() As String
        Dim strRetorno As String = ""

        '[REG]
        strRetorno &= "|M105|"

        '[NAT_BC_CRED]
        strRetorno &= NAT_BC_CRED.ToString.PadLeft(2, "0"c) & "|"

        '[CST_PIS]
        strRetorno &= CST_PIS.ToString.PadLeft(2, "0"c) & "|"

        '[VL_BC_PIS_TOT]
        strRetorno &= Format(VL_BC_PIS_TOT, "0.00") & "|"

        '[VL_BC_PIS_CUM]
        strRetorno &= Format(VL_BC_PIS_CUM, "0.00") & "|"

        '[VL_BC_PIS_NC]
        strRetorno &= Format(VL_BC_PIS_NC, "0.00") & "|"

        '[VL_BC_PIS]
        strRetorno &= Format(VL_BC_PIS, "0.00") & "|"

        '[QUANT_BC_PIS_TOT]
        strRetorno &= Format(QUANT_BC_PIS_TOT, "0.00") & "|"

        '[QUANT_BC_PIS]
        strRetorno &= Format(QUANT_BC_PIS, "0.00") & "|"

        '[DESC_CRED]
        strRetorno &= DESC_CRED & "|"

        '[FIM DO REGISTRO]
        Return strRetorno
    End Function
End Class

Public Class REGISTRO_M110
    ''' <summary>
    ''' IND_AJ is joined with &amp;, so it is written as its number. COD_AJ goes through ToString
    ''' and is padded to two characters.
    ''' </summary>
    Public Property IND_AJ As T_IND_AJ
    Public Property VL_AJ As Double
    Public Property COD_AJ As T_COD_AJ
    ''' <summary>
    ''' NUM_DOC and DESCR_AJ are written as given. A "|" inside either value would add an extra
    ''' field to the line.
    ''' </summary>
    Public Property NUM_DOC As String
    Public Property DESCR_AJ As String
    Public Property DT_REF As String

    Public Function RetornaRegistro() As String
        Dim strRetorno As String = ""

        '[REG]
        strRetorno &= "|M110|"

        '[IND_AJ]
        strRetorno &= IND_AJ & "|"

        '[VL_AJ]
        strRetorno &= Format(VL_AJ, "0.00") & "|"

        '[COD_AJ]
        strRetorno &= COD_AJ.ToString.PadLeft(2, "0"c) & "|"

        '[NUM_DOC]
        strRetorno &= NUM_DOC & "|"

        '[DESCR_AJ]
        strRetorno &= DESCR_AJ & "|"

        '[DT_REF]
        strRetorno &= Format(DT_REF, "ddMMyyyy") & "|"

        '[FIM DO REGISTRO]
        Return strRetorno
    End Function
End Class
