''' <summary>
''' Exception type raised for conversion failures, with the three standard constructors that pass
''' through to Exception.
''' </summary>
Public Class TrataConversaoExceptions
    Inherits Exception

    Public Sub New()
    End Sub

    Public Sub New(message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(message As String, inner As Exception)
        MyBase.New(message, inner)
    End Sub
End Class
