' Updates an existing record: the caller sets _ES_PRODUTO, and the method passes it to
' AlterarES_PRODUTODao and returns True. It throws AlterarES_PRODUTOExceptions when the DAO
' answers False or fails.
Imports Vendas.DAL

Public Class AlterarES_PRODUTOBo
    Private _Alterar As AlterarES_PRODUTODao
    Public _ES_PRODUTO As Key.Entidades.ES_PRODUTO
    Public Function AlterarES_PRODUTO() As Boolean
        Try
            _Alterar = New AlterarES_PRODUTODao
            ' This must precede the call below, because the DAO uses its own _ES_PRODUTO field.
            _Alterar._ES_PRODUTO = _ES_PRODUTO
            Dim Retorno As Boolean = _Alterar.AlterarES_PRODUTO()
            If Not Retorno Then
                Throw New AlterarES_PRODUTOExceptions
            Else
                Return Retorno
            End If

        Catch ex As Exception
            Throw New AlterarES_PRODUTOExceptions(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
