' Deletes one row of tabelacest by its codigo_tbc key inside a ReadCommitted transaction. It
' returns True once committed; on error it rolls back and rethrows the original message as a plain
' Exception.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao

Public Class ExcluirCestDao
    Private _transacao As OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    Dim Command As New OleDbCommand


    Public Function ExcluirCest(codigo_tbc As Integer) As Boolean
        ExcluirCest = False
        Try

            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            ' The single "?" is bound positionally to codigo_tbc. The affected-row count is not
            ' checked, so a code matching no row still commits and returns True.
            Command.CommandText = "Delete  from tabelacest WHERE codigo_tbc=?"
            Command.Parameters.AddWithValue("?", codigo_tbc)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            ExcluirCest = True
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
            Desconectar()
        End Try
    End Function

End Class
