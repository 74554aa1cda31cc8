''' <summary>
''' Grants or withdraws one permission (Permis01 to Permis30) of the KEY_PERMIS row ID.
''' </summary>
Public Class AlterarPermissaoUsuarioDao
    Public Function AlterarPermissaoUsuario(ByVal ID As Integer, ByVal Permis As String, ByVal Status As Boolean) As Boolean
        Return Executar("UPDATE KEY_PERMIS SET " & ColunaPermis(Permis) & " = ? WHERE ID = ?", Status, ID) > 0
    End Function
End Class
