' Creates a payment order by passing its five values straight to the data layer. The method
' returns only True, and any failure is raised as AdicionarCX_CAIXAExceptions.
Imports Key.Entidades
Imports Financeiro.DAL
Public Class AdicionarOrdemDePagamentoBo
    Dim _novo As AdicionarOrdemDePagamentoDao

    Public Function AdicionarOrdemDePagamento(ByVal DEmis As Date, ByVal clientebancoID As Integer, ByVal Descricao As String, ByVal Valor As Double, ByVal AutorizadoPor As String) As Boolean
        Try
            _novo = New AdicionarOrdemDePagamentoDao
            ' The values go through unchecked, so a zero or negative Valor reaches the DAO as
            ' given.
            Dim result = _novo.AdicionarOrdemDePagamento(DEmis, clientebancoID, Descricao, Valor, AutorizadoPor)

            If result = False Then
                ' This reuses the cash exception type, so callers catch
                ' AdicionarCX_CAIXAExceptions here.
                Throw New AdicionarCX_CAIXAExceptions
            End If
            Return result

        Catch ex As Exception
            Throw New AdicionarCX_CAIXAExceptions(ex.Message)
        Finally
            _novo = Nothing
            GC.Collect()
        End Try
    End Function
End Class
