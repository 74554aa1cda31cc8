''' <summary>
''' Holds one F800 record and renders it as a pipe-delimited line in declaration order; the two enum
''' indicators are zero-padded to two characters and the amounts carry two decimals.
''' </summary>
Public Class REGISTRO_F800
    Public Property IND_NAT_EVEN As T_IND_NAT_EVEN
    Public Property DT_EVEN As String
    Public Property CNPJ_SUCED As String
    Public Property PA_CONT_CRED As String
    Public Property COD_CRED As T_COD_CRED
    Public Property VL_CRED_PIS As Double
    Public Property VL_CRED_COFINS As Double
    Public Property PER_CRED_CIS As Double


    Function RetornaRegistro() As String
        Dim reg As String = ""

        reg &= "|F800|"
        reg &= IND_NAT_EVEN.ToString.PadLeft(2, "0") & "|"
        reg &= Format(DT_EVEN, "ddMMyyyy") & "|"
        reg &= CNPJ_SUCED & "|"
        reg &= Format(PA_CONT_CRED, "MMyyyy") & "|"
        reg &= COD_CRED.ToString.PadLeft(2, "0") & "|"
        reg &= Format(VL_CRED_PIS, "0.00") & "|"
        reg &= Format(VL_CRED_COFINS, "0.00") & "|"
        ' PER_CRED_CIS is formatted like the amounts, so a value of 12 is written as 12.00.
        reg &= Format(PER_CRED_CIS, "0.00") & "|"

        Return reg
    End Function

End Class
