' Deletes every TMP_POS row whose Doc equals the trimmed argument, inside its own ReadCommitted
' transaction on the shared Conexao connection, then disposes the transaction and command and
' disconnects.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Key.Entidades
Imports Loguin.DAL
Imports GENERIC.BLL
Public Class Excluir_TMP_POS_Dao
    Dim _transacao As OleDb.OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    Dim Command As New OleDb.OleDbCommand

    Public Function Excluir_TMP_POS(ByVal Doc As String) As Boolean
        Dim retvalor As Boolean = False
        Try
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection
            '---------------------------------------------------------------------------------------------------
            Command.CommandText = "Delete  from TMP_POS WHERE  Doc=?"
            Command.Parameters.AddWithValue("?", Doc.Trim)
            Command.Transaction = _transacao
            ' The affected row count is ignored, so the method returns True even when no row
            ' matched; a database error is rolled back and rethrown with only its message.
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            retvalor = True
            Return retvalor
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
