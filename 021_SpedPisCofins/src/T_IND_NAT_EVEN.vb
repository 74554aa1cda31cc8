''' <summary>
''' Event nature codes 1 to 4, plus a separate value of 99.
''' </summary>
Public Enum T_IND_NAT_EVEN
    tiINTNATEVENI = 1
    tiINTNATEVENII
    tiINTNATEVENIII
    tiINTNATEVENIV
    tiINTNATEVEN99 = 99
End Enum
