''' <summary>
''' Two credit base codes, with only the values 9 and 11.
''' </summary>
Public Enum T_NAT_BC_CRED2
    intTabNatBCCredI = 9
    intTabNatBCCredII = 11
End Enum
