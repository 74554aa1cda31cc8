' Deletes the Periodo row with the given id inside a ReadCommitted transaction on Conexao's
' connection. It returns True once the commit succeeds, whether or not a row matched. No other
' table is checked first, and any failure is rolled back and rethrown as a plain Exception holding
' only the message.
Imports System.Data.OleDb
Imports Key.Entidades
Imports GENERIC.BLL
Imports Loguin.DAL

Public Class ExcluirPeriodosDao

    Private _transacao As OleDbTransaction = Nothing
    Private resultado As Boolean = False
    ''' <summary>
    ''' Disposed and set to Nothing in Finally, so an instance supports one call.
    ''' </summary>
    Private Command As New OleDbCommand


    Public Function ExcluirPeriodos(ByVal id As Integer) As Boolean
        Dim retorno As Boolean = False
        Try

            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection

            Command.CommandText = "Delete  from Periodo WHERE id=?"
            Command.Parameters.AddWithValue("?", id)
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

            Conexao.Desconectar()

        End Try
    End Function

End Class
