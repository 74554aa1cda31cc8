''' <summary>
''' Holds the values of one F200 record plus three lists of child records, and RetornaRegistro turns
''' only this record's own fields into one pipe-delimited line starting with "|F200|". Fields are
''' written in the order the properties are declared, and each one, including the last, is followed
''' by "|". The child lists start out empty and are not read by RetornaRegistro.
''' </summary>
Public Class REGISTRO_F200

    Public Property IND_OPER As T_IND_OPER2
    Public Property UNID_IMOB As T_UNID_IMOB
    Public Property IDENT_EMP As String
    Public Property DESC_UNID_IMOB As String
    Public Property NUM_CONT As String
    Public Property CPF_CNPJ_ADQU As String
    Public Property DT_OPER As String
    Public Property VL_TOT_VEND As Double
    Public Property VL_REC_ACUM As Double
    Public Property VL_TOT_REC As Double
    Public Property CST_PIS As T_COD_SIT_PIS
    Public Property VL_BC_PIS As Double?
    Public Property ALIQ_PIS As Double?
    Public Property VL_PIS As Double?
    Public Property CST_COFINS As T_COD_SIT_COFINS
    Public Property VL_BC_COFINS As Double?
    Public Property ALIQ_COFINS As Double?
    Public Property VL_COFINS As Double?
    Public Property PERC_REC_RECEB As Double?
    Public Property IND_NAT_EMP As T_IND_NAT_EMP
    Public Property INF_COMP As String

    ''Registros filhos
    Public Property REG_F205 As New List(Of REGISTRO_F205)
    Public Property REG_F210 As New List(Of REGISTRO_F210)
    Public Property REG_F211 As New List(Of REGISTRO_F211)

    Public Function RetornaRegistro() As String

        Dim textoRegistro As String = ""

        '''14-REGISTRO F200: CONSOLIDAÇÃO DA OPERAÇÃO DE UNIDADE IMOBILIÁRIA – CONSTRUÇÃO -NOTA 2
        textoRegistro = textoRegistro & "|F200|"
        ' Same zero-padding rule as the other enum fields: a text shorter than two characters gets
        ' leading zeros, so "2" becomes "02".
        textoRegistro = textoRegistro & Me.IND_OPER.ToString.PadLeft(2, "0"c) & "|"
        textoRegistro = textoRegistro & Me.UNID_IMOB.ToString.PadLeft(2, "0"c) & "|"
        textoRegistro = textoRegistro & Me.IDENT_EMP & "|"
        textoRegistro = textoRegistro & Me.DESC_UNID_IMOB & "|"
        textoRegistro = textoRegistro & Me.NUM_CONT & "|"
        textoRegistro = textoRegistro & Me.CPF_CNPJ_ADQU & "|"
        textoRegistro = textoRegistro & Format(Me.DT_OPER, "ddMMyyyy") & "|"
        ' Amounts are written with exactly two decimals in the current culture's number format, so
        ' 12345.678 becomes "12345.68" where the period is the decimal separator.
        textoRegistro = textoRegistro & Format(Me.VL_TOT_VEND, "0.00") & "|"
        textoRegistro = textoRegistro & Format(Me.VL_REC_ACUM, "0.00") & "|"
        textoRegistro = textoRegistro & Format(Me.VL_TOT_REC, "0.00") & "|"
        textoRegistro = textoRegistro & Me.CST_PIS.ToString.PadLeft(2, "0"c) & "|"

        ' From here on, each optional value is written only when it has one; otherwise only the
        ' separator is added. This keeps the field count fixed whether or not the tax values are
        ' filled.
        If Me.VL_BC_PIS.HasValue Then
            textoRegistro = textoRegistro & Format(Me.VL_BC_PIS, "0.00") & "|"
        Else
            textoRegistro = textoRegistro & "|"
        End If

        If Me.ALIQ_PIS.HasValue Then
            textoRegistro = textoRegistro & Format(Me.ALIQ_PIS, "0.00") & "|"
        Else
            textoRegistro = textoRegistro & "|"
        End If

        If Me.VL_PIS.HasValue Then
            textoRegistro = textoRegistro & Format(Me.VL_PIS, "0.00") & "|"
        Else
            textoRegistro = textoRegistro & "|"
        End If

        textoRegistro = textoRegistro & Me.CST_COFINS.ToString.PadLeft(2, "0"c) & "|"

        If Me.VL_BC_COFINS.HasValue Then
            textoRegistro = textoRegistro & Format(Me.VL_BC_COFINS, "0.00") & "|"
        Else
            textoRegistro = textoRegistro & "|"
        End If

        If Me.ALIQ_COFINS.HasValue Then
            textoRegistro = textoRegistro & Format(Me.ALIQ_COFINS, "0.00") & "|"
        Else
            textoRegistro = textoRegistro & "|"
        End If

        If Me.VL_COFINS.HasValue Then
            textoRegistro = textoRegistro & Format(Me.VL_COFINS, "0.00") & "|"
        Else
            textoRegistro = textoRegistro & "|"
        End If

        ' The percentage gets the same two-decimal formatting as the amounts and is not scaled, so
        ' 37.5 becomes "37.50".
        If Me.PERC_REC_RECEB.HasValue Then
            textoRegistro = textoRegistro & Format(Me.PERC_REC_RECEB, "0.00") & "|"
        Else
            textoRegistro = textoRegistro & "|"
        End If

        textoRegistro = textoRegistro & Me.IND_NAT_EMP.ToString.PadLeft(2, "0"c) & "|"
        ' An INF_COMP of Nothing concatenates as an empty string, which leaves the final field
        ' empty but still terminated by "|".
        textoRegistro = textoRegistro & Me.INF_COMP & "|"

        Return textoRegistro

    End Function

End Class
