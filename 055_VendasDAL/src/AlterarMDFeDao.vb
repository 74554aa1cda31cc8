' Updates one row of the MDFe table inside a ReadCommitted transaction, writing only the columns
' whose arguments carry a value. AlterarMDFe records each column prefix in Campos with either "?"
' or "", and adds the matching OleDb parameter in the same step. The non-empty pairs are then
' joined into the SET list, and DOC is bound last for the WHERE clause. OleDb binds "?" by
' position, so the AddWithValue calls must follow the order in which the loop emits columns. The
' method returns True or throws.
Option Explicit On

Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar


Public Class AlterarMDFeDao

    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Finally disposes this and sets it to Nothing, so an instance of the class handles a single
    ''' update call.
    ''' </summary>
    Private Command As New OleDbCommand

    Public Function AlterarMDFe(ByVal DOC As String, ByVal SITUACAO As String, Optional ByVal DEMIS As Date? = Nothing, _
                                Optional ByVal dhRecbto As Date? = Nothing, Optional ByVal protocolo As String = "", Optional ByVal CHAVEMDFE As String = "", Optional ByVal CaminhoMDFE As String = "") As Boolean

        Dim retorno As Boolean = False

        Try

            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = connection

            With Command
                .Connection = connection
                .CommandType = CommandType.Text

                Dim SQL As String = ""
                ' Eight rows of (column prefix, placeholder), but only rows 0 to 6 are filled. Row
                ' 7 stays Nothing, which VB string comparison treats as "", so the loop skips it.
                Dim Campos(7, 1)
                Dim indice As Integer = 0
                Dim ValoresDois As Object = ""
                Dim Valores As Object = ""


#Region "Parametros"
                Campos(0, 0) = "DOC="
                ' Val reads the leading number, so "000123" is written. A blank or non-numeric DOC
                ' leaves the column out of the SET list.
                If Val(DOC) <> 0 Then
                    Campos(0, 1) = "?"
                    .Parameters.AddWithValue("?", DOC)
                Else
                    Campos(0, 1) = ""
                End If
                Campos(1, 0) = "SITUACAO="
                If SITUACAO.Trim <> "" Then
                    Campos(1, 1) = "?"
                    .Parameters.AddWithValue("?", SITUACAO.ToString.Trim)
                Else
                    Campos(1, 1) = ""
                End If
                Campos(2, 0) = "dhRecbto="
                ' A Date? without a value boxes to Nothing and IsDate returns False, so omitted
                ' dates are not written.
                If IsDate(dhRecbto) Then
                    Campos(2, 1) = "?"
                    .Parameters.AddWithValue("?", dhRecbto)
                Else
                    Campos(2, 1) = ""
                End If
                Campos(3, 0) = "DEMIS="
                If IsDate(DEMIS) Then
                    Campos(3, 1) = "?"
                    .Parameters.AddWithValue("?", DEMIS)
                Else
                    Campos(3, 1) = ""
                End If
                Campos(4, 0) = "protocolo="
                If protocolo.Trim <> "" Then
                    Campos(4, 1) = "?"
                    .Parameters.AddWithValue("?", protocolo.ToString.Trim)
                Else
                    Campos(4, 1) = ""
                End If

                Campos(5, 0) = "CHAVEMDFE="
                If CHAVEMDFE.Trim <> "" Then
                    Campos(5, 1) = "?"
                    .Parameters.AddWithValue("?", CHAVEMDFE.ToString.Trim)
                Else
                    Campos(5, 1) = ""
                End If
                Campos(6, 0) = "CaminhoMDFE="
                If CaminhoMDFE.Trim <> "" Then
                    Campos(6, 1) = "?"
                    .Parameters.AddWithValue("?", CaminhoMDFE.ToString.Trim)
                Else
                    Campos(6, 1) = ""
                End If

                ' Campos.Length is 16 here, so the loop runs from 0 to 7. Each filled row appends
                ' text such as "DOC=?," in the same order its parameter was added.
                For indice = 0 To (Campos.Length / 2) - 1
                    If Campos(indice, 1) <> "" Then
                        ValoresDois = ValoresDois & Campos(indice, 0) & Campos(indice, 1) & ","
                    End If
                Next
                ' For "DOC=?,SITUACAO=?," (17 characters), es is 16, which is the length without
                ' the trailing comma that the Right check looks for.
                Dim es As Integer = ValoresDois.ToString.Length - 1
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(ValoresDois, 1) = "," Then
                    ValoresDois = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(ValoresDois, es)
                End If
                SQL = "UPDATE MDFe Set " & ValoresDois & " Where  DOC=?"
                ' Added after all SET values so that it binds to the final "?" in the WHERE
                ' clause.
                .Parameters.AddWithValue("?", DOC)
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
            ' Callers receive a plain Exception carrying only the original message; the original
            ' type and stack trace are lost.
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
