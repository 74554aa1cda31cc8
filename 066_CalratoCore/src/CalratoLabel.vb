''' <summary>
''' The program's label. FontSize picks the size of its font, keeping the font's family and style.
''' </summary>
Public Class CalratoLabel
    Inherits Label

    ''' <summary>The font sizes, in points.</summary>
    Public Enum MetroLabelSize
        Small = 10
    End Enum

    Private _fontSize As MetroLabelSize = MetroLabelSize.Small

    Public Property FontSize As MetroLabelSize
        Get
            Return _fontSize
        End Get
        Set(value As MetroLabelSize)
            _fontSize = value
            If Font.Size <> CSng(value) Then Font = New Font(Font.FontFamily, CSng(value), Font.Style)
        End Set
    End Property

End Class
