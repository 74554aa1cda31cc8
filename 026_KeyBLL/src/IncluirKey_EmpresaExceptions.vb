''' <summary>
''' Raised when the company could not be saved in KEY_EMPRESA.
''' </summary>
Public Class IncluirKey_EmpresaExceptions
    Inherits Exception

    Public Sub New()
    End Sub

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class
