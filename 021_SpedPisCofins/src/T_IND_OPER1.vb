''' <summary>
''' Operation direction: tiEntrada is 0 and tiSaida is implicitly 1.
''' </summary>
Public Enum T_IND_OPER1
    tiEntrada = 0
    tiSaida
End Enum
