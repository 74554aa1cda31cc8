Imports Cadastro.DAL

''' <summary>
''' Responsável pelo cadastro de produtos referenciados por clientes
''' </summary>
Public Class AdicionarProdXMLBo
    Dim _novoProdXML As AdicionarProdXMLDao
    ''' <summary>
    ''' Inclui um novo produto referenciado por cliente
    ''' </summary>
    ''' <param name="CClifor">Código do cliente</param>
    ''' <param name="CPRod">Código do produto</param>
    ''' <param name="CPRodForn">Descrição do produto referênciado</param>
    ''' <returns>Boolean</returns>
    Function AdicionarProdXML(ByVal CClifor As Integer, ByVal CPRod As Integer, ByVal CPRodForn As String) As Boolean
        Try
            _novoProdXML = New AdicionarProdXMLDao
            ' Codes and text go to the DAO unchanged; zero codes and an empty CPRodForn are not
            ' checked here.
            Dim retorno As Boolean = _novoProdXML.AdicionarProdXML(CClifor, CPRod, CPRodForn)
            ' A False result throws AdicionarProdXMLExceptions, so the Boolean returned is always
            ' True.
            If retorno = False Then Throw New AdicionarProdXMLExceptions
            Return retorno
        Catch ex As Exception
            Throw New AdicionarProdXMLExceptions(ex.Message)
        Finally
            _novoProdXML = Nothing
            GC.Collect()
        End Try
    End Function
End Class
