' Stores the caller-set record through AdicionarProdutosTMP_POSDao. The field is named _ES_PRODUTO
' but holds a TMP_POS, and failures are reported with AdicionarES_PRODUTOExceptions.
Imports Key.Entidades
Imports Vendas.DAL
Public Class AdicionarProdutosTMP_POSBo
    Private _novoEsProduto As AdicionarProdutosTMP_POSDao
    Public _ES_PRODUTO As TMP_POS
    Public Function AdicionarProdutosTMP_POS() As Boolean
        Try
            _novoEsProduto = New AdicionarProdutosTMP_POSDao
            ' The DAO reads the record from its own field, so this copy must happen before the
            ' call.
            _novoEsProduto._ES_PRODUTO = _ES_PRODUTO
            Dim Retorno As Boolean = _novoEsProduto.AdicionarProdutosTMP_POS()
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
