''' <summary>
''' Builds pipe-delimited text lines for records 1101 and 1102. Each class holds one record's fields
''' as properties, and RetornaRegistro joins them in a fixed order after the record code, with a
''' pipe after each field. A 1101 holds a reference to its 1102, but the 1101 line never includes
''' it, so callers emit the child line with a separate call to its own RetornaRegistro.
''' </summary>
Public Class REGISTRO_1101
    Public Property COD_PART As String
    Public Property COD_ITEM As String
    Public Property COD_MOD As String
    Public Property SER As String
    Public Property SUB_SER As String
    Public Property NUM_DOC As String
    Public Property DT_OPER As Date
    Public Property CHV_NFE As String
    Public Property VL_OPER As Double
    Public Property CFOP As String
    Public Property NAT_BC_CRED As String
    Public Property IND_ORIG_CRED As T_ORIG_CRED
    Public Property CST_PIS As Integer
    Public Property VL_BC_PIS As Double
    Public Property ALIQ_PIS As Double
    Public Property VL_PIS As Double
    Public Property COD_CTA As String
    Public Property COD_CCUS As String
    Public Property DESC_COMPL As String
    Public Property PER_ESCRIT As String
    Public Property CNPJ As String
    Public Property REG_1102 As REGISTRO_1102

    Public Function RetornaRegistro() As String
        Dim Reg As String = ""
        Reg &= "|1101|"
        Reg &= COD_PART & "|"
        Reg &= COD_ITEM & "|"
        Reg &= COD_MOD & "|"
        Reg &= SER & "|"
        Reg &= SUB_SER & "|"
        Reg &= NUM_DOC & "|"
        ' The ddMMyyy pattern prints the year with at least three digits, so a four-digit year
        ' comes out whole: 5 March 2024 becomes 05032024.
        Reg &= Format(DT_OPER, "ddMMyyy") & "|"
        Reg &= CHV_NFE & "|"
        ' Format uses the current culture's decimal separator, so 1234.5 gives 1234.50 or 1234,50
        ' depending on the machine.
        Reg &= Format(VL_OPER, "0.00") & "|"
        Reg &= CFOP & "|"
        Reg &= NAT_BC_CRED & "|"
        ' Concatenating the enum writes its underlying numeric value, not its member name.
        Reg &= IND_ORIG_CRED & "|"
        ' Pads to at least two characters: 1 gives 01, 50 stays 50, and longer values are left
        ' unchanged.
        Reg &= (CST_PIS).ToString.PadLeft(2, "0") & "|"
        Reg &= Format(VL_BC_PIS, "0.00") & "|"
        Reg &= Format(ALIQ_PIS, "0.00") & "|"
        Reg &= Format(VL_PIS, "0.00") & "|"
        Reg &= COD_CTA & "|"
        Reg &= COD_CCUS & "|"
        Reg &= DESC_COMPL & "|"
        Reg &= PER_ESCRIT & "|"
        Reg &= CNPJ & "|"

        Return Reg

    End Function
End Class

Public Class REGISTRO_1102
    Public Property VL_CRED_PIS_TRIB_MI As Double?
    Public Property VL_CRED_PIS_NT_MI As Double?
    Public Property VL_CRED_PIS_EXP As Double?

    Public Function RetornaRegistro() As String
        Dim Reg As String = ""
        Reg &= "|1102|"
        ' These nullable amounts go through default conversion rather than the fixed 0.00 pattern
        ' used in the other records, so 12.5 is written as 12.5.
        Reg &= VL_CRED_PIS_TRIB_MI & "|"
        Reg &= VL_CRED_PIS_NT_MI & "|"
        Reg &= VL_CRED_PIS_EXP & "|"

        Return Reg
    End Function
End Class
