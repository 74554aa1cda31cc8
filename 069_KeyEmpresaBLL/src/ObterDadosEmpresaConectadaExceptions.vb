''' <summary>
''' Raised by ObtemDadosEmpresaLogadaBo when the company of the connected database is not found.
''' </summary>
Public Class ObterDadosEmpresaConectadaExceptions
    Inherits Exception

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class
