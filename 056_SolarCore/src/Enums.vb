''' <summary>The program's enumerations of its dialogs.</summary>
Public NotInheritable Class Enums

    Private Sub New()
    End Sub

    ''' <summary>Pictures of the dialog.</summary>
    <ImagemDoDialogo>
    Public Enum TipoModal
        modalErro = MetroMessageBoxIcon.[Error]
        modalAlerta = MetroMessageBoxIcon.Warning
    End Enum

End Class
