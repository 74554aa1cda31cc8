' Deletes a DRE pattern from Padrao_DRE and its models from Modelos_DRE by the same id. Both
' statements share one ReadCommitted transaction on Conexao's connection, so they commit or roll
' back together. Failures are rethrown as a plain Exception carrying only the message.
Imports System.Data.OleDb
Imports Key.Entidades
Imports GENERIC.BLL
Imports Loguin.DAL

Public Class ExcluirPadraoDREDao

    Private _transacao As OleDbTransaction = Nothing
    Private resultado As Boolean = False
    Private Command As New OleDbCommand


    Public Function ExcluirPadraoDRE(ByVal id As Integer) As Boolean
        Dim retorno As Boolean = False
        Try

            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection

            Command.CommandText = "Delete  from Padrao_DRE  WHERE id=?"
            Command.Parameters.AddWithValue("?", id)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()


            ' Runs after the Padrao_DRE delete. If it fails, the Catch also rolls back that first
            ' delete.
            Command.CommandText = "Delete  from Modelos_DRE  WHERE ID_Padrao=?"
            Command.Parameters.AddWithValue("?", id)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()

            Command.Parameters.Clear()

            ' The commit happens only after both deletes succeed.
            _transacao.Commit()
            retorno = True

            Return retorno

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

            ' Runs on every path, after the transaction and command are released.
            Conexao.Desconectar()

        End Try
    End Function

End Class
