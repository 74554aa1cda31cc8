''' <summary>The small image button of the screens' footers.</summary>
Public Class SolarUIButtonRodape
    Inherits Button

End Class
