''' <summary>
''' Byte-backed, unlike the Integer-backed T_COD_SIT_COFINS; the values match that enum.
''' </summary>
Public Enum T_COD_SIT_PIS As Byte

    ''' <summary>
    ''' Each descriptive comment is below its member. Value 5 is skipped.
    ''' </summary>
    tiSitPis_OTCNC = 1
    'Tributável - alíquota normal - cumulativo/não cumulativo 
    tiSitPis_OTAD = 2
    ' Tributável - alíquota diferenciada
    tiSitPis_OTQVAUP = 3
    'Tributável - alíquota por unidade de produto
    tiSitPis_OTMZ = 4
    ' Tributável - Monofáica 
    tiSitPis_OTAZ = 6
    'Tributável a alíquota zero
    tiSitPis_OIC = 7
    'Isenta da Contribuição
    tiSitPis_OSIC = 8
    ' Sem Incidência da Contribuição 
    tiSitPis_OCSC = 9
    'Com Suspensão da Contribuição
    tiSitPis_OOP = 99
    'Outras Operações
End Enum
