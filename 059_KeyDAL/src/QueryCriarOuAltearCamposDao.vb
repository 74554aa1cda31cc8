Imports System.Data.OleDb
Imports Loguin.DAL

''' <summary>
''' Runs one statement that creates or changes columns of a table (ALTER TABLE ... ADD/ALTER
''' COLUMN), as the caller writes it, in its own transaction. An instance serves one call, because
''' Finally disposes Command and sets it to Nothing.
''' </summary>
Public Class QueryCriarOuAltearCamposDao
    Dim _transacao As OleDbTransaction = Nothing
    Dim Command As OleDbCommand = New OleDbCommand()

    Public Function CriarouAlterarCamposQuery(Query As String) As Boolean
        Try
            Conexao.Conectar()

            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                .CommandText = Query
                .Transaction = _transacao
                .ExecuteNonQuery()
            End With

            _transacao.Commit()
            Return True
        Catch ex As Exception
            If _transacao IsNot Nothing Then
                _transacao.Rollback()
            End If
            Throw New Exception(ex.Message)
        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            If Command IsNot Nothing Then
                Command.Dispose()
                Command = Nothing
            End If

            Conexao.Desconectar()
        End Try
    End Function
End Class
