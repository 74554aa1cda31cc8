' Sends the caller-set _Parcela to a new AdicionarParcelasDao for storing and returns True. It
' raises AdicionarParcelasExceptions otherwise, including when the DAO itself answers False.
Imports Vendas.DAL

Public Class AdicionarParcelasBo

    Private _novaParcela As AdicionarParcelasDao
    Public _Parcela As Key.Entidades.PARCELA
    Public Function AdicionarParcelas() As Boolean
        Try
            _novaParcela = New AdicionarParcelasDao
            ' Assign this before the call, since the DAO takes the record from its own _Parcela
            ' field.
            _novaParcela._Parcela = _Parcela
            Dim Retorno As Boolean = _novaParcela.AdicionarParcelas()

            If Not Retorno Then
                Throw New AdicionarParcelasExceptions
            Else
                Return Retorno
            End If

        Catch ex As Exception
            Throw New AdicionarParcelasExceptions(ex.Message)
        Finally
            _novaParcela = Nothing
            GC.Collect()

        End Try
    End Function

End Class
