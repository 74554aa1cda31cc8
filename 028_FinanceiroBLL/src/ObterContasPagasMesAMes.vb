' Two business-layer wrappers fetch month-by-month paid-account tables, one by account and one
' overall. Each call creates its own DAO, forwards the optional filters unchanged and returns the
' DataTable it gets back. A Nothing result raises ObterRelacaoContasAReceberExceptions inside the
' Try, so the Catch also wraps it. Any failure reaches the caller as a new
' ObterRelacaoContasAReceberExceptions that carries only the original message. On every exit the
' DAO reference is cleared and a full collection is forced.
Imports Financeiro.DAL

Public Class ObterContasPagasMesaMesContaGerencialBo

    Private _ObterContasPagasMesaMee As ObterContasPagasMesaMesContaGerencialDao

    Dim relacaoContas As New DataTable()
    ''' <summary>
    ''' Omitted arguments forward porOnde = "DVenc", CConta = 0 and agrupar = False. Omitted dates
    ''' stay Nothing Date? values rather than becoming a default date. The field keeps the last
    ''' table this instance returned.
    ''' </summary>
    Public Function ObterContasPagasMesaMesContaGerencial(Optional dInicio As Date? = Nothing, Optional dTFim As Date? = Nothing, Optional porOnde As String = "DVenc", Optional CConta As Integer = 0, Optional agrupar As Boolean = False) As DataTable

        Try

            _ObterContasPagasMesaMee = New ObterContasPagasMesaMesContaGerencialDao()
            relacaoContas = _ObterContasPagasMesaMee.ObterContasPagasMesaMesContaGerencial(dInicio, dTFim, porOnde, CConta, agrupar)

            If relacaoContas Is Nothing Then
                Throw New ObterRelacaoContasAReceberExceptions()
            End If

            Return relacaoContas
        Catch ex As Exception
            Throw New ObterRelacaoContasAReceberExceptions(ex.Message)
        Finally
            _ObterContasPagasMesaMee = Nothing
            GC.Collect()
        End Try

    End Function


End Class

Public Class ObterContasPagasMesaMesBo

    Private _ObterContasPagasMesaMee As ObterContasPagasMesaMesDao

    Dim relacaoContas As New DataTable
    Public Function ObterContasPagasMesaMes(Optional dInicio As Date? = Nothing, Optional dTFim As Date? = Nothing, Optional porOnde As String = "DVenc") As DataTable

        Try

            _ObterContasPagasMesaMee = New ObterContasPagasMesaMesDao()
            relacaoContas = _ObterContasPagasMesaMee.ObterContasPagasMesaMes(dInicio, dTFim, porOnde)

            If relacaoContas Is Nothing Then
                Throw New ObterRelacaoContasAReceberExceptions()
            End If

            Return relacaoContas
        Catch ex As Exception
            Throw New ObterRelacaoContasAReceberExceptions(ex.Message)
        Finally
            _ObterContasPagasMesaMee = Nothing
            GC.Collect()
        End Try

    End Function

End Class
