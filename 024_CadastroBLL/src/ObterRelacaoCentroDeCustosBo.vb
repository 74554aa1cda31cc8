' Returns the DataTable from a new ObterRelacaoCentroDeCustosDao for ccusto and ncusto, which
' default to 0 and an empty string. Both a Nothing table and any error are raised as
' ObterRelacaoVeiculosClienteExceptions, so callers catching by type must expect that class.
' Finally drops the DAO and forces a collection.
Imports Cadastro.DAL
Imports System.Data.SqlClient
Imports Key.Entidades

Public Class ObterRelacaoCentroDeCustosBo
    Private _RelacaoCentroDecustos As ObterRelacaoCentroDeCustosDao
    Private relacaoCentroDecustos As New DataTable

    Public Function ObterRelacaoCentroDeCustos(Optional ByVal ccusto As Integer = 0,
                                       Optional ByVal ncusto As String = "") As DataTable

        Try
            _RelacaoCentroDecustos = New ObterRelacaoCentroDeCustosDao()
            relacaoCentroDecustos = _RelacaoCentroDecustos.ObterRelacaoCentroDeCustos(ccusto, ncusto)
            If relacaoCentroDecustos Is Nothing Then
                Throw New ObterRelacaoVeiculosClienteExceptions
            End If
            Return relacaoCentroDecustos

        Catch ex As Exception
            Throw New ObterRelacaoVeiculosClienteExceptions(ex.Message)
        Finally
            _RelacaoCentroDecustos = Nothing
            GC.Collect()
        End Try
    End Function
End Class
