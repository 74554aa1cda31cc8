Imports Vendas.DAL
Imports Key.Entidades
Public Class AlterarDetalhesVendaBo
    Private _Alterar As AlterarDetalhesVendaDao
    Public _Venda As VENDA
    ''' <summary>
    ''' _Venda must be set before calling and is handed to the DAO as it stands. A false result
    ''' raises AlterarDetalhesVendaExceptions, so callers never see False.
    ''' </summary>
    Public Function AlterarDetalhesVenda() As Boolean
        Try
            _Alterar = New AlterarDetalhesVendaDao
            _Alterar._Venda = _Venda
            Dim Retorno As Boolean = _Alterar.AlterarDetalhesVenda()

            If Not Retorno Then
                Throw New AlterarDetalhesVendaExceptions
            Else
                Return Retorno
            End If

        Catch ex As Exception
            Throw New AlterarDetalhesVendaExceptions(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
