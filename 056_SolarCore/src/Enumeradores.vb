''' <summary>The program's enumerations of its dialogs' alert kinds and pictures.</summary>
Public NotInheritable Class Enumeradores

    Private Sub New()
    End Sub

    ''' <summary>Pictures of the dialog.</summary>
    <ImagemDoDialogo>
    Public Enum TipoDeAlerta
        Erro = MetroMessageBoxIcon.[Error]
    End Enum

    ''' <summary>Pictures of the dialog; Nenhum shows none.</summary>
    <ImagemDoDialogo>
    Public Enum TipoDeImagem
        Nenhum = MetroMessageBoxIcon.None
    End Enum

End Class
