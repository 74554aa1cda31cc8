''' <summary>
''' The program's footer button: a flat, coloured Button along the bottom of a screen. The screens
''' set only what a Button has and handle its Click.
''' </summary>
Public Class CalratoUIButtonRodape
    Inherits Button

End Class
