''' <summary>
''' Thrown by Excluir_EX_PRODUTODocBo on a False result or any error; its constructors forward to
''' Exception.
''' </summary>
Public Class Excluir_EX_PRODUTODocExceptions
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
