''' <summary>The program's panel: the screens' bars and boxes of controls.</summary>
Public Class SolarPanel
    Inherits Panel

End Class
