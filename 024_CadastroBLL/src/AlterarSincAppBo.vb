' Forwards a table name and row ID to a new AlterarSincAppDao, surfacing a False result or any
' error as AlterarEmailClienteExceptions.
Imports System.Data.SqlClient

Imports Cadastro.DAL

Public Class AlterarSincAppBo
    Dim _Alterar As AlterarSincAppDao
    ''' <summary>
    ''' Omitted optionals arrive as False and 0, indistinguishable from values passed explicitly.
    ''' </summary>
    Function AlterarSincApp(tabela As String, ID As Integer, Optional produtopedido As Boolean = Nothing, Optional idProduto As Integer = Nothing) As Boolean
        Dim bln As Boolean = False
        Try
            _Alterar = New AlterarSincAppDao()
            bln = _Alterar.AlterarSincApp(tabela, ID, produtopedido, idProduto)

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
