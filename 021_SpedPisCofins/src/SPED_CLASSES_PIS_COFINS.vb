''' <summary>
''' Models three pipe-delimited SPED PIS/COFINS records: D350 with its D359 children, and D500. Each
''' class is a property bag whose RetornaRegistro method turns the current property values into one
''' text line. Each line starts with the record tag between pipes, and every field is followed by a
''' pipe, so the line also ends with one. Nullable amounts left as Nothing become empty fields,
''' while plain Double and Date fields are always printed. RetornaRegistro writes only its own
''' record and never reads the child lists, so a caller has to emit D359, D501, D505 or D509 lines
''' itself, after the parent.
''' </summary>
Public Class REGISTRO_D350
    Public Property COD_MOD As String
    Public Property ECF_MOD As String
    Public Property ECF_FAB As String
    Public Property DT_DOC As Date
    Public Property CRO As String
    Public Property CRZ As String
    Public Property NUM_COO_FIN As String
    Public Property GT_FIN As Double
    Public Property VL_BRT As Double
    Public Property CST_PIS As String
    Public Property VL_BC_PIS As Nullable(Of Double)
    Public Property ALIQ_PIS As Nullable(Of Double)
    Public Property QUANT_BC_PIS As Nullable(Of Double)
    Public Property ALIQ_PIS_QUANT As Nullable(Of Double)
    Public Property VL_PIS As Nullable(Of Double)
    Public Property CST_COFINS As String
    Public Property VL_BC_COFINS As Nullable(Of Double)
    Public Property ALIQ_COFINS As Nullable(Of Double)
    Public Property QUANT_BC_COFINS As Nullable(Of Double)
    Public Property ALIQ_COFINS_QUANT As Nullable(Of Double)
    Public Property VL_COFINS As Nullable(Of Double)
    Public Property COD_CTA As String

    ''' <summary>
    ''' This list is created empty with the object, so callers can Add to it without a Nothing
    ''' check.
    ''' </summary>
    Public Property REG_D359 As New List(Of REGISTRO_D359)

    ''' <summary>
    ''' Builds the line by concatenation in a fixed field order, and reordering the appends shifts
    ''' every later column. For example, a DT_DOC of 5 March 2021 prints as 05032021, and a GT_FIN
    ''' of 1234.5 prints as 1234.50, using the current culture's decimal mark.
    ''' </summary>
    Public Function RetornaRegistro() As String
        Dim RET As String = ""

        RET += "|D350|"
        RET += COD_MOD & "|"
        RET += ECF_MOD & "|"
        RET += ECF_FAB & "|"
        RET += Format(DT_DOC, "ddMMyyy") & "|"
        RET += CRO & "|"
        RET += CRZ & "|"
        RET += NUM_COO_FIN & "|"
        RET += Format(GT_FIN, "0.00") & "|"
        RET += Format(VL_BRT, "0.00") & "|"
        RET += CST_PIS & "|"

        ' An empty nullable still emits a lone pipe, so the column count stays the same. For
        ' example, VL_BC_PIS as Nothing and ALIQ_PIS as 1.65 give ||1.65| after the CST_PIS value.
        If VL_BC_PIS IsNot Nothing Then
            RET += Format(VL_BC_PIS, "0.00") & "|"
        Else
            RET += "|"
        End If

        If ALIQ_PIS IsNot Nothing Then
            RET += Format(ALIQ_PIS, "0.00") & "|"
        Else
            RET += "|"
        End If

        If QUANT_BC_PIS IsNot Nothing Then
            RET += Format(QUANT_BC_PIS, "0.00") & "|"
        Else
            RET += "|"
        End If

        If ALIQ_PIS_QUANT IsNot Nothing Then
            RET += Format(ALIQ_PIS_QUANT, "0.00") & "|"
        Else
            RET += "|"
        End If

        If VL_PIS IsNot Nothing Then
            RET += Format(VL_PIS, "0.00") & "|"
        Else
            RET += "|"
        End If

        RET += CST_COFINS & "|"

        If VL_BC_COFINS IsNot Nothing Then
            RET += Format(VL_BC_COFINS, "0.00") & "|"
        Else
            RET += "|"
        End If

        If ALIQ_COFINS IsNot Nothing Then
            RET += Format(ALIQ_COFINS, "0.00") & "|"
        Else
            RET += "|"
        End If

        If QUANT_BC_COFINS IsNot Nothing Then
            RET += Format(QUANT_BC_COFINS, "0.00") & "|"
        Else
            RET += "|"
        End If

        If ALIQ_COFINS_QUANT IsNot Nothing Then
            RET += Format(ALIQ_COFINS_QUANT, "0.00") & "|"
        Else
            RET += "|"
        End If

        If VL_COFINS IsNot Nothing Then
            RET += Format(VL_COFINS, "0.00") & "|"
        Else
            RET += "|"
        End If

        ' COD_CTA is concatenated as it is, so Nothing yields an empty final field and the line
        ' still closes with a pipe.
        RET += COD_CTA & "|"

        Return RET
    End Function

