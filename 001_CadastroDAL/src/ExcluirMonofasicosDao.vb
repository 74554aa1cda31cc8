' Deletes every ISENTOS row whose NCM equals the given code, trimmed of surrounding spaces, inside
' a ReadCommitted transaction on Conexao's connection. No reference checks run first. A code with
' no matching rows still commits and returns True.
Imports System.Data.OleDb
Imports Key.Entidades
Imports GENERIC.BLL
Imports Loguin.DAL
Public Class ExcluirMonofasicosDao

    Private _ConsultaGenericaBo As ConsultaGenericaBo
    Private _transacao As OleDbTransaction = Nothing
    Private resultado As Boolean = False
    Private Command As New OleDbCommand


    Public Function ExcluirMonofasicos(ByVal oNCM As String) As Boolean
        Dim retorno As Boolean = False
        Try

            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection

            Command.CommandText = "Delete  from ISENTOS  WHERE NCM=?"
            ' Because of the trim, " 1234 " and "1234" delete the same rows. A Nothing argument
            ' throws here, before the delete runs.
            Command.Parameters.AddWithValue("?", oNCM.Trim)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()

            Command.Parameters.Clear()

            _transacao.Commit()
            retorno = True

            Return retorno

        Catch ex As Exception
            _transacao.Rollback()
            ' Errors reach the caller as a plain Exception holding only the message.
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
