''' <summary>
''' Raised when a user exists but may not go on: LoguinBO raises it for a disabled user, and the
''' release screens for a user who is not an administrator.
''' </summary>
Public Class SemPermissoesParaOUsuarioNaoCadastradoException
    Inherits Exception

    Public Sub New()
    End Sub

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class
