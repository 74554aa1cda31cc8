''' <summary>
''' Tabela IV - Tabela de Identificação do Bem Imobilizado para efeito de 
''' Desconto/Recuperação do Crédito Originalmente não Apropriado
''' </summary>
Public Enum T_IDENT_BEM_IMOB
    ''' <summary>
    ''' Each descriptive comment is below the member it describes. Values 1 to 6, then 99.
    ''' </summary>
    tiTabelaIAIMobI = 1
    'Tipo Múltiplas Unidades Imobiliárias (Imóvel para fins comerciais, inclusive estacionamento, 
    'imóvel para fins residenciais e loja anexa)
    tiTabelaIAIMobII = 2
    ' Tipo Edificação ou Benfeitoria
    tiTabelaIAIMobIII = 3
    ' Tipo Aeronave
    tiTabelaIAIMobIV = 4
    ' Tipo Máquinas, Equipamentos e Outros Bens Incorporados ao Ativo Imobilizado

    tiTabelaIAIMobV = 5
    ' Tipo Benfeitoria em Imóvel de Terceiro

    tiTabelaIAIMobVI = 6
    ' Tipo Outros Bens Incorporados ao Ativo Imobilizado
    tiTabelaIAIMob99 = 99
    ' Tipo Outros e não previstos nos itens anteriores da Tabela IV
End Enum
