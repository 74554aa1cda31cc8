' Returns products as a DataTable. It combines the public _PRODUTO entity, which the caller sets
' beforehand, with an optional query string, and both are handed to a DAO created for each call.
Imports Cadastro.DAL
Imports Key.Entidades
Public Class ObterRelacaoProdutosBo
    Dim _RelacaoProdutos As ObterRelacaoProdutosDao
    Public _PRODUTO As PRODUTO
    Private relacaoProdutos As New DataTable


    Function ObterRelacaoProdutos(Optional ByVal query As String = "") As DataTable
        Try
            _RelacaoProdutos = New ObterRelacaoProdutosDao
            ' The entity reference goes to the DAO unchanged, even if the caller never set it.
            _RelacaoProdutos._PRODUTO = _PRODUTO
            relacaoProdutos = _RelacaoProdutos.ObterRelacaoProdutos(query)


            ' A Nothing result is failure; an empty table is returned normally.
            If relacaoProdutos Is Nothing Then
                Throw New ObterRelacaoProdutosExceptions()
            End If

            Return relacaoProdutos

        Catch ex As Exception
            Throw New ObterRelacaoProdutosExceptions(ex.Message)
        Finally
            _RelacaoProdutos = Nothing
            GC.Collect()
        End Try
    End Function
End Class
