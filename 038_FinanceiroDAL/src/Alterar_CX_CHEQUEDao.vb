' Updates one CX_CHEQUE row from the _CX_CHEQUE entity inside a ReadCommitted transaction, writing
' only the columns whose entity values are filled in. AlterarCX_CHEQUE records each column as a
' pair of SQL fragment and ? marker in a table, and adds the matching OleDb parameter at the same
' moment. It then joins the filled pairs into the SET clause. Because OleDb binds ? markers by
' position, the table order and the AddWithValue order must stay aligned. _CX_CHEQUE must be
' assigned before the call, and the method disposes Command when it finishes.
Imports System.Data

Imports Loguin.DAL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core

Public Class Alterar_CX_CHEQUEDao

    Private _transacao As OleDb.OleDbTransaction = Nothing
    ''' <summary>
    ''' Holds the new values and the ID of the row to update. Its string fields are trimmed, so any
    ''' of them being Nothing makes the update throw.
    ''' </summary>
    Public _CX_CHEQUE As CX_CHEQUE

    ''' <summary>
    ''' Created with the instance; the Finally block of AlterarCX_CHEQUE disposes it and sets it to
    ''' Nothing.
    ''' </summary>
    Private Command As New OleDb.OleDbCommand

    ''' <summary>
    ''' Returns True after the commit. Any failure is rethrown as a new Exception carrying only the
    ''' original message, so the method never returns False.
    ''' </summary>
    Public Function AlterarCX_CHEQUE() As Boolean
        Dim bRet As Boolean = False
        Try
            Conectar()

            ' The command is enlisted in this transaction just before it executes, so nothing is
            ' kept unless Commit is reached.
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = connection

            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim sql As String = ""
                ' ID | Venda | CEmit | Doc | DEmis | Banco | CCor | Valor | Agencia | OBS | Desab | NEmit | CPort | NPort | CDest | NDest | DEnv | DVenc | CVend | FOTO | DOCS_VINC | 
                Dim campos_Valor As Object(,) = New Object(21, 1) {}
                ' Each campos_Valor row holds a column fragment and its placeholder. A row whose
                ' placeholder stays empty is left out of the SET clause, so that column keeps its
                ' stored value.
                Dim i As Integer = 0
                Dim qrt As Object = ""
                Dim valor As Object = ""
                ''    ID | Venda | CEmit | Doc | DEmis | Banco | CCor | Valor | Agencia | OBS | Desab | NEmit | CPort | NPort | CDest | NDest | DEnv | DVenc | CVend
                campos_Valor(0, 0) = "Venda="
                ' A blank or all-space Venda is skipped. Otherwise the trimmed text is cut to 15
                ' characters, so a 20-character value loses its last 5.
                If _CX_CHEQUE.Venda.Trim <> "" Then
                    campos_Valor(0, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_CHEQUE.Venda.Trim, 15))
                Else
                    campos_Valor(0, 1) = ""
                End If

                campos_Valor(1, 0) = "CEmit="

                ' Numeric fields are written only when greater than zero. This method cannot set
                ' CEmit to 0 or a negative value; such values leave the column unchanged.
                If _CX_CHEQUE.CEmit > 0 Then
                    campos_Valor(1, 1) = "?"

                    .Parameters.AddWithValue("?", _CX_CHEQUE.CEmit)
                Else
                    campos_Valor(1, 1) = ""
                End If

                campos_Valor(2, 0) = "Doc="


                If _CX_CHEQUE.Doc.Trim <> "" Then
                    campos_Valor(2, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_CHEQUE.Doc.Trim, 100))
                Else
                    campos_Valor(2, 1) = ""

                End If

                campos_Valor(3, 0) = "DEmis="
                ' Nullable dates are written only when they have a value. An empty date leaves the
                ' stored date as it is rather than clearing it.
                If _CX_CHEQUE.DEmis.HasValue Then
                    campos_Valor(3, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CHEQUE.DEmis)
                Else

                    campos_Valor(3, 1) = ""
                End If

                campos_Valor(4, 0) = "Banco="
                If _CX_CHEQUE.Banco.Trim <> "" Then
                    campos_Valor(4, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_CHEQUE.Banco.Trim, 40))
                Else
                    campos_Valor(4, 1) = ""
                End If

                campos_Valor(5, 0) = "CCor="
                If _CX_CHEQUE.CCor.Trim <> "" Then
                    campos_Valor(5, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_CHEQUE.CCor.Trim, 10))
                Else
                    campos_Valor(5, 1) = ""
                End If

                campos_Valor(6, 0) = "Valor="
                If _CX_CHEQUE.Valor > 0 Then
                    campos_Valor(6, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CHEQUE.Valor)
                Else
                    campos_Valor(6, 1) = ""
                End If

                campos_Valor(7, 0) = "Agencia="
                If _CX_CHEQUE.Agencia.Trim <> "" Then
                    campos_Valor(7, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_CHEQUE.Agencia.Trim, 8))
                Else
                    campos_Valor(7, 1) = ""
                End If

                campos_Valor(8, 0) = "OBS="
                If _CX_CHEQUE.OBS.Trim <> "" Then

                    campos_Valor(8, 1) = "?"

                    .Parameters.AddWithValue("?", _CX_CHEQUE.OBS.Trim)
                Else
                    campos_Valor(8, 1) = ""
                End If

                campos_Valor(9, 0) = "Desab="

                ' Desab is the only field added unconditionally, so the SET clause always has at
                ' least one column.
                campos_Valor(9, 1) = "?"
                .Parameters.AddWithValue("?", _CX_CHEQUE.Desab)

                campos_Valor(10, 0) = "NEmit="
                If _CX_CHEQUE.NEmit.Trim <> "" Then
                    campos_Valor(10, 1) = "?"

                    .Parameters.AddWithValue("?", Left(_CX_CHEQUE.NEmit.Trim, 60))
                Else
                    campos_Valor(10, 1) = ""
                End If

                campos_Valor(11, 0) = "CPort="
                If _CX_CHEQUE.CPort > 0 Then
                    campos_Valor(11, 1) = "?"

                    .Parameters.AddWithValue("?", _CX_CHEQUE.CPort)
                Else
                    campos_Valor(11, 1) = ""
                End If

                campos_Valor(12, 0) = "NPort="
                If _CX_CHEQUE.NPort.Trim <> "" Then
                    campos_Valor(12, 1) = "?"

                    .Parameters.AddWithValue("?", Left(_CX_CHEQUE.NPort.Trim, 40))
                Else
                    campos_Valor(12, 1) = ""
                End If

                campos_Valor(13, 0) = "CDest="
                If _CX_CHEQUE.CDest > 0 Then
                    campos_Valor(13, 1) = "?"

                    .Parameters.AddWithValue("?", _CX_CHEQUE.CDest)
                Else
                    campos_Valor(13, 1) = ""
                End If

                campos_Valor(14, 0) = "NDest="
                If _CX_CHEQUE.NDest.Trim <> "" Then
                    campos_Valor(14, 1) = "?"

                    .Parameters.AddWithValue("?", Left(_CX_CHEQUE.NDest.Trim, 40))
                Else
                    campos_Valor(14, 1) = ""
                End If

                campos_Valor(15, 0) = "DEnv="
                If _CX_CHEQUE.DEnv.HasValue Then
                    campos_Valor(15, 1) = "?"

                    .Parameters.AddWithValue("?", _CX_CHEQUE.DEnv)
                Else
                    campos_Valor(15, 1) = ""
                End If

                campos_Valor(16, 0) = "DVenc="
                If _CX_CHEQUE.DVenc.HasValue Then
                    campos_Valor(16, 1) = "?"

                    .Parameters.AddWithValue("?", _CX_CHEQUE.DVenc)
                Else
                    campos_Valor(16, 1) = ""
                End If

                campos_Valor(17, 0) = "CVend="
                If _CX_CHEQUE.CVend > 0 Then
                    campos_Valor(17, 1) = "?"

                    .Parameters.AddWithValue("?", _CX_CHEQUE.CVend)
                Else
                    campos_Valor(17, 1) = ""
                End If
                ' The ID row keeps an empty placeholder, so the key never enters the SET clause.
                campos_Valor(18, 0) = "ID="
                campos_Valor(18, 1) = ""

                ' FOTO | DOCS_VINC
                campos_Valor(19, 0) = "FOTO="
                If _CX_CHEQUE.FOTO.Trim <> "" Then
                    campos_Valor(19, 1) = "?"

                    .Parameters.AddWithValue("?", Left(_CX_CHEQUE.FOTO.ToString.Trim, 255))
                Else
                    campos_Valor(19, 1) = ""
                End If

                campos_Valor(20, 0) = "DOCS_VINC="
                If _CX_CHEQUE.DOCS_VINC.Trim <> "" Then
                    campos_Valor(20, 1) = "?"

                    .Parameters.AddWithValue("?", Left(_CX_CHEQUE.DOCS_VINC.Trim, 255))
                Else
                    campos_Valor(20, 1) = ""
                End If


                ' Filled rows are joined in index order, which matches the order the parameters
                ' were added. Row 21 is never assigned and stays Nothing, which VB compares equal
                ' to an empty string, so it is skipped. With only Venda and Valor filled, qrt
                ' becomes "Venda=?,Valor=?,Desab=?,".
                For i = 0 To 21

                    If campos_Valor(i, 1) <> "" Then

                        qrt = qrt & campos_Valor(i, 0) & campos_Valor(i, 1) & ","

                    End If

                Next
                ' n is the length without the final comma. Left(qrt, n) gives
                ' "Venda=?,Valor=?,Desab=?" in the example.
                Dim n As Integer = qrt.ToString.Length - 1

                If Right(qrt, 1) = "," Then
                    qrt = Left(qrt, n)

                End If


                ' ID is concatenated into the text rather than bound, so the positional parameter
                ' list ends with the last SET value.
                sql = "UPDATE CX_CHEQUE SET " & qrt & " Where ID=" & _CX_CHEQUE.ID
                .CommandText = sql
                .Transaction = _transacao

                ' The affected-row count is ignored, so an ID matching no row still commits and
                ' returns True.
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With

            _transacao.Commit()

            bRet = True

            Return bRet

        Catch ex As Exception
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            ' This cleanup runs on both success and failure: the transaction and Command are
            ' disposed and cleared, a collection is forced, and Desconectar is called last to pair
            ' with Conectar.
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
