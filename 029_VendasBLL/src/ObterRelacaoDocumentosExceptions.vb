''' <summary>
''' Exception type with a parameterless constructor and one that sets the message.
''' </summary>
Public Class ObterRelacaoDocumentosExceptions
    Inherits Exception

    Public Sub New()
    End Sub

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

End Class
