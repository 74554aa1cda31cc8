''' <summary>
''' Hands the freight-listing filters to ObterRelacaoFretesDao and returns its table unchanged. Any
''' failure becomes a plain exception carrying only the message. A new DAO is used per call and
''' cleared afterwards with a forced collection.
''' </summary>
Public Class ObterRelacaoFretesBo
    Private _Obter As DAL.ObterRelacaoFretesDao

    ''' <summary>
    ''' CTRANS is a number here and a text in AlterarFretesBo, and DEMIS and DCONV are flags here
    ''' rather than dates. oLike defaults to True.
    ''' </summary>
    Public Function ObterRelacaoFretes(Optional ByVal dInicio As Date? = Nothing,
                                       Optional ByVal dTFim As Date? = Nothing,
                                       Optional FIM As Integer? = Nothing,
                                       Optional ByVal CONH As String = "",
                                       Optional ByVal ORIGEM As String = "",
                                       Optional ByVal ORIGEM2 As String = "",
                                       Optional ByVal NTRANS As String = "",
                                       Optional ByVal ENTRADA As String = "",
                                       Optional ByVal CTRANS As Integer = 0,
                                       Optional ByVal valor As Double = 0,
                                       Optional ByVal DEMIS As Boolean? = Nothing,
                                       Optional ByVal DCONV As Boolean? = Nothing,
                                       Optional ByVal id As Integer = 0,
                                       Optional oLike As Boolean = True) As DataTable
        Try
            _Obter = New DAL.ObterRelacaoFretesDao
            Return _Obter.ObterRelacaoFretes(dInicio, dTFim, FIM, CONH, ORIGEM, ORIGEM2, NTRANS, ENTRADA, CTRANS, valor, DEMIS, DCONV, id, oLike)
        Catch ex As Exception
            ' Only the message is kept; the original exception type and stack trace are lost.
            Throw New Exception(ex.Message)
        Finally
            _Obter = Nothing
            GC.Collect()
        End Try
    End Function
End Class
