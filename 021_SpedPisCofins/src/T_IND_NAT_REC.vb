''' <summary>
''' iNDNATRECII takes 1 implicitly, and the default is iNDNATRECI.
''' </summary>
Public Enum T_IND_NAT_REC
    ''' <summary>
    ''' Receita de Prestação de Serviços (mercado interno e/ou mercado externo).
    ''' </summary>
    iNDNATRECI = 0
    ''' <summary>
    ''' Receita de Prestação de Serviços de Contrato de Construção (mercado interno e/ou mercado externo).
    ''' </summary>
    iNDNATRECII
End Enum
