''' <summary>
''' Dialog form that closes on Escape or on either close button, and minimizes on a third button. A
''' helper closes the wait indicator and shows an error box modally.
''' </summary>
Public Class FrmCaptcha

    Dim frmModalGlobal As Form = New Form

    Private m_getCaptcha As Func(Of Image)

    Private Sub FrmCaptcha_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Escape Then
            ' Empties the text box before closing, so it holds no entry once the form is gone.
            captchaTextBox.Text = String.Empty
            Me.Close()
        End If
    End Sub

    Public Function RetornoTask(x As String) As Form
        Wait.BLL.Wait.Close()
        ' Replaces the form held in frmModalGlobal on every call.
        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro no Processo", x.ToString, Solar.Core.SolarMessageBoxIcon.Erro, 0, "", "", False, False, "")
        ' Blocks until the user dismisses the box, so the returned form is already closed.
        frmModalGlobal.ShowDialog()
        Return frmModalGlobal

    End Function

    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

End Class
