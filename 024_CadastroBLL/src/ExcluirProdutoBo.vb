' Deletes a product described by the public _PRODUTO entity. The caller sets the field before
' calling ExcluirProduto, which hands it to a new DAO.
Imports Cadastro.DAL
Imports Key.Entidades
Public Class ExcluirProdutoBo
    Public _PRODUTO As PRODUTO
    Dim _ExcluirProduto As ExcluirProdutoDao
    Function ExcluirProduto() As Boolean

        Try
            _ExcluirProduto = New ExcluirProdutoDao
            _ExcluirProduto._PRODUTO = _PRODUTO

            Dim retorno As Boolean = _ExcluirProduto.ExcluirProduto()

            ' False is thrown as ExcluirProdutoExceptions, and the Catch below rethrows it with
            ' its message.
            If retorno = False Then
                Throw New ExcluirProdutoExceptions
            End If

            Return retorno

        Catch ex As Exception
            Throw New ExcluirProdutoExceptions(ex.Message)
        Finally
            _ExcluirProduto = Nothing
            GC.Collect()
        End Try
    End Function
End Class
