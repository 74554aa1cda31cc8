''' <summary>
''' tiINDNATDEDII takes 1 implicitly; its comment is on the same line.
''' </summary>
Public Enum T_IND_NAT_DED
    tiINDNATDEDI = 0
    tiINDNATDEDII 'Indicador da Existência de Aplicação de Custos e Despesas Vinculadas à Receita Não Tributada no Mercado Interno e/ou Receitas de Exportação
End Enum
