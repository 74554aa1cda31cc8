''' <summary>
''' Declaration order does not follow value order (17 comes before 16), which does not affect
''' lookups by value.
''' </summary>
Public Enum T_COD_MOD
    ''' <summary>
    ''' Many comments give the code in two-digit form ("código 01"), while the value here is the
    ''' plain integer 1. A caller that needs the two-digit form pads the value itself.
    ''' </summary>
    tiTabelaMODI = 1 'Nota Fiscal (código 01), utilizada nas prestações de serviços de telecomunicação e nas operações de venda de equipamentos e de outros materiais, efetuadas pelas empresas que prestam serviços de telecomunicação; 
    ''' <summary>
    ''' 111, 222, 2222 and 88 are distinct members and are not the same values as 1, 2 and 8.
    ''' </summary>
    tiTabelaMODII = 111 'Nota Fiscal Avulsa, utilizada por empresas que prestam os serviços de água, esgoto, gás canalizado e de comunicações, para recuperação de créditos de contribuições não-cumulativas vinculados a essas receitas.
    tiTabelaMODIII = 2 'Nota Fiscal/Conta de Energia Elétrica, código 02, utilizada por empresas que prestam serviço público de fornecimento de energia elétrica; 
    tiTabelaMODIV = 222 'Nota Fiscal de Serviço de Transporte Ferroviário de Cargas.
    tiTabelaMODV = 2222 'Nota Fiscal de Serviço de Transporte Aquaviário de Cargas.
    tiTabelaMODVI = 4 'nota Fiscal de Produtor, código 04, utilizada nas aquisições de produtos normalmente efetuadas por cooperativas de produtores rurais a seus associados, com a finalidade de assegurar o direito a crédito;
    tiTabelaMODVII = 6 'Cupom Fiscal, código 06, utilizado por empresas que efetuam vendas a consumidor final identificado; 
    tiTabelaMODVIII = 7 'Nota Fiscal de Serviço de Transporte, código 07, utilizada na prestação de serviços de transporte; 
    tiTabelaMODIX = 8 'Conhecimento de Transporte Rodoviário de Cargas, código 08; 
    tiTabelaMODX = 88 'Conhecimento de Transporte Aquaviário de Cargas
    tiTabelaMODXI = 9 'Conhecimento de Transporte de Cargas Avulso, código 09; 
    tiTabelaMODXII = 10 'Nota Fiscal de Venda a Consumidor, código 10; 
    tiTabelaMODXIII = 11 'Nota Fiscal de Despacho de Transporte Ferroviário de Carga, código 11; 
    tiTabelaMODXIV = 13 'Bilhete de Passagem Rodoviário (Novo), código 13; 
    tiTabelaMODXV = 14 'Bilhete de Passagem Rodoviário (Novo), código 14; 
    tiTabelaMODXVI = 15 'Bilhete de Passagem Aquaviário, código 15; 
    tiTabelaMODXVII = 17 'Despacho de Transporte, código 17; 
    tiTabelaMODXVIII = 16 'Bilhete de Passagem Ferroviário, código 16
    tiTabelaMODXIX = 18 'Resumo de Movimento Diário , código 18; 
    tiTabelaMODXX = 20 'Ordem de Coleta de Carga, código 20; 
    tiTabelaMODXXI = 21 'Nota Fiscal de Serviço de Comunicação, código 21;
    tiTabelaMODXXII = 22 'Nota Fiscal de Serviço de Telecomunicação, código 22;
    tiTabelaMODXXIII = 23 'GNRE, código 23; 
    tiTabelaMODXXIV = 24 'Autorização de Carregamento e Transportes, código 24; 
    tiTabelaMODXXV = 25 'Manifesto de Carga, código 25; 
    tiTabelaMODXXVI = 26 'Conhecimento de Transporte Multimodal de Carga, código 26; 
    tiTabelaMODXXVII = 27 'Nota Fiscal de Transporte Ferroviário de Carga, código 27; 
    tiTabelaMODXXVIII = 28 'Nota Fiscal/conta de Fornecimento de Gás Canalizado, código 28; 
    tiTabelaMODXXIX = 29 'Nota Fiscal/conta de Fornecimento de água tratada, código 29; 
    tiTabelaMODXXX = 55 'Nota Fiscal Eletrônica (NF-e), código 55 
    tiTabelaMODXXXI = 57 'Conhecimento de Transporte Eletrônico (CT-e), código 57, aprovado pelo Ajuste SINIEF 09, de 25 de outubro de 2007, alterado pelo Ajuste SINIEF 10, de 14 de novembro de 2008; e 
    tiTabelaMODXXXII = 59 'Cupom Fiscal Eletrônico (CF-e), código 59. 
    ''' <summary>
    ''' 99 is the catch-all for documents the other members do not cover.
    ''' </summary>
    tiTabelaMOD_Outros = 99 'Outros documentos não previstos neste ato COTEPE, utilizados por empresas da indústria ou comércio
End Enum
