' The names under which screens hand a MetroMessageBox its picture (type code) and its buttons.
' Each enumeration carries the values of MetroMessageBoxIcon, MetroMessageBoxButtons or
' MetroMessageBoxDefaultButton; those marked ImagemDoDialogo or BotoesDoDialogo are read as the
' picture or the buttons in either argument. An "OK" that comes in the default button's place
' beside a picture leaves the buttons to the picture (a question asks Yes/No).

''' <summary>Pictures of the dialog.</summary>
<ImagemDoDialogo>
Public Enum MsgIcoGlobal
    Erro = MetroMessageBoxIcon.[Error]
    Atencao = MetroMessageBoxIcon.Warning
    Pergunta_Erro = MetroMessageBoxIcon.Question
End Enum

''' <summary>The default button: the first one.</summary>
Public Enum MsgBotaoGlobal
    OK = MetroMessageBoxDefaultButton.Button_1
End Enum

''' <summary>Buttons of the dialog with the picture of their kind.</summary>
<BotoesDoDialogo>
Public Enum MessageBoxButtons_
    ErrorOKCancelDetails = MetroMessageBoxButtons.OK_Error
    WarningOKCancelDetails = MetroMessageBoxButtons.OKWarning
End Enum

''' <summary>The default button: the first one.</summary>
Public Enum MessageBoxDefaultButton_
    Button1 = MetroMessageBoxDefaultButton.Button_1
End Enum

''' <summary>The default button: the first one.</summary>
Public Enum DoButtons
    DoOk = MetroMessageBoxDefaultButton.Button_1
End Enum

''' <summary>Pictures of the dialog.</summary>
<ImagemDoDialogo>
Public Enum TipoIcone
    Erro = MetroMessageBoxIcon.[Error]
End Enum

''' <summary>Buttons of the dialog.</summary>
<BotoesDoDialogo>
Public Enum TipoBotao
    OK = MetroMessageBoxButtons.OK
End Enum

''' <summary>Pictures of the dialog.</summary>
<ImagemDoDialogo>
Public Enum eTipoMessageBox
    Informativo = MetroMessageBoxIcon.Information
    Erro = MetroMessageBoxIcon.[Error]
    Alerta = MetroMessageBoxIcon.Warning
End Enum

''' <summary>Buttons of the dialog.</summary>
<BotoesDoDialogo>
Public Enum eBotoesMessageBox
    SimNao = MetroMessageBoxButtons.YesNo
End Enum

''' <summary>Pictures of the dialog.</summary>
<ImagemDoDialogo>
Public Enum TipoInformacao
    TPInformacoe_ERROR = MetroMessageBoxIcon.[Error]
    TPInformacoe_Alerta = MetroMessageBoxIcon.Warning
End Enum

''' <summary>Buttons of the dialog; the Icon names give the buttons that go with that picture.</summary>
<BotoesDoDialogo>
Public Enum MsgBoxStyle_
    IconExclamation = MetroMessageBoxButtons.OKWarning
    IconQuestion = MetroMessageBoxButtons.YesNo
    BtnSimNao = MetroMessageBoxButtons.YesNo
End Enum

''' <summary>Pictures of the dialog.</summary>
<ImagemDoDialogo>
Public Enum MESSAGENS_MODAL
    M_SUCESSO = MetroMessageBoxIcon.Success
    M_NOTIFICACAO = MetroMessageBoxIcon.Information
    M_ERRO = MetroMessageBoxIcon.[Error]
End Enum

''' <summary>Pictures of the dialog.</summary>
<ImagemDoDialogo>
Public Enum MessageType
    Critical = MetroMessageBoxIcon.[Error]
End Enum

''' <summary>The default button: the first one.</summary>
Public Enum MessageButtons
    OK = MetroMessageBoxDefaultButton.Button_1
End Enum

''' <summary>Pictures of the dialog.</summary>
<ImagemDoDialogo>
Public Enum Tipo
    Sucesso = MetroMessageBoxIcon.Success
    Erro = MetroMessageBoxIcon.[Error]
    Pergunta = MetroMessageBoxIcon.Question
    Alerta = MetroMessageBoxIcon.Warning
End Enum

''' <summary>Buttons of the dialog with the picture of their kind.</summary>
<BotoesDoDialogo>
Public Enum TipoBotaoMetro
    Jus_OK = MetroMessageBoxButtons.OK
    Jus_YesNo = MetroMessageBoxButtons.YesNo
End Enum

''' <summary>Pictures of the dialog.</summary>
<ImagemDoDialogo>
Public Enum TipoMsg
    Erro = MetroMessageBoxIcon.[Error]
End Enum

''' <summary>Pictures of the dialog.</summary>
<ImagemDoDialogo>
Public Enum Style_
    Erro = MetroMessageBoxIcon.[Error]
    Pergunta = MetroMessageBoxIcon.Question
    Alerta = MetroMessageBoxIcon.Warning
End Enum

''' <summary>Pictures of the dialog.</summary>
<ImagemDoDialogo>
Public Enum SolarMessageBoxIcon
    Erro = MetroMessageBoxIcon.[Error]
End Enum

''' <summary>Buttons of the dialog.</summary>
<BotoesDoDialogo>
Public Enum MsgBoxButton
    Cancel = MetroMessageBoxButtons.OKCancel
End Enum

''' <summary>Buttons of the dialog.</summary>
<BotoesDoDialogo>
Public Enum eTipoModal
    TodosBotoesOK = MetroMessageBoxButtons.OK
End Enum

''' <summary>A yes/no value: Sim of SolarTextBox_.Obrigatorio is True.</summary>
Public Enum bool
    [False] = 0
    [True] = 1
End Enum
