Imports Key.Entidades
Imports System.Data.OleDb

Partial Public Class ObterUltimoProdutoDao

    ''' <summary>
    ''' Declared As Object, so command members are resolved only at run time.
    ''' </summary>
    Dim Command As Object = New OleDbCommand

    Dim _transacao As OleDbTransaction = Nothing

    Private da As OleDbDataAdapter = New OleDbDataAdapter

    Private Dt As DataTable

    ''' <summary>
    ''' Takes a code for a new product from the pool PRODUTO_NR and marks it in use (USO=1), so that
    ''' no other station gets it; the screen frees it (USO=0) or deletes it once the product is saved.
    ''' The pool's highest free number that no product holds is taken; when there is none, the code
    ''' after the highest of the products and of the pool is added to the pool and taken.
    ''' </summary>
    Public Function ObterUltimoProduto() As Integer
        Dim numero As Integer = 0
        Dim jaNoPool As Boolean = True
        Try
            Command = New OleDbCommand
            Loguin.DAL.Conexao.Conectar()
            Command.Connection = Loguin.DAL.Conexao.connection
            Command.CommandText = "SELECT Max(NR) AS Livre FROM PRODUTO_NR WHERE USO=0 AND NR NOT IN (SELECT CProd FROM Produto WHERE CProd Is Not Null)"
            numero = Val(Command.ExecuteScalar().ToString)
            If numero <= 0 Then
                Command.CommandText = "SELECT Max(CProd) AS MaxProduto FROM Produto"
                Dim maxProduto As Integer = Val(Command.ExecuteScalar().ToString)
                Command.CommandText = "SELECT Max(NR) AS MaxProdutoNR FROM PRODUTO_NR"
                numero = Math.Max(maxProduto, CInt(Val(Command.ExecuteScalar().ToString))) + 1
                jaNoPool = False
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Loguin.DAL.Conexao.Desconectar()
        End Try
        If Not jaNoPool Then AdicionarNumeradoresProduto(0, numero - 1)
        ModificoStatusUltimoNUmeroProduto(numero.ToString, 1)
        Return numero
    End Function
End Class
