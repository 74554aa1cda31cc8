''' <summary>
''' Two adjustment indicators. The second takes the implicit value 1.
''' </summary>
Public Enum T_IND_AJ
    tiIndAJUI = 0
    tiIndAJUII
End Enum
