' Updates one CLI_FONES phone record by id and sets only the customer code, phone type and number
' that the caller supplies. A name/placeholder table builds the SET list while OleDb parameters
' are added in matching positional order. The work runs inside a ReadCommitted transaction on the
' Conexao connection.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

Public Class AlterarTelefoneClienteDao
    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Finally disposes Command and clears it, so each instance performs only one update.
    ''' </summary>
    Private Command As New OleDbCommand

    Public Function AlterarTelefone(ByVal id As Integer, ByVal CClifor As Integer, _
                                  ByVal Tipo As String, ByVal Fone As String) As Boolean
        Dim retorno As Boolean = False
        Try
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection
            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text

                Dim sql As String = ""
                ' Only rows 0, 2 and 3 are filled. Row 1 stays Nothing, which compares equal to
                ' "", so the loop skips it and the gap does not disturb the parameter order.
                Dim p(3, 1)
                Dim Count = 0
                Dim X As Object = ""
                Dim y As Object = ""

                p(0, 0) = "CClifor="
                If Val(CClifor) > 0 Then
                    p(0, 1) = "?"
                    .Parameters.AddWithValue("?", CClifor)
                Else
                    p(0, 1) = ""
                End If
                p(2, 0) = "TipoFone="
                ' The Tipo argument is stored in the TipoFone column, trimmed and then cut to 30
                ' characters.
                If Tipo.Trim <> "" Then
                    p(2, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Tipo.Trim, 30))
                Else
                    p(2, 1) = ""
                End If
                p(3, 0) = "Fone="
                If Fone.Trim <> "" Then
                    p(3, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Fone.Trim, 50))
                Else
                    p(3, 1) = ""
                End If

                ' Example: CClifor=0, Tipo="" and Fone="5555" leave only "Fone=?," and one
                ' parameter. With id 9 this gives "UPDATE CLI_FONES SET Fone=? Where id=9".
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
                ' id is an Integer, so it is appended to the text as digits rather than bound as a
                ' parameter.
                sql = "UPDATE CLI_FONES SET " & _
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
