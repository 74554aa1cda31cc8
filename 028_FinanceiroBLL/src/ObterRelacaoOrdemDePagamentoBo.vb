' Fetches payment-order rows through a fresh ObterRelacaoOrdemDePagamentoDao and returns its
' DataTable. A Nothing result, or any exception, is surfaced as
' ObterRelacaoContasAReceberExceptions carrying the message alone.
Imports Financeiro.DAL

Public Class ObterRelacaoOrdemDePagamentoBo

    Private _ObterRelacaoOrdemDePagamento As ObterRelacaoOrdemDePagamentoDao

    Dim relacao As New DataTable()

    ''' <summary>
    ''' numeroop defaults to Nothing, which for an Integer is 0, so an omitted order number reaches
    ''' the DAO as 0. valor likewise defaults to 0.
    ''' </summary>
    Public Function ObterRelacaoOrdemDePagamento(Optional dInicio As Date? = Nothing, Optional dTFim As Date? = Nothing, Optional clientebanco As String = "", Optional numeroop As Integer = Nothing, Optional valor As Double = 0, Optional autorizou As String = "") As DataTable

        Try

            _ObterRelacaoOrdemDePagamento = New ObterRelacaoOrdemDePagamentoDao()

            relacao = _ObterRelacaoOrdemDePagamento.ObterRelacaoOrdemDePagamento(dInicio, dTFim, clientebanco, numeroop, valor, autorizou)

            If relacao Is Nothing Then
                Throw New ObterRelacaoContasAReceberExceptions()
            End If

            Return relacao
        Catch ex As Exception
            Throw New ObterRelacaoContasAReceberExceptions(ex.Message)
        Finally
            _ObterRelacaoOrdemDePagamento = Nothing
            GC.Collect()
        End Try


    End Function

End Class
