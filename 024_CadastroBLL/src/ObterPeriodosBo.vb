' Filters by periodo through ObterPeriodosDao and returns its DataTable, creating the DAO per call
' and releasing it in Finally.
Imports Key.Entidades
Imports Cadastro.DAL


Public Class ObterPeriodosBo
    Private _Relacao As ObterPeriodosDao
    Dim relacao As New DataTable
    Public Function ObterPeriodos(Optional ByVal periodo As String = "") As DataTable
        Try
            _Relacao = New ObterPeriodosDao
            relacao = _Relacao.ObterPeriodos(periodo)
            If relacao Is Nothing Then
                Throw New ObterFormasDeParcelamentoExceptions
            End If
            Return relacao
        Catch ex As Exception
            ' Nothing results and DAO errors both surface as ObterFormasDeParcelamentoExceptions.
            Throw New ObterFormasDeParcelamentoExceptions(ex.Message)
        Finally
            _Relacao = Nothing
            GC.Collect()
        End Try
    End Function
End Class
