''' <summary>
''' The text box of some finance screens: a SolarTextBox_ whose settings take the namespace's own
''' enumerations (Solar.Core.TipoCampo, BloqueiaDigitacao, Obrigatorio, MetroTextBoxSize,
''' Enumerations.WaterMarkOP), which carry the values of SolarTextBox_'s, and its own arrow styles.
''' </summary>
Public Class SolarTextBox2
    Inherits SolarTextBox_

    Public Shadows Property MEUTipodeCampo As Global.Solar.Core.TipoCampo
        Get
            Return CType(CInt(MyBase.MEUTipodeCampo), Global.Solar.Core.TipoCampo)
        End Get
        Set(value As Global.Solar.Core.TipoCampo)
            MyBase.MEUTipodeCampo = CType(CInt(value), SolarTextBox_.TipoCampo)
        End Set
    End Property

    Public Shadows Property MEUBloqueiaDigitacao As Global.Solar.Core.BloqueiaDigitacao
        Get
            Return CType(CInt(MyBase.MEUBloqueiaDigitacao), Global.Solar.Core.BloqueiaDigitacao)
        End Get
        Set(value As Global.Solar.Core.BloqueiaDigitacao)
            MyBase.MEUBloqueiaDigitacao = CType(CInt(value), SolarTextBox_.BloqueiaDigitacao)
        End Set
    End Property

    Public Shadows Property MEUObrigatorio As Global.Solar.Core.Obrigatorio
        Get
            Return CType(CInt(MyBase.MEUObrigatorio), Global.Solar.Core.Obrigatorio)
        End Get
        Set(value As Global.Solar.Core.Obrigatorio)
            MyBase.MEUObrigatorio = CType(CInt(value), SolarTextBox_.Obrigatorio)
        End Set
    End Property

    ' The designer's look settings, kept as set.
    Public Shadows Property FontSize As Global.Solar.Core.MetroTextBoxSize
    Public Shadows Property WaterMarkOption As Enumerations.WaterMarkOP
    Public Shadows Property ArrowStyle As enumArrowStyle

    ''' <summary>The look of the control's arrow as the designer chose it.</summary>
    Public Shadows Enum enumArrowStyle
        ReadOnly_AR = 0
        MetroMode = 1
        None = 2
    End Enum

End Class
