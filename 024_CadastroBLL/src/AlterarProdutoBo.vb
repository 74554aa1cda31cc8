' Two wrappers copy the entity in _PRODUTO to a new DAO and run its update:
' AlterarProdutoBoCampoEspecifico also passes ncm and cst to AlterarProdutoBoCampoEspecificoDAL,
' while AlterarProdutoBo calls AlterarProdutoDao with no arguments. _PRODUTO must be set first.
Imports System.Data.SqlClient


Imports Key.entidades
Imports Cadastro.DAL

Public Class AlterarProdutoBoCampoEspecifico
    Dim _AlterarProduto As AlterarProdutoBoCampoEspecificoDAL
    Public _PRODUTO As Key.entidades.PRODUTO
    Function AlterarProduto(Optional ncm As String = "", Optional cst As String = "") As Boolean
        Dim bln As Boolean = False
        Try
            _AlterarProduto = New AlterarProdutoBoCampoEspecificoDAL()
            _AlterarProduto._PRODUTO = _PRODUTO
            bln = _AlterarProduto.AlterarProduto(ncm, cst)

            If bln = False Then Throw New AlterarProdutoExceptions
            Return bln
        Catch ex As Exception
            ' A False result raises AlterarProdutoExceptions, which this catch re-raises as a
            ' plain Exception, so callers get only its message, not its type.
            Throw New Exception(ex.Message)
        Finally
            _AlterarProduto = Nothing
            GC.Collect()
        End Try
    End Function
End Class

Public Class AlterarProdutoBo
    Dim _AlterarProduto As AlterarProdutoDao
    Public _PRODUTO As Key.entidades.PRODUTO
    Function AlterarProduto() As Boolean
        Dim bln As Boolean = False
        Try
            _AlterarProduto = New AlterarProdutoDao()
            _AlterarProduto._PRODUTO = _PRODUTO
            bln = _AlterarProduto.AlterarProduto()

            ' Handled as in the class above: callers receive a plain Exception.
            If bln = False Then Throw New AlterarProdutoExceptions
            Return bln
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            _AlterarProduto = Nothing
            GC.Collect()
        End Try
    End Function
End Class
