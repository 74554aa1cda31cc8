' The names under which screens hand a MetroMessageBox its picture, its buttons or its default
' button (Solar.Core.Tipo.Erro, MsgIcoGlobal.Atencao, ...). Each name is a namespace whose module
' holds constants of MetroMessageBoxIcon, MetroMessageBoxButtons or MetroMessageBoxDefaultButton,
' so that Solar.Core.<name>.<value> reads as that constant while the namespace hides no type of the
' same name that a file also imports. An OK given where the default button goes leaves the buttons
' to the picture (a question asks Yes/No).

Namespace MsgBoxButton
    ''' <summary>
    ''' Cancel names the whole OK/Cancel button set, a MetroMessageBoxButtons value. So it fits
    ''' where the buttons are chosen, not where the default button is chosen.
    ''' </summary>
    Public Module MsgBoxButtonNomes
        Public Const Cancel As MetroMessageBoxButtons = MetroMessageBoxButtons.OKCancel
    End Module
End Namespace

Namespace MetroButtons
    Public Module MetroButtonsNomes
        ''' <summary>
        ''' OK here is a MetroMessageBoxDefaultButton meaning the first button. Other modules use
        ''' the name OK for pictures or button sets, so the namespace written before it decides
        ''' which parameter it fits.
        ''' </summary>
        Public Const OK As MetroMessageBoxDefaultButton = MetroMessageBoxDefaultButton.Button_1
    End Module
End Namespace

Namespace eTipoMessagem
    Public Module eTipoMessagemNomes
        ''' <summary>
        ''' Erro and Errorr hold the same value, so either spelling shows the same picture and
        ''' compares equal.
        ''' </summary>
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Errorr As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Atencao As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        ''' <summary>
        ''' This OK is a picture (Information), unlike MetroButtons.OK, and equals Informação below.
        ''' </summary>
        Public Const OK As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        ''' <summary>
        ''' Visual Basic accepts accented letters in identifiers, but the source must be saved in an
        ''' encoding that keeps them, or this name stops matching its callers.
        ''' </summary>
        Public Const Informação As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
    End Module
End Namespace

Namespace _ICON
    Public Module _ICONNomes
        ''' <summary>
        ''' Visual Basic names ignore case, so a caller writing _ICON.Erro reaches this constant. A
        ''' second constant here spelled Erro would clash with it.
        ''' </summary>
        Public Const erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        ''' <summary>
        ''' _ok and _info both give the Information picture.
        ''' </summary>
        Public Const _ok As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        Public Const Perguntar As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
        Public Const _info As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
    End Module
End Namespace

Namespace MessageBoxIcons
    Public Module MessageBoxIconsNomes
        ''' <summary>
        ''' Error is a reserved word in Visual Basic, hence the brackets. After a dot, a caller can
        ''' write MessageBoxIcons.Error without them.
        ''' </summary>
        Public Const [Error] As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Module
End Namespace

Namespace Tipo
    ''' <summary>
    ''' TMENS.Tipo further down also declares a module TipoNomes. The two sit in different
    ''' namespaces, so they do not clash.
    ''' </summary>
    Public Module TipoNomes
        Public Const Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Pergunta As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        ''' <summary>
        ''' Sucesso is the only constant in this module that picks the Success picture.
        ''' </summary>
        Public Const Sucesso As MetroMessageBoxIcon = MetroMessageBoxIcon.Success
    End Module
End Namespace

