''' <summary>
''' Each descriptive comment is below the member it describes. Value 5 is not defined.
''' </summary>
Public Enum T_COD_SIT_COFINS
    tiSitCofins_OTCNC = 1
    'Tributável alíquota Cumulativo
    tiSitCofins_OTAD = 2
    'Tributável alíquota Diferenciada
    tiSitCofins_OTQVAUP = 3
    'Tributável alíquota por Unidade de Produto
    tiSitCofins_OTMZ = 4
    ' Tributável Monofásica (Revenda a Alíquota Zero)
    tiSitCofins_OTAZ = 6
    'Tributável a Alíquota Zero
    tiSitCofins_OIC = 7
    'Isenta da Contribuição
    tiSitCofins_OSIC = 8
    'Sem Incidência da Contribuição
    tiSitCofins_OCSC = 9
    'Com Suspenção da Contribuição
    tiSitCofins_OOP = 99
    ' Outras Operações
End Enum
