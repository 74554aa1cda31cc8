''' <summary>
''' The program's date picker: screens read and set the chosen date through Value. Enter moves
''' the focus to the next control where MEUPassaFoco is Sim. The picker takes MEUFocusColor while
''' it has the focus and MEULostFocusColor after.
''' </summary>
Partial Public Class SolarDataPicker_
    Inherits DateTimePicker

    ''' <summary>Whether Enter moves the focus on to the next control.</summary>
    Public Property MEUPassaFoco As SimNao

    ''' <summary>Back colour while the picker has the focus; Color.Empty leaves it as it is.</summary>
    Public Property MEUFocusColor As Color

    ''' <summary>Back colour after the picker loses the focus; Color.Empty leaves it as it is.</summary>
    Public Property MEULostFocusColor As Color

    ' The designer's look and hint settings, kept as set: a picker always shows a date, in its Font.
    Public Property WaterMarkText As String = ""
    Public Property WaterMarkColor As Color
    Public Property ArrowColor As Color
    Public Property ArrowPersonalized As Boolean
    Public Property ArrowStyle As enumArrowStyle
    Public Property BorderColor As Color
    Public Property SizeHeight As Integer
    Public Property FontSize As MetroDatePickerSize

    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        If e.KeyCode = Keys.Enter AndAlso Not e.Handled AndAlso MEUPassaFoco = SimNao.Sim Then
            Dim formulario As Form = FindForm()
            If formulario IsNot Nothing Then formulario.SelectNextControl(Me, True, True, True, True)
            e.Handled = True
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
