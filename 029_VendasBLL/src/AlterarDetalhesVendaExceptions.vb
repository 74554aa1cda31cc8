''' <summary>
''' Exception subclass with three constructors, each passing its arguments unchanged to the
''' Exception base constructor.
''' </summary>
Public Class AlterarDetalhesVendaExceptions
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
