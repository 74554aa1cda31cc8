' Rewrites TipoRecado, Status, obs, cusuario, nusuario and senha on the Solicit row whose Controle
' matches, in a ReadCommitted transaction. The statement is fixed, so every call writes all six
' columns, and an omitted optional argument stores an empty string. The method returns True, or it
' rolls back and throws.
Option Explicit On
Option Strict On

Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar


Public Class AlterarSolicitDao

    Private _transacao As OleDbTransaction = Nothing
    Private Command As New OleDbCommand

    Public Function AlterarSolicit(ByVal Controle As String, ByVal TipoRecado As String, ByVal Status As Boolean, Optional ByVal obs As String = "", Optional ByVal cusuario As String = "", Optional ByVal nusuario As String = "", Optional senha As String = "") As Boolean

        Dim retorno As Boolean = False

        Try

            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = connection

            ' The seven AddWithValue calls below follow the placeholder order, with Controle last
            ' for the WHERE clause.
            Command.CommandText = "UPDATE  Solicit set   TipoRecado=?,Status=?,obs=?,cusuario=?,nusuario=?,senha=? WHERE Controle=?"
            ' TipoRecado and nusuario are cut to 50 characters and senha to 100 before trimming,
            ' so trailing spaces exposed by the cut are also removed.
            Command.Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(TipoRecado.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Status)
            Command.Parameters.AddWithValue("?", obs)
            Command.Parameters.AddWithValue("?", cusuario)
            Command.Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(nusuario.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(senha.ToString, 100).Trim)
            Command.Parameters.AddWithValue("?", Controle)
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
            Desconectar()
        End Try
    End Function


End Class
