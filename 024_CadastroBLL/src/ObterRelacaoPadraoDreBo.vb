' Fetches a DataTable with no filters through ObterRelacaoPadraoDreDao. Errors and Nothing results
' become ObterRelacaoPadraoDreExceptions.
Imports Cadastro.DAL


Public Class ObterRelacaoPadraoDreBo
    Private _RelacaoPD As ObterRelacaoPadraoDreDao
    Dim relacaoCFOP As New DataTable
    Public Function ObterRelacaoPadraoDre() As DataTable
        Try
            _RelacaoPD = New ObterRelacaoPadraoDreDao
            relacaoCFOP = _RelacaoPD.ObterRelacaoPadraoDre()
            If relacaoCFOP Is Nothing Then
                Throw New ObterRelacaoPadraoDreExceptions
            End If
            Return relacaoCFOP
        Catch ex As Exception
            Throw New ObterRelacaoPadraoDreExceptions(ex.Message)
        Finally
            _RelacaoPD = Nothing
            GC.Collect()
        End Try
    End Function

End Class
