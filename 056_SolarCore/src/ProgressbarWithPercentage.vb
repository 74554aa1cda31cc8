''' <summary>
''' A progress bar that writes its progress over the bar: DisplayFormat with {0} standing for
''' the whole percentage done ("{0}% Relacionando Produtos"), or a plain message. The text is
''' drawn in TextColor, and in OverlayTextColor where the filled part lies under it.
''' </summary>
Public Class ProgressbarWithPercentage
    Inherits ProgressBar

    Private _displayFormat As String = "{0}%"
    Private _textColor As Color = Color.Black
    Private _overlayTextColor As Color = Color.White
    Private _percentageAlign As ContentAlignment = ContentAlignment.MiddleCenter
    Private _percentageVisible As Boolean = True

    Public Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    ''' <summary>The text written over the bar; {0} is the whole percentage done.</summary>
    Public Property DisplayFormat As String
        Get
            Return _displayFormat
        End Get
        Set(value As String)
            _displayFormat = If(value, "")
            Invalidate()
        End Set
    End Property

    ''' <summary>The colour of the text over the empty part.</summary>
    Public Property TextColor As Color
        Get
            Return _textColor
        End Get
        Set(value As Color)
            _textColor = value
            Invalidate()
        End Set
    End Property

    ''' <summary>The colour of the text over the filled part.</summary>
    Public Property OverlayTextColor As Color
        Get
            Return _overlayTextColor
        End Get
        Set(value As Color)
            _overlayTextColor = value
            Invalidate()
        End Set
    End Property

    ''' <summary>Where the text stands in the bar.</summary>
    Public Property PercentageAlign As ContentAlignment
        Get
            Return _percentageAlign
        End Get
        Set(value As ContentAlignment)
            _percentageAlign = value
            Invalidate()
        End Set
    End Property

    ''' <summary>Whether the text is written at all.</summary>
    Public Property PercentageVisible As Boolean
        Get
            Return _percentageVisible
        End Get
        Set(value As Boolean)
            _percentageVisible = value
            Invalidate()
        End Set
    End Property

    ''' <summary>The share of the way from Minimum to Maximum that Value stands at, from 0 to 100.</summary>
    Public Property Percentage As Double
        Get
            If Maximum <= Minimum Then Return 0
            Return (MyBase.Value - Minimum) * 100.0 / (Maximum - Minimum)
        End Get
        Set(value As Double)
            Me.Value = Minimum + CInt(Math.Round((Maximum - Minimum) * Math.Max(0, Math.Min(100, value)) / 100))
        End Set
    End Property

    ''' <summary>The bar's position; setting it redraws the bar and its text.</summary>
    Public Shadows Property Value As Integer
        Get
            Return MyBase.Value
        End Get
        Set(value As Integer)
            MyBase.Value = value
            Invalidate()
        End Set
    End Property

    ''' <summary>Moves the bar on by Step and redraws it.</summary>
    Public Shadows Sub PerformStep()
        MyBase.PerformStep()
        Invalidate()
    End Sub

    ''' <summary>The text written over the bar now.</summary>
    Private Function TextoAtual() As String
        Try
            Return String.Format(_displayFormat, CInt(Math.Floor(Percentage)))
        Catch ex As FormatException
            Return _displayFormat
        End Try
    End Function

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim area As Rectangle = ClientRectangle
        Dim preenchido As New Rectangle(area.X, area.Y, CInt(area.Width * Percentage / 100), area.Height)
        Using fundo As New SolidBrush(If(BackColor.IsEmpty, SystemColors.Control, BackColor)),
              barra As New SolidBrush(If(ForeColor.IsEmpty, SystemColors.Highlight, ForeColor))
            e.Graphics.FillRectangle(fundo, area)
            e.Graphics.FillRectangle(barra, preenchido)
        End Using
        ControlPaint.DrawBorder(e.Graphics, area, SystemColors.ControlDark, ButtonBorderStyle.Solid)

        If Not _percentageVisible Then Return
        Dim texto As String = TextoAtual()
        Dim formato As TextFormatFlags = FormatoDoTexto(_percentageAlign) Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis
        TextRenderer.DrawText(e.Graphics, texto, Font, area, _textColor, formato)
        If preenchido.Width > 0 Then
            e.Graphics.SetClip(preenchido)
            TextRenderer.DrawText(e.Graphics, texto, Font, area, _overlayTextColor, formato)
            e.Graphics.ResetClip()
        End If
    End Sub

    ''' <summary>The text placement flags for an alignment.</summary>
    Private Shared Function FormatoDoTexto(alinhamento As ContentAlignment) As TextFormatFlags
        Dim formato As TextFormatFlags
        Select Case alinhamento
            Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight
                formato = TextFormatFlags.Top
            Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                formato = TextFormatFlags.Bottom
            Case Else
                formato = TextFormatFlags.VerticalCenter
        End Select
        Select Case alinhamento
            Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft
                formato = formato Or TextFormatFlags.Left
            Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                formato = formato Or TextFormatFlags.Right
            Case Else
                formato = formato Or TextFormatFlags.HorizontalCenter
        End Select
        Return formato
    End Function

End Class
