' Lists the company's proposals whose end date falls fewer than pNum days from today, with labels
' for scope, seller, supervisor, payment terms and commission rule. The fixed query is extended
' with the caller's pSearch text and then sorted by the client's ID_USUARIO.
Imports System.Data.SqlClient
Imports Extencoes.Solar

Partial Public Class comandosDAL

    Function Propostas_Mension(pSearch As String, pNum As String) As DataTable
        Dim dt As New DataTable

        Dim param_ini As New List(Of Parametro)

        Dim msg_erro As New String("")

        Dim param1 As New Parametro
        param1.campo = "@empresa_codigo"
        param1.val = aEmpresaCodigo

        param_ini.Add(param1)

        Dim param2 As New Parametro
        param2.campo = "@num"
        param2.val = pNum

        param_ini.Add(param2)

        Dim sSql As String = ""

        ' For escopo, TIPO 02, 06 or 07 gives 'Proposta' and 03, 08 or 09 gives 'Contrato'; any
        ' other TIPO falls back on TERMO_GARANTIA_CODIGO, where 10 gives '*Prodserv.'. DATEDIFF
        ' counts days from today to DATA_FINAL, so with @num 30 a proposal ending in 10 days is
        ' listed (10 < 30), and one already expired gives a negative count and is listed too.
        ' Lookups that find nothing show text such as 'Sem Vendedor'.
        sSql = "SELECT	PROPOSTAS.*,
		       NUM_PROPOSTA          Proposta,
				  CASE WHEN TIPO IN (02, 06, 07) THEN 'Proposta' 
		               WHEN TIPO IN (03, 08, 09) THEN 'Contrato' 
					   ELSE CASE WHEN PROPOSTAS.TERMO_GARANTIA_CODIGO = 10 THEN '*Prodserv.' ELSE '*Serviço' END  END AS escopo,  
		       DATA_FINAL            Validade,
               PROPOSTAS.USUARIO_CODIGO VENDEDOR,
			   PROPOSTAS.NUM_PROPOSTA_MATRIZ NUM_PROPOSTA_MATRIZ,
              (Select top(1) NUM_PROPOSTA from PROPOSTAS Mat Where Mat.CODIGO = PROPOSTAS.CODIGO_ORIGEM) Num_Origem,
		       isnull((SELECT nome_completo from usuarios where cod_usuario = PROPOSTAS.USUARIO_CODIGO), 'Sem Vendedor') Nome_Vendedor,
               isnull((SELECT nome_completo from usuarios where codigo = Cli_Empresa.ID_USUARIO), 'Sem Supervisor') Nome_Supervisor,
		       CLIENTES.CNPJ             CPF_Cliente,
		       CLIENTES.RAZAOSOCIAL      Cliente,
             (CASE WHEN CLIENTES.REFERENCIA IS NULL THEN NOMEFANTASIA ELSE NOMEFANTASIA + ' - '+ CLIENTES.REFERENCIA END) Referencia,
		       isnull((Select FORMA_PAGAMENTO_DESCRICAO from FORMA_PAGAMENTO Where FORMA_PAGAMENTO_CODIGO = PROPOSTAS.FORMA_PAGAMENTO), 'Sem Condição de Pagamento') COND_PAGTO,
		       CASE WHEN CONVERT(date, PROPOSTAS.DATA_FINAL) < GETDATE() THEN '' ELSE '' END AS Proposta_OK,
		       Cli_Empresa.NOMEFANTASIA,
		       isnull(Modelo_proposta.descricao  , 'Sem Regra Comissional') REGRA_COMIS,
		       CLIENTES.ID_USUARIO as USUARIO
                    FROM       PROPOSTAS
                    INNER JOIN CLIENTES          Cli_Empresa ON cli_empresa.CNPJ = CLIENTES.CNPJ
                    INNER JOIN CLIENTES                      ON PROPOSTAS.CNPJ_CLIENTE = CLIENTES.CNPJ
                     LEFT JOIN Modelo_proposta               ON Modelo_proposta.codigo = PROPOSTAS.Regra_Comissao
                    WHERE      DATEDIFF(day, GETDATE(), PROPOSTAS.DATA_FINAL) < @num AND PROPOSTAS.Empresa_Codigo = @empresa_codigo "

        ' pSearch goes in as raw SQL after the last WHERE condition, so it must be empty or start
        ' with a connector such as AND.
        sSql = sSql & pSearch & " ORDER BY CLIENTES.ID_USUARIO"

        dt = retorna_dt(sSql, param_ini, False)

        Return dt

    End Function

End Class
