Imports Key.DAL

''' <summary>
''' Grants or withdraws one permission of a KEY_PERMIS row (AlterarPermissaoUsuarioDao).
''' </summary>
Public Class AlterarPermissaoUsuarioBo
    Private _permissao As AlterarPermissaoUsuarioDao

    Public Function AlterarPermissaoUsuario(ByVal ID As Integer, ByVal Permis As String, ByVal Status As Boolean) As Boolean
        Try
            _permissao = New AlterarPermissaoUsuarioDao()
            Return _permissao.AlterarPermissaoUsuario(ID, Permis, Status)
        Finally
            _permissao = Nothing
        End Try
    End Function
End Class
