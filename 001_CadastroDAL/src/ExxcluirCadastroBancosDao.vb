' Deletes one bank record from the Bco table by its CBco code inside a ReadCommitted transaction,
' returning True after commit.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao

Public Class ExxcluirCadastroBancosDao
    Private _transacao As OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    Dim Command As New OleDbCommand


    Public Function ExxcluirCadastroBancos(CBco As Integer) As Boolean
        ExxcluirCadastroBancos = False
        Try

            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            Command.CommandText = "Delete  from Bco WHERE CBco=?"
            Command.Parameters.AddWithValue("?", CBco)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            ExxcluirCadastroBancos = True
        Catch ex As Exception
            ' On error the delete is rolled back and the message is rethrown as a plain Exception.
            ' The Finally block then disposes the transaction and command and calls Desconectar.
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
