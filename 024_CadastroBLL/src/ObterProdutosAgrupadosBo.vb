' Fetches grouped products for CAgru, default 0, through ObterProdutosAgrupadosDao and returns the
' DataTable. Failures become ObterItemLeiExceptions.
Imports Cadastro.DAL


Public Class ObterProdutosAgrupadosBo
    Private _Obter As ObterProdutosAgrupadosDao
    Private relacao As New DataTable
    Public Function ObterProdutosAgrupados(Optional CAgru As Integer = 0) As DataTable
        Try
            _Obter = New ObterProdutosAgrupadosDao
            relacao = _Obter.ObterProdutosAgrupados(CAgru)
            If relacao Is Nothing Then
                Throw New ObterItemLeiExceptions
            End If
            Return relacao
        Catch ex As Exception
            ' Also catches the Nothing-result exception above, so one exception type reaches
            ' callers.
            Throw New ObterItemLeiExceptions(ex.Message)
        Finally
            _Obter = Nothing
            GC.Collect()
        End Try
    End Function
End Class
