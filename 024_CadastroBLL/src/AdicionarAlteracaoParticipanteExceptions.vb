Public Class AdicionarAlteracaoParticipanteExceptions
    Inherits Exception

    ''' <summary>
    ''' Leaves Message at the default text that Exception supplies for this type.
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
