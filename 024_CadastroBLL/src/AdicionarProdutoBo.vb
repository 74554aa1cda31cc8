' Saves the PRODUTO entity held in the public _PRODUTO field by handing it to a new
' AdicionarProdutoDao. The caller fills _PRODUTO first; AdicionarProduto then returns True or
' throws AdicionarProdutoExceptions.
Imports Cadastro.DAL
Imports Key.Entidades

''' <summary>
''' Responsável pelo cadastro de produto
''' </summary>
Public Class AdicionarProdutoBo
    Dim _AdicionarProduto As AdicionarProdutoDao
    Public _PRODUTO As PRODUTO


    ''' <summary>
    ''' Inclui um novo produto
    ''' </summary>
    ''' <returns>Boolean</returns>
    Function AdicionarProduto() As Boolean
        Try
            _AdicionarProduto = New AdicionarProdutoDao
            _AdicionarProduto._PRODUTO = _PRODUTO
            Dim _retorno As Boolean = _AdicionarProduto.AdicionarProduto()
            If _retorno = False Then Throw New AdicionarProdutoExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AdicionarProdutoExceptions(ex.Message)
        Finally
            _AdicionarProduto = Nothing
            ' This runs whether the save succeeded or threw, so every product insert forces a full
            ' garbage collection.
            GC.Collect()
        End Try
    End Function
End Class
