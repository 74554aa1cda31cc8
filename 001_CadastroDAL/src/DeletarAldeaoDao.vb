' Deletes one Aldeoes row by id_aldeao inside a read-committed transaction on the Conexao
' connection and returns True once the transaction is committed. On failure it rolls back and
' rethrows the message in a new Exception. The Finally block disposes the transaction and the
' command, then calls Conexao.Desconectar whatever the outcome.
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class DeletarAldeaoDao

    Private _transacao As OleDbTransaction = Nothing
    Private resultado As Boolean = False
    Private Command As OleDbCommand = New OleDbCommand


    Public Function DeletarAldeao(ByVal id As Integer) As Boolean
        Dim resultado As Boolean = False

        Try
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection
            Command.CommandText = "Delete  from Aldeoes WHERE id_aldeao=?"
            ' OleDb binds the ? placeholder by position, so this single parameter fills id_aldeao;
            ' the Clear that follows leaves the command with no leftover parameters.
            Command.Parameters.AddWithValue("?", id)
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
            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()
        End Try

    End Function

End Class
