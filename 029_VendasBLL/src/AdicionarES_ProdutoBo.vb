' The caller fills _ES_PRODUTO, and AdicionarES_PRODUTO passes it to a new AdicionarES_PRODUTODao
' and returns True. It throws AdicionarES_PRODUTOExceptions when the DAO answers False or fails.
Imports Vendas.DAL
Public Class AdicionarES_PRODUTOBo
    Private _novoEsProduto As AdicionarES_PRODUTODao
    Public _ES_PRODUTO As Key.Entidades.ES_PRODUTO
    Public Function AdicionarES_PRODUTO() As Boolean
        Try
            _novoEsProduto = New AdicionarES_PRODUTODao
            ' This must come before the call below, because the DAO reads the record from its own
            ' _ES_PRODUTO field.
            _novoEsProduto._ES_PRODUTO = _ES_PRODUTO
            Dim Retorno As Boolean = _novoEsProduto.AdicionarES_PRODUTO()
            If Not Retorno Then
                Throw New AdicionarES_PRODUTOExceptions
            Else
                Return Retorno
            End If

        Catch ex As Exception
            Throw New AdicionarES_PRODUTOExceptions(ex.Message)
        Finally
            _novoEsProduto = Nothing
            GC.Collect()
        End Try
    End Function
End Class
