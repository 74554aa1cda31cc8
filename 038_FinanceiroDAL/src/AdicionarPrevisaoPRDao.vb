' Inserts a row into PREVISAO_PR, writing only the columns whose arguments pass a check, and then
' updates the matching receivable or payable record with the forecast date. Column names and "?"
' markers are paired in an array, and positional OleDb parameters are added in the same order
' before a transaction on the shared Conexao connection is committed. After the commit, Tipo
' chooses between AlterarAReceberDao and AlterarAPagarDao, and each is given Doc, CCliFor and
' Previsao as DDesc. Errors roll back and rethrow with only the message. Finally disposes the
' transaction and command and disconnects.
Imports Loguin.DAL
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Entidades
Public Class AdicionarPrevisaoPRDao
    Private _transacao As OleDbTransaction = Nothing 
    Private _retvalor As Boolean = False 
    Private Command As OleDbCommand = New OleDbCommand() 
    Public Function AdicionarPrevisaoPR(ByVal Usuaio As String, ByVal Tipo As String, ByVal DataHora As String, ByVal Previsao As String, ByVal CClifor As Integer, ByVal NClifor As String, ByVal Informacoes As String, ByVal doc As string) As Boolean 
        AdicionarPrevisaoPR = False 
        Try 
            Conexao.Conectar() 
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted) 
            With Command 
                .Connection = Conexao.connection 
                .CommandType = CommandType.Text 
            End With 
            Dim Sql As String = "" 
            ' Rows 0 to 7 are filled; row 8 stays unset, and both loops skip it.
            Dim Matriz (8,1) 
            Dim i As Integer = 0 
            Dim a As Object = "" 
            Dim b As Object = "" 
            Matriz (0,0) = "Usuaio" 
            If Usuaio.trim <> "" Then 
                Matriz (0,1) = "?" 
                ' Trimmed text is cut with ExtencaoSolar.Left to the lengths used in this method:
                ' 15 for Usuaio, 2 for Tipo, 100 for NClifor and 15 for Doc.
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(Usuaio.Trim(), 15)) 
            Else 
                Matriz (0,1) = "" 
            End If 
            Matriz (1,0) = "Tipo" 
            If Tipo.Trim() <> "" Then 
                Matriz (1,1) = "?" 
                Command.Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(Tipo.Trim, 2)) 
            Else 
                Matriz (1,1) = "" 
            End If 
            Matriz (2,0) = "DataHora" 
            ' DataHora and Previsao arrive as strings. IsDate decides whether each is sent, and
            ' when it is sent it is bound as the original text, not as a Date value.
            If IsDate(DataHora) = True Then 
                Matriz (2,1) = "?" 
                Command.Parameters.AddWithValue("?" , DataHora) 
            Else 
                Matriz (2,1) = "" 
            End If 
            Matriz (3,0) = "Previsao" 
            If IsDate(Previsao) = True Then 
                Matriz (3,1) = "?" 
                Command.Parameters.AddWithValue("?" , Previsao) 
            Else 
                Matriz (3,1) = "" 
            End If 
            Matriz (4,0) = "CClifor" 
            ' Only a positive CClifor is written; zero or a negative value leaves the column out.
            If Val(CClifor) > 0 Then 
                Matriz (4,1) = "?" 
                Command.Parameters.AddWithValue("?" , CClifor) 
            Else 
                Matriz (4,1) = "" 
            End If 
            Matriz (5,0) = "NClifor" 
            If NClifor.Trim() <> "" Then 
                Matriz (5,1) = "?" 
                Command.Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(NClifor.Trim, 100)) 
            Else 
                Matriz (5,1) = "" 
            End If 
            Matriz (6,0) = "Informacoes" 
            If Informacoes.Trim() <> "" Then 
                Matriz (6,1) = "?" 
                Command.Parameters.AddWithValue("?", Informacoes.Trim) 
            Else 
                Matriz (6,1) = "" 
            End If 
            Matriz(7,0) = "Doc"
            If Tipo.trim <> "" then 
                Matriz (7,1) = "?" 
                Command.Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(doc.trim, 15)) 
                Else 
                Matriz (7,1) = "" 
            end if 
            ' Markers and parameters must stay in the same index order because OleDb binds "?" by
            ' position. Example: only Tipo "AP", Previsao and doc set gives the columns
            ' Tipo,Previsao,Doc with VALUES (?,?,?).
            For i = 0 To 8 
                If Matriz (i,1) <> "" Then 
                    a = a & Matriz (i,0) & "," 
                End If 
            Next 
            Dim Pane As Integer = a.ToString.Length - 1 
            If ExtencaoSolar.Right(a, 1) = "," Then a = ExtencaoSolar.Left(a, Pane) 
            For i = 0 To 8 
                If Matriz (i,1) <> "" Then 
                    b = b & Matriz (i,1) & "," 
                End If 
            Next 
            Pane = b.ToString.Length - 1 
            If ExtencaoSolar.Right(b, 1) = "," Then b = ExtencaoSolar.Left(b, Pane) 
            Sql = "INSERT  INTO  PREVISAO_PR  (" & a & ")" & " VALUES (" & b & ")" 
            With Command 
                .CommandText = Sql 
                .Transaction = _transacao 
                .ExecuteNonQuery() 
                .Parameters.Clear() 
            End With 
            _transacao.Commit() 
            _retvalor = True 
            ' This runs after Commit, so the PREVISAO_PR row is already saved when the follow-up
            ' update begins. Only a trimmed Tipo of exactly "AR" takes the receivable path; any
            ' other value, including blank, goes to the payable path.
            If Tipo.trim = "AR" then 
                Dim AlterarAReceber as new AlterarAReceberDao 
                Dim ContaAReceber as new AReceber 
                ContaAReceber.Doc = doc 
                ContaAReceber.CCliFor = CClifor 
                ' CDate throws here when Previsao is not a valid date, a case the insert above
                ' accepted by leaving the column out.
                ContaAReceber.DDesc = CDate(Previsao) 
                AlterarAReceber._Areceber = ContaAReceber 
                AlterarAReceber.AlterarAReceber() 
                Else 
                    Dim AlterarAPagar as new AlterarAPagarDao 
                    Dim Apagar as new Apagar 
                    Apagar.Doc = doc 
                    Apagar.CCliFor = CClifor 
                    Apagar.DDesc = CDate(Previsao) 
                    AlterarAPagar._Apagar=Apagar 
                    AlterarAPagar.AlterarAPagar()
            End if 
            Return True 
        Catch Ex As Exception 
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