Namespace MessageBoxType
    ''' <summary>
    ''' MessageBoxType is opened again further down around TipoMensagem. Visual Basic merges blocks
    ''' of one namespace, so MessageBoxType.Warning and MessageBoxType.TipoMensagem.Erro both
    ''' resolve.
    ''' </summary>
    Public Module MessageBoxTypeNomes
        Public Const Warning As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Information As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
    End Module
End Namespace

Namespace EMessageBoxIcon
    Public Module EMessageBoxIconNomes
        ''' <summary>
        ''' Exclamation and Warning both map to Warning, so the box shows the same picture for
        ''' either.
        ''' </summary>
        Public Const Exclamation As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Warning As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const [Error] As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Module
End Namespace

Namespace EMessageBoxButtons
    Public Module EMessageBoxButtonsNomes
        ''' <summary>
        ''' Despite the namespace's name, OK is a default-button value (the first button), not a
        ''' button set.
        ''' </summary>
        Public Const OK As MetroMessageBoxDefaultButton = MetroMessageBoxDefaultButton.Button_1
    End Module
End Namespace

Namespace CaixaDialogoStyle
    Public Module CaixaDialogoStyleNomes
        Public Const Question As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
        Public Const Info As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        Public Const Alert As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Module
End Namespace

Namespace Icones
    Public Module IconesNomes
        Public Const Aviso As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const OK As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
    End Module
End Namespace

Namespace TipoBotao
    Public Module TipoBotaoNomes
        ''' <summary>
        ''' TipoBotao holds button sets: OK gives a single button and SimNao gives Yes and No.
        ''' </summary>
        Public Const OK As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
        Public Const SimNao As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
    End Module
End Namespace

Namespace Modal_Botoes
    Public Module Modal_BotoesNomes
        Public Const Modal_BotaoOk As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
    End Module
End Namespace

Namespace eTipoMessageBox
    Public Module eTipoMessageBoxNomes
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Informativo As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
    End Module
End Namespace

Namespace eBotoesMessageBox
    Public Module eBotoesMessageBoxNomes
        Public Const SimNao As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
    End Module
End Namespace

Namespace TpMsgModal
    Public Module TpMsgModalNomes
        Public Const MSG_ERROR As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const MSG_WARNING As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Module
End Namespace

Namespace MsgBoxStyle_
    Public Module MsgBoxStyle_Nomes
        ''' <summary>
        ''' A module may mix types because each Const declares its own. BtnSimNao goes where the
        ''' buttons go, and the Icon constants go where the picture goes.
        ''' </summary>
        Public Const BtnSimNao As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
        Public Const IconQuestion As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
        Public Const IconExclamation As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Module
End Namespace

Namespace SolarStyle
Namespace MessageBoxIcon
    ''' <summary>
    ''' This sits inside SolarStyle, so callers reach it as SolarStyle.MessageBoxIcon.Alerta.
    ''' </summary>
    Public Module MessageBoxIconNomes
        Public Const Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const [Error] As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Module
End Namespace
End Namespace

Namespace TipoInformacao
    Public Module TipoInformacaoNomes
        Public Const TPInformacoe_ERROR As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const TPInformacoe_Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Module
End Namespace

Namespace TipoMsg
    Public Module TipoMsgNomes
        ''' <summary>
        ''' TipoMsg mixes pictures and button sets. SimNao and Cancelar are MetroMessageBoxButtons
        ''' (Yes/No and OK/Cancel), while the rest are pictures.
        ''' </summary>
        Public Const OK As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const SimNao As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
        ''' <summary>
        ''' Alert equals Alerta, and Critico equals Erro; the pairs differ only in spelling.
        ''' </summary>
        Public Const Alert As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Critico As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Aprovado As MetroMessageBoxIcon = MetroMessageBoxIcon.Success
        Public Const Cancelar As MetroMessageBoxButtons = MetroMessageBoxButtons.OKCancel
    End Module
End Namespace

Namespace CustomMsgBoxIcon
    Public Module CustomMsgBoxIconNomes
        Public Const ErrorIcon As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const WarningIcon As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Module
End Namespace

Namespace CustomMsgBoxbtn
    Public Module CustomMsgBoxbtnNomes
        Public Const Ok As MetroMessageBoxDefaultButton = MetroMessageBoxDefaultButton.Button_1
    End Module
End Namespace

Namespace MsgBoxImagem
    Public Module MsgBoxImagemNomes
        Public Const Warning As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const [Error] As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Exclamacao As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Module
End Namespace

Namespace MsgBoxBotao
    Public Module MsgBoxBotaoNomes
        Public Const Ok As MetroMessageBoxDefaultButton = MetroMessageBoxDefaultButton.Button_1
    End Module
End Namespace

