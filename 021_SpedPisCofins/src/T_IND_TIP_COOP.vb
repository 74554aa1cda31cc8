''' <summary>
''' Only tiindTip_CoopA has summary tags. The triple-apostrophe lines above the other members
''' describe the member that follows them. Values are 1 to 6, then 99.
''' </summary>
Public Enum T_IND_TIP_COOP
    ''' <summary>
    '''  Tipo A - cooperativa de produção dos membros da sociedade.
    ''' </summary>
    tiindTip_CoopA = 1
    '''   Tipo B - cooperativa de trabalho dos membros da sociedade.
    tiindTip_CoopB = 2
    '''   Tipo C - cooperativa de serviços dos membros da sociedade.
    tiindTip_CoopC = 3
    '''   Tipo D - cooperativa de consumo em que a sociedade adquire bens para uso dos sócios, engloba as cooperativas de crédito, de habitação.
    tiindTip_CoopD = 4
    '''   Tipo E - cooperativa de eletrificação rural ou instadora de serviços de telefonia em zona rural.
    tiindTip_CoopE = 5
    '''   Tipo F - cooperativa de turismo e lazer.
    tiindTip_CoopF = 6
    '''    Outras cooperativas.
    tiindTip_CoopG = 99
End Enum
