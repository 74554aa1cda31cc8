''' <summary>
''' Plain Exception derivative; each of its three constructors passes its arguments directly to the
''' Exception base constructor.
''' </summary>
Public Class AlterarSituacaoUltimoNumeroUsadoMDFeException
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
