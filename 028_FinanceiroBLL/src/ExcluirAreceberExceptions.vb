''' <summary>
''' Exception with the standard three constructors; several deletion classes here, including the
''' receivable and paid ones, wrap failures in it.
''' </summary>
Public Class ExcluirAreceberExceptions : Inherits Exception
    Public Sub New()
    End Sub

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As [String], ByVal inner As Exception)
        MyBase.New(message, inner)
    End Sub
End Class
