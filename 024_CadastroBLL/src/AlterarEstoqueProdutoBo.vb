Imports Key.Entidades
Imports Cadastro.DAL

''' <summary>
''' _PRODUTO must be set before the call; it is handed to the data layer as it stands.
''' </summary>
Public Class AlterarEstoqueProdutoBo
    Dim _AlterarEstoqueProduto As AlterarEstoqueProdutoDao
    Public _PRODUTO As PRODUTO
    ''' <summary>
    ''' The arguments reach the DAO unchanged. Every failure surfaces as
    ''' AlterarEstoqueProdutoExceptions.
    ''' </summary>
    Function AlterarEstoqueProduto(Optional ByVal AoEstoqueAtual As Boolean = False, Optional ByVal Operador As String = "",
                                   Optional ByVal _mdtProduto As DataTable = Nothing, Optional ByVal UVenda As Double = 0,
                                   Optional ByVal UFabrica As Double = 0) As Boolean
        Try
            _AlterarEstoqueProduto = New AlterarEstoqueProdutoDao
            _AlterarEstoqueProduto._PRODUTO = _PRODUTO
            Dim bln As Boolean = _AlterarEstoqueProduto.AlterarEstoqueProduto(AoEstoqueAtual, Operador, _mdtProduto, UVenda, UFabrica)
            If bln = False Then Throw New AlterarEstoqueProdutoExceptions
            Return bln
        Catch ex As Exception
            Throw New AlterarEstoqueProdutoExceptions(ex.Message)
        Finally
            _AlterarEstoqueProduto = Nothing
            GC.Collect()
        End Try
    End Function
End Class
