''' <summary>
''' Raised by the login screen when its connections file lists no company yet.
''' </summary>
Public Class NaoHaEmpresasNoArquivoExceptions
    Inherits Exception

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class
