' Passes Ficara and Saira unchanged to a new JuntarProdutosDao on each call. A False result is
' thrown as JuntarProdutosExceptions, caught again by the Catch and rethrown with its message, so
' callers only ever get True back. Finally releases the DAO and runs GC.Collect.
Imports Cadastro.DAL
Imports System.Data.SqlClient

Public Class JuntarProdutosBo
    Private _JuntarProdutos As JuntarProdutosDao

    Public Function JuntarProdutos(Ficara As Integer, Saira As Integer) As Boolean
        Dim Ok As Boolean = False
        Try
            _JuntarProdutos = New JuntarProdutosDao

            Ok = _JuntarProdutos.JuntarProdutos(Ficara, Saira)
            If Not Ok Then
                Throw New JuntarProdutosExceptions
            End If

            Return Ok
        Catch ex As Exception
            Throw New JuntarProdutosExceptions(ex.Message)
        Finally
            _JuntarProdutos = Nothing
            GC.Collect()
        End Try
    End Function

End Class
