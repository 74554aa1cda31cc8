''' <summary>
''' The names under which screens hand a MetroMessageBox its picture, its buttons or its default
''' button (MetroMessageBox.Tipo.Erro, .Botoes.OK, ...): each is a constant of MetroMessageBoxIcon,
''' MetroMessageBoxButtons or MetroMessageBoxDefaultButton, which the dialog reads in either
''' argument. An OK given where the default button goes leaves the buttons to the picture.
''' </summary>
Partial Public Class MetroMessageBox

    ''' <summary>
    ''' Mixes kinds: Warning is an icon, so given as the type it shows the warning picture with one
    ''' OK button; the other five are buttons. Given alone, YesNo (or btnSim) has the value 5, so
    ''' the dialog also takes 5 as its type code and shows the question picture over Sim and Não.
    ''' </summary>
    Public NotInheritable Class Botoes
        Public Const OK As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
        Public Const Warning As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const BtnOK As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
        Public Const OK_Apenas As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
        Public Const YesNo As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
        Public Const btnSim As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
    End Class

    ''' <summary>
    ''' Icon names only, so any of them fills the picture and leaves the buttons to follow it. Every
    ''' Error alias gives code 2 (the system error icon) and every Warning alias code 6, each with a
    ''' single OK button.
    ''' </summary>
    Public NotInheritable Class Tipo
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Critical As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Vermelho As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Exclamacao As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Errado As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const AvisoErro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Warning As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Aviso As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Atencao As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' Error and warning pictures only; no name here reaches Information or Question.
    ''' </summary>
    Public NotInheritable Class Icones
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Advertencia As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' Inside MetroMessageBox the plain name MessageBoxButtons resolves to this nested class rather
    ''' than the Windows Forms enum, so code in the class that needs the latter must qualify it.
    ''' OKCancel given alone has the value 7, which ImagemDoTipo has no case for, so the dialog
    ''' shows no picture, then OK and Cancelar, with OK focused.
    ''' </summary>
    Public NotInheritable Class MessageBoxButtons
        Public Const OK As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
        Public Const OKCancel As MetroMessageBoxButtons = MetroMessageBoxButtons.OKCancel
        ''' <summary>
        ''' Close is plain OK; no button answers Close.
        ''' </summary>
        Public Const Close As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
    End Class

    ''' <summary>
    ''' Excluir is a set of buttons, not a picture. Given alone it is YesNo (5), so the dialog asks
    ''' with the question picture. Paired with Atencao in the second place, the warning icon wins
    ''' the picture and the buttons stay Sim/Não.
    ''' </summary>
    Public NotInheritable Class TipoImagem
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Cuidado As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Excluir As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
        Public Const Exclamacao As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Informacao As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        Public Const Atencao As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' Four names for two values; _OK, Be_Gone and OK all give a single OK button.
    ''' </summary>
    Public NotInheritable Class Buttons
        Public Const _OK As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
        Public Const Be_Gone As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
        Public Const OK As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
        Public Const Yes_No As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
    End Class

    ''' <summary>
    ''' Validacao and Atencao share the warning picture; Informacao is code 1, the system
    ''' information icon.
    ''' </summary>
    Public NotInheritable Class TipoMensagem
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Informacao As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        Public Const Atencao As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Validacao As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' ok is the information picture, not a button: it sets the type code to 1 and still leaves one
    ''' OK button. interroga (5) also brings Yes and No with it when no buttons are given.
    ''' </summary>
    Public NotInheritable Class gIcons
        Public Const erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const aviso As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const interroga As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
        Public Const ok As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
    End Class

    ''' <summary>
    ''' OkErro is plain OK (1), not OK_Error (2), so given alone it shows the information picture,
    ''' not the error one.
    ''' </summary>
    Public NotInheritable Class enuTipoBotao
        Public Const OK_Apenas As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
        Public Const Ok As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
        Public Const OkErro As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
        Public Const YesNo As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
        Public Const SIM_NAO As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
    End Class

    ''' <summary>
    ''' Same values as the picture names; Critical maps to the error code 2.
    ''' </summary>
    Public NotInheritable Class tipo_MsgBox
        Public Const Exclamation As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Critical As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Class

    ''' <summary>
    ''' A default-button value of 0. In the type's place it sets only the focused index, so the type
    ''' stays unset and becomes 1: information picture with one OK button.
    ''' </summary>
    Public NotInheritable Class EnumDefaultBoxes
        Public Const _Ok As MetroMessageBoxDefaultButton = MetroMessageBoxDefaultButton.Button_1
    End Class

    ''' <summary>
    ''' Erro and iconError are both the error code 2; Advert and Alerta both 6.
    ''' </summary>
    Public NotInheritable Class MessageIcon
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Advert As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const iconError As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' Quest (5) given without buttons yields Sim and Não; the others yield one OK button.
    ''' </summary>
    Public NotInheritable Class MsgType
        Public Const Information As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Quest As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
    End Class

    ''' <summary>
    ''' Error and warning pictures.
    ''' </summary>
    Public NotInheritable Class IconeX
        Public Const _error As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Aviso As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' danger is the error picture, alert the warning one.
    ''' </summary>
    Public NotInheritable Class Modes
        Public Const danger As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const alert As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' Error and warning pictures.
    ''' </summary>
    Public NotInheritable Class Icone
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' InequivocoSucesso is code 0, for which the dialog draws its own green disc with a tick
    ''' instead of a system icon.
    ''' </summary>
    Public NotInheritable Class Tipo_De_Mensagem
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const InequivocoSucesso As MetroMessageBoxIcon = MetroMessageBoxIcon.Success
    End Class

    ''' <summary>
    ''' Check is the success code 0, drawn as the green tick.
    ''' </summary>
    Public NotInheritable Class MessageBoxStyle
        Public Const ERRO As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Check As MetroMessageBoxIcon = MetroMessageBoxIcon.Success
    End Class

    ''' <summary>
    ''' Sucesso is code 0, the drawn green tick.
    ''' </summary>
    Public NotInheritable Class TipodeMensagem
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Sucesso As MetroMessageBoxIcon = MetroMessageBoxIcon.Success
    End Class

    ''' <summary>
    ''' All four are icons despite the class name; none of them sets buttons, so only Question adds
    ''' a second button.
    ''' </summary>
    Public NotInheritable Class InformationButtons
        Public Const Warning As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Info As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        Public Const Question As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
        Public Const Check As MetroMessageBoxIcon = MetroMessageBoxIcon.Success
    End Class

    ''' <summary>
    ''' OKCancel (7): no picture, OK plus Cancelar, the latter answering DialogResult.Cancel.
    ''' </summary>
    Public NotInheritable Class ButtonsEnum
        Public Const OKCancel As MetroMessageBoxButtons = MetroMessageBoxButtons.OKCancel
    End Class

    ''' <summary>
    ''' Pergunta (5) turns into a Yes/No question when no buttons are given; Certo is the success
    ''' tick.
    ''' </summary>
    Public NotInheritable Class TipoMsg
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const msgErro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Pergunta As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
        Public Const Certo As MetroMessageBoxIcon = MetroMessageBoxIcon.Success
        Public Const Exclamação As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Atencao As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' Inside MetroMessageBox, [Error] needs its brackets because Error is a reserved word; all
    ''' four map to system icons.
    ''' </summary>
    Public NotInheritable Class TypeIcon
        Public Const Exclamation As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Question As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
        Public Const [Error] As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Information As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
    End Class

    ''' <summary>
    ''' Error and warning pictures.
    ''' </summary>
    Public NotInheritable Class eTipo
        Public Const ERRO As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const ATENCAO As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' Err and [Error] are both code 2.
    ''' </summary>
    Public NotInheritable Class MessageBoxIcons
        Public Const Err As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const [Error] As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Class

    ''' <summary>
    ''' Sim_Nao is buttons among icons. When the constructor gets two icons, the second argument
    ''' replaces the first, because the loop reads tipo and then botaoPadrao into the same variable.
    ''' So (TipoMessagem.Erro, TipoMessagem.Cuidado) shows the warning picture.
    ''' </summary>
    Public NotInheritable Class TipoMessagem
        Public Const Cuidado As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Sim_Nao As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
        Public Const Sucesso As MetroMessageBoxIcon = MetroMessageBoxIcon.Success
    End Class

    ''' <summary>
    ''' Each of the four system pictures; Pergunta alone gives Sim/Não.
    ''' </summary>
    Public NotInheritable Class Imagens
        Public Const Atencao As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Pergunta As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Informacao As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
    End Class

    ''' <summary>
    ''' Error and warning pictures.
    ''' </summary>
    Public NotInheritable Class MessageBoxType
        Public Const [Error] As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Warning As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' Error and information pictures.
    ''' </summary>
    Public NotInheritable Class msgIcon
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Informacao As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
    End Class

    ''' <summary>
    ''' Padrao is the default-button index 0, the first button shown.
    ''' </summary>
    Public NotInheritable Class TipoBotoes
        Public Const Padrao As MetroMessageBoxDefaultButton = MetroMessageBoxDefaultButton.Button_1
    End Class

    ''' <summary>
    ''' Ok_Icon is the information picture (1), the same as Info_Icon.
    ''' </summary>
    Public NotInheritable Class ImageIcon
        Public Const Error_Icon As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Info_Icon As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        Public Const Ok_Icon As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
    End Class

    ''' <summary>
    ''' Mixes buttons and icons, so a pair from this class can fill both arguments.
    ''' (MsgBoxBtns.Erro, MsgBoxBtns.YesNo) shows the error picture over Sim and Não with Sim
    ''' focused.
    ''' </summary>
    Public NotInheritable Class MsgBoxBtns
        Public Const YesNo As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
        Public Const Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Ok As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
    End Class

    ''' <summary>
    ''' Falha and Erro are both the error code 2.
    ''' </summary>
    Public NotInheritable Class MessageIcons
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Falha As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Class

    ''' <summary>
    ''' Asterisco is the information picture.
    ''' </summary>
    Public NotInheritable Class caixas
        Public Const Asterisco As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
    End Class

    ''' <summary>
    ''' Both names are icons; USUARIO_SENHA shows the error picture with one OK button.
    ''' </summary>
    Public NotInheritable Class enmTipoDialogo
        Public Const OK As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        Public Const USUARIO_SENHA As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Class

    ''' <summary>
    ''' Error and warning pictures.
    ''' </summary>
    Public NotInheritable Class EnumTypes
        Public Const ErrorBox As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const WarningBox As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' COM_PERGUNTA (5) brings Sim and Não; SEM_PERGUNTA (1) keeps one OK button.
    ''' </summary>
    Public NotInheritable Class enuTipoMB
        Public Const DE_ERRO As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const SEM_PERGUNTA As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        Public Const COM_PERGUNTA As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
    End Class

    ''' <summary>
    ''' Error and warning pictures.
    ''' </summary>
    Public NotInheritable Class TypeMsg
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' Question (5) alone adds Yes/No buttons.
    ''' </summary>
    Public NotInheritable Class typeMessage
        Public Const ErrorI As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Information As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        Public Const Question As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
    End Class

    ''' <summary>
    ''' OK (1) or YesNo (5). Given alone, they pick the information or the question picture by their
    ''' own value.
    ''' </summary>
    Public NotInheritable Class enumTipoBotao
        Public Const btnMsgBox_OK As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
        Public Const btnMsgBox_YesNo As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
    End Class

    ''' <summary>
    ''' msgTerminar is the warning picture, like msgAviso.
    ''' </summary>
    Public NotInheritable Class enumTipoMsg
        Public Const msgERRO As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const msgAviso As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const msgTerminar As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' OK buttons; alone they give the information picture.
    ''' </summary>
    Public NotInheritable Class enmButton
        Public Const OK As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
    End Class

    ''' <summary>
    ''' Error and warning pictures.
    ''' </summary>
    Public NotInheritable Class BalloonType
        Public Const Error_ As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Warning_ As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' [error] and Erro compare equal; both are code 2.
    ''' </summary>
    Public NotInheritable Class Icons
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const [error] As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const info As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        Public Const Question As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
        Public Const Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' Given alone, Ok shows the information picture and YesNo the question picture.
    ''' </summary>
    Public NotInheritable Class EnmTipoMessageBox
        Public Const Ok As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
        Public Const YesNo As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
    End Class

    ''' <summary>
    ''' Perguntar (5) gives a Yes/No question when no buttons are passed.
    ''' </summary>
    Public NotInheritable Class MessageType
        Public Const [Error] As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Warning As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Perguntar As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
    End Class

    ''' <summary>
    ''' Erro is an icon among buttons; Ok or YesNo in the other place still sets the buttons.
    ''' </summary>
    Public NotInheritable Class TipoBoxType
        Public Const Ok As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
        Public Const YesNo As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Class

    ''' <summary>
    ''' Inside MetroMessageBox the plain name Type resolves to this nested class, not System.Type.
    ''' </summary>
    Public NotInheritable Class Type
        Public Const OK As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
    End Class

    ''' <summary>
    ''' Error and warning pictures.
    ''' </summary>
    Public NotInheritable Class Icones2
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Warning As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' btOK is a default-button index of 0, not a set of buttons.
    ''' </summary>
    Public NotInheritable Class Buttons2
        Public Const btOK As MetroMessageBoxDefaultButton = MetroMessageBoxDefaultButton.Button_1
    End Class

    ''' <summary>
    ''' CxDialOkOpcaoSim gives Yes and No, not OK, and in the type's place also the question
    ''' picture.
    ''' </summary>
    Public NotInheritable Class enOpCaixaDial
        Public Const CxDialOkOpcaoSim As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
    End Class

    ''' <summary>
    ''' Error picture with one OK button.
    ''' </summary>
    Public NotInheritable Class enTipoModal
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Class

    ''' <summary>
    ''' Alone, OK gives the information picture with one OK button.
    ''' </summary>
    Public NotInheritable Class Botao
        Public Const OK As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
    End Class

    ''' <summary>
    ''' MMB_OK is the default-button index 0, not a button kind.
    ''' </summary>
    Public NotInheritable Class C__MMB_BOTOES
        Public Const MMB_OK As MetroMessageBoxDefaultButton = MetroMessageBoxDefaultButton.Button_1
    End Class

    ''' <summary>
    ''' Warning picture with one OK button.
    ''' </summary>
    Public NotInheritable Class amTipo
        Public Const Aviso As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' RepetirCancelar is OKCancel, so the buttons read OK and Cancelar; the captions change only
    ''' through textoBotaoOutro, which renames the Cancel button.
    ''' </summary>
    Public NotInheritable Class _enuButtons
        Public Const OK As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
        Public Const RepetirCancelar As MetroMessageBoxButtons = MetroMessageBoxButtons.OKCancel
    End Class

    ''' <summary>
    ''' Error picture.
    ''' </summary>
    Public NotInheritable Class _enuImage
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Class

    ''' <summary>
    ''' Ok is the default-button index 0.
    ''' </summary>
    Public NotInheritable Class TipoButton
        Public Const Ok As MetroMessageBoxDefaultButton = MetroMessageBoxDefaultButton.Button_1
    End Class

    ''' <summary>
    ''' Yes/No buttons; alone they also bring the question picture.
    ''' </summary>
    Public NotInheritable Class DialogButtonActivate
        Public Const iconButtonYesNo As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
    End Class

    ''' <summary>
    ''' Warning picture.
    ''' </summary>
    Public NotInheritable Class TipoIcone
        Public Const Atencao As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' AlertDanger is the error picture, Alert the warning one.
    ''' </summary>
    Public NotInheritable Class BoxStyle
        Public Const AlertDanger As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Alert As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' [Default] needs brackets as a reserved word; it is the default-button index 0.
    ''' </summary>
    Public NotInheritable Class BoxButtons
        Public Const [Default] As MetroMessageBoxDefaultButton = MetroMessageBoxDefaultButton.Button_1
    End Class

    ''' <summary>
    ''' Error picture; the dialog changes no colour for it.
    ''' </summary>
    Public NotInheritable Class TipoCorMensagem
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Class

    ''' <summary>
    ''' Inside MetroMessageBox the plain name MessageBoxIcon resolves to this class rather than the
    ''' Windows Forms enum; Close is the error picture.
    ''' </summary>
    Public NotInheritable Class MessageBoxIcon
        Public Const Close As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Class

    ''' <summary>
    ''' Warning picture.
    ''' </summary>
    Public NotInheritable Class e_imagem
        Public Const Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' Warning picture.
    ''' </summary>
    Public NotInheritable Class enumIcone
        Public Const Aviso As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' Exclamation is the warning code 6.
    ''' </summary>
    Public NotInheritable Class enumTypeMessageBox
        Public Const Exclamation As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

    ''' <summary>
    ''' Warning picture with one OK button.
    ''' </summary>
    Public NotInheritable Class TipoMessagen
        Public Const Aviso As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Class

End Class
