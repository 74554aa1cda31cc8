''' <summary>
''' Withholding nature codes 1 to 5. tiInNATRET99 holds 9, not 99.
''' </summary>
Public Enum T_IND_NAT_RET
    tiInNATRETI = 1
    tiInNATRETII
    tiInNATRETIII
    tiInNATRETIV
    tiInNATRETV
    tiInNATRET99 = 9
End Enum
