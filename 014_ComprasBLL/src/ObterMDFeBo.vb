''' <summary>
''' Hands the filters for the document query to ObterMDFeDao and returns its table as it is. The
''' flags, dates and texts pass through unchanged, in the same order. Any failure becomes a plain
''' exception carrying only its message. A new DAO is used per call and cleared afterwards.
''' </summary>
Public Class ObterMDFeBo
    Private _Obter As DAL.ObterMDFeDao

    ''' <summary>
    ''' The flags and dates default to no value and the texts to "". Canceladas defaults to 0
    ''' instead of no value, so the DAO always gets a number for it unless the caller passes
    ''' Nothing.
    ''' </summary>
    Public Function ObterMDFe(Optional ByVal dInicio As Date? = Nothing,
                              Optional ByVal dTFim As Date? = Nothing,
                              Optional ByVal ciencia As Boolean? = Nothing,
                              Optional ByVal desconhecimento As Boolean? = Nothing,
                              Optional ByVal confirmacao As Boolean? = Nothing,
                              Optional ByVal naorealisada As Boolean? = Nothing,
                              Optional ByVal download As Boolean? = Nothing,
                              Optional ByVal upLoad As Boolean? = Nothing,
                              Optional ByVal partedachave As String = "",
                              Optional ByVal Modelo As String = "",
                              Optional ByVal Tipo As String = "",
                              Optional ByVal Canceladas As Integer? = 0,
                              Optional ByVal Emitente As String = "",
                              Optional ByVal buscaPorNumero As String = "",
                              Optional ByVal minhasNotas As Boolean? = Nothing,
                              Optional ByVal nSerie As String = "",
                              Optional ByVal cnpj As String = "") As DataTable
        Try
            _Obter = New DAL.ObterMDFeDao
            Return _Obter.ObterMDFe(dInicio, dTFim, ciencia, desconhecimento, confirmacao, naorealisada, download, upLoad, partedachave,
                                    Modelo, Tipo, Canceladas, Emitente, buscaPorNumero, minhasNotas, nSerie, cnpj)
        Catch ex As Exception
            ' The DAO's exception type and stack trace are dropped; only the message reaches the
            ' caller.
            Throw New Exception(ex.Message)
        Finally
            _Obter = Nothing
            GC.Collect()
        End Try
    End Function
End Class
