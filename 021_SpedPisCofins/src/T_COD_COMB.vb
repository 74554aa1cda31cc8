''' <summary>
''' Seven codes whose explicit values, 6 through 12, match the numerals in their names.
''' </summary>
Public Enum T_COD_COMB
    tiTabelaVI = 6
    tiTabelaVII = 7
    tiTabelaVIII = 8
    tiTabelaIX = 9
    tiTabelaX = 10
    tiTabelaXI = 11
    tiTabelaXII = 12
End Enum
