''' <summary>
''' Thrown on failure by AdicionarEmailClienteBo and also by AdicionarCX_FolhaBo.
''' </summary>
Public Class IncluirEmailClienteExceptions
    Inherits Exception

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
