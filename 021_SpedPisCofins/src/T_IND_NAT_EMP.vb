''' <summary>
''' Four company nature codes counting implicitly from 1 to 4.
''' </summary>
Public Enum T_IND_NAT_EMP
    tiNAT_EMPI = 1
    tiNAT_EMPII
    tiNAT_EMPIII
    tiNAT_EMPIV
End Enum
