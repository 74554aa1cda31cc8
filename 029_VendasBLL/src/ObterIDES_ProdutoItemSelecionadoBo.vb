' Forwards optional date range, document, product code and ID filters to a new DAO and returns the
' table it yields. A Nothing result or any failure surfaces as
' ObterIDES_ProdutoItemSelecionadoExceptions.
Imports Vendas.DAL
Public Class ObterIDES_ProdutoItemSelecionadoBo
    Private dadosProduto As DataTable
    Private _ObterIDES_ProdutoItemSelecionado As ObterIDES_ProdutoItemSelecionadoDao
    Function ObterIDES_ProdutoItemSelecionado(Optional ByVal dInicio As Nullable(Of DateTime) = Nothing, Optional ByVal dTFim As Nullable(Of DateTime) = Nothing, Optional ByVal Doc As String = "", Optional ByVal CProd As Integer = 0, Optional ByVal ID As Integer = 0) As DataTable
        Try
            _ObterIDES_ProdutoItemSelecionado = New ObterIDES_ProdutoItemSelecionadoDao
            dadosProduto = _ObterIDES_ProdutoItemSelecionado.ObterIDES_ProdutoItemSelecionado(dInicio, dTFim, Doc, CProd, ID)
            If dadosProduto Is Nothing Then
                Throw New ObterIDES_ProdutoItemSelecionadoExceptions
            End If
        Catch ex As Exception
            Throw New ObterIDES_ProdutoItemSelecionadoExceptions(ex.Message)
        Finally
            _ObterIDES_ProdutoItemSelecionado = Nothing
            GC.Collect()
        End Try

        ' This line is reached only when the Try block finished without throwing, so dadosProduto
        ' is never Nothing here.
        Return dadosProduto
    End Function
   
End Class
