' Adds a client-bank description through AdicionarClienteBancoOrdemdePagamentoDao and reports a
' False result or any error as AdicionarCESTExceptions.
Imports Cadastro.DAL
Public Class AdicionarClienteBancoOrdemdePagamentoBo

    Private _novo As AdicionarClienteBancoOrdemdePagamentoDao

    Public Function AdicionarClienteBancoOrdemdePagamento(clientebancoDescricao As String) As Boolean

        Try
            _novo = New AdicionarClienteBancoOrdemdePagamentoDao

            Dim OK = _novo.AdicionarClienteBancoOrdemdePagamento(clientebancoDescricao)

            If Not OK Then
                Throw New AdicionarCESTExceptions()
            End If

            Return OK

        Catch ex As Exception
            ' Only the message survives the rethrow, so a False result arrives here carrying the
            ' default exception message.
            Throw New AdicionarCESTExceptions(ex.Message)
        Finally
            _novo = Nothing
            GC.Collect()
        End Try
    End Function
End Class
