' Fetches a DataSet from ObterBIProdutos_1Dao, with no filters. A Nothing result or any failure is
' raised as ObterBIProdutos_1Exceptions carrying the original message. The returned DataSet
' replaces the one created with the instance and stays referenced by the field after the call.
Imports Cadastro.DAL
Imports System.Data.SqlClient

Public Class ObterBIProdutos_1Bo
    Private _ObterBIProdutos_1 As ObterBIProdutos_1Dao
    Private ObterBIProdutos As New DataSet

    Public Function ObterBIProdutos_1() As DataSet
        Try
            _ObterBIProdutos_1 = New ObterBIProdutos_1Dao
            ObterBIProdutos = _ObterBIProdutos_1.ObterBIProdutos_1

            If ObterBIProdutos Is Nothing Then
                Throw New ObterBIProdutos_1Exceptions
            End If

            Return ObterBIProdutos
        Catch ex As Exception
            Throw New ObterBIProdutos_1Exceptions(ex.Message)
        Finally
            _ObterBIProdutos_1 = Nothing
            GC.Collect()
        End Try
    End Function

End Class
