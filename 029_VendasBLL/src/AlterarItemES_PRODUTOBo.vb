Imports Vendas.DAL

Public Class AlterarItemES_PRODUTOBo
    Private _Alterar As AlterarItemES_PRODUTODao
    Public _ES_PRODUTO As Key.Entidades.ES_PRODUTO
    ''' <summary>
    ''' Updates the item line with the given ID from _ES_PRODUTO, which must be set first. A false
    ''' result raises AlterarItemES_PRODUTOExceptions.
    ''' </summary>
    Public Function AlterarItemES_PRODUTO(ByVal ID As Integer) As Boolean
        Try
            _Alterar = New AlterarItemES_PRODUTODao
            _Alterar._ES_PRODUTO = _ES_PRODUTO
            Dim Retorno As Boolean = _Alterar.AlterarItemES_PRODUTO(ID)
            If Not Retorno Then
                Throw New AlterarItemES_PRODUTOExceptions
            Else
                Return Retorno
            End If

        Catch ex As Exception
            Throw New AlterarItemES_PRODUTOExceptions(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
