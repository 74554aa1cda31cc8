' Loads a DataSet through ObterRelacaoAppDao and returns it, raising ObterItemLeiExceptions on
' failure or Nothing.
Imports Cadastro.DAL

Public Class ObterRelacaoAppBo
    Private _ObterRelacaoAppDao As ObterRelacaoAppDao
    Private relacao As New DataSet
    Public Function ObterRelacaoApp() As DataSet
        Try
            ' The field still points at the DataSet returned by the previous call, so Clear
            ' empties that caller-held DataSet before a new one is fetched.
            relacao.Clear()
            relacao = New DataSet
            _ObterRelacaoAppDao = New ObterRelacaoAppDao
            relacao = _ObterRelacaoAppDao.ObterRelacaoApp()
            If relacao Is Nothing Then
                Throw New ObterItemLeiExceptions
            End If
            Return relacao
        Catch ex As Exception
            Throw New ObterItemLeiExceptions(ex.Message)
        Finally
            _ObterRelacaoAppDao = Nothing
            GC.Collect()
        End Try
    End Function
End Class
