' Fetches change records for CClifor and NR_CAMPO through ObterRelacaoAlteracoesDao and returns
' the DataTable. Failures become ObterRelacaoAlteracoesExceptions.
Imports Cadastro.DAL

Public Class ObterRelacaoAlteracoesBo
    Private _ObterRelacaoAlteracoes As ObterRelacaoAlteracoesDao
    Private relacaoAlteracoes As New DataTable
    Public Function ObterRelacaoAlteracoes(Optional ByVal CClifor As Integer = 0,
                                           Optional ByVal NR_CAMPO As String = "") As DataTable
        Try
            _ObterRelacaoAlteracoes = New ObterRelacaoAlteracoesDao
            ' CClifor = 0 and an empty NR_CAMPO are passed unchanged; what they filter is decided
            ' by the DAO.
            relacaoAlteracoes = _ObterRelacaoAlteracoes.ObterRelacaoAlteracoes(
              CClifor, NR_CAMPO)
            If relacaoAlteracoes Is Nothing Then
                Throw New ObterRelacaoAlteracoesExceptions
            End If
            Return relacaoAlteracoes
        Catch ex As Exception
            Throw New ObterRelacaoAlteracoesExceptions(ex.Message)
        Finally
            ' Clears the result field, not the DAO; the caller's table was already captured by
            ' Return.
            relacaoAlteracoes = Nothing
            GC.Collect()
        End Try
    End Function
End Class
