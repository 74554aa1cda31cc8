''' <summary>
''' Holds the values of one F150 record and, through RetornaRegistro, turns them into one
''' pipe-delimited text line. The line starts with "|F150|", and each field, including the last, is
''' followed by "|", so the result both begins and ends with a separator.
''' </summary>
Public Class REGISTRO_F150

    Public Property NAT_BC_CRED As T_NAT_BC_CRED
    Public Property VL_TOT_EST As Double
    Public Property EST_IMP As Double
    Public Property VL_BC_EST As Double
    Public Property VL_BC_MEN_EST As Double
    Public Property CST_PIS As T_COD_SIT_PIS
    Public Property ALIQ_PIS As Double?
    Public Property VL_CRED_PIS As Double
    Public Property CST_COFINS As T_COD_SIT_COFINS
    Public Property ALIQ_COFINS As Double?
    Public Property VL_CRED_COFINS As Double
    Public Property DESC_EST As String
    Public Property COD_CTA As String


    Public Function RetornaRegistro() As String

        Dim textoRegistro As String = ""

        ''09-F150
        textoRegistro = textoRegistro & "|F150|"
        ' The enum's text is left-padded with zeros to at least two characters, so a text of "1"
        ' becomes "01"; longer texts pass through unchanged.
        textoRegistro = textoRegistro & Me.NAT_BC_CRED.ToString.PadLeft(2, "0"c) & "|"
        textoRegistro = textoRegistro & Format(Me.VL_TOT_EST, "0.00") & "|"
        textoRegistro = textoRegistro & Format(Me.EST_IMP, "0.00") & "|"
        textoRegistro = textoRegistro & Format(Me.VL_BC_EST, "0.00") & "|"
        textoRegistro = textoRegistro & Format(Me.VL_BC_MEN_EST, "0.00") & "|"
        textoRegistro = textoRegistro & Me.CST_PIS.ToString.PadLeft(2, "0"c) & "|"

        ' A rate without a value leaves an empty field, giving "||" right after the PIS CST field.
        If ALIQ_PIS.HasValue Then
            textoRegistro = textoRegistro & Format(Me.ALIQ_PIS, "0.00") & "|"
        Else
            textoRegistro = textoRegistro & "|"
        End If

        textoRegistro = textoRegistro & Format(Me.VL_CRED_PIS, "0.00") & "|"
        textoRegistro = textoRegistro & Me.CST_COFINS.ToString.PadLeft(2, "0"c) & "|"

        If Me.ALIQ_COFINS.HasValue Then
            textoRegistro = textoRegistro & Format(Me.ALIQ_COFINS, "0.00") & "|"
        Else
            textoRegistro = textoRegistro & "|"
        End If

        textoRegistro = textoRegistro & Format(Me.VL_CRED_COFINS, "0.00") & "|"

        ' A Nothing string concatenates as empty, so a missing description or account still gets
        ' its separator.
        textoRegistro = textoRegistro & Me.DESC_EST & "|"
        textoRegistro = textoRegistro & Me.COD_CTA & "|"

        Return textoRegistro

    End Function

End Class
