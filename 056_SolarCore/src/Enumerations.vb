''' <summary>Enumerations of SolarTextBox2's settings.</summary>
Public NotInheritable Class Enumerations

    Private Sub New()
    End Sub

    ''' <summary>How the designer chose to show the watermark; it shows while the box is empty and out of focus.</summary>
    Public Enum WaterMarkOP
        Sim = 0
        [on] = 1
        Mascara = 2
    End Enum

End Class
