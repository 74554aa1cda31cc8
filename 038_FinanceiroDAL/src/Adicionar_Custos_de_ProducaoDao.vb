' Inserts one production cost row into CUSTOS_DE_PRODUCAO. Every argument is optional, and only
' supplied, non-blank or positive values are written. Each column name is paired with a "?" marker
' in an array, and the matching positional OleDb parameter is added as each row is filled. Walking
' the array in index order therefore gives a column list and a marker list that line up with the
' parameters. The statement runs in a ReadCommitted transaction on the shared Conexao connection;
' success commits and returns True, any exception rolls back and rethrows, and Finally disposes
' the transaction and command and disconnects.
Imports Loguin.DAL
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao
Public Class Adicionar_Custos_de_ProducaoDao
    Private _transacao As OleDbTransaction = Nothing 
    Private _retvalor As Boolean = False 
    Private Command As OleDbCommand = New OleDbCommand() 
    Public Function Adicionar_Custos_de_Producao(Optional ByVal CContaBase As String = "",Optional ByVal NCOntaBase As String = "",Optional ByVal CConta As String = "",Optional ByVal NCOnta As String = "",Optional ByVal Data As Date? = Nothing,Optional ByVal DESCRICAO As String = "",Optional ByVal Preco As Double = 0,Optional ByVal Total As Double = 0,Optional ByVal UNID_SC As Double = 0,Optional ByVal HA As Double = 0,Optional ByVal LITROS As Double = 0,Optional ByVal QTD_HA As Double = 0,Optional ByVal AREA_TOTAL As Double = 0,Optional ByVal VALOR_HA As Double = 0,Optional ByVal VALOR_SACA As Double = 0,Optional ByVal VALOR_CONTRATADO As Double = 0) As Boolean 
        Adicionar_Custos_de_Producao = False 
        Try 
            Conexao.Conectar() 
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted) 
            With Command 
                .Connection = Conexao.connection 
                .CommandType = CommandType.Text 
            End With 
            Dim Sql As String = "" 
            ' Rows 0 to 16 are assigned; row 17 is left unset and counts as skipped in both loops.
            Dim Matriz (17,1) 
            Dim i As Integer = 0 
            Dim a As Object = "" 
            Dim b As Object = "" 
            ' Row 0 has an empty marker, so it is never included and this insert sends no ID
            ' value.
            Matriz (0,0) = "ID="
            Matriz (0,1) = "" 
            Matriz (1,0) = "CContaBase" 
            If CContaBase.Trim() <> "" Then 
                Matriz (1,1) = "?" 
                ' Text values are trimmed before binding, and blank or whitespace-only strings
                ' leave their column out.
                Command.Parameters.AddWithValue("?" , CContaBase.ToString.Trim) 
            Else 
                Matriz (1,1) = "" 
            End If 
            Matriz (2,0) = "NCOntaBase" 
            If NCOntaBase.Trim() <> "" Then 
                Matriz (2,1) = "?" 
                Command.Parameters.AddWithValue("?" , NCOntaBase.ToString.Trim) 
            Else 
                Matriz (2,1) = "" 
            End If 
            Matriz (3,0) = "CConta" 
            If CConta.Trim() <> "" Then 
                Matriz (3,1) = "?" 
                Command.Parameters.AddWithValue("?" , CConta.ToString.Trim) 
            Else 
                Matriz (3,1) = "" 
            End If 
            Matriz (4,0) = "NCOnta" 
            If NCOnta.Trim() <> "" Then 
                Matriz (4,1) = "?" 
                Command.Parameters.AddWithValue("?" , NCOnta.ToString.Trim) 
            Else 
                Matriz (4,1) = "" 
            End If 
            Matriz (5,0) = "Data" 
            ' Data defaults to Nothing, which fails IsDate, so the column is omitted; any supplied
            ' date is written.
            If IsDate(Data) = True Then 
                Matriz (5,1) = "?" 
                Command.Parameters.AddWithValue("?" , Data) 
            Else 
                Matriz (5,1) = "" 
            End If 
            Matriz (6,0) = "DESCRICAO" 
            If DESCRICAO.Trim() <> "" Then 
                Matriz (6,1) = "?" 
                Command.Parameters.AddWithValue("?" , DESCRICAO.ToString.Trim) 
            Else 
                Matriz (6,1) = "" 
            End If 
            Matriz (7,0) = "Preco" 
            ' The numeric fields use the default 0 to mean "not supplied". Only values above zero
            ' are written, so a real zero or a negative amount cannot be stored through this
            ' method.
            If Val(Preco) > 0 Then 
                Matriz (7,1) = "?" 
                Command.Parameters.AddWithValue("?" , Preco) 
            Else 
                Matriz (7,1) = "" 
            End If 
            Matriz (8,0) = "Total" 
            If Val(Total) > 0 Then 
                Matriz (8,1) = "?" 
                Command.Parameters.AddWithValue("?" , Total) 
            Else 
                Matriz (8,1) = "" 
            End If 
            Matriz (9,0) = "UNID_SC" 
            If Val(UNID_SC) > 0 Then 
                Matriz (9,1) = "?" 
                Command.Parameters.AddWithValue("?" , UNID_SC) 
            Else 
                Matriz (9,1) = "" 
            End If 
            Matriz (10,0) = "HA" 
            If Val(HA) > 0 Then 
                Matriz (10,1) = "?" 
                Command.Parameters.AddWithValue("?" , HA) 
            Else 
                Matriz (10,1) = "" 
            End If 
            Matriz (11,0) = "LITROS" 
            If Val(LITROS) > 0 Then 
                Matriz (11,1) = "?" 
                Command.Parameters.AddWithValue("?" , LITROS) 
            Else 
                Matriz (11,1) = "" 
            End If 
            Matriz (12,0) = "QTD_HA" 
            If Val(QTD_HA) > 0 Then 
                Matriz (12,1) = "?" 
                Command.Parameters.AddWithValue("?" , QTD_HA) 
            Else 
                Matriz (12,1) = "" 
            End If 
            Matriz (13,0) = "AREA_TOTAL" 
            If Val(AREA_TOTAL) > 0 Then 
                Matriz (13,1) = "?" 
                Command.Parameters.AddWithValue("?" , AREA_TOTAL) 
            Else 
                Matriz (13,1) = "" 
            End If 
            Matriz (14,0) = "VALOR_HA" 
            If Val(VALOR_HA) > 0 Then 
                Matriz (14,1) = "?" 
                Command.Parameters.AddWithValue("?" , VALOR_HA) 
            Else 
                Matriz (14,1) = "" 
            End If 
            Matriz (15,0) = "VALOR_SACA" 
            If Val(VALOR_SACA) > 0 Then 
                Matriz (15,1) = "?" 
                Command.Parameters.AddWithValue("?" , VALOR_SACA) 
            Else 
                Matriz (15,1) = "" 
            End If 
            Matriz (16,0) = "VALOR_CONTRATADO" 
            If Val(VALOR_CONTRATADO) > 0 Then 
                Matriz (16,1) = "?" 
                Command.Parameters.AddWithValue("?" , VALOR_CONTRATADO) 
            Else 
                Matriz (16,1) = "" 
            End If 
            ' Both loops run from 0 to 17 in the order the parameters were added, because OleDb
            ' binds "?" markers by position. Example: CConta "3.1", Data set and Total 250 give
            ' the columns CConta,Data,Total with VALUES (?,?,?) and the parameters "3.1", the date
            ' and 250.
            For i = 0 To 17 
                If Matriz (i,1) <> "" Then 
                    a = a & Matriz (i,0) & "," 
                End If 
            Next 
            ' Pane is the length minus one, so Left drops only the trailing comma. If no argument
            ' qualifies, a and b stay empty, nothing is trimmed, and the INSERT is sent with empty
            ' parentheses.
            Dim Pane As Integer = a.ToString.Length - 1 
            If ExtencaoSolar.Right(a, 1) = "," Then a = ExtencaoSolar.Left(a, Pane) 
            For i = 0 To 17 
                If Matriz (i,1) <> "" Then 
                    b = b & Matriz (i,1) & "," 
                End If 
            Next 
            Pane = b.ToString.Length - 1 
            If ExtencaoSolar.Right(b, 1) = "," Then b = ExtencaoSolar.Left(b, Pane) 
            Sql = "INSERT  INTO  CUSTOS_DE_PRODUCAO  (" & a & ")" & " VALUES (" & b & ")" 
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
            ' Rollback undoes the pending insert, and the new Exception carries the message but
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
            ' A full garbage collection is forced on every call before the shared connection is
            ' closed.
            GC.Collect() 
            Conexao.Desconectar() 
        End Try 
    End Function 
End Class 
