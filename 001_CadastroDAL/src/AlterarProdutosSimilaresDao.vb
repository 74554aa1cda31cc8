' Updates one PRODSIMIL row by id and sets only the similar-product fields the caller supplied.
' The SET list is built from a name/placeholder table, and the OleDb parameters are added in the
' same order, because OleDb binds "?" markers by position, not by name. The work runs inside a
' ReadCommitted transaction on the Conexao connection, which is opened at the start and closed in
' Finally.
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao

Public Class AlterarProdutosSimilaresDao
    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Finally disposes Command and sets it to Nothing after the first call, so each instance
    ''' performs only one update.
    ''' </summary>
    Private Command As New OleDbCommand

    Function AlterarProdutosSimilares(ByVal id As Integer, ByVal CSimil As Integer, _
                                      ByVal RSimil As String, ByVal nSimil As String) As Boolean
        Dim retorno As Boolean = False
        Try
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection
            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text

                Dim sql As String = ""
                ' Each row holds a column prefix and either "?" or an empty string. Row 3 is never
                ' filled, and its Nothing compares equal to "" in the loop, so the loop skips it.
                Dim p(3, 1)
                Dim Count = 0
                Dim X As Object = ""
                Dim y As Object = ""

                p(0, 0) = "CSimil="
                ' A code of zero or less leaves CSimil unchanged.
                If CSimil > 0 Then
                    p(0, 1) = "?"
                    .Parameters.AddWithValue("?", CSimil)
                Else
                    p(0, 1) = ""
                End If
                p(1, 0) = "RSimil="
                If RSimil.Trim <> "" Then
                    p(1, 1) = "?"
                    .Parameters.AddWithValue("?", Left(RSimil.ToString.Trim, 20))
                Else
                    p(1, 1) = ""
                End If
                p(2, 0) = "nSimil="
                If nSimil.Trim <> "" Then
                    p(2, 1) = "?"
                    .Parameters.AddWithValue("?", Left(nSimil.ToString.Trim, 50))
                Else
                    p(2, 1) = ""
                End If

                ' Example: CSimil=7, RSimil="" and nSimil="Abc" give X = "CSimil=?,nSimil=?," with
                ' parameters 7 and "Abc". The trailing comma is cut below.
                For Count = 0 To 3
                    If p(Count, 1) <> "" Then
                        X = X & p(Count, 0) & p(Count, 1) & ","
                    End If
                Next
                Dim tam = X.ToString.Length
                tam = tam - 1
                If Right(X, 1) = "," Then
                    X = Left(X, tam)
                End If
                sql = "UPDATE PRODSIMIL SET " & _
                     X & " Where id=" & id

                .CommandText = sql
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            _transacao.Commit()
            retorno = True
            Return retorno

        Catch ex As Exception
            ' Only the message is carried into the new exception, so the original type and stack
            ' trace are lost.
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
