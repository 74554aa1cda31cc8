' Adds one trimmed NCM code to the ISENTOS table inside a ReadCommitted transaction on the shared
' Conexao connection. It commits on success. On error it rolls back and rethrows only the message,
' and it always disposes and disconnects afterwards, leaving the instance without a command.
Imports Loguin.DAL

Public Class AdicionarMonofasicosDao
    Dim _transacao As OleDb.OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False

    Dim Command As New OleDb.OleDbCommand

    Public Function AdicionarMonofasicos(oNCM As String) As Boolean
        Dim r As Boolean = False
        Try

            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                .CommandText = "INSERT INTO ISENTOS (NCM) VALUES (?)"

                ' A blank code is still inserted, as an empty string, because there is no check
                ' for it.
                Command.Parameters.AddWithValue("?", oNCM.Trim)

                .Transaction = _transacao
                .ExecuteNonQuery()


            End With
            _transacao.Commit()

            _retvalor = True
            r = True

            Return r

        Catch ex As Exception
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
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

            Conexao.Desconectar()
        End Try


    End Function

End Class
