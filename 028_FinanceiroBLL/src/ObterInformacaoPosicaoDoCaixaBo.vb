' Returns the cash-position table from a per-call ObterInformacaoPosicaoDoCaixaDao. A Nothing
' result, or any exception, surfaces as ObterInformacaoPosicaoDoCaixaExceptions with just the
' message. The DAO reference is cleared and GC.Collect runs on every exit.
Imports Financeiro.DAL

Public Class ObterInformacaoPosicaoDoCaixaBo


    Private _CaixaPosicao As ObterInformacaoPosicaoDoCaixaDao

    Dim caixa As New DataTable

    Public Function ObterInformacaoPosicaoDoCaixa() As DataTable

        Try

            _CaixaPosicao = New ObterInformacaoPosicaoDoCaixaDao()
            caixa = _CaixaPosicao.ObterInformacaoPosicaoDoCaixa

            If caixa Is Nothing Then
                Throw New ObterInformacaoPosicaoDoCaixaExceptions()
            End If

            Return caixa
        Catch ex As Exception
            Throw New ObterInformacaoPosicaoDoCaixaExceptions(ex.Message)
        Finally
            _CaixaPosicao = Nothing
            GC.Collect()
        End Try

    End Function

End Class
