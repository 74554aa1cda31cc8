' Fetches records for Usuario, default 0, through ObterRelacaoUsuarioAppSincDao and returns the
' DataTable. Failures become ObterRelacaoAlteracoesExceptions.
Imports Cadastro.DAL

Public Class ObterRelacaoUsuarioAppSincBo
    Private _Obter As ObterRelacaoUsuarioAppSincDao
    Private relacao As New DataTable
    Public Function ObterRelacaoUsuarioAppSinc(Optional Usuario As Integer = 0) As DataTable
        Try
            _Obter = New ObterRelacaoUsuarioAppSincDao
            relacao = _Obter.ObterRelacaoUsuarioAppSinc(Usuario)
            If relacao Is Nothing Then
                Throw New ObterRelacaoAlteracoesExceptions
            End If
            Return relacao
        Catch ex As Exception
            Throw New ObterRelacaoAlteracoesExceptions(ex.Message)
        Finally
            ' Clears the result field rather than the DAO; the returned table is unaffected.
            relacao = Nothing
            GC.Collect()
        End Try
    End Function
End Class
