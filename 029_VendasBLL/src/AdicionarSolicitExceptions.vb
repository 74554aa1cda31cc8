''' <summary>
''' Thrown by AdicionaMDFeBo on a False DAO result or any error; its constructors simply forward to
''' Exception.
''' </summary>
Public Class AdicionarSolicitExceptions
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
