' Manages a pool of product numbers in PRODUTO_NR, where USO=0 marks a number as free, and reads
' the highest CProd in Produto. Callers can fetch the largest free number, check whether a number
' is already used as a CProd, seed new numbers, delete a number or change its USO status. Each
' method builds a fresh OleDbCommand in the class's Command field and calls Conexao.Conectar
' before using Conexao.connection. In Finally it disposes the command, forces a garbage collection
' and calls Conexao.Desconectar. Writes run in read-committed transactions, and failures are
' rethrown as a new Exception that carries only the message.
Imports System.Data.OleDb
Imports Loguin.DAL

Partial Public Class ObterUltimoProdutoDao

    ''' <summary>
    ''' Obtem o ultimo numerador de Produto com status previsto 
    ''' Ou seja Status um numero que pode ser usado. 
    ''' </summary>
    Public Function ObterUltimoNUmeradordaProdutoNR() As Integer
        Try
            Dim UltimoProduto As Integer = 0
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim SQL As String = ""
            SQL = "SELECT Max(PRODUTO_NR.NR) AS MaxProdutoNR FROM PRODUTO_NR where USO=0;"

            Command.CommandText = SQL
            Dim reader = Command.ExecuteReader
            While reader.Read
                Try
                    ' MAX without GROUP BY returns exactly one row, so this loop runs once. When
                    ' no row has USO=0 the value is NULL, the DBNull-to-Integer conversion throws,
                    ' and the inner catch returns 1 instead. Example: free numbers 4, 7 and 9 give
                    ' 9; no free number gives 1.
                    UltimoProduto = reader("MaxProdutoNR")
                Catch ex As Exception
                    UltimoProduto = 1
                End Try
            End While
            reader.Close()
            Command.Dispose()
            Return UltimoProduto
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()

        End Try
    End Function
    ''' <summary>
    ''' Returns True when at least one Produto row has CProd equal to cprod and False when the query
    ''' yields no rows; the loop only detects presence and does not count matches.
    ''' </summary>
    Function VerificoSeEsteNumeroEstaUSado(ByVal cprod As Integer) As Boolean
        Try
            Dim resultado As Boolean = False
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim SQL As String = ""

            SQL = "SELECT Produto.CProd  FROM Produto where Produto.cprod=?"

            Command.CommandText = SQL
            Command.Parameters.AddWithValue("?", cprod)
            Dim reader = Command.ExecuteReader
            While reader.Read
                resultado = True
            End While
            reader.Close()
            Command.Dispose()
            Return resultado
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function
    Public Function AdicionarNumeradoresProduto(Optional ByVal Loops As Integer = 1, Optional ByVal apartirdDO As Integer = 0) As Boolean
        Dim resultado As Boolean = False
        Dim cmd
        Try
            Command = New OleDbCommand
            Conexao.Conectar()

            cmd = Command
            ' Both bounds are inclusive, so the loop runs Loops + 1 times. apartirdDO is
            ' incremented before each insert, so numbering starts one above the value passed in.
            ' Example: Loops=1 and apartirdDO=0 insert NR 1 and NR 2, both with USO=0.
            For i As Integer = 0 To Loops
                ' Each insert opens and commits its own transaction. If a later insert fails, only
                ' that insert is rolled back, and the numbers already committed stay in
                ' PRODUTO_NR.
                _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
                apartirdDO += 1
                cmd.Connection = Conexao.connection
                cmd.CommandType = CommandType.Text
                cmd.CommandText = "INSERT INTO PRODUTO_NR (NR,USO) VALUES (?,?)"
                ' Parameters are positional: the first value fills NR and the second fills USO.
                ' Clear empties them so the next iteration starts again from two fresh parameters.
                cmd.Parameters.AddWithValue("?", apartirdDO)
                cmd.Parameters.AddWithValue("?", 0)
                cmd.Transaction = _transacao
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                _transacao.Commit()

            Next
            cmd = Nothing

            resultado = True
            Return resultado

        Catch ex As Exception
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function



    ''' <summary>
    ''' Obtem o Ultimo Codigo de produto com o maximo + 1.
    ''' </summary>
    Public Function ObterUltimoProdutoTabelaProduto() As Integer
        Try

            Dim UltimoProduto As Integer = 1
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim SQL As String = ""
            SQL = "SELECT Max(Produto.CProd) AS MaxProduto FROM Produto;"
            Command.CommandText = SQL
            Dim reader = Command.ExecuteReader
            While reader.Read
                Try
                    ' MAX(CProd) comes back as one row. Adding 1 to a DBNull maximum from an empty
                    ' Produto table throws, and the inner catch turns that into 1. Example: a
                    ' highest CProd of 41 returns 42.
                    UltimoProduto = reader("MaxProduto") + 1
                Catch ex As Exception
                    UltimoProduto = 1
                End Try
            End While
            reader.Close()
            Command.Dispose()
            Return UltimoProduto
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function
    Function ExcluirUltimoNumeroProduto(ByVal numero As String) As Boolean
        Dim resultado As Boolean = False

        Try

            Command = New OleDbCommand
            Conexao.Conectar()

            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = Conexao.connection
            Command.CommandText = "Delete  from PRODUTO_NR  WHERE NR=?"
            ' Every PRODUTO_NR row whose NR equals numero is deleted. True is returned even when
            ' no row matched, because the affected-row count is not checked.
            Command.Parameters.AddWithValue("?", numero)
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
            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function
    Function ModificoStatusUltimoNUmeroProduto(ByVal numero As String, ByVal status As Integer) As Boolean
        Dim resultado As Boolean = False
        Try

            Command = New OleDbCommand
            Conexao.Conectar()

            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = Conexao.connection
            Command.CommandText = "UPDATE  PRODUTO_NR set   USO=? WHERE NR=?"
            ' Status is added before the trimmed number so the positional parameters line up with
            ' USO=? and then NR=?. Setting USO back to 0 makes the number visible again to
            ' ObterUltimoNUmeradordaProdutoNR.
            Command.Parameters.AddWithValue("?", status)
            Command.Parameters.AddWithValue("?", numero.Trim())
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
            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function
End Class
