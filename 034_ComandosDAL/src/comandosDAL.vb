' Lists construction follow-up rows for the company. These are its proposals other than TIPO 01
' that have a contrato_acord record of type 01 with a service start date, shown with client,
' contract, project, KWP and service dates.
Imports Extencoes.Solar

Partial Public Class comandosDAL

    Public Function Carrega_Acompanhamento_de_Obra() As DataTable
        Dim dt As New DataTable

        Dim param_ini As New List(Of Parametro)
        Dim Param1 As New Parametro
        Param1.campo = "@empresa_codigo"
        Param1.val = aEmpresaCodigo
        param_ini.Add(Param1)

        ' The single @empresa_codigo parameter serves both filters. Order By 1, 2 sorts by
        ' Cliente, then Contrato. Cliente joins RAZAOSOCIAL and REFERENCIA with ' | ', and under
        ' SQL Server's default null concatenation it becomes NULL when REFERENCIA is NULL.
        Dt = retorna_dt("SELECT	    clientes.RAZAOSOCIAL + ' | ' + cli_empresa.REFERENCIA	Cliente,
		                            propostas.NUM_PROPOSTA			                        Contrato,
                                    propostas.TITULO			                            Projeto,
                                    propostas.KWP			                                KWP,
                                    acomp.data_ini_servico,
                                    acomp.data_prev_fim_servico
                        FROM	    propostas
                        INNER JOIN	clientes        Cli_Empresa ON cli_empresa.CNPJ = clientes.CNPJ AND Cli_Empresa.CNPJ = @empresa_codigo
                        INNER JOIN	clientes        ON propostas.CNPJ_CLIENTE = clientes.CNPJ
                        INNER JOIN	contrato_acord  ACOMP   ON Acomp.Id_Prop =			Propostas.Codigo AND Acomp.Tipo_Acord = 01 
                        WHERE	    Propostas.TIPO <> 01	AND acomp.data_ini_servico IS NOT NULL AND propostas.EMPRESA_CODIGO = @empresa_codigo
                        Order By    1, 2", param_ini, False)


        Return Dt
    End Function

End Class
