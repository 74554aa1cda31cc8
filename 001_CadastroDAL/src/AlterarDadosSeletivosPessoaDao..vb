' Updates selected columns of one CLIFOR row, taking values from the public _Pessoa, _Cliente and
' _Funcionario fields, which the caller must set first. A column is written only when its source
' holds a value. The row is found by the IdClifor obtained by casting _Pessoa to CCLifor. The
' update runs in one read-committed transaction, and the class-level Command is disposed in
' Finally, so an instance serves one call.
Imports Key.Entidades
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL.Conexao
Public Class AlterarDadosSeletivosPessoaDao
    Public _Pessoa As Pessoa
    Public _Funcionario As Funcionario
    Public _Fornecedor As Fornecedor
    Public _Cliente As Cliente
    Private _transacao As OleDbTransaction = Nothing
#Region "Metodos Salvar"
    Private Command As OleDbCommand = New OleDbCommand
    ''' <summary>
    ''' Each pNomes row pairs "column=" with "?" when a value is bound. Rows are filled in the order
    ''' the parameters are added, since OleDb binds "?" by position. Reading a member of a field
    ''' left as Nothing throws inside Try, so the transaction is rolled back.
    ''' </summary>
    Function AlterarDadosSeletivosPessoa() As Boolean
        Dim _Alterardo As Boolean = False
        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection

            With Command
                .Connection = connection 'faz a associercao com a conexco criada
                .CommandType = CommandType.Text
                Dim _sql As String = ""
                Dim pNomes(9, 1) As Object
                Dim intCont As Integer = 0
                Dim strSQL As Object = ""
                Dim _setSQL As Object = ""
                pNomes(0, 0) = "CClifor="
                ' This is the same IdClifor used in the WHERE clause, so the assignment writes
                ' back the key that selects the row.
                If CType(_Pessoa, CCLifor).IdClifor > 0 Then
                    pNomes(0, 1) = "?"
                    .Parameters.AddWithValue("?", CType(_Pessoa, CCLifor).IdClifor)
                Else
                    pNomes(0, 1) = ""
                End If
                pNomes(1, 0) = "Lock="
                ' Lock and NHabil are written only when True. False leaves the column unchanged.
                If _Pessoa.Lock <> False Then
                    pNomes(1, 1) = "?"
                    .Parameters.AddWithValue("?", _Pessoa.Lock)
                Else
                    pNomes(1, 1) = ""
                End If
                pNomes(2, 0) = "DUVen="
                If IsDate(_Cliente.DUVen) Then
                    pNomes(2, 1) = "?"
                    .Parameters.AddWithValue("?", _Cliente.DUVen)
                Else
                    pNomes(2, 1) = ""
                End If
                pNomes(3, 0) = "Obs = "
                If _Pessoa.Obs.Trim <> "" Then
                    pNomes(3, 1) = "?"
                    .Parameters.AddWithValue("?", _Pessoa.Obs.Trim)
                Else
                    pNomes(3, 1) = ""
                End If
                pNomes(4, 0) = "NHabil="
                If _Pessoa.NHabil <> False Then
                    pNomes(4, 1) = "?"
                    .Parameters.AddWithValue("?", _Pessoa.NHabil)
                Else
                    pNomes(4, 1) = ""
                End If
                pNomes(5, 0) = "TolJuro="
                ' The client's TolJuro wins when it is above zero; otherwise the person's is used.
                ' For example, client 0 and person 5 binds 5, while client 3 and person 5 binds 3.
                If (_Cliente.TolJuro > 0 OrElse _Pessoa.TolJuro > 0) Then
                    pNomes(5, 1) = "?"
                    .Parameters.AddWithValue("?", If(_Cliente.TolJuro > 0, _Cliente.TolJuro, _Pessoa.TolJuro))
                Else
                    pNomes(5, 1) = ""
                End If
                pNomes(6, 0) = "CGru="
                If _Funcionario.CGru > 0 Then
                    pNomes(6, 1) = "?"
                    .Parameters.AddWithValue("?", _Funcionario.CGru)
                Else
                    pNomes(6, 1) = ""
                End If
                pNomes(7, 0) = "CList="
                If _Funcionario.CList > 0 Then
                    pNomes(7, 1) = "?"
                    .Parameters.AddWithValue("?", _Funcionario.CList)
                Else
                    pNomes(7, 1) = ""
                End If
                pNomes(8, 0) = "CidPlaca="
                ' CidPlaca is trimmed and cut to 50 characters. Obs above is trimmed but not cut.
                If _Cliente.CidPlaca.Trim <> "" Then
                    pNomes(8, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Cliente.CidPlaca.Trim, 50))
                Else
                    pNomes(8, 1) = ""
                End If
                Dim cont As Integer
                ' Builds "col=?,..." from the filled rows, and the check below removes the
                ' trailing comma.
                For cont = 0 To 9
                    If pNomes(cont, 1) <> "" Then
                        strSQL = strSQL & pNomes(cont, 0) & pNomes(cont, 1) & ","
                    End If
                Next
                Dim len As Integer = strSQL.ToString().Length - 1
                If Right(strSQL, 1) = "," Then
                    strSQL = Left(strSQL, len)
                End If
                ' IdClifor is concatenated into the WHERE text, so it adds no "?" and does not
                ' shift the SET parameters.
                _sql = ("UPDATE " & "CLIFOR" & " SET " & strSQL & " Where " & "CCLifor" & "=" & CType(_Pessoa, CCLifor).IdClifor)
                .CommandText = _sql
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            'Concluir transação.
            _transacao.Commit()
            _Alterardo = True
            Return _Alterardo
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
            Desconectar()
        End Try
    End Function
#End Region


End Class
