''' <summary>
''' Tabela de tipo de bem valor utilizar para registros ou campos do sped PISCOFINS sem valor 99
''' </summary>
Public Enum T_IDENT_BEM_IMOB2
    ''' <summary>
    ''' Values 1 to 3 and 9; 4 to 8 are not defined.
    ''' </summary>
    tiTabelaIAIMobI = 1
    tiTabelaIAIMobII = 2
    tiTabelaIAIMobIII = 3
    tiTabelaIAIMob9 = 9
End Enum
