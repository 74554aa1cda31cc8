''' <summary>
''' Holds one M230 line's CNPJ, four amounts and credit code, and formats them as a pipe-delimited
''' line in that order.
''' </summary>
Public Class REGISTRO_M230
    Public Property CNPJ As String
    Public Property VL_VEND As Double
    Public Property VL_NAO_RECEB As Double
    Public Property VL_CONT_DIF As Double
    Public Property VL_CRED_DIF As Double
    Public Property COD_CRED As T_COD_CRED

    Public Function RetornaRegistro() As String
        Dim _vlStringLinha As String

        _vlStringLinha = ""
        _vlStringLinha = _vlStringLinha & "|M230|"
        _vlStringLinha = _vlStringLinha & CNPJ & "|"
        _vlStringLinha = _vlStringLinha & Format$(VL_VEND, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(VL_NAO_RECEB, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(VL_CONT_DIF, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(VL_CRED_DIF, "0.00") & "|"
        ' The code's ToString text is left-padded with zeros to at least three characters, so a
        ' two-character text gains one leading 0.
        _vlStringLinha = _vlStringLinha & COD_CRED.ToString().PadLeft(3, "0"c) & "|"
        Return _vlStringLinha
    End Function

End Class
