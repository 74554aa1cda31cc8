''' <summary>
''' Two credit discount indicators: zero and an implicit one.
''' </summary>
Public Enum T_IND_DESC_CRED
    tiINDDESCCREDI = 0
    tiINDDESCCREDII
End Enum
