''' <summary>
''' The text box of some finance screens: a SolarTextBox_ whose designers name its settings under
''' the namespace's own names (Solar.Core.TipoCampo.Valor, ...; see SolarTextBox2Nomes), with arrow
''' styles of its own.
''' </summary>
Public Class SolarTextBox2
    Inherits SolarTextBox_

    ''' <summary>The look of the box's arrow as the designer chose it.</summary>
    Public Shadows Property ArrowStyle As enumArrowStyle

    ''' <summary>The look of the control's arrow as the designer chose it.</summary>
    Public Shadows Enum enumArrowStyle
        ReadOnly_AR = 0
        MetroMode = 1
        None = 2
    End Enum

End Class
