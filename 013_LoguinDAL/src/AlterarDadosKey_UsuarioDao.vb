' Writes changes to users in KEY_USUARIO through the shared connection of Conexao. Each method
' opens the connection with Conectar, runs one command with positional ? parameters, and closes it
' with Desconectar in Finally, whether the update succeeds or throws. The full update builds its
' SET list at run time from the fields that pass their test, so each column and its value must be
' added together, and the user's key is bound last for the WHERE.
Imports System.Data.OleDb

''' <summary>
''' Changes a user of KEY_USUARIO. AlterarDadosKey_Usuario takes the same values as
''' AdicionarKey_UsuarioDao.AdicionarKey_Usuario and, as it does, writes a text only when it is not
''' blank and a number only when it is above zero; Admin, Logado and Desab are always written.
''' AlterarDadosKey_Usuario_Status only sets Desab. Both return True when the user's row was
''' changed.
''' </summary>
Public Class AlterarDadosKey_UsuarioDao

    Public Function AlterarDadosKey_Usuario(ByVal CUsuario As Integer,
                                   ByVal NUsuario As String,
                                   ByVal Senha As String,
                                   ByVal Dias As Integer,
                                   ByVal CCliFor As Integer,
                                   ByVal Adm As Boolean,
                                   ByVal Depart As String,
                                   ByVal TerminalLog As String,
                                   ByVal ModuloLog As String,
                                   ByVal Logado As Boolean,
                                   ByVal ObsLog As String,
                                   ByVal Obs As String,
                                   ByVal Desab As Boolean,
                                   ByVal CCusto As Integer,
                                   ByVal BANCO As String,
                                   ByVal LOCAL As String,
                          Optional ByVal DSenha As Date? = Nothing) As Boolean
        Try
            Conectar()
            Using command As New OleDbCommand()
                command.Connection = connection
                Dim campos As New List(Of String)
                ' Adds the column to the SET list and its value to the parameters in the same
                ' call. OleDb binds each ? by its position, so this keeps every value lined up
                ' with its column, whichever fields are skipped.
                Dim Campo = Sub(nome As String, incluir As Boolean, valor As Object)
                                If Not incluir Then Exit Sub
                                campos.Add(nome & " = ?")
                                command.Parameters.AddWithValue("?", valor)
                            End Sub

                ' Each text argument is trimmed before its test, so it must be a string and not
                ' Nothing. NUsuario, BANCO and LOCAL are tested trimmed but written as given.
                Campo("NUsuario", NUsuario.Trim() <> "", NUsuario)
                Campo("Senha", Senha.Trim() <> "", Senha.Trim())
                Campo("Dias", Dias > 0, Dias)
                Campo("DSenha", DSenha.HasValue, DSenha.GetValueOrDefault())
                Campo("CCliFor", CCliFor > 0, CCliFor)
                Campo("CCusto", CCusto > 0, CCusto)
                ' Admin, Logado and Desab always pass, so the SET list is never empty even when
                ' every other field is skipped.
                Campo("[Admin]", True, Adm)
                ' Texts are cut to 50 characters after trimming; ObsLog is cut to 200.
                Campo("Depart", Depart.Trim() <> "", Left(Depart.Trim(), 50))
                Campo("TerminalLog", TerminalLog.Trim() <> "", Left(TerminalLog.Trim(), 50))
                ' Val reads the number at the start of the text. "3" passes and is written as "3",
                ' while "" or "abc" give 0 and leave the column unchanged.
                Campo("ModuloLog", Val(ModuloLog) > 0, ModuloLog)
                Campo("Logado", True, Logado)
                Campo("Obs", Obs.Trim() <> "", Left(Obs.Trim(), 50))
                Campo("[Desab]", True, Desab)
                Campo("BANCO", BANCO.Trim() <> "", BANCO)
                Campo("[LOCAL]", LOCAL.Trim() <> "", LOCAL)
                Campo("ObsLog", ObsLog.Trim() <> "", Left(ObsLog.Trim(), 200))

                command.CommandText = "UPDATE KEY_USUARIO SET " & String.Join(", ", campos) & " WHERE CUsuario = ?"
                ' Added after every SET value, so it matches the last ? in the WHERE.
                command.Parameters.AddWithValue("?", CUsuario)
                Return command.ExecuteNonQuery() > 0
            End Using
        Finally
            Desconectar()
        End Try
    End Function

    Public Function AlterarDadosKey_Usuario_Status(ByVal CUsuario As Integer, ByVal Desab As Boolean) As Boolean
        Try
            Conectar()
            Using command As New OleDbCommand With {.Connection = connection, .CommandText = "UPDATE KEY_USUARIO SET [Desab] = ? WHERE CUsuario = ?"}
                command.Parameters.AddWithValue("?", Desab)
                command.Parameters.AddWithValue("?", CUsuario)
                Return command.ExecuteNonQuery() > 0
            End Using
        Finally
            Desconectar()
        End Try
    End Function
End Class
