''' <summary>
''' PIS situation codes of the credits that a 1101 line details further in a 1102 line. Each
''' member's value is its code, so it compares directly with an Integer CST_PIS.
''' </summary>
Public Enum T_CST_PIS
    cp53 = 53
    cp54 = 54
    cp55 = 55
    cp56 = 56
    cp63 = 63
    cp64 = 64
    cp65 = 65
    cp66 = 66
End Enum
