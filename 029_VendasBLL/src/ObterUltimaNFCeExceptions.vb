''' <summary>
''' Exception with only a parameterless constructor, so no custom message can be given.
''' </summary>
Public Class ObterUltimaNFCeExceptions
    Inherits Exception

    Public Sub New()
    End Sub

End Class
