''' <summary>
''' tiServContrEst is 0, and tiServprestEst takes 1 implicitly. The long list of service cases
''' without summary tags belongs to tiServprestEst, because it comes directly before that member.
''' </summary>
Public Enum T_IND_OPER
    ''' <summary>
    '''  Contrato de locação ou de arrendamento de bens móveis, porém, locadora ou arrendadora não domiciliada no Brasil, sujeita à retenção na fonte da Contri-buição para o PIS/PASEP e da COFINS, estabelecida pelas Leis nos 9.718/98, art. 2o, §§ 1o e 3o; 10.637/2002, art. 30; 10.833/2003, arts. 62, 64 e 65; e 5.172/1966, art.
    ''' 7.
    ''' </summary>
    tiServContrEst = 0
    '''  Serviços de terceiros prestados por pessoa sediada no exterior, sujeitos à re-tenção na fonte da Contribuição para o PIS/PASEP e da COFINS, de que tratam as Leis nos 10.637/2002 e 10.833/2003, nos seguintes casos de serviços:
    '''  a) Serviço utilizado pela empresa no exterior
    '''  b) Publicidade e propaganda veiculados pelos meios de comunicação no exterior
    '''  c) Transporte internacional de cargas de empresa nacional para empresa sediada no exterior
    '''  d) Transporte de pessoas, que não tenha como ponto de partida ou destino final , os portos, aeroportos ou terminais alfandegados, para empresa sediada no exterior
    '''  e) Prêmios de resseguros
    '''  f) Serviços de pagamento de despachos aduaneiros
    '''  g) Bolsas no exterior destinadas ao pagamento de despesas com moradia,
    '''  alimentação, transportes, vestuário, etc
    '''  h) Fretamento de aeronaves e embarcações
    '''  i) Desembolso depatentes de invenção; marcas de fatura; nome comercial; marca de indústria; fórmulas de fabricação; desenhos de decoração e congêneres, bem como a utilização de know-how, de licença de uso de programa de informática, serviços técnicos especializados e outros conexos
    tiServprestEst
End Enum
