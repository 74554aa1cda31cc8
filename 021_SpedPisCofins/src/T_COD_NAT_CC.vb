''' <summary>
''' Account nature codes one through five, plus 9 for tiOutras.
''' </summary>
Public Enum T_COD_NAT_CC
    tiContAtivo = 1
    tiContPass = 2
    tiPatrLiqu = 3
    tiContResult = 4
    tiContComp = 5
    tiOutras = 9
End Enum
