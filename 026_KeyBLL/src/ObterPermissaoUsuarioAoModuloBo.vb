Imports Key.DAL

''' <summary>
''' A user's permissions in one module, named or numbered (the KEY_PERMIS row, columns Permis01 to
''' Permis30; no row when the user has none there), and every permission row of every user
''' (ObterPermissaoUsuarioAoModuloDao). Errors become ObterPermissaoUsuarioAoModuloExceptions.
''' </summary>
Public Class ObterPermissaoUsuarioAoModuloBo
    Private _permissoes As ObterPermissaoUsuarioAoModuloDao

    Public Function ObterPermissaoUsuarioAoModulo(ByVal CUsuario As Integer, ByVal NModulo As String, ByVal CModulo As Integer) As DataTable
        Try
            _permissoes = New ObterPermissaoUsuarioAoModuloDao()
            Return _permissoes.ObterPermissaoUsuarioAoModulo(CUsuario, NModulo, CModulo)
        Catch ex As Exception
            Throw New ObterPermissaoUsuarioAoModuloExceptions(ex.Message)
        Finally
            _permissoes = Nothing
        End Try
    End Function

    Public Function ObterPermissaoUsuarioAoS() As DataTable
        Try
            _permissoes = New ObterPermissaoUsuarioAoModuloDao()
            Return _permissoes.ObterPermissaoUsuarioAoS()
        Catch ex As Exception
            Throw New ObterPermissaoUsuarioAoModuloExceptions(ex.Message)
        Finally
            _permissoes = Nothing
        End Try
    End Function
End Class
