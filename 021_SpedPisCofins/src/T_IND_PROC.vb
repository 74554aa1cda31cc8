''' <summary>
''' Values 1, 3 and 9; value 2 is not defined.
''' </summary>
Public Enum T_IND_PROC
    ''' <summary>
    ''' Justiça Federal
    ''' </summary>
    tiJusticaFed = 1
    tiSecRecFedBrasil = 3
    'Secretaria da Receita Federal do Brasil
    tiOutros = 9
End Enum
