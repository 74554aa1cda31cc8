' Fetches products related to Cprod through ObterRelacaoProdutosSimilaresDao and returns the
' DataTable. Failures become ObterItemLeiExceptions.
Imports Cadastro.DAL

Public Class ObterRelacaoProdutosSimilaresBo
    Private _ObterI As ObterRelacaoProdutosSimilaresDao
    Dim relacao As New DataTable
    Public Function ObterRelacaoProdutosSimilares(Optional Cprod As Integer = 0) As DataTable
        Try
            _ObterI = New ObterRelacaoProdutosSimilaresDao
            relacao = _ObterI.ObterRelacaoProdutosSimilares(Cprod)
            If relacao Is Nothing Then
                Throw New ObterItemLeiExceptions
            End If
            Return relacao
        Catch ex As Exception
            ' Also catches the Nothing-result exception, so one type reaches callers.
            Throw New ObterItemLeiExceptions(ex.Message)
        Finally
            _ObterI = Nothing
            GC.Collect()
        End Try
    End Function
End Class
