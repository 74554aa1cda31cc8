''' <summary>
''' Raised when no registration key can be read.
''' </summary>
Public Class ObterDadosChaveExceptions
    Inherits Exception

    Public Sub New()
    End Sub

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class
