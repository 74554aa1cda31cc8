' Loads one order's header for the company in aEmpresaCodigo and joins in the customer's name. The
' carrier comes through a left join, so an order with no carrier still returns, with empty carrier
' columns. The order code and company are bound as parameters for retorna_dt, which returns the
' table.
Imports System.Data.SqlClient
Imports Extencoes.Solar

Partial Public Class comandosDAL
    Public Function carrega_pedido(Pedido As String, tipo_a As String, tipo_v As String) As DataTable
        Dim dt As New DataTable

        Dim param_ini As New List(Of Parametro)

        Dim msg_erro As New String("")

        Dim param1 As New Parametro
        param1.campo = "@empresa_codigo"
        param1.val = aEmpresaCodigo

        param_ini.Add(param1)

        Dim param2 As New Parametro
        param2.campo = "@pedido"
        param2.val = Pedido

        param_ini.Add(param2)

        Dim sSql As String

        ' Itens sums qtde_saida from the EstoqueMov rows with TabelaNum 06 whose DocumNum is this
        ' order, leaving out product '999999'; isnull turns an order with no movements into 0.
        ' Vendedor, Fatura and VENDEDOR_VINC are fixed literals, so these columns are there for
        ' the caller.
        sSql = "SELECT	Pedido.Codigo,
		                    Pedido.Codigo					Pedido,
		                    Pedido.Tipo_Pedido TIPO,
		                    Pedido.DATA				        DATA,
		                    Pedido.CNPJ_CLIENTE				CNPJ_CLIENTE,
		                    Clientes.RAZAOSOCIAL			Cliente,
		                    Transportadora.RAZAOSOCIAL		Transportadora,
		                    Transportadora.MUNICIPIO		Municipio,
		                    pedido.TRANSPORTADORA_CNPJ,
		                    Pedido.VOLUME,
		                    'Ver.Tab de Vendedor ' 			Vendedor,
		                    USUARIO_CODIGO VENDEDOR_CODIGO,
		                    '' as Fatura,
		                    CONVERT(date, DATA_LIBERACAO) 		DATA_LIBERACAO,
		                    ''                				VENDEDOR_VINC,		 
							(Select isnull(Sum(qtde_saida), 0)
			                  from  EstoqueMov
			                 where  TabelaNum   = 06
			                   and  DocumNum    = Pedido.CODIGO
			                   and  ProdutoCod <> '999999') as Itens,
							Pedido.CNPJ_CLIENTE_TITULAR TITULAR,
		                    Pedido.OBSERVACAO
		                   ,pedido.city_code
		                   ,pedido.city_nam
		                   ,pedido.state_code
		                   ,pedido.state_nam
		        FROM		Pedido
		        INNER JOIN  Clientes		                    ON Pedido.CNPJ_CLIENTE         = Clientes.CNPJ        
		        LEFT JOIN	Clientes	Transportadora	        ON Transportadora.CNPJ         = Pedido.TRANSPORTADORA_CNPJ 
		        WHERE		Pedido.codigo = @pedido AND pedido.EMPRESA_CODIGO = @empresa_codigo"

        ' msg_erro is handed to retorna_dt but is not returned, so only the table reaches the
        ' caller.
        dt = retorna_dt(sSql, param_ini, True, msg_erro)

        Return dt
    End Function

End Class
