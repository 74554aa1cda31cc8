''' <summary>
''' Holds one F700 record and renders it as a pipe-delimited line whose fields follow declaration
''' order, with amounts formatted to two decimals.
''' </summary>
Public Class REGISTRO_F700
    Public Property IND_ORI_DED As T_IND_ORI_DED
    Public Property IND_NAT_DED As T_IND_NAT_DED
    Public Property VL_DED_PIS As Double
    Public Property VL_DED_COFINS As Double
    Public Property VL_BC_OPER As Double
    Public Property CNPJ As String
    Public Property INFO_COMPL As String

    Function RetornaRegistro() As String
        Dim reg As String = ""

        reg &= "|F700|"
        reg &= IND_ORI_DED.ToString.PadLeft(2, "0") & "|"
        ' IND_NAT_DED is appended directly, without the two-character zero padding applied to
        ' IND_ORI_DED above.
        reg &= IND_NAT_DED & "|"
        reg &= Format(VL_DED_PIS, "0.00") & "|"
        reg &= Format(VL_DED_COFINS, "0.00") & "|"
        reg &= Format(VL_BC_OPER, "0.00") & "|"
        reg &= CNPJ & "|"
        reg &= INFO_COMPL & "|"

        Return reg
    End Function

End Class
