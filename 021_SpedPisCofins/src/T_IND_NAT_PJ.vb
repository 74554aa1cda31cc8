''' <summary>
''' Three legal entity nature codes counting implicitly from zero to two.
''' </summary>
Public Enum T_IND_NAT_PJ
    inpSocEmprGeral = 0
    inpSocEmprCoop
    inpSujPisCofinsFolha
End Enum
