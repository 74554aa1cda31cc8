' Writes the fields of the PARCELA held in _Parcela back to the PARCELA row whose DOC matches,
' inside a ReadCommitted transaction. The caller assigns _Parcela and then calls AlterarParcelas.
' That method builds the SET list from the fields that pass their checks and binds the "?"
' parameters in the same order. The trimmed Doc is bound last for the WHERE clause. On failure the
' work is rolled back and rethrown as a plain Exception, and Finally always releases the
' transaction, the command and the connection.
Option Explicit On

Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar


Public Class AlterarParcelasDao

    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' This is the input for AlterarParcelas and must be assigned before the call, because every
    ''' column value is read from it.
    ''' </summary>
    Public _Parcela As PARCELA
    Private Command As New OleDbCommand

    Public Function AlterarParcelas() As Boolean

        Dim retorno As Boolean = False

        Try

            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = connection

            With Command
                .Connection = connection
                .CommandType = CommandType.Text

                Dim SQL As String = ""
                ' Six rows, but only rows 0 to 4 are filled. Row 5 stays Nothing, which the loop
                ' skips as equal to "".
                Dim Campos(5, 1)
                Dim indice As Integer = 0
                Dim ValoresDois As Object = ""
                Dim Valores As Object = ""


#Region "Parametros"
                Campos(0, 0) = "DOC="
                If _Parcela.Doc.Trim <> "" Then
                    Campos(0, 1) = "?"
                    ' Doc is cut to 12 characters here, and Origem is cut to 10 below, before
                    ' binding.
                    .Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_Parcela.Doc.Trim, 12))
                Else
                    Campos(0, 1) = ""
                End If
                Campos(1, 0) = "DVenc="
                If IsDate(_Parcela.DVenc) Then
                    Campos(1, 1) = "?"
                    .Parameters.AddWithValue("?", _Parcela.DVenc)
                Else
                    Campos(1, 1) = ""
                End If
                Campos(2, 0) = "Valor="
                ' A zero or negative amount leaves Valor unchanged, so this method cannot set a
                ' parcel's value to 0.
                If _Parcela.Valor > 0 Then
                    Campos(2, 1) = "?"
                    .Parameters.AddWithValue("?", _Parcela.Valor)
                Else
                    Campos(2, 1) = ""
                End If
                Campos(3, 0) = "Origem="
                If _Parcela.Origem.Trim <> "" Then
                    Campos(3, 1) = "?"
                    .Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_Parcela.Origem.Trim, 10))
                Else
                    Campos(3, 1) = ""
                End If
                Campos(4, 0) = "Desab="
                ' Desab is always bound, so the SET list holds at least "Desab=?" even when every
                ' other field is skipped.
                Campos(4, 1) = "?"
                .Parameters.AddWithValue("?", _Parcela.Desab)

                For indice = 0 To (Campos.Length / 2) - 1
                    If Campos(indice, 1) <> "" Then
                        ValoresDois = ValoresDois & Campos(indice, 0) & Campos(indice, 1) & ","
                    End If
                Next
                Dim es As Integer = ValoresDois.ToString.Length - 1
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(ValoresDois, 1) = "," Then
                    ValoresDois = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(ValoresDois, es)
                End If

                SQL = "UPDATE PARCELA SET " & ValoresDois & " Where DOC=?"
                ' This is the last parameter, matching the final "?" in the WHERE clause.
                .Parameters.AddWithValue("?", _Parcela.Doc.Trim)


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
