Imports Loguin.DAL
Imports Loguin.Entidades

''' <summary>
''' Finds the user who logs in, by name and password (the password as the screens encrypt it), or
''' by name alone, or by code when the name is empty, through UsuarioDao. A user that is not found
''' raises UsuarioNaoCadastradoException ("Usuário ou Senha incorretos"); a user found but disabled
''' (Desab) raises SemPermissoesParaOUsuarioNaoCadastradoException. Database errors reach the
''' caller as they are.
''' </summary>
Public Class LoguinBO
    Private _usuarioDao As UsuarioDao

    Public Function ObterUsuarioParaLogar(ByVal nomeusuario As String, Optional ByVal senha As String = "", Optional ByVal cUsuario As Integer = 0) As Key_Usuario
        Try
            _usuarioDao = New UsuarioDao()
            Dim usuario As Key_Usuario = _usuarioDao.ObterUsuarioPeloUsuarioESenha(nomeusuario, senha, cUsuario)
            If usuario Is Nothing Then
                Throw New UsuarioNaoCadastradoException("Usuário ou Senha incorretos.")
            End If
            If usuario.Desab Then
                Throw New SemPermissoesParaOUsuarioNaoCadastradoException("Usuário desabilitado.")
            End If
            Return usuario
        Finally
            _usuarioDao = Nothing
        End Try
    End Function
End Class
