''' <summary>
''' The program's flat button: ColorMouseEnter is its back colour under the mouse and
''' ColorMouseClick while pressed (the flat look's hover and press colours).
''' </summary>
Public Class SolarUIButton
    Inherits Button

    ''' <summary>The back colour while the mouse is over the button.</summary>
    Public Property ColorMouseEnter As Color
        Get
            Return FlatAppearance.MouseOverBackColor
        End Get
        Set(value As Color)
            FlatAppearance.MouseOverBackColor = value
        End Set
    End Property

    ''' <summary>The back colour while the button is pressed.</summary>
    Public Property ColorMouseClick As Color
        Get
            Return FlatAppearance.MouseDownBackColor
        End Get
        Set(value As Color)
            FlatAppearance.MouseDownBackColor = value
        End Set
    End Property

End Class
