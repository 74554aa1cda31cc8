' Deletes a single Talao row by ID in a ReadCommitted transaction on the shared Conexao
' connection, and returns True after the commit. The Finally block disposes the transaction and
' command and disconnects on every path.
Imports Loguin.DAL
Imports Key.Entidades
Imports GENERIC.BLL
Imports System.Data.OleDb

Public Class ExcluirFolhaTalaoDao

    Dim _transacao As OleDbTransaction = Nothing
    Private resultado As Boolean = False
    Private Command As OleDbCommand = New OleDbCommand

    Public Function ExcluirFolhaTalao(id As Integer) As Boolean
        Dim resulto As Boolean = False

        Try
            ' No range check is done on id, so 0 or a negative value still reaches the DELETE. It
            ' matches nothing and the call returns True.
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(System.Data.IsolationLevel.ReadCommitted) 'abre uma transação no BD

            Command.Connection = Conexao.connection
            Command.CommandText = "Delete  from Talao WHERE ID=?"
            Command.Parameters.AddWithValue("?", id)
            Command.Transaction = _transacao
            ' The affected-row count is not examined.
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            resulto = True
            Return resulto
        Catch ex As Exception
            _transacao.Rollback()
            ' A failure is rethrown as a plain Exception that keeps only the original message.
            Throw New Exception(ex.Message)
        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                ' Clearing Command limits each instance to one ExcluirFolhaTalao call.
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function

    
End Class
