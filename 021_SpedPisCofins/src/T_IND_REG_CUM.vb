''' <summary>
''' Cumulative regime codes 1 and 2, with ircRegEscCompetencia placed at 9.
''' </summary>
Public Enum T_IND_REG_CUM
    ircRegCaixa = 1
    ircRegEscConsolidada = 2
    ircRegEscCompetencia = 9
End Enum