Namespace Botao
    Public Module BotaoNomes
        ''' <summary>
        ''' Preenchimento_Obrigatório is a picture (Error), while Fechar beside it is the single-OK
        ''' button set.
        ''' </summary>
        Public Const Preenchimento_Obrigatório As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Fechar As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
    End Module
End Namespace

Namespace enumTipoBotao
    Public Module enumTipoBotaoNomes
        ''' <summary>
        ''' Ok is a button set and Alerta a picture, so each goes to a different parameter.
        ''' </summary>
        Public Const Ok As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
        Public Const Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Module
End Namespace

Namespace MensagemBox
    Public Module MensagemBoxNomes
        Public Const Erros As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        ''' <summary>
        ''' Critica and Erros give the same Error picture.
        ''' </summary>
        Public Const Critica As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Module
End Namespace

Namespace CadastrosMsg
    Public Module CadastrosMsgNomes
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Atencao As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Module
End Namespace

Namespace CadastrosBtn
    Public Module CadastrosBtnNomes
        ''' <summary>
        ''' Sim names the whole Yes/No set, not a single Yes button.
        ''' </summary>
        Public Const Sim As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
    End Module
End Namespace

Namespace MessageBeepType
    Public Module MessageBeepTypeNomes
        ''' <summary>
        ''' Critical maps to the Error picture and Exclamation to Warning.
        ''' </summary>
        Public Const Critical As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Exclamation As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Module
End Namespace

Namespace MsgIcons
    Public Module MsgIconsNomes
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Critico As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Aviso As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Module
End Namespace

Namespace MsgButtons
    Public Module MsgButtonsNomes
        Public Const OK As MetroMessageBoxDefaultButton = MetroMessageBoxDefaultButton.Button_1
    End Module
End Namespace

Namespace MsgType
    Public Module MsgTypeNomes
        Public Const Atencao As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        ''' <summary>
        ''' The trailing underscore keeps the name clear of the reserved word Error.
        ''' </summary>
        Public Const Error_ As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Information As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        Public Const erroCritico As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        ''' <summary>
        ''' confirm gives the Question picture, the same one that TipoIcone.pergunta gives.
        ''' </summary>
        Public Const confirm As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
    End Module
End Namespace

Namespace TMENS
Namespace Tipo
    ''' <summary>
    ''' From code whose namespace is TMENS, the name Tipo binds to this nested namespace before the
    ''' top-level Tipo. That top-level one also has Pergunta and Sucesso.
    ''' </summary>
    Public Module TipoNomes
        Public Const Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Module
End Namespace
End Namespace

Namespace MetroIcone
    Public Module MetroIconeNomes
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        ''' <summary>
        ''' Sucesso gives the Success picture, as Tipo.Sucesso does.
        ''' </summary>
        Public Const Sucesso As MetroMessageBoxIcon = MetroMessageBoxIcon.Success
    End Module
End Namespace

Namespace MsgIcon
    Public Module MsgIconNomes
        Public Const Atencao As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        ''' <summary>
        ''' Interroga gives the Question picture.
        ''' </summary>
        Public Const Interroga As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
        Public Const Info As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
    End Module
End Namespace

Namespace ImageMessage
    Public Module ImageMessageNomes
        Public Const [Error] As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Module
End Namespace

Namespace TIPO_MESSAGEBOX
    Public Module TIPO_MESSAGEBOXNomes
        ''' <summary>
        ''' The trailing underscores keep OK_ and YESNO_ apart from the plain names OK and YesNo
        ''' used elsewhere.
        ''' </summary>
        Public Const OK_ As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
        Public Const YESNO_ As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
    End Module
End Namespace

Namespace TipoModalMensagem
    Public Module TipoModalMensagemNomes
        Public Const Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Critica As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Module
End Namespace

