''' <summary>
''' The program's text box. It takes MEUFocusColor as its background while it has the focus and
''' MEULostFocusColor when it loses it, shows WaterMarkText while it is empty and without the
''' focus, draws its single border in BorderColor, and with MEUPassaFoco = Sim moves the focus
''' on Enter to PassaFoco (or to the next control). A text field (TipoCampo.Texto_) takes every
''' key, so MEUBloqueiaDigitacao, MEUDecimais and MEUPercentagem leave its typing as it is; the
''' screens check a required field (MEUObrigatorio) themselves.
''' </summary>
Public Class CalratoTextBox_
    Inherits TextBox

    ''' <summary>The style of a personalized arrow. The screens set ArrowPersonalized False, so none is drawn.</summary>
    Public Enum enumArrowStyle
        Normal = 0
    End Enum

    ''' <summary>The font sizes, in points.</summary>
    Public Enum MetroTextBoxSize
        Small = 10
    End Enum

    ''' <summary>Whether the keys that the field type does not take are refused.</summary>
    Public Enum BloqueiaDigitacao
        Bloqueia = 0
    End Enum

    Public Enum Obrigatorio
        Nao = 0
        Sim = 1
    End Enum

    Public Enum SimNao2
        Nao = 0
    End Enum

    ''' <summary>What the field holds.</summary>
    Public Enum TipoCampo
        Texto_ = 0
    End Enum

    ''' <summary>Where the watermark text stands.</summary>
    Public Enum WaterMarkOP
        Left = 0
    End Enum

    Private Const WM_PAINT As Integer = &HF

    Private _fontSize As MetroTextBoxSize = MetroTextBoxSize.Small
    Private _sizeHeight As Integer
    Private _borderColor As Color = Color.Empty
    Private _waterMarkOption As WaterMarkOP = WaterMarkOP.Left
    Private _lblWaterMark As Label
    Private _comFoco As Boolean

    Public Property ArrowColor As Color
    Public Property ArrowPersonalized As Boolean
    Public Property ArrowStyle As enumArrowStyle = enumArrowStyle.Normal

    Public Property MEUBloqueiaDigitacao As BloqueiaDigitacao = BloqueiaDigitacao.Bloqueia
    ''' <summary>The decimal places of a number field.</summary>
    Public Property MEUDecimais As Integer
    Public Property MEUObrigatorio As Obrigatorio = Obrigatorio.Nao
    Public Property MEUPercentagem As SimNao2 = SimNao2.Nao
    Public Property MEUTipodeCampo As TipoCampo = TipoCampo.Texto_
    ''' <summary>The state (UF) that the field's value belongs to.</summary>
    Public Property UF As String

    ''' <summary>The background while the box has the focus; Empty leaves it as it is.</summary>
    Public Property MEUFocusColor As Color = Color.Empty
    ''' <summary>The background once the box loses the focus; Empty leaves it as it is.</summary>
    Public Property MEULostFocusColor As Color = Color.Empty

    ''' <summary>Whether Enter moves the focus on (to PassaFoco, or else to the next control).</summary>
    Public Property MEUPassaFoco As SimNao = SimNao.Nao
    Public Property PassaFoco As Control

    Public Property FontSize As MetroTextBoxSize
        Get
            Return _fontSize
        End Get
        Set(value As MetroTextBoxSize)
            _fontSize = value
            If Font.Size <> CSng(value) Then Font = New Font(Font.FontFamily, CSng(value), Font.Style)
        End Set
    End Property

    ''' <summary>The height of the box, which a single-line box otherwise takes from its font.</summary>
    Public Property SizeHeight As Integer
        Get
            Return _sizeHeight
        End Get
        Set(value As Integer)
            _sizeHeight = value
            If value > 0 Then
                AutoSize = False
                Height = value
            End If
        End Set
    End Property

    ''' <summary>The colour of the single border (BorderStyle FixedSingle); Empty draws the usual one.</summary>
    Public Property BorderColor As Color
        Get
            Return _borderColor
        End Get
        Set(value As Color)
            _borderColor = value
            Invalidate()
        End Set
    End Property

    Public Property WaterMarkText As String
        Get
            Return If(_lblWaterMark Is Nothing, "", _lblWaterMark.Text)
        End Get
        Set(value As String)
            If String.IsNullOrEmpty(value) AndAlso _lblWaterMark Is Nothing Then Return
            MarcaDagua().Text = value
            AtualizarMarcaDagua()
        End Set
    End Property

    Public Property WaterMarkColor As Color
        Get
            Return MarcaDagua().ForeColor
        End Get
        Set(value As Color)
            MarcaDagua().ForeColor = value
        End Set
    End Property

    Public Property WaterMarkOption As WaterMarkOP
        Get
            Return _waterMarkOption
        End Get
        Set(value As WaterMarkOP)
            _waterMarkOption = value
            MarcaDagua().TextAlign = ContentAlignment.MiddleLeft
        End Set
    End Property

    ''' <summary>The label that shows the watermark over the empty box; a click on it focuses the box.</summary>
    Private Function MarcaDagua() As Label
        If _lblWaterMark Is Nothing Then
            _lblWaterMark = New Label With {.AutoSize = False, .Font = Font, .Bounds = AreaDaMarca(),
                                            .BackColor = BackColor, .ForeColor = SystemColors.GrayText,
                                            .TextAlign = ContentAlignment.MiddleLeft, .Cursor = Cursors.IBeam}
            AddHandler _lblWaterMark.Click, Sub() Focus()
            Controls.Add(_lblWaterMark)
            AtualizarMarcaDagua()
        End If
        Return _lblWaterMark
    End Function

    ''' <summary>The box's inside, less a margin so that the border still shows.</summary>
    Private Function AreaDaMarca() As Rectangle
        Dim area As Rectangle = ClientRectangle
        area.Inflate(-2, -1)
        Return area
    End Function

    Private Sub AtualizarMarcaDagua()
        If _lblWaterMark IsNot Nothing Then
            _lblWaterMark.Visible = TextLength = 0 AndAlso Not _comFoco AndAlso _lblWaterMark.Text <> ""
        End If
    End Sub

    Protected Overrides Sub OnClientSizeChanged(e As EventArgs)
        MyBase.OnClientSizeChanged(e)
        If _lblWaterMark IsNot Nothing Then _lblWaterMark.Bounds = AreaDaMarca()
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        AtualizarMarcaDagua()
    End Sub

    Protected Overrides Sub OnFontChanged(e As EventArgs)
        MyBase.OnFontChanged(e)
        If _lblWaterMark IsNot Nothing Then _lblWaterMark.Font = Font
    End Sub

    Protected Overrides Sub OnBackColorChanged(e As EventArgs)
        MyBase.OnBackColorChanged(e)
        If _lblWaterMark IsNot Nothing Then _lblWaterMark.BackColor = BackColor
    End Sub

    Protected Overrides Sub OnEnter(e As EventArgs)
        _comFoco = True
        If Not MEUFocusColor.IsEmpty Then BackColor = MEUFocusColor
        MyBase.OnEnter(e)
        AtualizarMarcaDagua()
    End Sub

    Protected Overrides Sub OnLeave(e As EventArgs)
        _comFoco = False
        If Not MEULostFocusColor.IsEmpty Then BackColor = MEULostFocusColor
        MyBase.OnLeave(e)
        AtualizarMarcaDagua()
    End Sub

    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        If e.Handled OrElse e.KeyCode <> Keys.Enter OrElse MEUPassaFoco <> SimNao.Sim OrElse Multiline Then Return
        If PassaFoco IsNot Nothing Then
            PassaFoco.Focus()
        ElseIf Parent IsNot Nothing Then
            Parent.SelectNextControl(Me, True, True, True, True)
        End If
        e.SuppressKeyPress = True
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        If m.Msg = WM_PAINT AndAlso BorderStyle = BorderStyle.FixedSingle AndAlso Not _borderColor.IsEmpty Then
            Using g As Graphics = Graphics.FromHwnd(Handle), caneta As New Pen(_borderColor)
                g.DrawRectangle(caneta, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
            End Using
        End If
    End Sub

End Class
