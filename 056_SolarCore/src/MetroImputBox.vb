''' <summary>
''' The program's modal input dialog. Callers keep it in a Form variable, call ShowDialog and read
''' the typed answer from Text: OK (or Enter) leaves the typed text there; Cancel, Esc or closing
''' the window leaves "".
''' </summary>
Public Class MetroImputBox
    Inherits Form

    Private ReadOnly _txtValor As TextBox

    ''' <summary>
    ''' Asks titulo followed by texto (as "Deseja usar qual " and " Numeração ?"), shows mensagem
    ''' under the question where it is not blank, and starts the answer box with valor.
    ''' </summary>
    Public Sub New(titulo As String, texto As String,
                   Optional mensagem As String = "",
                   Optional valor As String = "")
        Text = (titulo & texto).Trim
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        AutoSize = True
        AutoSizeMode = AutoSizeMode.GrowAndShrink
        BackColor = Color.White

        Dim tabela As New TableLayoutPanel With {.AutoSize = True, .ColumnCount = 1, .Padding = New Padding(12)}
        tabela.Controls.Add(New Label With {.AutoSize = True, .Text = titulo & texto,
                                            .Font = New Font(Font.FontFamily, 11, FontStyle.Bold)})
        If Not String.IsNullOrWhiteSpace(mensagem) Then
            tabela.Controls.Add(New Label With {.AutoSize = True, .MaximumSize = New Size(420, 0), .Text = mensagem})
        End If
        _txtValor = New TextBox With {.Width = 320, .Text = If(valor, "")}
        tabela.Controls.Add(_txtValor)

        Dim botoes As New FlowLayoutPanel With {.AutoSize = True, .FlowDirection = FlowDirection.RightToLeft, .Dock = DockStyle.Fill}
        Dim btnCancelar As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel}
        Dim btnOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
        botoes.Controls.Add(btnCancelar)
        botoes.Controls.Add(btnOK)
        tabela.Controls.Add(botoes)
        Controls.Add(tabela)

        AcceptButton = btnOK
        CancelButton = btnCancelar
    End Sub

    Protected Overrides Sub OnShown(e As EventArgs)
        MyBase.OnShown(e)
        _txtValor.SelectAll()
        _txtValor.Focus()
    End Sub

    ''' <summary>Puts the answer in Text as the window closes: the typed text on OK, else "".</summary>
    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        Text = If(DialogResult = DialogResult.OK, _txtValor.Text, "")
        MyBase.OnFormClosed(e)
    End Sub

End Class
