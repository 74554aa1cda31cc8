''' <summary>
''' Exception subclass with empty, message, and message-plus-inner constructors, all delegating
''' directly to System.Exception.
''' </summary>
Public Class AdicionarES_PRODUTOExceptions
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
