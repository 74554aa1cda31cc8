''' <summary>
''' Two period indicators with the explicit values zero and one.
''' </summary>
Public Enum T_IND_APUR
    tiMensal = 0
    TiDecendial = 1
End Enum
