''' <summary>
''' Yes/no indicator where tiSIM is 0 and tiNAO is implicitly 1.
''' </summary>
Public Enum T_IND_MOV1
    tiSIM = 0
    tiNAO
End Enum
