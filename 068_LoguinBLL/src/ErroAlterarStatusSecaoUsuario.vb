''' <summary>
''' Raised by AlterarStatusSecaoUsuarioBo when the user's session could not be recorded.
''' </summary>
Public Class ErroAlterarStatusSecaoUsuario
    Inherits Exception

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class
