' Updates the CX_RECIBO row whose DOC equals the Doc argument, inside one ReadCommitted
' transaction. Only receipt fields passed with usable values are written. Alterar_Recibo pairs
' each column fragment with a ? marker in a table and adds the matching OleDb parameter in the
' same order. It then joins the filled entries into the SET clause and appends the Doc parameter
' last for the WHERE marker. Because binding is positional, the table order, the parameter order
' and the final WHERE parameter must stay in step.
Imports System.Data

Imports Loguin.DAL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core

Public Class Alterar_ReciboDao

    Private _transacao As OleDb.OleDbTransaction = Nothing
    Public _Bco As Bco

    Private Command As New OleDb.OleDbCommand

    ''' <summary>
    ''' Blank text, text that is not a date, and numbers not above zero are left out, so their
    ''' columns keep their stored values. The optional amounts default to 0 and are skipped when
    ''' omitted. A Nothing string argument throws on Trim. Returns True after the commit; otherwise
    ''' the error is rethrown.
    ''' </summary>
    Public Function Alterar_Recibo(ByVal Doc As String, ByVal Tipo As String, ByVal Data As String, ByVal CEmit As String, ByVal NClifor As String, ByVal CPF As String, ByVal Ende As String, ByVal Valor As String, ByVal Cheque As String, ByVal Banco As String, ByVal Agencia As String, ByVal Extenso As String, ByVal Ref As String, Optional ByVal juros As Double = 0, Optional ByVal descontos As Double = 0, Optional ByVal despesas As Double = 0, Optional ByVal valor1 As Double = 0) As Boolean
        Dim bRet As Boolean = False
        Try
            Conectar()

            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = connection

            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim sql As String = ""

                Dim campos_Valor As Object(,) = New Object(17, 1) {}
                Dim i As Integer = 0
                Dim qrt As Object = ""
                Dim valorTexto As Object = ""
                ''    Doc | Tipo | Demis | CEmit | NClifor | CPF | [End] | Cheque | Banco | Agencia | Extenso | Ref | Valor | juros | despesas |
                campos_Valor(0, 0) = "Doc="
                ' Doc is bound untrimmed, both here and for the WHERE marker, so the same text is
                ' written back and used to find the row.
                If Doc.Trim <> "" Then
                    campos_Valor(0, 1) = "?"
                    .Parameters.AddWithValue("?", Doc)
                Else
                    campos_Valor(0, 1) = ""
                End If

                campos_Valor(1, 0) = "Tipo="

                If Tipo.Trim <> "" Then
                    campos_Valor(1, 1) = "?"

                    ' Only the first trimmed character is stored, so "ABC" becomes "A".
                    .Parameters.AddWithValue("?", Left(Tipo.Trim, 1))
                Else
                    campos_Valor(1, 1) = ""
                End If

                campos_Valor(2, 0) = "Demis="


                ' When IsDate accepts the text, it is bound as the original string, not as a Date.
                ' Text that IsDate rejects leaves Demis unchanged.
                If IsDate(Data) Then
                    campos_Valor(2, 1) = "?"
                    .Parameters.AddWithValue("?", Data)
                Else
                    campos_Valor(2, 1) = ""

                End If

                campos_Valor(3, 0) = "CEmit="
                ' Val reads only the leading number, so "12abc" passes as 12, but the untrimmed
                ' string itself is what gets bound.
                If Val(CEmit) > 0 Then
                    campos_Valor(3, 1) = "?"
                    .Parameters.AddWithValue("?", CEmit)
                Else
                    campos_Valor(3, 1) = ""
                End If

                campos_Valor(4, 0) = "NClifor="
                If NClifor.ToString.Trim <> "" Then
                    campos_Valor(4, 1) = "?"
                    ' NClifor is cut to 50 characters before any trimming, so leading spaces count
                    ' toward the limit.
                    .Parameters.AddWithValue("?", Left(NClifor.ToString, 50))
                Else
                    campos_Valor(4, 1) = ""
                End If

                campos_Valor(5, 0) = "CPF="
                If CPF.Trim <> "" Then
                    campos_Valor(5, 1) = "?"
                    .Parameters.AddWithValue("?", Left(CPF.Trim, 18))
                Else
                    campos_Valor(5, 1) = ""
                End If

                campos_Valor(6, 0) = "[End]="
                If Ende.Trim <> "" Then
                    campos_Valor(6, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Ende.Trim, 200))
                Else
                    campos_Valor(6, 1) = ""
                End If

                campos_Valor(7, 0) = "Cheque="
                ' Cheque is cut to 7 characters, Banco to 30 and Agencia to 6. Extenso and Ref are
                ' only trimmed.
                If Cheque.Trim <> "" Then
                    campos_Valor(7, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Cheque.Trim, 7))
                Else
                    campos_Valor(7, 1) = ""
                End If

                campos_Valor(8, 0) = "Banco="

                If Banco.Trim <> "" Then
                    campos_Valor(8, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Banco.Trim, 30))
                Else
                    campos_Valor(8, 1) = ""
                End If

                campos_Valor(9, 0) = "Agencia="
                If Agencia.Trim <> "" Then

                    campos_Valor(9, 1) = "?"

                    .Parameters.AddWithValue("?", Left(Agencia.Trim, 6))
                Else
                    campos_Valor(9, 1) = ""
                End If

                campos_Valor(10, 0) = "Extenso="
                If Extenso.Trim <> "" Then

                    campos_Valor(10, 1) = "?"

                    .Parameters.AddWithValue("?", Extenso.Trim)
                Else
                    campos_Valor(10, 1) = ""
                End If
                campos_Valor(11, 0) = "Ref="
                If Ref.Trim <> "" Then

                    campos_Valor(11, 1) = "?"

                    .Parameters.AddWithValue("?", Ref.Trim)
                Else
                    campos_Valor(11, 1) = ""
                End If

                campos_Valor(12, 0) = "Valor="
                If Valor > 0 Then
                    campos_Valor(12, 1) = "?"

                    .Parameters.AddWithValue("?", Valor)
                Else
                    campos_Valor(12, 1) = ""
                End If
                ' The amount rows run juros, despesas, descontos, valor1, which differs from the
                ' argument order. Binding follows this row order.
                campos_Valor(13, 0) = "juros="
                If juros > 0 Then
                    campos_Valor(13, 1) = "?"

                    .Parameters.AddWithValue("?", juros)
                Else
                    campos_Valor(13, 1) = ""
                End If
                campos_Valor(14, 0) = "despesas="
                If despesas > 0 Then
                    campos_Valor(14, 1) = "?"

                    .Parameters.AddWithValue("?", despesas)
                Else
                    campos_Valor(14, 1) = ""
                End If
                campos_Valor(15, 0) = "descontos="
                If descontos > 0 Then
                    campos_Valor(15, 1) = "?"

                    .Parameters.AddWithValue("?", descontos)
                Else
                    campos_Valor(15, 1) = ""
                End If
                campos_Valor(16, 0) = "valor1="
                If valor1 > 0 Then
                    campos_Valor(16, 1) = "?"

                    .Parameters.AddWithValue("?", valor1)
                Else
                    campos_Valor(16, 1) = ""
                End If
                ' Row 17 is never assigned, so it stays Nothing, compares equal to an empty string
                ' and is skipped. With only Doc and Valor filled, qrt becomes "Doc=?,Valor=?,".
                For i = 0 To 17

                    If campos_Valor(i, 1) <> "" Then

                        qrt = qrt & campos_Valor(i, 0) & campos_Valor(i, 1) & ","

                    End If

                Next
                ' Dropping the trailing comma turns the example into "Doc=?,Valor=?".
                Dim n As Integer = qrt.ToString.Length - 1

                If Right(qrt, 1) = "," Then
                    qrt = Left(qrt, n)

                End If

                ' This is added after all SET parameters because the WHERE marker is the last ? in
                ' the text. In the example the bound values are Doc, Valor, Doc.
                .Parameters.AddWithValue("?", Doc)
                sql = "UPDATE  CX_RECIBO SET " & qrt & " Where DOC=?"

                .CommandText = sql
                .Transaction = _transacao

                ' The affected-row count is not checked, so a Doc with no matching receipt still
                ' commits and returns True.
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
