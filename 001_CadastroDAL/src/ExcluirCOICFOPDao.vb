' Deletes a single COICFOP row by its ID inside a ReadCommitted transaction on the shared Conexao
' connection, and returns True once the delete commits. The Finally block then disposes the
' transaction and the command and disconnects, whether the delete succeeded or not.
Imports Loguin.DAL
Imports Key.Entidades
Imports GENERIC.BLL
Imports System.Data.OleDb

Public Class ExcluirCOICFOPDao

    Dim _transacao As OleDbTransaction = Nothing
    Private resultado As Boolean = False
    Private Command As OleDbCommand = New OleDbCommand

    Public Function ExcluirCOICFOP(id As Integer) As Boolean
        Dim resulto As Boolean = False
        Try
            ' An id of zero or below returns False before any connection is opened, but the
            ' Finally block still runs, so the command is disposed here too.
            If id <= 0 Then Return False
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(System.Data.IsolationLevel.ReadCommitted) 'abre uma transação no BD
            Command.Connection = Conexao.connection
            Command.CommandText = "Delete  from COICFOP WHERE ID=?"
            Command.Parameters.AddWithValue("?", id)
            Command.Transaction = _transacao
            ' The affected-row count is discarded, so True means the statement committed, not that
            ' a row with this ID existed.
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            resulto = True
            Return resulto
        Catch ex As Exception
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            If Command IsNot Nothing Then
                ' Command is disposed and set to Nothing, so each instance supports only one call
                ' to ExcluirCOICFOP.
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function

   
End Class
