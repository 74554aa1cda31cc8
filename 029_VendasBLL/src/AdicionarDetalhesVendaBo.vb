' Copies the public _Venda into a new AdicionarDetalhesVendaDao and asks it to store the record.
' Callers must set _Venda before calling, and any failure surfaces as
' AdicionarDetalhesVendaExceptions.
Imports Vendas.DAL
Imports Key.Entidades
Public Class AdicionarDetalhesVendaBo
    Private _novaVenda As AdicionarDetalhesVendaDao
    Public _Venda As VENDA
    Public Function AdicionarDetalhesVenda() As Boolean
        Try
            _novaVenda = New AdicionarDetalhesVendaDao
            ' The DAO works from its own _Venda field, so this assignment has to come before the
            ' call below.
            _novaVenda._Venda = _Venda
            Dim Retorno As Boolean = _novaVenda.AdicionarDetalhesVenda()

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
