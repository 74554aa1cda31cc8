''' <summary>
''' Values 1 and 2. A zero-initialised field of this type matches neither method.
''' </summary>
Public Enum T_IND_APRO_CRED
    ''' <summary>
    ''' Método de apuração de alocação direta do crédito aos mercados interno e externo. A empresa pode alocar mensal e diretamente, através de documentação contábil idônea, o crédito da contribuição aos mercados interno e externo. Neste caso, apura-se o crédito da contribuição, mensalmente, em
    ''' consonância com a alocação de receitas aos mercados interno e externo emanada de nota fiscal (Método Central da Lei Complementar no 70/91 e MP nº 2.158-35/2001, arts. 16, 17 e 18.).
    ''' </summary>
    iacMetAproDireta = 1
    ''' <summary>
    '''Método de apuração do rateio proporcional: com varias segmentações = rateio por centro de custo etc...
    ''' </summary>
    iacMetRatProporc = 2

End Enum
