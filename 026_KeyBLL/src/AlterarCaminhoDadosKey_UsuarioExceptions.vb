''' <summary>
''' Raised by AlterarCaminhoDadosKey_UsuarioBo when the users' database path could not be set.
''' </summary>
Public Class AlterarCaminhoDadosKey_UsuarioExceptions
    Inherits Exception

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class
