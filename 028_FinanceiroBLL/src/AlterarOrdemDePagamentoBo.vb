' Sends six order values to the data layer in one call and returns its Boolean. Each call builds
' its own DAO and drops it in Finally.
Imports Financeiro.DAL

''' <summary>
''' Updates payment order ID through AlterarOrdemDePagamentoDao. Errors surface as
''' AdicionarCX_CAIXAExceptions, as in AdicionarOrdemDePagamentoBo.
''' </summary>
Public Class AlterarOrdemDePagamentoBo

    Dim _Alterar As AlterarOrdemDePagamentoDao

    Public Function AlterarOrdemDePagamento(ByVal DEmis As Date, ByVal clientebancoID As Integer, ByVal Descricao As String, ByVal Valor As Double, ByVal AutorizadoPor As String, ByVal ID As Integer) As Boolean
        Try
            _Alterar = New AlterarOrdemDePagamentoDao

            ' The arguments keep their declared order, with the ID last, and Valor stays a Double
            ' on its way to the DAO.
            AlterarOrdemDePagamento = _Alterar.AlterarOrdemDePagamento(DEmis, clientebancoID, Descricao, Valor, AutorizadoPor, ID)

        Catch ex As Exception
            Throw New AdicionarCX_CAIXAExceptions(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
