''' <summary>
''' The program's combo box. Where MEUBloqueiaDigitacao blocks typing, the value can only be
''' chosen from the list. Enter (with the list closed) moves the focus to PassaFoco, or to the
''' next control where MEUPassaFoco is Sim. The box takes MEUFocusColor while it has the focus and
''' MEULostFocusColor after. MEUWatermark is the caption that screens read to tell a required
''' box ("Obrigatório") from an optional one.
''' </summary>
Partial Public Class SolarComboBox_
    Inherits ComboBox

    ''' <summary>The caption "Obrigatório" or "Opcional" that screens read.</summary>
    Public Property MEUWatermark As String = ""

    ''' <summary>Whether typing in the box is blocked.</summary>
    Public Property MEUBloqueiaDigitacao As BloqueiaDigitacao

    ''' <summary>Whether Enter moves the focus on to the next control.</summary>
    Public Property MEUPassaFoco As SimNao

    ''' <summary>The control that Enter sends the focus to; Nothing for the next one.</summary>
    Public Property PassaFoco As Control

    ''' <summary>Back colour while the box has the focus; Color.Empty leaves it as it is.</summary>
    Public Property MEUFocusColor As Color

    ''' <summary>Back colour after the box loses the focus; Color.Empty leaves it as it is.</summary>
    Public Property MEULostFocusColor As Color

    ' The designer's look and hint settings, kept as set: the Font and the system's drawing of
    ' the list are what is shown.
    Public Property WaterMarkText As String = ""
    Public Property WaterMarkColor As Color
    Public Property WaterMarkOption As WaterMarkOP
    Public Property HighlightColor As Color
    Public Property ArrowColor As Color
    Public Property ArrowPersonalized As Boolean
    Public Property ArrowStyle As enumArrowStyle
    Public Property BorderColor As Color
    Public Property SizeHeight As Integer
    Public Property FontSize As MetroTextBoxSize

    Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
        ' A list-only box already takes no text (a letter picks an item); an editable one is held to its list.
        If CInt(MEUBloqueiaDigitacao) <> 0 AndAlso DropDownStyle <> ComboBoxStyle.DropDownList AndAlso
           Not Char.IsControl(e.KeyChar) Then e.Handled = True
        MyBase.OnKeyPress(e)

        If e.KeyChar = ChrW(Keys.Return) AndAlso Not DroppedDown Then
            If PassaFoco IsNot Nothing AndAlso PassaFoco.CanFocus Then
                PassaFoco.Focus()
                e.Handled = True
            ElseIf MEUPassaFoco = SimNao.Sim Then
                Dim formulario As Form = FindForm()
                If formulario IsNot Nothing Then formulario.SelectNextControl(Me, True, True, True, True)
                e.Handled = True
            End If
        End If
    End Sub

    Protected Overrides Sub OnEnter(e As EventArgs)
        If Not MEUFocusColor.IsEmpty Then BackColor = MEUFocusColor
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnLeave(e As EventArgs)
        If Not MEULostFocusColor.IsEmpty Then BackColor = MEULostFocusColor
        MyBase.OnLeave(e)
    End Sub

End Class
