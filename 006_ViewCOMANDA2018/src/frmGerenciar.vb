''' <summary>
''' Opacity starts at 0, so this borderless form stays invisible until Load raises it.
''' </summary>
Public Class frmGerenciar

    Private Sub frmGerenciar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        fade_in()
    End Sub

    ''' <summary>
    ''' Raises the opacity in 0.5 steps: 0, 0.5 and 1.0; the loop ends when it reaches 1.5.
    ''' </summary>
    Sub fade_in()
        Dim opaco As Double = 0
        Do
            Me.Opacity = opaco
            Me.Refresh()
            Threading.Thread.Sleep(2)
            opaco = opaco + 0.5
        Loop Until opaco > 1.1
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

End Class