End Class

''' <summary>
''' Child record of D350, held in its REG_D359 list; its line carries only the process number and
''' the IND_PROC indicator.
''' </summary>
Public Class REGISTRO_D359
    Public Property NUM_PROC As String
    Public Property IND_PROC As T_IND_PROC

    Public Function RetornaRegistro() As String
        Dim RET As String = ""

        RET += "|D359|"
        RET += NUM_PROC & "|"
        ' IND_PROC goes through the & operator rather than Format, so its text is whatever that
        ' conversion yields for a T_IND_PROC value.
        RET += IND_PROC & "|"

        Return RET
    End Function
End Class

''' <summary>
''' Holds one D500 document; IND_OPER and IND_EMIT are written through the &amp; operator, the same
''' way as IND_PROC in D359.
''' </summary>
Public Class REGISTRO_D500
    Public Property IND_OPER As T_IND_OPER
    Public Property IND_EMIT As T_IND_EMIT
    Public Property COD_PART As String
    Public Property COD_MOD As String
    Public Property COD_SIT As String
    Public Property SER As String
    Public Property SUBS As String
    Public Property NUM_DOC As String
    Public Property DT_DOC As Date
    Public Property DT_A_P As Date
    Public Property VL_DOC As Double
    Public Property VL_DESC As Nullable(Of Double)
    Public Property VL_SERV As Double
    Public Property VL_SERV_NT As Nullable(Of Double)
    Public Property VL_TERC As Nullable(Of Double)
    Public Property VL_DA As Nullable(Of Double)
    Public Property VL_BC_ICMS As Nullable(Of Double)
    Public Property VL_ICMS As Nullable(Of Double)
    Public Property COD_INF As String
    Public Property VL_PIS As Nullable(Of Double)
    Public Property VL_COFINS As Nullable(Of Double)

    ''' <summary>
    ''' REG_D501 and REG_D505 have no initializer, so they stay Nothing until a caller assigns a
    ''' list; only REG_D509 starts out empty.
    ''' </summary>
    Public Property REG_D501 As List(Of REGISTRO_D501)
    Public Property REG_D505 As List(Of REGISTRO_D505)
    Public Property REG_D509 As New List(Of REGISTRO_D509)


    Public Function RetornaRegistro() As String
        Dim RET As String = ""

        RET += "|D500|"
        RET += IND_OPER & "|"
        RET += IND_EMIT & "|"
        RET += COD_PART & "|"
        RET += COD_MOD & "|"
        RET += COD_SIT & "|"
        RET += SER & "|"
        RET += SUBS & "|"
        RET += NUM_DOC & "|"
        ' Both dates are always printed, so an unset Date writes its default value instead of an
        ' empty field.
        RET += Format(DT_DOC, "ddMMyyy") & "|"
        RET += Format(DT_A_P, "ddMMyyy") & "|"
        RET += Format(VL_DOC, "0.00") & "|"

        If VL_DESC IsNot Nothing Then
            RET += Format(VL_DESC, "0.00") & "|"
        Else
            RET += "|"
        End If

        ' VL_SERV is a plain Double like VL_DOC, so it is always written, with 0 printed as 0.00.
        RET += Format(VL_SERV, "0.00") & "|"

        If VL_SERV_NT IsNot Nothing Then
            RET += Format(VL_SERV_NT, "0.00") & "|"
        Else
            RET += "|"
        End If

        If VL_TERC IsNot Nothing Then
            RET += Format(VL_TERC, "0.00") & "|"
        Else
            RET += "|"
        End If

        If VL_DA IsNot Nothing Then
            RET += Format(VL_DA, "0.00") & "|"
        Else
            RET += "|"
        End If

        If VL_BC_ICMS IsNot Nothing Then
            RET += Format(VL_BC_ICMS, "0.00") & "|"
        Else
            RET += "|"
        End If

        If VL_ICMS IsNot Nothing Then
            RET += Format(VL_ICMS, "0.00") & "|"
        Else
            RET += "|"
        End If

        ' COD_INF sits between the ICMS and PIS amounts, and a Nothing value leaves that field
        ' empty.
        RET += COD_INF & "|"

        If VL_PIS IsNot Nothing Then
            RET += Format(VL_PIS, "0.00") & "|"
        Else
            RET += "|"
        End If

        If VL_COFINS IsNot Nothing Then
            RET += Format(VL_COFINS, "0.00") & "|"
        Else
            RET += "|"
        End If

        ' The last append leaves a trailing pipe after VL_COFINS, the same as the D350 line.
        Return RET
    End Function


End Class
