Imports Loguin.DAL

''' <summary>
''' Changes a user's password, its expiry date and its days of validity (AlteracaoSenhaDao). A
''' user that is not found raises UsuarioNaoCadastradoException.
''' </summary>
Public Class AlteracaoSenhaBo
    Private _senha As AlteracaoSenhaDao

    Public Function SalvarNovaSenhaDao(ByVal Senha As String, ByVal CUsuario As Integer, ByVal DSenha As Date, ByVal Dias As Integer) As Boolean
        Try
            _senha = New AlteracaoSenhaDao()
            If Not _senha.SalvarNovaSenhaDao(Senha, CUsuario, DSenha, Dias) Then
                Throw New UsuarioNaoCadastradoException("Usuário não encontrado.")
            End If
            Return True
        Finally
            _senha = Nothing
        End Try
    End Function
End Class
