''' <summary>The program's separator: a thin sunken line between groups of controls.</summary>
Public Class SolarSeparator
    Inherits Label

End Class
