''' <summary>
''' Raised by ObterPermissaoUsuarioAoModuloBo when the permissions could not be read.
''' </summary>
Public Class ObterPermissaoUsuarioAoModuloExceptions
    Inherits Exception

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class
