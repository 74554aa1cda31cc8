' Removes the NCM rows that match the trimmed code in a ReadCommitted transaction on Conexao's
' connection, without checking other tables first. It returns True whenever the delete and commit
' succeed, even if no row matched. Any failure is rolled back and rethrown as a plain Exception.
Imports System.Data.OleDb
Imports Key.Entidades
Imports GENERIC.BLL
Imports Loguin.DAL
Public Class ExcluirNCMDao


    Private _transacao As OleDbTransaction = Nothing
    Private resultado As Boolean = False
    Private Command As New OleDbCommand


    Public Function ExcluirNCM(ByVal NCM As String) As Boolean
        Dim retorno As Boolean = False
        Try

            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection

            Command.CommandText = "Delete  from NCM  WHERE NCM=?"
            ' The trimmed string binds to the single positional placeholder, and OleDb ignores the
            ' "?" name.
            Command.Parameters.AddWithValue("?", NCM.Trim)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()

            Command.Parameters.Clear()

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
