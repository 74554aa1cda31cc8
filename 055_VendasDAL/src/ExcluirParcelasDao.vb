' Deletes the installment rows of a document in one transaction on the shared connection, using
' two passes that catch different Doc layouts, and closes everything in Finally.
Imports GENERIC.Bll
Public Class ExcluirParcelasDao

    Private _transacao As Global.System.Data.OleDb.OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    Private Command As New Global.System.Data.OleDb.OleDbCommand
    Public Function ExcluirParcelas(Doc As String) As Boolean
        Dim resultado As Boolean = False
        Try
            Loguin.DAL.Conexao.Conectar()

            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
            Command.Connection = Loguin.DAL.Conexao.connection


            ' First pass: stored Docs whose first nine characters equal the trimmed argument, e.g.
            ' 000012345 matches 000012345A.
            Command.CommandText = "Delete  from PARCELA WHERE left(Doc,9)=?"
            Command.Parameters.AddWithValue("?", Doc.Trim)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            ' Second pass: any Doc containing the text; single quotes are doubled so the value
            ' stays inside the literal.
            Command.CommandText = "Delete  from PARCELA WHERE Doc like '%" & Doc.Trim.Replace("'", "''") & "%'"
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()


            ' Both deletes commit together or not at all.
            _transacao.Commit()
            resultado = True
            Return resultado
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

            Loguin.DAL.Conexao.Desconectar()
        End Try
    End Function

End Class
