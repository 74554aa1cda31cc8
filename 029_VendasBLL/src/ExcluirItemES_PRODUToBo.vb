' Deletes one ES_PRODUTO item by ID through ExcluirItemES_PRODUTODao. A False result or any error
' is rethrown as ExcluirItemES_PRODUToExceptions, keeping only the message.
Imports Vendas.DAL

Public Class ExcluirItemES_PRODUToBo


    Dim _ExcluirItemES_PRODUTo As ExcluirItemES_PRODUTODao


    ''' <summary>
    ''' ID is a String and goes to the DAO exactly as given; nothing here checks it first.
    ''' </summary>
    Function ExcluirItemES_PRODUTo(ByVal ID As String) As Boolean

        Try

            _ExcluirItemES_PRODUTo = New ExcluirItemES_PRODUTODao

            Dim excluido As System.Boolean

            excluido = _ExcluirItemES_PRODUTo.ExcluirItemES_PRODUTo(ID)

            If excluido = False Then
                Throw New ExcluirItemES_PRODUToExceptions

            Else
                Return excluido

            End If

        Catch ex As Exception
            Throw New ExcluirItemES_PRODUToExceptions(ex.Message)
        Finally
            _ExcluirItemES_PRODUTo = Nothing
            GC.Collect()
        End Try

    End Function
End Class
