' Reads the last product number through ObterUltimoProdutoDao. Zero or negative results are
' rejected, and any error becomes ObterUltimProdutoExceptions.
Imports Cadastro.DAL
Imports Key.Entidades
Public Class ObterUltimoProdutoBo
    Dim _ObterUltimoProduto As ObterUltimoProdutoDao
    Dim ultimoProduto As Integer


    Function ObterUltimoProduto() As Integer
        Try
            _ObterUltimoProduto = New ObterUltimoProdutoDao

            ultimoProduto = _ObterUltimoProduto.ObterUltimoProduto()


            ' ultimoProduto starts at 0 rather than 1, but it is always overwritten by the DAO
            ' result before this check.
            If ultimoProduto <= 0 Then
                Throw New ObterUltimProdutoExceptions()
            End If

            Return ultimoProduto

        Catch ex As Exception
            Throw New ObterUltimProdutoExceptions(ex.Message)
        Finally
            _ObterUltimoProduto = Nothing
            GC.Collect()
        End Try
    End Function
End Class
