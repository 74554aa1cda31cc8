''' <summary>
''' Thrown by both ExcluirItemES_PRODUToBo and Excluir_TMP_POS_Bo on failure; its constructors
''' forward to Exception.
''' </summary>
Public Class ExcluirItemES_PRODUToExceptions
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
