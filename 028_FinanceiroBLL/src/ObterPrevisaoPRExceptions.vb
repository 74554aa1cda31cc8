''' <summary>
''' Exception type with the standard constructors: none, a message, or a message plus an inner
''' exception.
''' </summary>
Public Class ObterPrevisaoPRExceptions : Inherits Exception
    Public Sub New()
    End Sub

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As [String], ByVal inner As Exception)
        MyBase.New(message, inner)
    End Sub
End Class
