''' <summary>The program's look: the pictures of its dialog.</summary>
Public NotInheritable Class SolarStyle

    Private Sub New()
    End Sub

    ''' <summary>Pictures of the dialog.</summary>
    <ImagemDoDialogo>
    Public Enum MessageBoxIcon
        [Error] = MetroMessageBoxIcon.[Error]
        Alerta = MetroMessageBoxIcon.Warning
    End Enum

End Class
