' Looks up bank records by name or ID through ObterRelacaoBancosOrdemPagamentoDao and returns the
' DataTable. A fresh DAO is used per call.
Imports Cadastro.DAL


Public Class ObterRelacaoBancosOrdemPagamentoBo
    Private _Relacao As ObterRelacaoBancosOrdemPagamentoDao
    Dim relacaoOP As New DataTable
    Public Function ObterRelacaoBancosOrdemPagamento(Optional ByVal clientebanco As String = "", Optional ByVal clientebancoID As Integer = 0) As DataTable
        Try
            _Relacao = New ObterRelacaoBancosOrdemPagamentoDao
            relacaoOP = _Relacao.ObterRelacaoBancosOrdemPagamento(clientebanco, clientebancoID)
            If relacaoOP Is Nothing Then
                Throw New ObterOperacoesInternasExceptions
            End If
            Return relacaoOP
        Catch ex As Exception
            ' Nothing results and DAO errors both surface as ObterOperacoesInternasExceptions with
            ' the message.
            Throw New ObterOperacoesInternasExceptions(ex.Message)
        Finally
            _Relacao = Nothing
            GC.Collect()
        End Try
    End Function

End Class