Namespace alertaTipo
    Public Module alertaTipoNomes
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        ''' <summary>
        ''' AcessoNaoAutorizado shows the same Error picture as Erro.
        ''' </summary>
        Public Const AcessoNaoAutorizado As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Sucesso As MetroMessageBoxIcon = MetroMessageBoxIcon.Success
        Public Const Question As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
    End Module
End Namespace

Namespace SolarMessageBoxIcon
    Public Module SolarMessageBoxIconNomes
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Module
End Namespace

Namespace MESSAGENS_MODAL
    Public Module MESSAGENS_MODALNomes
        Public Const M_ERRO As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const M_NOTIFICACAO As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        ''' <summary>
        ''' M_SUCESSO gives the Success picture, and M_NOTIFICACAO gives Information.
        ''' </summary>
        Public Const M_SUCESSO As MetroMessageBoxIcon = MetroMessageBoxIcon.Success
    End Module
End Namespace

Namespace TMessageBoxType
    Public Module TMessageBoxTypeNomes
        Public Const Question As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
        Public Const Information As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
    End Module
End Namespace

Namespace DoButtons
    Public Module DoButtonsNomes
        ''' <summary>
        ''' DoOk is a default-button value (the first button), not a button set.
        ''' </summary>
        Public Const DoOk As MetroMessageBoxDefaultButton = MetroMessageBoxDefaultButton.Button_1
    End Module
End Namespace

Namespace enumIcones
    Public Module enumIconesNomes
        Public Const erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        ''' <summary>
        ''' Perguntar and Confirmar both give the Question picture.
        ''' </summary>
        Public Const Perguntar As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
        Public Const Confirmar As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
    End Module
End Namespace

Namespace TipoIcone
    Public Module TipoIconeNomes
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const pergunta As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
        ''' <summary>
        ''' atencao equals Alerta (Warning); pergunta and informacao are lower-case but still match
        ''' any casing a caller writes.
        ''' </summary>
        Public Const atencao As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const informacao As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
    End Module
End Namespace

Namespace eIcon
    Public Module eIconNomes
        Public Const [Error] As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Module
End Namespace

Namespace TipoView
    Public Module TipoViewNomes
        Public Const Ok As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
        ''' <summary>
        ''' Excluir names the Yes/No button set.
        ''' </summary>
        Public Const Excluir As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
    End Module
End Namespace

Namespace MetroButton
    Public Module MetroButtonNomes
        ''' <summary>
        ''' Close gives the single-OK button set.
        ''' </summary>
        Public Const Close As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
    End Module
End Namespace

Namespace MessageBoxButtons_
    Public Module MessageBoxButtons_Nomes
        ''' <summary>
        ''' Both constants are the OK/Cancel button set. The Error or Warning in their names brings
        ''' no picture, so the caller passes the picture separately.
        ''' </summary>
        Public Const ErrorOKCancelDetails As MetroMessageBoxButtons = MetroMessageBoxButtons.OKCancel
        Public Const WarningOKCancelDetails As MetroMessageBoxButtons = MetroMessageBoxButtons.OKCancel
    End Module
End Namespace

Namespace MessageBoxDefaultButton_
    Public Module MessageBoxDefaultButton_Nomes
        ''' <summary>
        ''' Button1 holds the Error picture, a MetroMessageBoxIcon, so it fits only where a picture
        ''' is passed, not where the default button is chosen.
        ''' </summary>
        Public Const Button1 As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Module
End Namespace

Namespace TipoBotaoMetro
    Public Module TipoBotaoMetroNomes
        ''' <summary>
        ''' Jus_OK gives a single OK button, and Jus_YesNo gives Yes and No.
        ''' </summary>
        Public Const Jus_OK As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
        Public Const Jus_YesNo As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
    End Module
End Namespace

Namespace eTipoModal
    Public Module eTipoModalNomes
        Public Const TodosBotoesOK As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
    End Module
End Namespace

Namespace MessageType
    Public Module MessageTypeNomes
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Question As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
        ''' <summary>
        ''' Error_Critical, Critical and Erro all give the Error picture.
        ''' </summary>
        Public Const Error_Critical As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Info As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        Public Const Critical As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Alert As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Success As MetroMessageBoxIcon = MetroMessageBoxIcon.Success
    End Module
End Namespace

