''' <summary>
''' Each descriptive comment is below the member it describes; tiindOrigDEDII takes 2 implicitly.
''' </summary>
Public Enum T_IND_ORI_DED
    tiindOrigDEDI = 1
    'Custos, Despesas e Encargos vinculados as receitas - Energia Elétrica
    tiindOrigDEDII
    'Custos, Despesas e Encargos vinculados as receitas - Aluguéis de prédios
    tiindOrigDEDIII = 1
    'Aluguéis de máquinas e equipamentos pagos a pessoa jurídica
    tiindOrigDEDIV = 4
    'Contraprestações de operações de arrendamento mercantil de pessoa jurídica
    tiindOrigDEDV = 99
End Enum
