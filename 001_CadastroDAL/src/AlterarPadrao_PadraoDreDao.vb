' Sets the uso flag of one Padrao_DRE row, and also its id when that id is positive, inside a
' read-committed transaction on the shared connection that Conectar opens and Desconectar closes.
' The column list is built from a small table of column/placeholder pairs. A parameter is added
' for each placeholder in the same order, and the row id is bound once more at the end for the
' WHERE clause. Success commits and returns True; any failure rolls back and rethrows.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports GENERIC.BLL
Public Class AlterarPadrao_PadraoDreDao

    Dim _transacao As OleDbTransaction = Nothing
    Dim Command As New OleDbCommand

    Public Function AlterarPadrao_PadraoDre(ByVal id As Integer, ByVal uso As Boolean) As Boolean
        Dim result As Boolean = False

        Try
            Conectar()

            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = connection

            With Command

                .Connection = connection
                .CommandType = CommandType.Text

                Dim elements, values As String
                elements = ""

                ' Each row pairs a column prefix with its placeholder; a row whose placeholder
                ' stays empty adds nothing to the statement.
                Dim fields(2, 1) As Object
                Dim cont As Integer = 0
                Dim elements1 As Object = ""
                Dim values1 As Object = ""
                fields(0, 0) = "id="
                ' OleDb binds ? markers by position, so a parameter is added only when its
                ' placeholder is emitted. Example: id=5, uso=True gives 'id=?,uso=?' with values
                ' 5, True, 5, and id=0 gives 'uso=?' with values True, 0.
                If id > 0 Then
                    fields(0, 1) = "?"
                    .Parameters.AddWithValue("?", id)
                Else
                    fields(0, 1) = ""
                End If


                fields(1, 0) = "uso="
                fields(1, 1) = "?"
                .Parameters.AddWithValue("?", uso)

                For i As Integer = 0 To 2
                    If fields(i, 1) <> "" Then
                        elements1 = elements1 & fields(i, 0) & fields(i, 1) & ","
                    End If
                Next
                ' TAM is the length minus one, used to drop the trailing comma left by the loop.
                Dim TAM = elements1.ToString.Length - 1
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(elements1, 1) = "," Then
                    elements1 = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(elements1, TAM)
                End If


                elements = "UPDATE ANP Padrao_DRE " & elements1 & " Where id=?"
                .Parameters.AddWithValue("?", id)





                .CommandText = elements
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            '----------------------------------------------
            'FINALIZA
            '----------------------------------------------

            _transacao.Commit()
            result = True
            ' True is returned only after the commit; a failure reaches the caller as an
            ' exception, never as False.
            Return result
        Catch ex As Exception
            _transacao.Rollback()
            ' Callers receive a plain Exception holding only the original message.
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
