' Creates KEY_USUARIO rows: AdicionarKey_Usuario first asks ObterUltimo for the next user code
' (highest CUsuario plus one), then builds an INSERT that names only the columns that received a
' usable value, and runs it inside a ReadCommitted transaction. Both methods share the Command
' field and the module-level connection. ObterUltimo calls Desconectar and clears Command in its
' Finally, so the insert reconnects and creates a fresh command after calling it. Errors are
' rethrown as a plain Exception that carries only the original message.
Imports Extencoes_Solar.Solar.Extencao

Public Class AdicionarKey_UsuarioDao
    ''' <summary>
    ''' Held as a field so that the Catch and Finally blocks of AdicionarKey_Usuario can roll back
    ''' and dispose the same transaction the Try started.
    ''' </summary>
    Private _transacao As OleDb.OleDbTransaction = Nothing
    Private _retvalor As Boolean = False
    ''' <summary>
    ''' Shared by both methods and replaced at the start of each; every Finally disposes it and sets
    ''' it to Nothing.
    ''' </summary>
    Private Command As OleDb.OleDbCommand = New OleDb.OleDbCommand

    Public Function ObterUltimo() As Integer
        Try
            Dim Ultimo As Integer = 1
            Command = New OleDb.OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim sql As String = ""
            sql = "SELECT Max(KEY_USUARIO.CUsuario) AS MaxDeID_KEY_USUARIO FROM KEY_USUARIO "
            Command.CommandText = sql
            Dim reader As OleDb.OleDbDataReader = Command.ExecuteReader()
            While reader.Read()
                Try
                    ' On an empty table Max returns NULL, CInt of DBNull throws, and the Catch
                    ' falls back to 1; otherwise a maximum of 41 yields 42.
                    Ultimo = CInt(reader("MaxDeID_KEY_USUARIO")) + 1
                Catch ex As Exception
                    Ultimo = 1
                End Try
            End While
            reader.Close()
            Return Ultimo
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            ' Desconectar has already run by the time AdicionarKey_Usuario continues, which is why
            ' that method calls Conectar again after ObterUltimo.
            Desconectar()
        End Try
    End Function
    Public Function AdicionarKey_Usuario(ByVal NUsuario As String,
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
            Dim CUSUARIO As Integer = ObterUltimo()

            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command = New OleDb.OleDbCommand
            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim sql As String = ""

                ' Row i holds a column name in (i,0), and in (i,1) it holds "?" when a value was
                ' added or "" when the column is left out. The table is read back in row order,
                ' which must match the order in which parameters are added, because OleDb binds
                ' "?" markers by position.
                Dim vClientes(17, 1)
                Dim vCampos As Object = ""
                Dim vValores As Object = ""

                vClientes(0, 0) = "NUsuario"
                ' Tested trimmed but sent untrimmed; Senha below is sent trimmed.
                If NUsuario.Trim() <> "" Then
                    vClientes(0, 1) = "?"
                    .Parameters.AddWithValue("?", NUsuario)
                Else
                    vClientes(0, 1) = ""
                End If
                vClientes(1, 0) = "Senha"
                If Senha.Trim() <> "" Then
                    vClientes(1, 1) = "?"
                    .Parameters.AddWithValue("?", Senha.Trim())
                Else
                    vClientes(1, 1) = ""
                End If
                vClientes(2, 0) = "Dias"
                ' A zero or negative Dias leaves the column out of the INSERT.
                If Val(Dias) > 0 Then
                    vClientes(2, 1) = "?"
                    .Parameters.AddWithValue("?", Dias)
                Else
                    vClientes(2, 1) = ""
                End If
                vClientes(3, 0) = "DSenha"
                If DSenha.HasValue Then
                    vClientes(3, 1) = "?"
                    .Parameters.AddWithValue("?", DSenha)
                Else
                    vClientes(3, 1) = ""
                End If
                vClientes(4, 0) = "CCliFor"
                If CCliFor > 0 Then
                    vClientes(4, 1) = "?"
                    .Parameters.AddWithValue("?", CCliFor)
                Else
                    vClientes(4, 1) = ""
                End If
                vClientes(5, 0) = "CCusto"
                If Val(CCusto) > 0 Then
                    vClientes(5, 1) = "?"
                    .Parameters.AddWithValue("?", CCusto)
                Else
                    vClientes(5, 1) = ""
                End If
                ' Admin, Logado and Desab are always included, so the column list is never empty;
                ' the brackets quote these names as identifiers.
                vClientes(6, 0) = "[Admin]"
                vClientes(6, 1) = "?"
                .Parameters.AddWithValue("?", Adm)

                vClientes(7, 0) = "Depart"
                If Depart.Trim() <> "" Then
                    vClientes(7, 1) = "?"
                    ' Depart, TerminalLog and Obs are trimmed and cut to their first 50
                    ' characters; ObsLog below is cut to 200.
                    .Parameters.AddWithValue("?", Left(Depart.Trim(), 50))
                Else
                    vClientes(7, 1) = ""
                End If
                vClientes(8, 0) = "TerminalLog"
                If TerminalLog.Trim() <> "" Then
                    vClientes(8, 1) = "?"
                    .Parameters.AddWithValue("?", Left(TerminalLog.Trim(), 50))
                Else
                    vClientes(8, 1) = ""
                End If
                vClientes(9, 0) = "ModuloLog"
                ' Val parses the leading number of the text: "3" includes the column, while "" or
                ' "abc" gives 0 and omits it; the original string, not the number, is sent.
                If Val(ModuloLog) > 0 Then
                    vClientes(9, 1) = "?"
                    .Parameters.AddWithValue("?", ModuloLog)
                Else
                    vClientes(9, 1) = ""
                End If
                vClientes(10, 0) = "Logado"
                vClientes(10, 1) = "?"
                .Parameters.AddWithValue("?", Logado)

                vClientes(11, 0) = "Obs"
                If Obs.Trim() <> "" Then
                    vClientes(11, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Obs.Trim(), 50))
                Else
                    vClientes(11, 1) = ""
                End If

                vClientes(12, 0) = "[Desab]"
                vClientes(12, 1) = "?"
                .Parameters.AddWithValue("?", Desab)
                vClientes(13, 0) = "BANCO"
                If BANCO.Trim() <> "" Then
                    vClientes(13, 1) = "?"
                    ' BANCO and LOCAL are checked trimmed but sent as given.
                    .Parameters.AddWithValue("?", BANCO)
                Else
                    vClientes(13, 1) = ""
                End If

                vClientes(14, 0) = "[LOCAL]"
                If LOCAL.Trim() <> "" Then
                    vClientes(14, 1) = "?"
                    .Parameters.AddWithValue("?", LOCAL)
                Else
                    vClientes(14, 1) = ""
                End If
                vClientes(15, 0) = "ObsLog"
                If ObsLog.Trim() <> "" Then
                    vClientes(15, 1) = "?"
                    .Parameters.AddWithValue("?", Left(ObsLog.Trim(), 200))
                Else
                    vClientes(15, 1) = ""
                End If
                vClientes(16, 0) = "CUsuario"
                If CUSUARIO > 0 Then
                    vClientes(16, 1) = "?"
                    .Parameters.AddWithValue("?", CUSUARIO)
                Else
                    vClientes(16, 1) = ""
                End If

                Dim len As Integer
                ' Joins the names of the included rows, each followed by a comma; with only Admin,
                ' Logado, Desab and CUsuario included this gives
                ' "[Admin],Logado,[Desab],CUsuario," before the trailing comma is cut below.
                For i = 0 To 17
                    If vClientes(i, 1) <> "" Then
                        vCampos = vCampos & vClientes(i, 0) & ","
                    End If
                Next
                len = vCampos.ToString.Length - 1
                If Right(vCampos, 1) = "," Then vCampos = Left(vCampos, len)

                ' The same pass over the placeholders gives one "?" per included column in the
                ' same order, for example "?,?,?,?" for the four columns above.
                For i = 0 To 17
                    If vClientes(i, 1) <> "" Then
                        vValores = vValores & vClientes(i, 1) & ","
                    End If
                Next

                len = vValores.ToString.Length - 1
                If Right(vValores, 1) = "," Then vValores = Left(vValores, len)


                sql = "INSERT " & " INTO " & " KEY_USUARIO  (" & vCampos & ")" & " VALUES (" & vValores & ")"

                .CommandText = sql
                ' OleDb requires a command run on a connection with a pending transaction to be
                ' given that transaction, otherwise ExecuteNonQuery throws.
                .Transaction = _transacao

                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' Commits only after the single INSERT succeeded; an exception before this point goes
            ' to the Catch, which rolls back.
            _transacao.Commit()
            Return True
        Catch ex As Exception
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            ' Disposes and clears the transaction field so that the next call starts with none.
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()

        End Try
    End Function
End Class