Namespace MessageButtons
    Public Module MessageButtonsNomes
        ''' <summary>
        ''' MessageButtons.OK is a default-button value (the first button).
        ''' </summary>
        Public Const OK As MetroMessageBoxDefaultButton = MetroMessageBoxDefaultButton.Button_1
    End Module
End Namespace

Namespace TipoMensagem
    Public Module TipoMensagemNomes
        ''' <summary>
        ''' TipoMensagem.OK gives the Information picture.
        ''' </summary>
        Public Const OK As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Module
End Namespace

Namespace TipoGravidade
    Public Module TipoGravidadeNomes
        ''' <summary>
        ''' Informação uses an accented identifier, as eTipoMessagem does.
        ''' </summary>
        Public Const Informação As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
    End Module
End Namespace

Namespace ModalGlobaltipo
    Public Module ModalGlobaltipoNomes
        Public Const Warning As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Information As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        Public Const Question As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
    End Module
End Namespace

Namespace ModalGlobalBotoes
    Public Module ModalGlobalBotoesNomes
        ''' <summary>
        ''' Ok is a default-button value (the first button).
        ''' </summary>
        Public Const Ok As MetroMessageBoxDefaultButton = MetroMessageBoxDefaultButton.Button_1
    End Module
End Namespace

Namespace TipoMessageBox
    Public Module TipoMessageBoxNomes
        Public Const [Error] As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Information As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
    End Module
End Namespace

Namespace Enumeradores
Namespace TipoDeAlerta
    ''' <summary>
    ''' Enumeradores is opened twice. The blocks merge, so TipoDeAlerta and TipoDeImagem both sit
    ''' under Enumeradores.
    ''' </summary>
    Public Module TipoDeAlertaNomes
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Module
End Namespace
End Namespace

Namespace Enumeradores
Namespace TipoDeImagem
    Public Module TipoDeImagemNomes
        ''' <summary>
        ''' Nenhum maps to None, so the box shows no picture.
        ''' </summary>
        Public Const Nenhum As MetroMessageBoxIcon = MetroMessageBoxIcon.None
    End Module
End Namespace
End Namespace

Namespace MessageBoxType
Namespace TipoMensagem
    ''' <summary>
    ''' This module shares the name TipoMensagemNomes with the top-level TipoMensagem, but their
    ''' namespaces differ, so both exist side by side.
    ''' </summary>
    Public Module TipoMensagemNomes
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Atencao As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Informacao As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
    End Module
End Namespace
End Namespace

Namespace Style_
    Public Module Style_Nomes
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Pergunta As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
        Public Const Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Module
End Namespace

Namespace msgIcone
    Public Module msgIconeNomes
        ''' <summary>
        ''' erro and aviso are lower-case, yet callers may write any casing.
        ''' </summary>
        Public Const erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const aviso As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Module
End Namespace

Namespace ButtonsType
    Public Module ButtonsTypeNomes
        ''' <summary>
        ''' OK is a default-button value (the first button).
        ''' </summary>
        Public Const OK As MetroMessageBoxDefaultButton = MetroMessageBoxDefaultButton.Button_1
    End Module
End Namespace

Namespace ButtonImage
    ''' <summary>
    ''' Despite the name ButtonImage, all four constants are pictures.
    ''' </summary>
    Public Module ButtonImageNomes
        Public Const Warning As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Question As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
        Public Const Information As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        Public Const [Error] As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Module
End Namespace

Namespace DialogButtons
    Public Module DialogButtonsNomes
        Public Const Ok As MetroMessageBoxDefaultButton = MetroMessageBoxDefaultButton.Button_1
    End Module
End Namespace

Namespace MMBoxType
    Public Module MMBoxTypeNomes
        Public Const Information As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        ''' <summary>
        ''' Critical gives the Error picture.
        ''' </summary>
        Public Const Critical As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Module
End Namespace

Namespace MMBoxBtns
    Public Module MMBoxBtnsNomes
        ''' <summary>
        ''' YesNo is the Yes/No button set.
        ''' </summary>
        Public Const YesNo As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
    End Module
End Namespace

