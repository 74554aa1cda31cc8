' Loads one user from KEY_USUARIO into a Key_Usuario, choosing the filter by which arguments are
' supplied: name and password when a password is given, otherwise the user code when it is
' positive, otherwise the name alone. Columns are copied as text into the entity, with fallbacks
' for an empty DSenha and an unreadable CCusto. The result is Nothing when no row matches.
Imports Loguin.Entidades

Public Class UsuarioDao
    Private Command As OleDb.OleDbCommand = New OleDb.OleDbCommand
    Public Function ObterUsuarioPeloUsuarioESenha(ByVal nomeusuario As String, Optional ByVal senha As String = "", Optional ByVal cUsuario As Integer = 0) As Key_Usuario
        Try
            Command = New OleDb.OleDbCommand
            Conectar()
            Command.Connection = connection
            If senha.Trim <> "" Then
                Command.CommandText = "SELECT * FROM KEY_USUARIO WHERE NUSUARIO=@nomeusuario AND SENHA=@senha"
                ' OleDb binds parameters by position, not by name, so the add order must follow
                ' the order of the markers in the text; the names given here need not match them.
                Command.Parameters.AddWithValue("@NUSUARIO", nomeusuario.Trim)
                Command.Parameters.AddWithValue("@SENHA", senha.Trim)

            Else
                If cUsuario > 0 Then
                    Command.CommandText = "SELECT * FROM KEY_USUARIO WHERE CUSUARIO=@cUsuario"
                    Command.Parameters.AddWithValue("@cUsuario", cUsuario)

                Else
                    Command.CommandText = "SELECT * FROM KEY_USUARIO WHERE NUSUARIO=@nomeusuario"
                    Command.Parameters.AddWithValue("@NUSUARIO", nomeusuario.Trim)

                End If
            End If

            Dim Reader As OleDb.OleDbDataReader = Command.ExecuteReader
            Dim key_Usuario As Key_Usuario = Nothing
            ' Each row replaces the previous object, so with several matches the last row read is
            ' returned.
            While Reader.Read()
                key_Usuario = New Key_Usuario
                key_Usuario.CUsuario = Convert.ToInt32(Reader("CUsuario"))
                key_Usuario.NUsuario = Reader("Nusuario").ToString
                key_Usuario.Senha = Reader("senha").ToString
                DirectCast(key_Usuario, IntCClifor).CCLifor = Reader("CClifor").ToString
                key_Usuario.Dias = Reader("Dias").ToString
                ' An empty DSenha is replaced by today's date in short format.
                If Not IsDBNull(Reader("DSenha").ToString) AndAlso Not String.IsNullOrEmpty(Reader("DSenha").ToString) Then
                    key_Usuario.DSenha = Reader("DSenha").ToString
                Else

                    key_Usuario.DSenha = FormatDateTime(Date.Now, DateFormat.ShortDate)
                End If
                key_Usuario.Admin = Reader("Admin").ToString
                key_Usuario.Depart = Reader("Depart").ToString
                key_Usuario.TerminalLog = Reader("TerminalLog").ToString
                key_Usuario.Logado = Reader("Logado").ToString
                key_Usuario.ObsLog = Reader("ObsLog").ToString
                key_Usuario.Obs = Reader("Obs").ToString
                key_Usuario.Desab = Reader("Desab").ToString
                ' If reading or assigning CCusto fails, it defaults to 1.
                Try
                    key_Usuario.CCusto = Reader("CCusto").ToString
                Catch ex As Exception
                    key_Usuario.CCusto = 1
                End Try
                key_Usuario.BANCO = Reader("BANCO").ToString
                key_Usuario.LOCAL = Reader("LOCAL").ToString

            End While
            Reader.Close()
            Return key_Usuario


        Catch ex As Exception
            ' Rethrows with the original stack trace.
            Throw
        Finally
            ' Failures while cancelling are swallowed, so they cannot replace the original
            ' exception; the command is only cancelled and cleared here, not disposed.
            Try
                If Command IsNot Nothing Then
                    Command.Cancel()
                    Command = Nothing
                End If
            Catch ex As Exception
            End Try
            GC.Collect()
            Desconectar()

        End Try
    End Function

End Class
