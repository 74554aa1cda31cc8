Imports System.Data.OleDb

''' <summary>
''' Records a user's session in KEY_USUARIO: the computer (TerminalLog), the text that describes
''' the login or logoff (ObsLog) and whether the user is logged in (Logado). True when the user's
''' row was changed.
''' </summary>
Public Class AlterarStatusSecaoUsuarioDao

    Public Function SalvarAlteracoesStatusSecaoUsuarioDao(ByVal TerminalLog As String, ByVal CUsuario As Integer, ByVal ObsLog As String, ByVal Logado As Boolean) As Boolean
        Try
            Conectar()
            Using command As New OleDbCommand With {.Connection = connection, .CommandText = "UPDATE KEY_USUARIO SET TerminalLog = ?, ObsLog = ?, Logado = ? WHERE CUsuario = ?"}
                command.Parameters.AddWithValue("?", Left(TerminalLog.Trim(), 50))
                command.Parameters.AddWithValue("?", Left(ObsLog.Trim(), 200))
                command.Parameters.AddWithValue("?", Logado)
                command.Parameters.AddWithValue("?", CUsuario)
                Return command.ExecuteNonQuery() > 0
            End Using
        Finally
            Desconectar()
        End Try
    End Function
End Class
