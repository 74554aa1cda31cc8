''' <summary>
''' Sends an electronic fiscal document (its XML text) to the company's web service.
''' </summary>
Public Class AdicionarDFeRemotoDao

    ''' <summary>
    ''' Returns the web service's answer: True when the document was added.
    ''' </summary>
    Public Function AdicionarDFe(CNPJ_CLIENTE As String, CNPJ_CONTADOR As String, DATA_MOVIMENTO As String, MODELO_DOCUMENTO As String,
                                 TIPO_DOCUMENTO As String, XMLSTRING As String) As Boolean
        Using ws As New wssolar_n.GC
            Return ws.AdicionarDFe(CNPJ_CLIENTE, CNPJ_CONTADOR, DATA_MOVIMENTO, MODELO_DOCUMENTO, TIPO_DOCUMENTO, XMLSTRING)
        End Using
    End Function

End Class
