''' <summary>
''' Two indicator values: zero and an implicit one.
''' </summary>
Public Enum T_IND_DEC
    iNDdecI = 0
    iNDdecII
End Enum
