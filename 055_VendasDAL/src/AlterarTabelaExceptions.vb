' An exception type with the three standard constructors, each passing its arguments to Exception.
Imports GENERIC.Bll

Public Class AlterarTabelaExceptions
    Inherits Exception

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(message As String, inner As Exception)
        MyBase.New(message, inner)
    End Sub
End Class
