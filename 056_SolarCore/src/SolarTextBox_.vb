Imports System.Globalization
Imports System.Text

''' <summary>
''' The program's text box. A text box of the screens; the data parts hand it their query's
''' values as its AutoCompleteCustomSource. MEUTipodeCampo says what kind of value it holds:
''' with MEUBloqueiaDigitacao set, only the characters of that kind can be typed, and on leaving
''' the box a number is shown with MEUDecimais places, a date as a short date, capitals and
''' accents as the kind asks. Screens read the value back from Text. Enter moves the focus to
''' PassaFoco, or to the next control where MEUPassaFoco is Sim. The box takes MEUFocusColor
''' while it has the focus and MEULostFocusColor after, and shows WaterMarkText while it is
''' empty and out of focus.
''' </summary>
Partial Public Class SolarTextBox_
    Inherits TextBox

    Private _waterMarkText As String = ""
    Private _waterMarkColor As Color = Color.Gray
    Private _marcaDagua As Label

    ''' <summary>The kind of value that the box holds.</summary>
    Public Property MEUTipodeCampo As TipoCampo = TipoCampo.Texto

    ''' <summary>Decimal places of a number shown in the box.</summary>
    Public Property MEUDecimais As Integer = 2

    ''' <summary>Whether the screen requires a value here (the screens check it).</summary>
    Public Property MEUObrigatorio As Obrigatorio

    ''' <summary>Whether typing is held to the characters of MEUTipodeCampo.</summary>
    Public Property MEUBloqueiaDigitacao As BloqueiaDigitacao

    ''' <summary>Whether Enter moves the focus on to the next control.</summary>
    Public Property MEUPassaFoco As SimNao

    ''' <summary>The control that Enter sends the focus to; Nothing for the next one.</summary>
    Public Property PassaFoco As Control

    ''' <summary>Back colour while the box has the focus; Color.Empty leaves it as it is.</summary>
    Public Property MEUFocusColor As Color

    ''' <summary>Back colour after the box loses the focus; Color.Empty leaves it as it is.</summary>
    Public Property MEULostFocusColor As Color

    ''' <summary>Whether the number in the box is a percentage.</summary>
    Public Property MEUPercentagem As SimNao2

    ''' <summary>How the designer chose to show the watermark.</summary>
    Public Property WaterMarkOption As WaterMarkOP

    ' The designer's look settings, kept as set: the Font and BorderStyle are what is drawn.
    Public Property ArrowColor As Color
    Public Property ArrowPersonalized As Boolean
    Public Property ArrowStyle As enumArrowStyle
    Public Property BorderColor As Color
    Public Property SizeHeight As Integer
    Public Property FontSize As MetroTextBoxSize

    ''' <summary>The control that holds the state (UF) that the value belongs to, where one does.</summary>
    Public Property UF As Control

    ''' <summary>The hint shown while the box is empty and out of focus.</summary>
    Public Property WaterMarkText As String
        Get
            Return _waterMarkText
        End Get
        Set(value As String)
            _waterMarkText = If(value, "")
            AtualizarMarcaDagua()
        End Set
    End Property

    ''' <summary>The colour of the hint's text.</summary>
    Public Property WaterMarkColor As Color
        Get
            Return _waterMarkColor
        End Get
        Set(value As Color)
            _waterMarkColor = value
            AtualizarMarcaDagua()
        End Set
    End Property

#Region "Typing"

    ''' <summary>The kind of the box as the plain value of MEUTipodeCampo (see TipoCampo).</summary>
    Private ReadOnly Property Tipo As Integer
        Get
            Return CInt(MEUTipodeCampo)
        End Get
    End Property

    Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
        If Not Char.IsControl(e.KeyChar) Then
            Select Case Tipo
                Case 5
                    ' Either separator types the decimal one of the culture that reads the value back.
                    If e.KeyChar = "."c OrElse e.KeyChar = ","c Then
                        e.KeyChar = CChar(CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    End If
                Case 8
                    e.KeyChar = Char.ToUpper(e.KeyChar)
                Case 9
                    Dim semAcento As String = SolarTextBox_.SemAcento(e.KeyChar.ToString())
                    If semAcento <> "" Then e.KeyChar = semAcento(0)
            End Select
            If CInt(MEUBloqueiaDigitacao) <> 0 AndAlso Not AceitaCaractere(e.KeyChar) Then e.Handled = True
        End If

        MyBase.OnKeyPress(e)

        If e.KeyChar = ChrW(Keys.Return) AndAlso Not (Multiline AndAlso AcceptsReturn) Then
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

    ''' <summary>Whether a typed character fits the kind of the box.</summary>
    Private Function AceitaCaractere(c As Char) As Boolean
        Select Case Tipo
            Case 1
                Return Char.IsLetter(c) OrElse c = " "c
            Case 2
                Return Char.IsLetterOrDigit(c) OrElse " .-/".IndexOf(c) >= 0
            Case 3
                Return Char.IsDigit(c) OrElse c = "/"c
            Case 4
                Return Char.IsDigit(c)
            Case 5
                Dim separador As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
                If Char.IsDigit(c) Then Return True
                If c.ToString() = separador Then Return Not Text.Remove(SelectionStart, SelectionLength).Contains(separador)
                If c = "-"c Then Return SelectionStart = 0 AndAlso Not Text.Remove(SelectionStart, SelectionLength).Contains("-")
                Return False
            Case 7
                Return Not Char.IsWhiteSpace(c)
            Case Else
                Return True
        End Select
    End Function

    ''' <summary>Text with the accents taken off its letters.</summary>
    Private Shared Function SemAcento(texto As String) As String
        Dim decomposto As String = texto.Normalize(NormalizationForm.FormD)
        Dim resultado As New StringBuilder(decomposto.Length)
        For Each c As Char In decomposto
            If CharUnicodeInfo.GetUnicodeCategory(c) <> UnicodeCategory.NonSpacingMark Then resultado.Append(c)
        Next
        Return resultado.ToString().Normalize(NormalizationForm.FormC)
    End Function

    ''' <summary>The text as the kind of the box shows it: a number with MEUDecimais places, a short date, capitals or no accents.</summary>
    Private Function TextoFormatado(texto As String) As String
        If texto.Trim() = "" Then Return texto
        Select Case Tipo
            Case 5
                If IsNumeric(texto) Then Return FormatNumber(CDec(texto), Math.Max(MEUDecimais, 0))
            Case 3
                If IsDate(texto) Then Return CDate(texto).ToShortDateString()
            Case 8
                Return texto.ToUpper()
            Case 9
                Return SemAcento(texto)
        End Select
        Return texto
    End Function

#End Region

#Region "Focus"

    Protected Overrides Sub OnEnter(e As EventArgs)
        If Not MEUFocusColor.IsEmpty Then BackColor = MEUFocusColor
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnLeave(e As EventArgs)
        If Not MEULostFocusColor.IsEmpty Then BackColor = MEULostFocusColor
        Dim formatado As String = TextoFormatado(Text)
        If formatado <> Text Then Text = formatado
        MyBase.OnLeave(e)
    End Sub

#End Region

#Region "Watermark"

    Protected Overrides Sub OnGotFocus(e As EventArgs)
        MyBase.OnGotFocus(e)
        AtualizarMarcaDagua()
    End Sub

    Protected Overrides Sub OnLostFocus(e As EventArgs)
        MyBase.OnLostFocus(e)
        AtualizarMarcaDagua()
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        AtualizarMarcaDagua()
    End Sub

    Protected Overrides Sub OnBackColorChanged(e As EventArgs)
        MyBase.OnBackColorChanged(e)
        AtualizarMarcaDagua()
    End Sub

    Protected Overrides Sub OnFontChanged(e As EventArgs)
        MyBase.OnFontChanged(e)
        AtualizarMarcaDagua()
    End Sub

    Protected Overrides Sub OnTextAlignChanged(e As EventArgs)
        MyBase.OnTextAlignChanged(e)
        AtualizarMarcaDagua()
    End Sub

    ''' <summary>
    ''' Shows the hint, a label laid over the box, while the box is empty and out of focus; a
    ''' click on it gives the box the focus.
    ''' </summary>
    Private Sub AtualizarMarcaDagua()
        Dim mostrar As Boolean = _waterMarkText <> "" AndAlso TextLength = 0 AndAlso Not Focused
        If _marcaDagua Is Nothing Then
            If Not mostrar Then Return
            _marcaDagua = New Label With {.AutoSize = False, .Dock = DockStyle.Fill, .UseMnemonic = False,
                                          .Cursor = Cursors.IBeam, .Padding = New Padding(1, 0, 0, 0)}
            AddHandler _marcaDagua.MouseDown, Sub() Focus()
            Controls.Add(_marcaDagua)
        End If
        _marcaDagua.Text = _waterMarkText
        _marcaDagua.ForeColor = _waterMarkColor
        _marcaDagua.BackColor = BackColor
        _marcaDagua.Font = Font
        _marcaDagua.TextAlign = If(TextAlign = HorizontalAlignment.Center, ContentAlignment.MiddleCenter,
                                   If(TextAlign = HorizontalAlignment.Right, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft))
        If Multiline Then _marcaDagua.TextAlign = CType(CInt(_marcaDagua.TextAlign) \ 16, ContentAlignment)
        _marcaDagua.Visible = mostrar
    End Sub

#End Region

End Class
