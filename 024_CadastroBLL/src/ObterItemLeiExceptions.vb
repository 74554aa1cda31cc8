Public Class ObterItemLeiExceptions
    Inherits Exception

    ''' <summary>
    ''' With no message given, Message is the default text supplied by Exception.
    ''' </summary>
    Public Sub New()
        'Cria uma instância de uma mensagem de erro padrão
    End Sub

    Public Sub New(ByVal message As String)
        'Cria uma instancia com o erro informado na camada dao
        MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, ByVal inner As Exception)
        MyBase.New(message, inner)
    End Sub

End Class
