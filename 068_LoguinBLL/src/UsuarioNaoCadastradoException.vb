''' <summary>
''' Raised when no user matches the name and password (or the code) asked for, and when a
''' password change finds no user to change.
''' </summary>
Public Class UsuarioNaoCadastradoException
    Inherits Exception

    Public Sub New()
    End Sub

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class
