' Inserts one row into OrdemDePagamento inside a ReadCommitted transaction on the shared Conexao
' connection, writing only the columns whose arguments pass a check. A two-column array pairs each
' column name with a "?" marker. Each accepted argument is added as a positional OleDb parameter
' in the same order, so the column list, the marker list and the parameters line up. On success it
' commits and returns True, and on any exception it rolls back and rethrows. Finally disposes the
' transaction and command and disconnects.
Imports Loguin.DAL
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao
Public Class AdicionarOrdemDePagamentoDao
    Private _transacao As OleDbTransaction = Nothing 
    Private _retvalor As Boolean = False 
    Private Command As OleDbCommand = New OleDbCommand() 
    Public Function AdicionarOrdemDePagamento(ByVal DEmis As Date, ByVal clientebancoID As Integer, ByVal Descricao As String, ByVal Valor As Double, ByVal AutorizadoPor As String) As Boolean 
        AdicionarOrdemDePagamento = False 
        Try 
            Conexao.Conectar() 
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted) 
            With Command 
                .Connection = Conexao.connection 
                .CommandType = CommandType.Text 
            End With 
            Dim Sql As String = "" 
            ' Matriz(i,0) holds a column name, and Matriz(i,1) is "?" when that column is sent or
            ' empty when it is skipped; row 5 is never set, so the loops treat it as skipped.
            Dim Matriz (5,1) 
            Dim i As Integer = 0 
            Dim a As Object = "" 
            Dim b As Object = "" 
            Matriz (0,0) = "clientebancoID" 
            If Val(clientebancoID) > 0 Then 
                Matriz (0,1) = "?" 
                Command.Parameters.AddWithValue("?" , clientebancoID) 
            Else 
                Matriz (0,1) = "" 
            End If 
            Matriz (1,0) = "Descricao" 
            If Descricao.Trim() <> "" Then 
                Matriz (1,1) = "?" 
                Command.Parameters.AddWithValue("?" , ExtencaoSolar.Left(Descricao, 255)) 
            Else 
                Matriz (1,1) = "" 
            End If 
            Matriz (2,0) = "AutorizadoPor" 
            If AutorizadoPor.Trim() <> "" Then 
                Matriz (2,1) = "?" 
                Command.Parameters.AddWithValue("?" , AutorizadoPor) 
            Else 
                Matriz (2,1) = "" 
            End If 
            Matriz (3,0) = "Valor" 
            If CDbl(Valor) > 0 Then 
                Matriz (3,1) = "?" 
                Command.Parameters.AddWithValue("?" , Valor) 
            Else 
                Matriz (3,1) = "" 
            End If 
            Matriz (4,0) = "DEmis" 
            ' DEmis is typed as Date, which IsDate always accepts, so this column is always
            ' written and the column list is never empty.
            If IsDate(DEmis) = True Then 
                Matriz (4,1) = "?" 
                Command.Parameters.AddWithValue("?" , DEmis) 
            Else 
                Matriz (4,1) = "" 
            End If 
            ' Rows are read in index order, which is the order the parameters were added, because
            ' OleDb binds "?" markers by position and not by name. Example: clientebancoID 7, a
            ' blank Descricao, a filled AutorizadoPor and Valor 0 give the columns
            ' clientebancoID,AutorizadoPor,DEmis with three parameters in that order.
            For i = 0 To 5 
                If Matriz (i,1) <> "" Then 
                    a = a & Matriz (i,0) & "," 
                End If 
            Next 
            ' Pane is the length minus one, so Left keeps everything except the trailing comma.
            Dim Pane As Integer = a.ToString.Length - 1 
            If ExtencaoSolar.Right(a, 1) = "," Then a = ExtencaoSolar.Left(a, Pane) 
            For i = 0 To 4 
                If Matriz (i,1) <> "" Then 
                    b = b & Matriz (i,1) & "," 
                End If 
            Next 
            Pane = b.ToString.Length - 1 
            If ExtencaoSolar.Right(b, 1) = "," Then b = ExtencaoSolar.Left(b, Pane) 
            Sql = "INSERT  INTO  OrdemDePagamento  (" & a & ")" & " VALUES (" & b & ")" 
            With Command 
                .CommandText = Sql 
                .Transaction = _transacao 
                .ExecuteNonQuery() 
                .Parameters.Clear() 
            End With 
            _transacao.Commit() 
            _retvalor = True 
            Return True 
        Catch Ex As Exception 
            ' Rollback discards the pending insert, and the new Exception keeps only the message,
            ' not the original type or stack trace.
            _transacao.Rollback() 
            Throw New Exception(Ex.Message) 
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
