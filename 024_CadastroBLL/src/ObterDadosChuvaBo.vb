' Passes talhao and an optional dInicio to dIFim date range to ObterDadosChuvaDao and returns its
' DataTable. The DAO is created per call and released afterwards, with a forced garbage
' collection.
Imports Key.Entidades
Imports Cadastro.DAL


Public Class ObterDadosChuvaBo
    Private _Relacao As ObterDadosChuvaDao
    Dim relacao As New DataTable
    Public Function ObterDadosChuva(Optional ByVal talhao As String = "", _
                                    Optional ByVal dInicio As Date? = Nothing, _
                                    Optional ByVal dIFim As Date? = Nothing) As DataTable
        Try
            _Relacao = New ObterDadosChuvaDao
            relacao = _Relacao.ObterDadosChuva(talhao, dInicio, dIFim)
            If relacao Is Nothing Then
                Throw New ObterFormasDeParcelamentoExceptions
            End If
            Return relacao
        Catch ex As Exception
            ' A Nothing result and any DAO failure both end as ObterFormasDeParcelamentoExceptions
            ' carrying the message.
            Throw New ObterFormasDeParcelamentoExceptions(ex.Message)
        Finally
            _Relacao = Nothing
            GC.Collect()
        End Try
    End Function
End Class
