''' <summary>
''' The picture that a MetroMessageBox shows. The values are the dialog's type codes, so an icon
''' handed to the numeric constructor (New MetroMessageBox(titulo, texto, MetroMessageBoxIcon.Error))
''' means the same as the code: 0 success, 1 information, 2 error, 5 question, 6 warning.
''' </summary>
Public Enum MetroMessageBoxIcon
    None = -1
    Success = 0
    Positivo = 0
    Information = 1
    Info = 1
    [Error] = 2
    Erro = 2
    ErrorIcon = 2
    Erro_UI = 2
    [Stop] = 2
    Critical = 2
    Question = 5
    Pergunta = 5
    Objetivo = 5
    Warning = 6
    Exclamation = 6
    Exclamacao = 6
    Alerta = 6
    Alerta_Backup = 6
    Atencao = 6
    Advertencia = 6
End Enum

''' <summary>
''' The buttons that a MetroMessageBox shows. Where a value is also a type code it means the same
''' thing when it stands in the type's place (New MetroMessageBox(titulo, texto,
''' MetroMessageBoxButtons.YesNo) asks Yes/No, OKWarning warns, OK_Error reports an error).
''' </summary>
Public Enum MetroMessageBoxButtons
    OK = 1
    btnOK = 1
    OK_Error = 2
    YesNo = 5
    Yes_No = 5
    OkCancel_YesNo = 5
    OKWarning = 6
    OKCancel = 7
    YesNoCancel = 8
End Enum

''' <summary>
''' The button that starts focused and answers Enter, counted from the first one shown.
''' </summary>
Public Enum MetroMessageBoxDefaultButton
    Button_1 = 0
End Enum

''' <summary>
''' The dialog's type codes under names (see MetroMessageBoxIcon).
''' </summary>
Public Enum MetroMessageBoxType
    Informacao = 1
    Erro = 2
    Pergunta = 5
End Enum
