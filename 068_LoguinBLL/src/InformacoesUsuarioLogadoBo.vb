Imports Loguin.DAL

''' <summary>
''' Users as tables (InformacoesUsuarioLogadoDao): the row of the logged-in user, the list of users
''' whose name contains a text, and the code the next new user gets (AdicionarKey_UsuarioDao).
''' </summary>
Public Class InformacoesUsuarioLogadoBo
    Private _informacoes As InformacoesUsuarioLogadoDao

    Public Function ObterInformacoesUsuarioLogado(ByVal CUsuario As Integer) As DataTable
        Try
            _informacoes = New InformacoesUsuarioLogadoDao()
            Return _informacoes.ObterInformacoesUsuarioLogado(CUsuario)
        Finally
            _informacoes = Nothing
        End Try
    End Function

    Public Function ObterRelacaoUsuarios(ByVal NUsuario As String) As DataTable
        Try
            _informacoes = New InformacoesUsuarioLogadoDao()
            Return _informacoes.ObterRelacaoUsuarios(NUsuario)
        Finally
            _informacoes = Nothing
        End Try
    End Function

    Public Function ObterUltimoUsuario() As Integer
        Return New AdicionarKey_UsuarioDao().ObterUltimo()
    End Function
End Class
