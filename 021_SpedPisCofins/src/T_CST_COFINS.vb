''' <summary>
''' COFINS situation codes of the credits that a 1501 line details further in a 1502 line. Each
''' member's value is its code, so it compares directly with an Integer CST_COFINS.
''' </summary>
Public Enum T_CST_COFINS
    cc53 = 53
    cc54 = 54
    cc55 = 55
    cc56 = 56
    cc63 = 63
    cc64 = 64
    cc65 = 65
    cc66 = 66
End Enum
