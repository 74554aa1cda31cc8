Imports System.Data.OleDb

''' <summary>
''' Stores a user's new password (already encrypted by the caller), the date it expires (DSenha)
''' and the days a password stays valid (Dias). True when the user's row was changed.
''' </summary>
Public Class AlteracaoSenhaDao

    Public Function SalvarNovaSenhaDao(ByVal Senha As String, ByVal CUsuario As Integer, ByVal DSenha As Date, ByVal Dias As Integer) As Boolean
        Try
            Conectar()
            Using command As New OleDbCommand With {.Connection = connection, .CommandText = "UPDATE KEY_USUARIO SET Senha = ?, DSenha = ?, Dias = ? WHERE CUsuario = ?"}
                command.Parameters.AddWithValue("?", Senha.Trim())
                command.Parameters.AddWithValue("?", DSenha)
                command.Parameters.AddWithValue("?", Dias)
                command.Parameters.AddWithValue("?", CUsuario)
                Return command.ExecuteNonQuery() > 0
            End Using
        Finally
            Desconectar()
        End Try
    End Function
End Class
