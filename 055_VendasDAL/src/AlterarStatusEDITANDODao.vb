' Sets the STATUS column of a table chosen by the caller, either on rows whose Doc matches or on
' every row when DOC is blank. The table name is joined into the SQL text. STATUS and Doc are
' passed as positional "?" parameters, with STATUS first. The work runs in a ReadCommitted
' transaction, which is committed on success or rolled back before the error is rethrown as a
' plain Exception.
Option Explicit On

Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar


Public Class AlterarStatusEDITANDODao

    Private _transacao As OleDbTransaction = Nothing
    Private Command As New OleDbCommand

    Public Function AlterarStatusEDITANDO(ByVal DOC As String, ByVal TABELA As String, ByVal STATUS As String) As Boolean

        Dim retorno As Boolean = False

        Try

            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = connection

            With Command
                .Connection = connection
                .CommandType = CommandType.Text

                Dim SQL As String = ""
                ' Two rows, but only row 0 is filled. Row 1 stays Nothing, which the loop treats
                ' as "" and skips.
                Dim Campos(1, 1)
                Dim indice As Integer = 0
                Dim ValoresDois As Object = ""
                Dim Valores As Object = ""


#Region "Parametros"

                Campos(0, 0) = "STATUS="
                If STATUS.Trim <> "" Then
                    Campos(0, 1) = "?"
                    .Parameters.AddWithValue("?", STATUS)
                Else
                    Campos(0, 1) = ""
                End If
                For indice = 0 To (Campos.Length / 2) - 1
                    If Campos(indice, 1) <> "" Then
                        ValoresDois = ValoresDois & Campos(indice, 0) & Campos(indice, 1) & ","
                    End If
                Next
                Dim es As Integer = ValoresDois.ToString.Length - 1
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(ValoresDois, 1) = "," Then
                    ValoresDois = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(ValoresDois, es)
                End If
                ' A blank DOC drops the WHERE clause, so the update reaches all rows of TABELA.
                If DOC.ToString.Trim <> "" Then
                    SQL = "UPDATE " & TABELA & "  SET " & ValoresDois & " Where Doc=?"
                    ' Bound after STATUS to match the "?" order, with SET values first and the
                    ' WHERE value last.
                    .Parameters.AddWithValue("?", DOC.ToString.Trim)
                Else
                    SQL = "UPDATE " & TABELA & "  SET " & ValoresDois
                End If

#End Region

                .CommandText = SQL
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With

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
