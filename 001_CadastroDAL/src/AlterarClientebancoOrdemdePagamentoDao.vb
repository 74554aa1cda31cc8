' Sets the description of one ClienteBancoOP row, chosen by clientebancoID, inside a ReadCommitted
' transaction. It builds a parameterised UPDATE in the same way as the cheque update, for a single
' column. The transaction is committed, or rolled back with the error rethrown, and the connection
' is closed.
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class AlterarClientebancoOrdemdePagamentoDao
    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Disposed and set to Nothing after the first call, so an instance performs one update.
    ''' </summary>
    Private Command As OleDbCommand = New OleDbCommand

    ''' <summary>
    ''' Returns True after commit; errors are rethrown, so the method never returns False.
    ''' </summary>
    Public Function AlterarClientebancoOrdemdePagamento(ByVal clientebancoID As Integer,
                                                        ByVal clientebancoDescricao As String) As Boolean

        Dim ret As Boolean = False
        Try
            Conexao.Conectar()

            ' iniciando transação
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            ' comando
            Command.Connection = Conexao.connection
            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                Dim _sql As String = ""
                ' parametros para Update
                Dim _update(1, 1) As Object
                Dim _contador As Integer = 0
                Dim _campos As Object = ""
                Dim _valores As Object = ""
                _update(0, 0) = "clientebancoDescricao="
                ' A blank description adds no column, so the SET list is empty; the description
                ' cannot be cleared through this method.
                If Not clientebancoDescricao.Trim = "" Then
                    _update(0, 1) = "?"
                    .Parameters.AddWithValue("?", Left(clientebancoDescricao.ToString.Trim, 255))
                Else
                    _update(0, 1) = ""
                End If
                Dim IJ As Integer
                For I As Integer = 0 To 1
                    If _update(I, 1) <> "" Then
                        _campos = _campos & _update(I, 0) & _update(I, 1) & ","
                    End If
                Next
                IJ = _campos.ToString.Length - 1
                If Right(_campos, 1) = "," Then
                    _campos = Left(_campos, IJ)
                End If
                ' clientebancoID is an Integer, so only digits are concatenated; the description
                ' goes through the single "?" parameter.
                _sql = "UPDATE ClienteBancoOP SET " & _campos & " Where clientebancoID=" & clientebancoID
                .CommandText = _sql
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
            ret = True
            Return ret
        Catch ex As Exception
            _transacao.Rollback()
            ' The new exception keeps only the original message.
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
            ' Closes the connection whether the update succeeded or failed.
            Conexao.Desconectar()
        End Try
    End Function
End Class
