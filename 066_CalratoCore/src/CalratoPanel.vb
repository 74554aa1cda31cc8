''' <summary>
''' The program's panel: a title bar or a group of controls. The screens set only what a Panel
''' has (colour, border, dock, anchor) and drag the window by its mouse events.
''' </summary>
Public Class CalratoPanel
    Inherits Panel

End Class
