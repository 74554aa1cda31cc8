''' <summary>
''' The names under which screens hand a MetroMessageBox its picture and its buttons. Each
''' enumeration carries the values of MetroMessageBoxIcon or MetroMessageBoxButtons and is marked
''' as one or the other, so that the dialog reads it in either argument.
''' </summary>
Partial Public Class MetroMessageBox

    ''' <summary>The buttons to show (values of MetroMessageBoxButtons).</summary>
    <BotoesDoDialogo>
    Public Enum Botoes
        OK = MetroMessageBoxButtons.OK
        Warning = MetroMessageBoxButtons.OKWarning
        BtnOK = MetroMessageBoxButtons.OK
        OK_Apenas = MetroMessageBoxButtons.OK
        YesNo = MetroMessageBoxButtons.YesNo
        btnSim = MetroMessageBoxButtons.YesNo
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum Tipo
        Erro = MetroMessageBoxIcon.[Error]
        Critical = MetroMessageBoxIcon.[Error]
        Vermelho = MetroMessageBoxIcon.[Error]
        Exclamacao = MetroMessageBoxIcon.Warning
        Errado = MetroMessageBoxIcon.[Error]
        AvisoErro = MetroMessageBoxIcon.[Error]
        Warning = MetroMessageBoxIcon.Warning
        Aviso = MetroMessageBoxIcon.Warning
        Atencao = MetroMessageBoxIcon.Warning
        Alerta = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum Icones
        Erro = MetroMessageBoxIcon.[Error]
        Advertencia = MetroMessageBoxIcon.Warning
        Alerta = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The buttons to show (values of MetroMessageBoxButtons).</summary>
    <BotoesDoDialogo>
    Public Enum MessageBoxButtons
        OK = MetroMessageBoxButtons.OK
        OKCancel = MetroMessageBoxButtons.OKCancel
        Close = MetroMessageBoxButtons.OK
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum TipoImagem
        Erro = MetroMessageBoxIcon.[Error]
        Cuidado = MetroMessageBoxIcon.Warning
        Excluir = MetroMessageBoxIcon.[Error]
        Exclamacao = MetroMessageBoxIcon.Warning
        Informacao = MetroMessageBoxIcon.Information
        Atencao = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The buttons to show (values of MetroMessageBoxButtons).</summary>
    <BotoesDoDialogo>
    Public Enum Buttons
        _OK = MetroMessageBoxButtons.OK
        Be_Gone = MetroMessageBoxButtons.OK
        OK = MetroMessageBoxButtons.OK
        Yes_No = MetroMessageBoxButtons.YesNo
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum TipoMensagem
        Erro = MetroMessageBoxIcon.[Error]
        Informacao = MetroMessageBoxIcon.Information
        Atencao = MetroMessageBoxIcon.Warning
        Validacao = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum gIcons
        erro = MetroMessageBoxIcon.[Error]
        aviso = MetroMessageBoxIcon.Warning
        interroga = MetroMessageBoxIcon.Question
        ok = MetroMessageBoxIcon.Information
    End Enum

    ''' <summary>The buttons to show (values of MetroMessageBoxButtons).</summary>
    <BotoesDoDialogo>
    Public Enum enuTipoBotao
        OK_Apenas = MetroMessageBoxButtons.OK
        Ok = MetroMessageBoxButtons.OK
        OkErro = MetroMessageBoxButtons.OK_Error
        YesNo = MetroMessageBoxButtons.YesNo
        SIM_NAO = MetroMessageBoxButtons.YesNo
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum tipo_MsgBox
        Exclamation = MetroMessageBoxIcon.Warning
        Critical = MetroMessageBoxIcon.[Error]
    End Enum

    ''' <summary>The default button: the first one; the buttons go with the picture.</summary>
    Public Enum EnumDefaultBoxes
        _Ok = MetroMessageBoxDefaultButton.Button_1
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum MessageIcon
        Erro = MetroMessageBoxIcon.[Error]
        Advert = MetroMessageBoxIcon.Warning
        iconError = MetroMessageBoxIcon.[Error]
        Alerta = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum MsgType
        Information = MetroMessageBoxIcon.Information
        Erro = MetroMessageBoxIcon.[Error]
        Quest = MetroMessageBoxIcon.Question
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum IconeX
        _error = MetroMessageBoxIcon.[Error]
        Aviso = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum Modes
        danger = MetroMessageBoxIcon.[Error]
        alert = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum Icone
        Erro = MetroMessageBoxIcon.[Error]
        Alerta = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum Tipo_De_Mensagem
        Erro = MetroMessageBoxIcon.[Error]
        InequivocoSucesso = MetroMessageBoxIcon.Success
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum MessageBoxStyle
        ERRO = MetroMessageBoxIcon.[Error]
        Check = MetroMessageBoxIcon.Success
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum TipodeMensagem
        Erro = MetroMessageBoxIcon.[Error]
        Sucesso = MetroMessageBoxIcon.Success
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum InformationButtons
        Warning = MetroMessageBoxIcon.Warning
        Info = MetroMessageBoxIcon.Information
        Question = MetroMessageBoxIcon.Question
        Check = MetroMessageBoxIcon.Success
    End Enum

    ''' <summary>The buttons to show (values of MetroMessageBoxButtons).</summary>
    <BotoesDoDialogo>
    Public Enum ButtonsEnum
        OKCancel = MetroMessageBoxButtons.OKCancel
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum TipoMsg
        Erro = MetroMessageBoxIcon.[Error]
        msgErro = MetroMessageBoxIcon.[Error]
        Pergunta = MetroMessageBoxIcon.Question
        Certo = MetroMessageBoxIcon.Success
        Exclamação = MetroMessageBoxIcon.Warning
        Atencao = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum TypeIcon
        Exclamation = MetroMessageBoxIcon.Warning
        Question = MetroMessageBoxIcon.Question
        [Error] = MetroMessageBoxIcon.[Error]
        Information = MetroMessageBoxIcon.Information
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum eTipo
        ERRO = MetroMessageBoxIcon.[Error]
        ATENCAO = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum MessageBoxIcons
        Err = MetroMessageBoxIcon.[Error]
        [Error] = MetroMessageBoxIcon.[Error]
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum TipoMessagem
        Cuidado = MetroMessageBoxIcon.Warning
        Erro = MetroMessageBoxIcon.[Error]
        Sim_Nao = MetroMessageBoxIcon.Question
        Sucesso = MetroMessageBoxIcon.Success
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum Imagens
        Atencao = MetroMessageBoxIcon.Warning
        Pergunta = MetroMessageBoxIcon.Question
        Erro = MetroMessageBoxIcon.[Error]
        Informacao = MetroMessageBoxIcon.Information
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum MessageBoxType
        [Error] = MetroMessageBoxIcon.[Error]
        Warning = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum msgIcon
        Erro = MetroMessageBoxIcon.[Error]
        Informacao = MetroMessageBoxIcon.Information
    End Enum

    ''' <summary>The default button: the first one; the buttons go with the picture.</summary>
    Public Enum TipoBotoes
        Padrao = MetroMessageBoxDefaultButton.Button_1
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum ImageIcon
        Error_Icon = MetroMessageBoxIcon.[Error]
        Info_Icon = MetroMessageBoxIcon.Information
        Ok_Icon = MetroMessageBoxIcon.Information
    End Enum

    ''' <summary>The buttons to show (values of MetroMessageBoxButtons).</summary>
    <BotoesDoDialogo>
    Public Enum MsgBoxBtns
        YesNo = MetroMessageBoxButtons.YesNo
        Alerta = MetroMessageBoxButtons.OKWarning
        Erro = MetroMessageBoxButtons.OK_Error
        Ok = MetroMessageBoxButtons.OK
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum MessageIcons
        Erro = MetroMessageBoxIcon.[Error]
        Falha = MetroMessageBoxIcon.[Error]
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum caixas
        Asterisco = MetroMessageBoxIcon.Information
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum enmTipoDialogo
        OK = MetroMessageBoxIcon.Information
        USUARIO_SENHA = MetroMessageBoxIcon.[Error]
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum EnumTypes
        ErrorBox = MetroMessageBoxIcon.[Error]
        WarningBox = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum enuTipoMB
        DE_ERRO = MetroMessageBoxIcon.[Error]
        SEM_PERGUNTA = MetroMessageBoxIcon.Information
        COM_PERGUNTA = MetroMessageBoxIcon.Question
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum TypeMsg
        Erro = MetroMessageBoxIcon.[Error]
        Alerta = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum typeMessage
        ErrorI = MetroMessageBoxIcon.[Error]
        Information = MetroMessageBoxIcon.Information
        Question = MetroMessageBoxIcon.Question
    End Enum

    ''' <summary>The buttons to show (values of MetroMessageBoxButtons).</summary>
    <BotoesDoDialogo>
    Public Enum enumTipoBotao
        btnMsgBox_OK = MetroMessageBoxButtons.OK
        btnMsgBox_YesNo = MetroMessageBoxButtons.YesNo
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum enumTipoMsg
        msgERRO = MetroMessageBoxIcon.[Error]
        msgAviso = MetroMessageBoxIcon.Warning
        msgTerminar = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The buttons to show (values of MetroMessageBoxButtons).</summary>
    <BotoesDoDialogo>
    Public Enum enmButton
        OK = MetroMessageBoxButtons.OK
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum BalloonType
        Error_ = MetroMessageBoxIcon.[Error]
        Warning_ = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum Icons
        Erro = MetroMessageBoxIcon.[Error]
        [error] = MetroMessageBoxIcon.[Error]
        info = MetroMessageBoxIcon.Information
        Question = MetroMessageBoxIcon.Question
        Alerta = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The buttons to show (values of MetroMessageBoxButtons).</summary>
    <BotoesDoDialogo>
    Public Enum EnmTipoMessageBox
        Ok = MetroMessageBoxButtons.OK
        YesNo = MetroMessageBoxButtons.YesNo
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum MessageType
        [Error] = MetroMessageBoxIcon.[Error]
        Warning = MetroMessageBoxIcon.Warning
        Perguntar = MetroMessageBoxIcon.Question
    End Enum

    ''' <summary>The buttons to show (values of MetroMessageBoxButtons).</summary>
    <BotoesDoDialogo>
    Public Enum TipoBoxType
        Ok = MetroMessageBoxButtons.OK
        YesNo = MetroMessageBoxButtons.YesNo
        Erro = MetroMessageBoxButtons.OK_Error
    End Enum

    ''' <summary>The buttons to show (values of MetroMessageBoxButtons).</summary>
    <BotoesDoDialogo>
    Public Enum Type
        OK = MetroMessageBoxButtons.OK
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum Icones2
        Erro = MetroMessageBoxIcon.[Error]
        Warning = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The default button: the first one; the buttons go with the picture.</summary>
    Public Enum Buttons2
        btOK = MetroMessageBoxDefaultButton.Button_1
    End Enum

    ''' <summary>The buttons to show (values of MetroMessageBoxButtons).</summary>
    <BotoesDoDialogo>
    Public Enum enOpCaixaDial
        CxDialOkOpcaoSim = MetroMessageBoxButtons.YesNo
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum enTipoModal
        Erro = MetroMessageBoxIcon.[Error]
    End Enum

    ''' <summary>The buttons to show (values of MetroMessageBoxButtons).</summary>
    <BotoesDoDialogo>
    Public Enum Botao
        OK = MetroMessageBoxButtons.OK
    End Enum

    ''' <summary>The default button: the first one; the buttons go with the picture.</summary>
    Public Enum C__MMB_BOTOES
        MMB_OK = MetroMessageBoxDefaultButton.Button_1
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum amTipo
        Aviso = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The buttons to show (values of MetroMessageBoxButtons).</summary>
    <BotoesDoDialogo>
    Public Enum _enuButtons
        OK = MetroMessageBoxButtons.OK
        RepetirCancelar = MetroMessageBoxButtons.OKCancel
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum _enuImage
        Erro = MetroMessageBoxIcon.[Error]
    End Enum

    ''' <summary>The default button: the first one; the buttons go with the picture.</summary>
    Public Enum TipoButton
        Ok = MetroMessageBoxDefaultButton.Button_1
    End Enum

    ''' <summary>The buttons to show (values of MetroMessageBoxButtons).</summary>
    <BotoesDoDialogo>
    Public Enum DialogButtonActivate
        iconButtonYesNo = MetroMessageBoxButtons.YesNo
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum TipoIcone
        Atencao = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum BoxStyle
        AlertDanger = MetroMessageBoxIcon.[Error]
        Alert = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The default button: the first one; the buttons go with the picture.</summary>
    Public Enum BoxButtons
        [Default] = MetroMessageBoxDefaultButton.Button_1
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum TipoCorMensagem
        Erro = MetroMessageBoxIcon.[Error]
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum MessageBoxIcon
        Close = MetroMessageBoxIcon.[Error]
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum e_imagem
        Alerta = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum enumIcone
        Aviso = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum enumTypeMessageBox
        Exclamation = MetroMessageBoxIcon.Warning
    End Enum

    ''' <summary>The picture to show (values of MetroMessageBoxIcon).</summary>
    <ImagemDoDialogo>
    Public Enum TipoMessagen
        Aviso = MetroMessageBoxIcon.Warning
    End Enum

End Class
