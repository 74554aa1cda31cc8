''' <summary>
''' Payment indicators 0 and an implicit 1, then 9 and 2, declared in that order.
''' </summary>
Public Enum T_IND_PGTO
    tiAvista = 0
    tiAPrazo
    tiSemPgto = 9
    tiSemPgtotb = 2
End Enum
