''' <summary>
''' Byte-backed. Each descriptive comment is below its member. Values run 0 to 10, then 99.
''' </summary>
Public Enum T_TIPO_ITEM As Byte
    tiMercRev = 0
    'Mercadoria para Revenda;
    tiMatPrima = 1
    'Matéria-Prima;
    tiEmb = 2
    'Embalagem; 
    tiProdProc = 3
    'Produto em Processo;
    tiProdAca = 4
    'Produto Acabado;
    tiSubprod = 5
    'Subproduto; 
    tiProdInt = 6
    'Produto Intermediário;
    tiMatUsoCons = 7
    'Material de Uso e Consumo;
    tiAtivoImob = 8
    'Ativo Imobilizado;
    tiServicos = 9
    'Serviços; 
    tiOutrosInsumos = 10
    'Outros Insumos;
    tiOutras = 99
    'Outras.

End Enum
