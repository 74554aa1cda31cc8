''' <summary>
''' Activity indicators that count implicitly from 0 to 4, then 9 for iaOutros.
''' </summary>
Public Enum T_IND_ATIV
    iaIndEquip = 0
    iaPrestServ
    iaAtivCom
    iaAtivFin
    iaAtivImob
    iaOutros = 9
End Enum