Namespace Telas
    Public Module TelasNomes
        Public Const Alerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        ''' <summary>
        ''' Falha gives the Error picture.
        ''' </summary>
        Public Const Falha As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Module
End Namespace

Namespace MetroMessageIcon
    Public Module MetroMessageIconNomes
        Public Const [Error] As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        ''' <summary>
        ''' Exclamation maps to Warning.
        ''' </summary>
        Public Const Exclamation As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Module
End Namespace

Namespace eTipoMensagem
    Public Module eTipoMensagemNomes
        Public Const Pergunta As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
    End Module
End Namespace

Namespace Enums
Namespace TipoModal
    Public Module TipoModalNomes
        Public Const modalErro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        ''' <summary>
        ''' modalErro and modalAlerta give Error and Warning, reached as Enums.TipoModal.
        ''' </summary>
        Public Const modalAlerta As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
    End Module
End Namespace
End Namespace

Namespace eBotoesMsg
    Public Module eBotoesMsgNomes
        Public Const OK As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
        ''' <summary>
        ''' OK and SimNao are button sets (a single OK, and Yes/No).
        ''' </summary>
        Public Const SimNao As MetroMessageBoxButtons = MetroMessageBoxButtons.YesNo
    End Module
End Namespace

Namespace MensagemBoxViwe
Namespace MsgBox_Image
    ''' <summary>
    ''' MensagemBoxViwe is opened twice. The blocks merge, so MsgBox_Image and MsgBox_Buttons share
    ''' one parent.
    ''' </summary>
    Public Module MsgBox_ImageNomes
        Public Const Warning As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        Public Const Question As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
        Public Const Information As MetroMessageBoxIcon = MetroMessageBoxIcon.Information
        Public Const Critico As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Module
End Namespace
End Namespace

Namespace MensagemBoxViwe
Namespace MsgBox_Buttons
    Public Module MsgBox_ButtonsNomes
        ''' <summary>
        ''' OK is a default-button value (the first button).
        ''' </summary>
        Public Const OK As MetroMessageBoxDefaultButton = MetroMessageBoxDefaultButton.Button_1
    End Module
End Namespace
End Namespace

Namespace MessageBoxKind
    Public Module MessageBoxKindNomes
        Public Const Warning As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        ''' <summary>
        ''' Critical gives the Error picture.
        ''' </summary>
        Public Const Critical As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Module
End Namespace

Namespace TipoMsgBox
    Public Module TipoMsgBoxNomes
        ''' <summary>
        ''' TipoMsgBox.OK is the single-OK button set.
        ''' </summary>
        Public Const OK As MetroMessageBoxButtons = MetroMessageBoxButtons.OK
    End Module
End Namespace

Namespace TipoMsgIcon
    Public Module TipoMsgIconNomes
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
    End Module
End Namespace

Namespace SolarMsgIcon
    Public Module SolarMsgIconNomes
        ''' <summary>
        ''' Question gives the Question picture.
        ''' </summary>
        Public Const Question As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
    End Module
End Namespace

Namespace SolarMsgButons
    Public Module SolarMsgButonsNomes
        ''' <summary>
        ''' OkNo is a default-button value (the first button), not a button set.
        ''' </summary>
        Public Const OkNo As MetroMessageBoxDefaultButton = MetroMessageBoxDefaultButton.Button_1
    End Module
End Namespace

Namespace MsgIcoGlobal
    Public Module MsgIcoGlobalNomes
        Public Const Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.[Error]
        Public Const Atencao As MetroMessageBoxIcon = MetroMessageBoxIcon.Warning
        ''' <summary>
        ''' Pergunta_Erro gives the Question picture, not Error.
        ''' </summary>
        Public Const Pergunta_Erro As MetroMessageBoxIcon = MetroMessageBoxIcon.Question
    End Module
End Namespace

Namespace MsgBotaoGlobal
    Public Module MsgBotaoGlobalNomes
        ''' <summary>
        ''' OK is a default-button value (the first button).
        ''' </summary>
        Public Const OK As MetroMessageBoxDefaultButton = MetroMessageBoxDefaultButton.Button_1
    End Module
End Namespace
