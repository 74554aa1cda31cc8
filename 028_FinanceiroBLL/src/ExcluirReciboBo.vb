' Forwards the Doc string unchanged to ExcluirReciboDao and returns its Boolean result. Failures
' are rethrown as ExcluirReciboExceptions carrying only the original message.
Imports Financeiro.DAL

Public Class ExcluirReciboBo


    Dim _Excluir As ExcluirReciboDao

    Public Function ExcluirRecibo(ByVal Doc As String) As Boolean

        Try
            _Excluir = New ExcluirReciboDao
            ExcluirRecibo = _Excluir.ExcluirRecibo(Doc)

        Catch ex As Exception
            Throw New ExcluirReciboExceptions(ex.Message)
        Finally
            _Excluir = Nothing
            GC.Collect()
        End Try
    End Function
End Class
