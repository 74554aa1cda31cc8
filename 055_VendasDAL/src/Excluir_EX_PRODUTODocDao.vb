' Deletes all ES_PRODUTO item rows of one document inside a transaction on the shared connection.
' It commits and returns True, or rolls back and rethrows, and Finally disposes the transaction
' and command and disconnects.
Imports GENERIC.Bll
Public Class Excluir_EX_PRODUTODocDao

    Private _transacao As Global.System.Data.OleDb.OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    Private Command As New Global.System.Data.OleDb.OleDbCommand
    Public Function Excluir_EX_PRODUTODoc(Doc As String) As Boolean
        Dim resultado As Boolean = False
        Try
            Loguin.DAL.Conexao.Conectar()

            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
            Command.Connection = Loguin.DAL.Conexao.connection


            ' Exact match on the trimmed Doc, with no Tipo or supplier filter, unlike the entry
            ' path in ExcluirDocumentoDao.
            Command.CommandText = "Delete  from ES_PRODUTO WHERE Doc=?"
            Command.Parameters.AddWithValue("?", Doc.Trim)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()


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
