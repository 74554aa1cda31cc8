''' <summary>
''' Thrown by ExcluirPartilhaICMSBo and ExcluirServicosTecnicoBo on failure; its constructors
''' forward straight to Exception.
''' </summary>
Public Class ObterRelacaoGenericExceptions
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
