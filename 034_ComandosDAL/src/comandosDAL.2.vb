' Reads product-type rows by code and moves customers from one contract model to another. Each
' query binds its values through a list of Parametro name/value pairs passed to retorna_dt or
' executaSQL, and the update touches only rows of the company in aEmpresaCodigo.
Imports System.Data.SqlClient
Imports Extencoes.Solar

Partial Public Class comandosDAL

    Public Function Retorna_Mod_Contrato(pModalidade As String) As DataTable
        Dim sql As String
        Dim dt As New DataTable

        sql = "SELECT * FROM TIPO_PRODUTO Where CODIGO = @TIPO_PROD"

        Dim param1 As New List(Of Parametro)

        Dim parametro As New Parametro
        parametro.campo = "@TIPO_PROD"
        parametro.val = pModalidade
        param1.Add(parametro)

        Dt = retorna_dt(sql, param1, False)

        Return Dt

    End Function

    Public Function moveModeloContrato(pNovo As String, pAntigo As String) As String
        Dim sSql As String
        Dim param1 As New List(Of Parametro)
        Dim msg_erro As String

        ' Both UPDATEs go in one command text with the same parameters, so clientes and enderecos
        ' both take the same new model code for this company.
        sSql = "UPDATE  clientes 
                Set     MODELO_CONTRATO = @NOVO
                WHERE   MODELO_CONTRATO = @ANTIGO AND EMPRESA_CODIGO = @CODIGO_EMPRESA 

                UPDATE  enderecos 
                Set     MODELO_CONTRATO = @NOVO
                WHERE   MODELO_CONTRATO = @ANTIGO AND EMPRESA_CODIGO = @CODIGO_EMPRESA "

        Dim param As New Parametro
        param.campo = "@NOVO"
        param.val = pNovo
        param1.Add(param)
        param = New Parametro
        param.campo = "@ANTIGO"
        ' Only the old code is trimmed before matching; pNovo is written exactly as passed.
        param.val = Trim(pAntigo)
        param1.Add(param)
        param = New Parametro
        param.campo = "@CODIGO_EMPRESA"
        param.val = aEmpresaCodigo
        param1.Add(param)

        msg_erro = executaSQL(sSql, param1)

        Return msg_erro
    End Function

End Class
