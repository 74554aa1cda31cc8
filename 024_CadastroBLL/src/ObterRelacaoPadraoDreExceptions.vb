Public Class ObterRelacaoPadraoDreExceptions
    Inherits Exception

    Public Sub New()
        'Cria uma instância de uma mensagem de erro padrão
    End Sub

    Public Sub New(ByVal message As String)
        'Cria uma instancia com o erro informado na camada dao
        MyBase.New(message)
    End Sub

    ''' <summary>
    ''' Keeps the original error as InnerException, so its type and stack survive.
    ''' </summary>
    Public Sub New(ByVal message As String, ByVal inner As Exception)
        MyBase.New(message, inner)
    End Sub

End Class
