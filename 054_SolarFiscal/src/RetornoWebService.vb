''' <summary>
''' Result of one web service call: the document sent, the message returned and its status.
''' </summary>
Public Class RetornoWebService

    ''' <summary>
    ''' Documento que foi consultado/cancelado/inutilizado/autorizado
    ''' </summary>
    ''' <returns>String contendo o documento(Chave ou string adaptada para obter o resultado de consulta/cancelamento)</returns>
    Public Property Documento As String

    ''' <summary>
    ''' Mensagem de retorno da operação feita na NFE
    ''' </summary>
    ''' <returns>String com a mensagem de retorno</returns>
    Public Property MensagemRetorno As String

    ''' <summary>
    ''' Status do retorno principal
    ''' </summary>
    Public Property StatusRetorno As Enums.StatusRetorno

#Region " Construtores "

    ''' <summary>
    ''' StatusRetorno stays 0, which is Autorizado, until it is set.
    ''' </summary>
    Public Sub New()

    End Sub


#End Region

End Class
