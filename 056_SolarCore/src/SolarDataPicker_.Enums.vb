''' <summary>The settings' enumerations of SolarDataPicker_, under the names that the screens use.</summary>
Partial Public Class SolarDataPicker_

    ''' <summary>The size of text that the designer chose; the control's Font is what is drawn.</summary>
    Public Enum MetroDatePickerSize
        Small = 0
        Normal = 1
        [Default] = 2
        Regular = 3
        Tall = 4
        Medium = 5
        Grande = 6
        Big = 7
        Smal = 8
        Small11 = 9
        Tiny = 10
        MiMedium = 11
        Medio = 12
        Pequeno = 13
    End Enum

    ''' <summary>Yes or no: 1 yes (Sim), 0 no (Nao and the other spellings).</summary>
    Public Enum SimNao
        Nao = 0
        Não = 0
        Sim = 1
        _SIM = 1
    End Enum

    ''' <summary>The look of the control's arrow as the designer chose it.</summary>
    Public Enum enumArrowStyle
        Normal = 0
        Padrao = 1
        Color_Invert = 2
        standard = 3
        Order1First = 4
        Blue = 5
        None = 6
        [Default] = 7
        Sempre_Seleciona_a_1ª_Opção = 8
        Down = 9
        MetroMode = 10
        Tradicional = 11
        Sinal = 12
        Downward = 13
        MEUCaixaSeta = 14
        SemSeta = 15
        ArredondarPontilhada = 16
        Basico = 17
        Round = 18
        NoArrow = 19
        Read_AR = 20
        RectangleAround = 21
        ARROW = 22
        Solid_arrow = 23
        [Nothing] = 24
        both = 25
        Solido = 26
        Simple = 27
        style01 = 28
        MetroArrowStyle = 29
        text = 30
        PilhaBasica = 31
        Retangular = 32
        Arrow3 = 33
        DefaultArrows = 34
        AutoFormato = 35
        CloseTab = 36
        Setas = 37
        Black = 38
        Style0 = 39
    End Enum

End Class
