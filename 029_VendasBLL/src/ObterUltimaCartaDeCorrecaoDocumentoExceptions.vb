''' <summary>
''' Exception subclass adding no members; the empty, message and message-with-inner constructors
''' each call the matching base constructor.
''' </summary>
Public Class ObterUltimaCartaDeCorrecaoDocumentoExceptions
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
