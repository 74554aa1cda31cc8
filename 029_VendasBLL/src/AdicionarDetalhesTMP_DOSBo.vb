Imports Vendas.DAL
Imports Key.Entidades
Public Class AdicionarDetalhesTMP_DOSBo
    Private _novaVenda As AdicionarDetalhesTMP_DOSDao
    Public _Venda As TMP_DOS
    ''' <summary>
    ''' _Venda must be set before calling and is handed to the DAO as it stands. A false result
    ''' raises AdicionarDetalhesVendaExceptions, as for the sale header.
    ''' </summary>
    Public Function AdicionarDetalhesTMP_DOS() As Boolean
        Try
            _novaVenda = New AdicionarDetalhesTMP_DOSDao
            _novaVenda._Venda = _Venda
            Dim Retorno As Boolean = _novaVenda.AdicionarDetalhesTMP_DOS()

            If Not Retorno Then
                Throw New AdicionarDetalhesVendaExceptions
            Else
                Return Retorno
            End If

        Catch ex As Exception
            Throw New AdicionarDetalhesVendaExceptions(ex.Message)
        Finally
            _novaVenda = Nothing
            GC.Collect()
        End Try
    End Function
End Class
