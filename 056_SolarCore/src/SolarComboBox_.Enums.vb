''' <summary>The settings' enumerations of SolarComboBox_, under the names that the screens use.</summary>
Partial Public Class SolarComboBox_

    ''' <summary>
    ''' Whether typing in the box is blocked: 1 (Sim and the other names that block) lets the value be
    ''' chosen from the list only, 0 (Nao, Livre, ...) lets text be typed.
    ''' </summary>
    Public Enum BloqueiaDigitacao
        Nao = 0
        Tudo = 0
        Não = 0
        NaoBloqueia = 0
        MEUDigitavel = 0
        SemBloqueio = 0
        NaoBloquear = 0
        Todos = 0
        Todas = 0
        Padrao = 0
        MeuNao = 0
        Sim = 1
        Bloqueado = 1
        Bloqueia_Sim = 1
        Bloqueia = 1
        SoLetras = 1
        Caracter_Especial = 1
        Lista = 1
        Travado = 1
        Letras = 1
        Direita = 1
        SOMENTELETRAS = 1
        Numerico = 1
        NUMEROS = 1
        SomenteLeitura = 1
        Esquerda = 1
        Desabilitado = 1
        BloqueiaCharLetra = 1
        _SIM = 1
        dbdSemNumeros = 1
        Somente_Leitura = 1
        Sim_NAo_Aceita = 1
        Seleciona_em_lista = 1
    End Enum

    ''' <summary>The size of text that the designer chose; the control's Font is what is drawn.</summary>
    Public Enum MetroTextBoxSize
        Small = 0
        Medium = 1
        Regular = 2
        [Default] = 3
        Tall = 4
        Big = 5
        Normal = 6
        Large = 7
        MiMedium = 8
        Smal = 9
        Padrao = 10
        Size10 = 11
        Grande = 12
        Pequena = 13
        MediumUI = 14
        Medio = 15
        EixoY = 16
        Size_14 = 17
    End Enum

    ''' <summary>How the designer chose to show the watermark; it shows while the box is empty and out of focus.</summary>
    Public Enum WaterMarkOP
        Nao = 0
        Normal = 1
        Padrao = 2
        Nenhum = 3
        Opcional = 4
        off = 5
        Habilitado = 6
        BlurFoco_LostFoco = 7
        Bloqueado = 8
        Sempre_Aparece = 9
        SHOWS = 10
        Text = 11
        NãoExibir = 12
        Opcional_ = 13
        Dentro = 14
        ForeColor = 15
        Text_1 = 16
        No = 17
        [False] = 18
        NoTextMsg = 19
        None = 20
        Comum = 21
        NaoUsado = 22
        NãoUsar = 23
        Padrão = 24
        Herdado_da_Empresa = 25
        Ativado = 26
        Personalizada = 27
        Automatico = 28
        Watermark = 29
        MEUOPCIONAL = 30
        WM_Escrever = 31
        [default] = 32
        ItemComboBox = 33
        Antigo = 34
        UnderLine = 35
        AutoDrop = 36
        Disable = 37
        Wa = 38
        LabelTradicional = 39
        _Nao = 40
        Overlay = 41
        NoFoco = 42
        Obrigatorio = 43
        Não = 44
        Always = 45
        Atras = 46
        [New] = 47
        Inside = 48
        Visivel_com_Foco_ou_Texto = 49
        [Select] = 50
        MeuNormal = 51
        Sim = 52
        [Static] = 53
        Sempre_apresentada = 54
    End Enum

    ''' <summary>The look of the control's arrow as the designer chose it.</summary>
    Public Enum enumArrowStyle
        Normal = 0
        Down = 1
        [Default] = 2
        Black = 3
        MetroMode = 4
        Standard = 5
        Metro = 6
        NoArrow = 7
        ARROW = 8
        AutoFormato = 9
        Padrao = 10
        Blue = 11
        Off = 12
        Sempre_Seleciona_a_1ª_Opção = 13
        Solid_arrow = 14
        Microsoft = 15
        Triangle = 16
        Border = 17
        Downward = 18
        Rectangle = 19
        Defaul = 20
        Color_Invert = 21
        ArrowSet1 = 22
        Style0 = 23
        Seta = 24
        Bloco = 25
        PeDeCada = 26
        MetroArrowStyle = 27
        MEUCaixaSeta = 28
        SemSeta = 29
        FrmStyle = 30
        ArredondarPontilhada = 31
        byStyle = 32
        Fechado = 33
        RectangleAround = 34
        Tradicional = 35
        both = 36
        Default_Arrow = 37
        Simple = 38
        Retangular = 39
        Style01 = 40
        Order1First = 41
        SetaNormal = 42
        None = 43
        Standart = 44
        Average = 45
        Neutral = 46
        Old = 47
        esANormal = 48
        arNada = 49
        Flat = 50
        Padrão = 51
        ReadOnly_AR = 52
        Retangulo = 53
        Vertical = 54
        Seta_para_Baixo = 55
        Blue_Square = 56
        FLAT_ARROW = 57
        Solido = 58
        MetroUI = 59
        Custom = 60
        Sempre_apresentada = 61
    End Enum

End Class
