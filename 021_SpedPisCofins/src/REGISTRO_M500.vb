''' <summary>
''' Renders M500 records and their M505 and M510 children as pipe-delimited text lines, one per
''' object. A parent's RetornaRegistro writes only its own fields, so the child lists are serialized
''' by calling each child's method separately. Amounts go through Format with two fixed decimals.
''' </summary>
Public Class REGISTRO_M500
    Public Property COD_CRED As T_COD_CRED
    Public Property IND_CRED_ORI As T_IND_CRED_ORI
    Public Property VL_BC_COFINS As Double
    ''' <summary>
    ''' Nullable so the rate can be left blank in the output instead of being printed as zero.
    ''' </summary>
    Public Property ALIQ_COFINS As Nullable(Of Double)
    Public Property DESC_COMPL As Double
    Public Property ALIQ_COFINS_QUANT As Double
    Public Property VL_CRED As Double
    Public Property VL_AJUS_ACRES As Double
    Public Property VL_AJUS_REDUC As Double
    Public Property VL_CRED_DIFER As Double
    Public Property VL_CRED_DISP As Double
    Public Property IND_DESC_CRED As T_IND_DESC_CRED
    Public Property VL_CRED_DESC As Double
    Public Property SLD_CRED As Double

    ''' <summary>
    ''' Both lists are created with the object, so an M500 with no children holds empty lists rather
    ''' than Nothing.
    ''' </summary>
    Public Property REG_M505 As New List(Of REGISTRO_M505)
    Public Property REG_M510 As New List(Of REGISTRO_M510)


    Public Function RetornaRegistro() As String
        Dim Reg = ""

        Reg = Reg & "|M500|"
        ' COD_CRED, IND_CRED_ORI and IND_DESC_CRED are concatenated without padding, unlike the
        ' codes that go through PadLeft.
        Reg = Reg & COD_CRED & "|"
        Reg = Reg & IND_CRED_ORI & "|"
        Reg = Reg & Format(VL_BC_COFINS, "0.00") & "|"
        ' Without a value only the separator is written, leaving an empty field so later columns
        ' keep their positions, e.g. "...|1000.00||...".
        If ALIQ_COFINS.HasValue Then
            Reg = Reg & Format(ALIQ_COFINS, "0.00") & "|"
        Else
            Reg = Reg & "|"
        End If

        Reg = Reg & Format(DESC_COMPL, "0.00") & "|"
        Reg = Reg & Format(ALIQ_COFINS_QUANT, "0.00") & "|"
        Reg = Reg & Format(VL_CRED, "0.00") & "|"
        Reg = Reg & Format(VL_AJUS_ACRES, "0.00") & "|"
        Reg = Reg & Format(VL_AJUS_REDUC, "0.00") & "|"
        Reg = Reg & Format(VL_CRED_DIFER, "0.00") & "|"
        Reg = Reg & Format(VL_CRED_DISP, "0.00") & "|"
        Reg = Reg & IND_DESC_CRED & "|"
        Reg = Reg & Format(VL_CRED_DESC, "0.00") & "|"
        Reg = Reg & Format(SLD_CRED, "0.00") & "|"

        Return Reg
    End Function
End Class

Public Class REGISTRO_M505
    Public Property NAT_BC_CRED As T_NAT_BC_CRED
    Public Property CST_COFINS As T_COD_SIT_COFINS
    Public Property VL_BC_COFINS_TOT As Double
    Public Property VL_BC_COFINS_CUM As Double
    Public Property VL_BC_COFINS_NC As Double
    Public Property VL_BC_COFINS As Double
    Public Property QUANT_BC_COFINS_TOT As Double
    Public Property QUANT_BC_COFINS As Double
    Public Property DESC_CRED As String

    Public Function RetornaRegistro() As String
        Dim Reg = ""

        Reg = Reg & "|M505|"
        ' Padded to two characters, so a situation code rendering as "1" is written as "01".
        Reg = Reg & CST_COFINS.ToString.PadLeft(2, "0") & "|"
        Reg = Reg & Format(VL_BC_COFINS_TOT, "0.00") & "|"
        Reg = Reg & Format(VL_BC_COFINS_CUM, "0.00") & "|"
        Reg = Reg & Format(VL_BC_COFINS_NC, "0.00") & "|"
        Reg = Reg & Format(VL_BC_COFINS, "0.00") & "|"
        Reg = Reg & Format(QUANT_BC_COFINS_TOT, "0.00") & "|"
        Reg = Reg & Format(QUANT_BC_COFINS, "0.00") & "|"
        Reg = Reg & DESC_CRED & "|"

        Return Reg
    End Function
End Class

Public Class REGISTRO_M510
    Public Property IND_AJ As T_IND_AJ
    Public Property VL_AJ As Double
    Public Property COD_AJ As T_COD_AJ
    Public Property NUM_DOC As String
    Public Property DESCR_AJ As String
    Public Property DT_REF As String

    Public Function RetornaRegistro() As String
        Dim Reg = ""

        Reg = Reg & "|M510|"
        ' IND_AJ goes out unpadded, while COD_AJ below is left-padded to two characters.
        Reg = Reg & IND_AJ & "|"
        Reg = Reg & Format(VL_AJ, "0.00") & "|"
        Reg = Reg & COD_AJ.ToString.PadLeft(2, "0") & "|"
        ' String fields left as Nothing are concatenated as empty text, giving an empty field
        ' between separators.
        Reg = Reg & NUM_DOC & "|"
        Reg = Reg & DESCR_AJ & "|"
        Reg = Reg & Format(DT_REF, "ddMMyyyy") & "|"

        Return Reg
    End Function
End Class
