' Two queries over ObterRelacaoLancamentosDao: a filtered DataTable of entries and a count
' DataSet. Both share the _Obte field, which each method creates and clears in Finally. Nothing
' results and errors end as ObterLocalClienteExceptions.
Imports Cadastro.DAL


Public Class ObterRelacaoLancamentosBo
    Private _Obte As ObterRelacaoLancamentosDao
    Dim dt As New DataTable
    Dim ds As New DataSet
    ''' <summary>
    ''' chart, ano and periodo are forwarded with the other filters. The DAO decides how they shape
    ''' the rows; default values are passed as is.
    ''' </summary>
    Public Function ObterRelacaoLancamentos(Optional ByVal nomeAldeao As String = "", Optional ByVal idLancamento As Integer = 0, Optional ByVal dtInicio? As Date = Nothing, _
                                            Optional ByVal dtFim? As Date = Nothing, Optional ByVal nomealdeia As String = "", Optional ByVal familia As String = "", Optional ByVal observacao As String = "", _
                                            Optional ByVal valor As Double = 0, Optional ByVal periodo As String = "", Optional ByVal chart As Boolean = False, Optional ByVal ano As String = "") As DataTable
        Try
            _Obte = New ObterRelacaoLancamentosDao
            dt = _Obte.ObterRelacaoLancamentos(nomeAldeao, idLancamento, dtInicio, dtFim, nomealdeia, familia, observacao, valor, periodo, chart, ano)
            If dt Is Nothing Then
                Throw New ObterModelo_PadraoDReExceptions
            End If
            Return dt
        Catch ex As Exception
            ' The ObterModelo_PadraoDReExceptions raised for a Nothing result is caught here too,
            ' so it reaches callers as ObterLocalClienteExceptions.
            Throw New ObterLocalClienteExceptions(ex.Message)
        Finally
            _Obte = Nothing
            GC.Collect()
        End Try
    End Function

    ''' <summary>
    ''' Takes no filters and returns the DataSet from the DAO. Its error handling matches the
    ''' filtered method.
    ''' </summary>
    Public Function ObterContagem() As DataSet
        Try
            _Obte = New ObterRelacaoLancamentosDao
            ds = _Obte.ObterContagem()
            If ds Is Nothing Then
                Throw New ObterModelo_PadraoDReExceptions
            End If
            Return ds
        Catch ex As Exception
            Throw New ObterLocalClienteExceptions(ex.Message)
        Finally
            _Obte = Nothing
            GC.Collect()
        End Try
    End Function
End Class
