' Passes id, CSimil, RSimil and nSimil to a new AlterarProdutosSimilaresDao and returns True on
' success. A False result or any error reaches callers as AlterarEmailClienteExceptions, so that
' is the type to catch.
Imports System.Data.SqlClient

Imports Cadastro.DAL

Public Class AlterarProdutosSimilaresBo
    Dim _Alterar As AlterarProdutosSimilaresDao
    Function AlterarProdutosSimilares(id As Integer, CSimil As Integer, RSimil As String, nSimil As String) As Boolean
        Dim bln As Boolean = False
        Try
            _Alterar = New AlterarProdutosSimilaresDao()
            bln = _Alterar.AlterarProdutosSimilares(id, CSimil, RSimil, nSimil)

            If bln = False Then Throw New AlterarEmailClienteExceptions
            Return bln
        Catch ex As Exception
            Throw New AlterarEmailClienteExceptions(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
