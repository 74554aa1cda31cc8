''' <summary>
''' Hands the fields of a received document, unchanged and in the same order, to AdicionarDFeDao to
''' be inserted. Every failure is turned into a plain exception. Each call gets a new DAO, which is
''' dropped afterwards with a forced garbage collection.
''' </summary>
Public Class AdicionarDFeBo
    Private _Adicionar As DAL.AdicionarDFeDao

    Public Function AdicionarDFe(ByVal nsu_usado As String,
                                 ByVal chave_acesso As String,
                                 ByVal XMlPath As String,
                                 ByVal DMov As Date,
                                 ByVal ModeloDocumento As String,
                                 ByVal TipoDocumento As String,
                                 ByVal xmlString As String,
                                 ByVal nuvem As Boolean,
                                 ByVal download As Boolean,
                                 ByVal ciencia As Boolean,
                                 ByVal confirma_operacao As Boolean,
                                 ByVal desconhecimento As Boolean,
                                 ByVal operacao_nao_realisada As Boolean,
                                 ByVal minhasnotas As Boolean,
                                 ByVal nNF As String,
                                 ByVal Serie As String,
                                 ByVal Modelo As String,
                                 ByVal IE As String,
                                 ByVal CNPJ As String,
                                 ByVal Valor As Double,
                                 ByVal EMITENTE As String,
                                 ByVal cSitNFe As Integer) As Boolean
        Dim bln As Boolean = False
        Try
            _Adicionar = New DAL.AdicionarDFeDao
            bln = _Adicionar.AdicionarDFe(nsu_usado, chave_acesso, XMlPath, DMov, ModeloDocumento, TipoDocumento, xmlString, nuvem, download, ciencia,
                                          confirma_operacao, desconhecimento, operacao_nao_realisada, minhasnotas, nNF, Serie, Modelo, IE, CNPJ, Valor, EMITENTE, cSitNFe)
            ' A False from the DAO becomes an exception that the Catch below wraps again. So the
            ' method returns True or throws, never False, and in this case the caller gets the
            ' default message of an Exception built without one.
            If Not bln Then Throw New Exception
            Return bln
        Catch ex As Exception
            ' Only the message is kept; the original type, stack trace and inner exception are
            ' lost.
            Throw New Exception(ex.Message)
        Finally
            ' The field is cleared so no DAO outlives the call, and GC.Collect then forces a full
            ' collection on every call.
            _Adicionar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
