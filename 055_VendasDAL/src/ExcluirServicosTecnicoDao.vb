' Deletes technician service rows, choosing the filter from the arguments that are set, inside a
' transaction on the shared connection. It then commits, or rolls back and rethrows, and always
' disconnects in Finally.
Imports GENERIC.Bll
Public Class ExcluirServicosTecnicoDao

    Private _transacao As Global.System.Data.OleDb.OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    Private Command As New Global.System.Data.OleDb.OleDbCommand
    Public Function ExcluirServicosTecnico(ID As Integer, Optional CServ As Integer = 0, Optional Doc As String = "") As Boolean
        Dim resultado As Boolean = False
        Try
            Loguin.DAL.Conexao.Conectar()

            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
            Command.Connection = Loguin.DAL.Conexao.connection
            ' A positive ID takes precedence: only that row is deleted, and CServ and Doc are
            ' ignored.
            If ID > 0 Then

                Command.CommandText = "Delete  from Servicos_Tecnico WHERE ID=?"
                Command.Parameters.AddWithValue("?", ID)
            ElseIf ID > 0 AndAlso CServ > 0 Then

                Command.CommandText = "Delete  from Servicos_Tecnico WHERE CServ=? and Doc=?"
                Command.Parameters.AddWithValue("?", CServ)
                Command.Parameters.AddWithValue("?", Doc)
            ElseIf Doc.Trim <> "" AndAlso CServ = 0 Then

                ' With ID 0 or less, a non-blank Doc and CServ 0 remove every service on the
                ' document.
                Command.CommandText = "Delete  from Servicos_Tecnico WHERE   Doc=?"
                Command.Parameters.AddWithValue("?", Doc)
            ElseIf Doc.Trim <> "" AndAlso CServ > 0 Then

                ' A non-blank Doc with a positive CServ narrows the delete to that service on that
                ' document; Doc is bound untrimmed.
                Command.CommandText = "Delete  from Servicos_Tecnico WHERE CServ=? and Doc=?"
                Command.Parameters.AddWithValue("?", CServ)
                Command.Parameters.AddWithValue("?", Doc)
            End If

            ' Whichever branch ran, its statement is executed under the transaction and its
            ' parameters are cleared here.
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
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
