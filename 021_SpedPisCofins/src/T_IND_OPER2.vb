''' <summary>
''' Five operation codes with the explicit sequential values one through five.
''' </summary>
Public Enum T_IND_OPER2
    tiVVUC = 1
    tiVPUC = 2
    tiVVUCT = 3
    tiVPUCT = 4
    tioUTRAS = 5
End Enum
