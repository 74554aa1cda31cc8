''' <summary>
''' The program's "please wait" window. The screens call Wait.BLL.Wait.Show(message) before a long
''' job and Wait.BLL.Wait.Close() when it ends (often more than once, or with nothing shown): one
''' small window at a time, in front of the others, centred on the screen. Show while it is open
''' only changes the message; Close with none open does nothing.
''' </summary>
Public Class Wait

    Private Shared _janela As Form
    Private Shared _mensagem As Label

    Private Sub New()
    End Sub

    ''' <summary>Shows the window with mensagem, or puts mensagem in the open one.</summary>
    Public Shared Sub Show(mensagem As String)
        If _janela IsNot Nothing AndAlso Not _janela.IsDisposed AndAlso _janela.InvokeRequired Then
            _janela.Invoke(New Action(Of String)(AddressOf Show), mensagem)
            Return
        End If
        If _janela Is Nothing OrElse _janela.IsDisposed Then
            _mensagem = New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
                                        .Font = New Font("Arial", 10.0!, FontStyle.Bold), .ForeColor = Color.White}
            _janela = New Form With {.FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.CenterScreen,
                                     .Size = New Size(420, 110), .TopMost = True, .ShowInTaskbar = False,
                                     .BackColor = Color.SteelBlue, .Padding = New Padding(12), .Cursor = Cursors.WaitCursor}
            _janela.Controls.Add(_mensagem)
        End If
        _mensagem.Text = mensagem
        If Not _janela.Visible Then _janela.Show()
        ' The caller's job keeps this thread busy next, so the window is painted now.
        _janela.Refresh()
    End Sub

    ''' <summary>Closes the window, if one is open.</summary>
    Public Shared Sub Close()
        Dim janela As Form = _janela
        If janela Is Nothing OrElse janela.IsDisposed Then Return
        If janela.InvokeRequired Then
            janela.Invoke(New Action(AddressOf Close))
            Return
        End If
        _janela = Nothing
        _mensagem = Nothing
        janela.Close()
        janela.Dispose()
    End Sub

End Class
