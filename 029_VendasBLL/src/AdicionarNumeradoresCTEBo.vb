' Calls AdicionarNumeradoresCTEe on a new ObterUltimaCTeDao, forwarding Loops (default 10) and
' apartirdDO (default 0) unchanged. A False answer or any error becomes
' AdicionarSolicitExceptions.
Imports Vendas.DAL

Public Class AdicionarNumeradoresCTEBo

    Private _novaNumeracao As ObterUltimaCTeDao

    Public Function AdicionarNumeradoresCTE(Optional ByVal Loops As Integer = 10, Optional ByVal apartirdDO As Integer = 0) As Boolean
        Try
            _novaNumeracao = New ObterUltimaCTeDao
            Dim Retorno As Boolean = _novaNumeracao.AdicionarNumeradoresCTEe(Loops, apartirdDO)

            If Not Retorno Then
                ' The Catch below rewraps this in another AdicionarSolicitExceptions with the same
                ' message.
                Throw New AdicionarSolicitExceptions
            Else
                Return Retorno
            End If

        Catch ex As Exception
            Throw New AdicionarSolicitExceptions(ex.Message)
        Finally
            _novaNumeracao = Nothing
            GC.Collect()

        End Try
    End Function
End Class
