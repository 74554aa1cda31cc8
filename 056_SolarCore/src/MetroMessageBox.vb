''' <summary>
''' The program's modal message dialog. Callers keep it in a Form variable, call ShowDialog and read
''' DialogResult: OK for a plain message; Yes or No for a question; Cancel for the third button
''' or when the window is closed.
''' </summary>
Public Class MetroMessageBox
    Inherits Form

    ''' <summary>
    ''' The Text that a dialog asking for the confirmation letters takes when it closes with any
    ''' answer but No and the letters were not typed right; callers compare Text with this value.
    ''' </summary>
    Private Const TextoConfirmacaoErrada As String = "FDP"

    Private ReadOnly _pedirConfirmacao As Boolean
    Private _codigoConfirmacao As String = ""
    Private _txtConfirmacao As TextBox

    ''' <summary>
    ''' Shows texto under the caption titulo. tipo is a type code: 0 success, 1, 3 and 4
    ''' information, 2 error, 6 warning (an OK button each) and 5 a question with Yes and No;
    ''' another value shows no picture; left out, 1. botaoPadrao is the button, counted from 0 in
    ''' the order Yes/OK, No, third, that starts focused. Either of the two may instead be a
    ''' MetroMessageBoxIcon, a MetroMessageBoxButtons or a MetroMessageBoxDefaultButton, in either
    ''' order; buttons given without a picture show the picture of their own value as a type code.
    ''' textoBotaoNao and textoBotaoSim replace the captions of No and Yes; textoBotaoOutro adds a
    ''' third button that answers Cancel. sempreNaFrente keeps the dialog above every other window.
    ''' pedirConfirmacao shows four letters to be typed before answering; unless the answer is No,
    ''' letters typed wrong leave Text as "FDP".
    ''' </summary>
    Public Sub New(titulo As String, texto As String,
                   Optional tipo As Object = 1,
                   Optional botaoPadrao As Object = 0,
                   Optional textoBotaoNao As String = "",
                   Optional textoBotaoSim As String = "",
                   Optional sempreNaFrente As Boolean = False,
                   Optional pedirConfirmacao As Boolean = False,
                   Optional textoBotaoOutro As String = "")
        Dim icone As Integer? = Nothing
        Dim botoes As MetroMessageBoxButtons? = Nothing
        Dim padrao As Integer = 0
        Dim valores As Object() = {tipo, botaoPadrao}
        For i As Integer = 0 To 1
            Dim valor As Object = valores(i)
            If TypeOf valor Is MetroMessageBoxButtons Then
                botoes = CType(valor, MetroMessageBoxButtons)
            ElseIf TypeOf valor Is MetroMessageBoxIcon Then
                icone = CInt(valor)
            ElseIf TypeOf valor Is MetroMessageBoxDefaultButton Then
                padrao = CInt(valor)
            ElseIf TypeOf valor Is [Enum] OrElse IsNumeric(valor) Then
                ' A number (or an enum of another kind) is the type code in the first place and
                ' the default button in the second.
                If i = 0 Then icone = CInt(valor) Else padrao = CInt(valor)
            End If
        Next
        If Not icone.HasValue Then icone = If(botoes.HasValue, CInt(botoes.Value), 1)
        If Not botoes.HasValue Then botoes = If(icone.Value = 5, MetroMessageBoxButtons.YesNo, MetroMessageBoxButtons.OK)

        _pedirConfirmacao = pedirConfirmacao
        Montar(titulo, texto, icone.Value, botoes.Value, padrao, textoBotaoNao, textoBotaoSim, sempreNaFrente, textoBotaoOutro)
    End Sub

    Private Sub Montar(titulo As String, texto As String, tipo As Integer, botoes As MetroMessageBoxButtons,
                       botaoPadrao As Integer, textoBotaoNao As String, textoBotaoSim As String,
                       sempreNaFrente As Boolean, textoBotaoOutro As String)
        Text = titulo
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        TopMost = sempreNaFrente
        AutoSize = True
        AutoSizeMode = AutoSizeMode.GrowAndShrink
        BackColor = Color.White

        Dim tabela As New TableLayoutPanel With {.AutoSize = True, .ColumnCount = 2, .Padding = New Padding(12)}
        tabela.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        tabela.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))

        Dim imagem As Image = ImagemDoTipo(tipo)
        If imagem IsNot Nothing Then
            tabela.Controls.Add(New PictureBox With {.Image = imagem, .Size = imagem.Size, .Margin = New Padding(3, 3, 12, 3)}, 0, 0)
            tabela.SetRowSpan(tabela.GetControlFromPosition(0, 0), 2)
        End If
        tabela.Controls.Add(New Label With {.Text = titulo, .AutoSize = True, .MaximumSize = New Size(480, 0),
                                            .Font = New Font(Font.FontFamily, Font.Size + 3, FontStyle.Bold)}, 1, 0)
        tabela.Controls.Add(New Label With {.Text = texto, .AutoSize = True, .MaximumSize = New Size(480, 0),
                                            .Margin = New Padding(3, 8, 3, 8)}, 1, 1)

        If _pedirConfirmacao Then
            Dim sorteio As New Random()
            For i As Integer = 1 To 4
                _codigoConfirmacao &= ChrW(AscW("A"c) + sorteio.Next(26))
            Next
            tabela.Controls.Add(New Label With {.Text = "Para confirmar, digite as letras " & _codigoConfirmacao & " :", .AutoSize = True}, 1, 2)
            _txtConfirmacao = New TextBox With {.Width = 120, .CharacterCasing = CharacterCasing.Upper}
            tabela.Controls.Add(_txtConfirmacao, 1, 3)
        End If

        Dim painelBotoes As New FlowLayoutPanel With {.AutoSize = True, .Anchor = AnchorStyles.Right, .WrapContents = False}
        Dim lista As New List(Of Button)
        Select Case botoes
            Case MetroMessageBoxButtons.YesNo, MetroMessageBoxButtons.YesNoCancel
                lista.Add(NovoBotao(If(textoBotaoSim <> "", textoBotaoSim, "Sim"), DialogResult.Yes))
                lista.Add(NovoBotao(If(textoBotaoNao <> "", textoBotaoNao, "Não"), DialogResult.No))
            Case Else
                lista.Add(NovoBotao("OK", DialogResult.OK))
        End Select
        If botoes = MetroMessageBoxButtons.OKCancel OrElse botoes = MetroMessageBoxButtons.YesNoCancel OrElse textoBotaoOutro <> "" Then
            lista.Add(NovoBotao(If(textoBotaoOutro <> "", textoBotaoOutro, "Cancelar"), DialogResult.Cancel))
        End If
        painelBotoes.Controls.AddRange(lista.ToArray())
        tabela.Controls.Add(painelBotoes, 0, 4)
        tabela.SetColumnSpan(painelBotoes, 2)
        ' Wide enough for the buttons when the texts are short.
        tabela.MinimumSize = New Size(painelBotoes.PreferredSize.Width + tabela.Padding.Horizontal + painelBotoes.Margin.Horizontal, 0)

        ' An index past the last button (a type with one button) leaves the first one as default.
        AcceptButton = lista(If(botaoPadrao >= 0 AndAlso botaoPadrao < lista.Count, botaoPadrao, 0))

        Controls.Add(tabela)
    End Sub

    Private Shared Function NovoBotao(legenda As String, resultado As DialogResult) As Button
        Return New Button With {.Text = legenda, .DialogResult = resultado, .AutoSize = True, .MinimumSize = New Size(88, 28)}
    End Function

    ''' <summary>The picture for a type code, or Nothing for a code without one.</summary>
    Private Shared Function ImagemDoTipo(tipo As Integer) As Image
        Select Case tipo
            Case 0
                ' A green disc with a white tick: the system icons hold no "success" picture.
                Dim bmp As New Bitmap(32, 32)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    g.FillEllipse(Brushes.ForestGreen, 1, 1, 30, 30)
                    Using caneta As New Pen(Color.White, 4)
                        g.DrawLines(caneta, {New Point(8, 16), New Point(14, 22), New Point(24, 10)})
                    End Using
                End Using
                Return bmp
            Case 1, 3, 4
                Return SystemIcons.Information.ToBitmap()
            Case 2
                Return SystemIcons.Error.ToBitmap()
            Case 5
                Return SystemIcons.Question.ToBitmap()
            Case 6
                Return SystemIcons.Warning.ToBitmap()
            Case Else
                Return Nothing
        End Select
    End Function

    Protected Overrides Sub OnShown(e As EventArgs)
        MyBase.OnShown(e)
        If _pedirConfirmacao Then _txtConfirmacao.Focus() Else CType(AcceptButton, Button).Focus()
    End Sub

    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
        If _pedirConfirmacao AndAlso DialogResult <> DialogResult.No AndAlso
           Not String.Equals(_txtConfirmacao.Text.Trim(), _codigoConfirmacao, StringComparison.OrdinalIgnoreCase) Then
            Text = TextoConfirmacaoErrada
        End If
        MyBase.OnFormClosing(e)
    End Sub

End Class
