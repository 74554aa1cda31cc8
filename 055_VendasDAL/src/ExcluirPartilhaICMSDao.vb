' Removes the ICMS sharing rows for one combination of origin state, destination state and person
' type, in a single transaction on the shared connection. It returns True after the commit and
' rethrows only the message on error.
Imports GENERIC.Bll
Public Class ExcluirPartilhaICMSDao

    Private _transacao As Global.System.Data.OleDb.OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    Private Command As New Global.System.Data.OleDb.OleDbCommand
    Public Function ExcluirPartilhaICMS(ufOrigem As String, ufDestino As String, tipo_pessoa As String) As Boolean
        Dim resultado As Boolean = False
        Try
            Loguin.DAL.Conexao.Conectar()

            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
            Command.Connection = Loguin.DAL.Conexao.connection

            ' The three trimmed values bind to the placeholders in order: origin, destination,
            ' person type; swapping the AddWithValue calls would swap the filter.
            Command.CommandText = "Delete  from PARTILHA_ICMS WHERE ICMS_ORIGEM=? and ICMS_DESTINO=? and tipo_pessoa=?"
            Command.Parameters.AddWithValue("?", ufOrigem.Trim)
            Command.Parameters.AddWithValue("?", ufDestino.Trim)
            Command.Parameters.AddWithValue("?", tipo_pessoa.Trim)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()

            ' A combination with no rows still commits and returns True, so the result does not
            ' tell whether anything was deleted.
            _transacao.Commit()
            resultado = True
            Return resultado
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

            Loguin.DAL.Conexao.Desconectar()
        End Try
    End Function

End Class
