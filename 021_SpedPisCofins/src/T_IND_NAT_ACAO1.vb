''' <summary>
''' Six action nature codes counting from 1 to 6, then 99 for tiOutros.
''' </summary>
Public Enum T_IND_NAT_ACAO1
    tiProcAdmCon = 1
    tiDespDec
    tiAtoDecExe
    tiAtoDecInt
    tiDecAdmDRJCARF
    tiAutInf
    tiOutros = 99
End Enum
