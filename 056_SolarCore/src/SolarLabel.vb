''' <summary>The program's label: a Label whose designer also records a text size.</summary>
Public Class SolarLabel
    Inherits Label

    ''' <summary>The size of text that the designer chose; the label's Font is what is drawn.</summary>
    Public Property FontSize As MetroLabelSize

    ''' <summary>The label text sizes that the designers name.</summary>
    Public Enum MetroLabelSize
        Small = 0
        Tall = 1
        Medium = 2
        Regular = 3
        Small9 = 4
        Middle = 5
        Tamanho_10 = 6
        Normal = 7
        [Default] = 8
        Big = 9
        Size10 = 10
    End Enum

End Class
