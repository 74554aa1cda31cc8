''' <summary>
''' Rows of KEY_PERMIS (ID, CModulo, CUsuario, Permis01 to Permis30). ObterPermissaoUsuarioAoModulo
''' gives a user's row for one module, named as in KEY_MODULO.NModulo or, when the name is empty,
''' by its code; ObterPermissaoUsuarioAoS gives every row.
''' </summary>
Public Class ObterPermissaoUsuarioAoModuloDao
    Public Function ObterPermissaoUsuarioAoModulo(ByVal CUsuario As Integer, ByVal NModulo As String, ByVal CModulo As Integer) As DataTable
        If NModulo.Trim() <> "" Then
            Return Tabela("SELECT KEY_PERMIS.* FROM KEY_PERMIS INNER JOIN KEY_MODULO ON KEY_PERMIS.CModulo = KEY_MODULO.CModulo " &
                          "WHERE KEY_PERMIS.CUsuario = ? AND KEY_MODULO.NModulo = ?", CUsuario, NModulo.Trim())
        End If
        Return Tabela("SELECT * FROM KEY_PERMIS WHERE CUsuario = ? AND CModulo = ?", CUsuario, CModulo)
    End Function

    Public Function ObterPermissaoUsuarioAoS() As DataTable
        Return Tabela("SELECT * FROM KEY_PERMIS ORDER BY CUsuario, CModulo")
    End Function
End Class
