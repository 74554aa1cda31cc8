''' <summary>The pictures and buttons of the program's dialog, under the names of its message views.</summary>
Public NotInheritable Class MensagemBoxViwe

    Private Sub New()
    End Sub

    ''' <summary>Pictures of the dialog.</summary>
    <ImagemDoDialogo>
    Public Enum MsgBox_Image
        Information = MetroMessageBoxIcon.Information
        Question = MetroMessageBoxIcon.Question
        Warning = MetroMessageBoxIcon.Warning
        Critico = MetroMessageBoxIcon.[Error]
    End Enum

    ''' <summary>The default button: the first one; the buttons go with the picture.</summary>
    Public Enum MsgBox_Buttons
        OK = MetroMessageBoxDefaultButton.Button_1
    End Enum

End Class
