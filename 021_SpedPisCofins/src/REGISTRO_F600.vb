''' <summary>
''' Holds one F600 record and renders it as a pipe-delimited line in declaration order, with
''' IND_NAT_RET zero-padded to two characters and amounts formatted with two decimals.
''' </summary>
Public Class REGISTRO_F600
    Public Property IND_NAT_RET As T_IND_NAT_RET
    Public Property DT_RET As String
    Public Property VL_BC_RET As Double
    Public Property VL_RET As Double
    Public Property COD_REC As String
    Public Property IND_NAT_REC As T_IND_NAT_REC
    Public Property CNPJ As String
    Public Property VL_RET_PIS As Double
    Public Property VL_RET_COFINS As Double
    Public Property IND_DEC As T_IND_DEC


    Function RetornaRegistro() As String
        Dim reg As String = ""

        reg &= "|F600|"
        reg &= IND_NAT_RET.ToString.PadLeft(2, "0") & "|"
        reg &= Format(DT_RET, "ddMMyyyy") & "|"
        reg &= Format(VL_BC_RET, "0.00") & "|"
        reg &= Format(VL_RET, "0.00") & "|"
        reg &= COD_REC & "|"
        ' IND_NAT_REC, and IND_DEC below, are appended directly rather than through ToString with
        ' zero padding as IND_NAT_RET is, so they get no fixed width.
        reg &= IND_NAT_REC & "|"
        reg &= CNPJ & "|"
        reg &= Format(VL_RET_PIS, "0.00") & "|"
        reg &= Format(VL_RET_COFINS, "0.00") & "|"
        reg &= IND_DEC & "|"

        Return reg
    End Function

End Class
