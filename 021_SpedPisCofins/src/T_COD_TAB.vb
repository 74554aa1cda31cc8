''' <summary>
''' Twelve table codes. Only the first is set explicitly, and the others count up to 12.
''' </summary>
Public Enum T_COD_TAB
    tiTabelaI = 1
    tiTabelaII
    tiTabelaIII
    tiTabelaIV
    tiTabelaV
    tiTabelaVI
    tiTabelaVII
    tiTabelaVIII
    tiTabelaIX
    tiTabelaX
    tiTabelaXI
    tiTabelaXII
End Enum
