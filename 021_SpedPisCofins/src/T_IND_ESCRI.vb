''' <summary>
''' Two explicit codes, 1 and 2, whose names list record identifiers.
''' </summary>
Public Enum T_IND_ESCRI
    tiApuRegNFeC180C190ECFC490 = 1
    tiApuRegNFeC100C170ECFC400 = 2
End Enum
