''' <summary>
''' The comment above describes the whole indicator; the members are 0 and 1.
''' </summary>
Public Enum T_IND_CRED_ORI
    'Identificação de acordo com o período de origem do crédito
    tiindCredORII = 0
    tiindCredORIII = 1
End Enum
