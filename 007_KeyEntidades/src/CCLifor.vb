''' <summary>
''' Base type giving IdClifor and usarLockeBlok, False by default, to subclasses.
''' </summary>
Public Class CCLifor
    Public Property IdClifor As Integer
    Public Property usarLockeBlok As Boolean = False
End Class
