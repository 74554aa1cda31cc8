' Forwards the doc string unchanged to ExcluirParcelasDao and returns its Boolean result. Failures
' are rethrown as ExcluirAreceberExceptions carrying only the original message.
Imports Financeiro.DAL

Public Class ExcluirParcelasBo

    Dim _Excluir As ExcluirParcelasDao

    Public Function ExcluirParcelas(ByVal doc As String) As Boolean

        Try
            _Excluir = New ExcluirParcelasDao
            ExcluirParcelas = _Excluir.ExcluirParcelas(doc)

        Catch ex As Exception
            Throw New ExcluirAreceberExceptions(ex.Message)
        Finally
            _Excluir = Nothing
            GC.Collect()
        End Try
    End Function
End Class
