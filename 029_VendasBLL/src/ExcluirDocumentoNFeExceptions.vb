''' <summary>
''' Thrown by ExcluirDocumentoBo when the deletion returns False or fails; its constructors forward
''' unchanged to Exception.
''' </summary>
Public Class ExcluirDocumentoNFeExceptions
    Inherits Exception

    Public Sub New()
        MyBase.New
    End Sub

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, ByVal inner As Exception)
        MyBase.New(message, inner)
    End Sub

End Class
