' Forwards the rename of a payment-order bank to a new AlterarClientebancoOrdemdePagamentoDao on
' each call, returning True or throwing.
Imports Cadastro.DAL
Public Class AlterarClientebancoOrdemdePagamentoBo

    Private _Alterar As AlterarClientebancoOrdemdePagamentoDao

    ''' <summary>
    ''' Renames the payment-order bank clientebancoID. Failures throw AlterarANPExceptions.
    ''' </summary>
    Public Function AlterarClientebancoOrdemdePagamento(clientebancoID As Integer, clientebancoDescricao As String) As Boolean

        Try
            _Alterar = New AlterarClientebancoOrdemdePagamentoDao

            Dim OK = _Alterar.AlterarClientebancoOrdemdePagamento(clientebancoID, clientebancoDescricao)

            If Not OK Then
                ' This throw and any DAO exception both reach the Catch, so callers receive
                ' AlterarANPExceptions carrying only the message.
                Throw New AlterarANPExceptions()
            End If

            ' Only True gets here.
            Return OK

        Catch ex As Exception
            Throw New AlterarANPExceptions(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
