''' <summary>
''' Hands a document's changed fields to AlterarDFeDao and returns True, or throws a plain exception
''' that carries only the failure's message. Each call gets a new DAO, cleared afterwards with a
''' forced collection.
''' </summary>
Public Class AlterarDFeBo
    Private _Alterar As DAL.AlterarDFeDao

    ''' <summary>
    ''' Strings default to "", and the dates and flags default to no value. Valor and cSitNFe
    ''' default to 0 instead, so the DAO receives 0 for them unless the caller passes a value.
    ''' </summary>
    Public Function AlterarDFe(Optional nsu_usado As String = "", Optional chave_acesso As String = "", Optional XMlPath As String = "", Optional DMov As Date? = Nothing, Optional ModeloDocumento As String = "", Optional TipoDocumento As String = "", Optional xmlString As String = "", Optional nuvem As Boolean? = Nothing, Optional download As Boolean? = Nothing, Optional ciencia As Boolean? = Nothing, Optional confirma_operacao As Boolean? = Nothing, Optional desconhecimento As Boolean? = Nothing, Optional operacao_nao_realisada As Boolean? = Nothing, Optional minhasnotas As Boolean? = Nothing, Optional nNF As String = "", Optional Serie As String = "", Optional Modelo As String = "", Optional IE As String = "", Optional CNPJ As String = "", Optional Valor As Double? = 0, Optional EMITENTE As String = "", Optional cSitNFe As Integer? = 0) As Boolean
        Dim bln As Boolean = False
        Try
            _Alterar = New DAL.AlterarDFeDao
            bln = _Alterar.AlterarDFe(nsu_usado, chave_acesso, XMlPath, DMov, ModeloDocumento, TipoDocumento, xmlString, nuvem, download, ciencia,
                                      confirma_operacao, desconhecimento, operacao_nao_realisada, minhasnotas, nNF, Serie, Modelo, IE, CNPJ, Valor, EMITENTE, cSitNFe)
            ' A False from the DAO is thrown here and then wrapped by the Catch, so the method
            ' never returns False.
            If Not bln Then Throw New Exception
            Return bln
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
