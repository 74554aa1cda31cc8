''' <summary>
''' Produces one M620-style pipe line for M630: CNPJ copied as given, four money fields formatted
''' '0.00', and the text of COD_CRED left-padded with zeros to three characters, so '1' becomes
''' '001'. Each field is closed by '|'.
''' </summary>
Public Class REGISTRO_M630
    Public Property CNPJ() As String
    Public Property VL_VEND() As Double
    Public Property VL_NAO_RECEB() As Double
    Public Property VL_CONT_DIF() As Double
    Public Property VL_CRED_DIF() As Double
    Public Property COD_CRED() As T_COD_CRED

    Public Function RetornaRegistro() As String
        Dim strReg As String = ""

        strReg &= "|M630|"
        strReg &= CNPJ & "|"
        strReg &= Format(VL_VEND, "0.00") & "|"
        strReg &= Format(VL_NAO_RECEB, "0.00") & "|"
        strReg &= Format(VL_CONT_DIF, "0.00") & "|"
        strReg &= Format(VL_CRED_DIF, "0.00") & "|"
        strReg &= COD_CRED.ToString.PadLeft(3, "0"c) & "|"

        Return strReg
    End Function

End Class
