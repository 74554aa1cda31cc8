' Partial form code that lets the borderless window be dragged by its picture box, its label or
' its menu bar, and shows other dialogs over a dimmed screen. The three drag surfaces share the
' drag flag and the mousex/mousey offsets, so each MouseDown must run before its MouseMove can
' move the window. Plexiglass covers one monitor with a translucent black form, shows the dialog
' modally with that overlay as owner, and removes the overlay once the dialog closes.
Imports Solar.Core
Imports Key.BLL
Imports Key.Entidades

Partial Public Class frmMeuVeic
    Inherits System.Windows.Forms.Form

    Private WithEvents btnLimpar As Button
    Private WithEvents btnPesquisar As Button
    Private WithEvents SolarLabel10 As Solar.Core.SolarLabel
    ''' <summary>
    ''' The input controls are Public, unlike the labels and buttons, so code outside this class can
    ''' read and fill them.
    ''' </summary>
    Public WithEvents cboTipo As Solar.Core.SolarComboBox_
    Private WithEvents btnExcluir As Button
    Private WithEvents btnNovo As Button
    Private WithEvents btnEditar As Button
    Private WithEvents SolarLabel2 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Public WithEvents txtHR_R As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel3 As Solar.Core.SolarLabel
    Public WithEvents txtKM_R As Solar.Core.SolarTextBox_
    Public WithEvents cboUN As Solar.Core.SolarComboBox_
    Private WithEvents SolarLabel28 As Solar.Core.SolarLabel
    Public WithEvents txtMedia As Solar.Core.SolarTextBox_
    Public WithEvents txtTotal As Solar.Core.SolarTextBox_
    Public WithEvents txtVUnit As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel13 As Solar.Core.SolarLabel
    Public WithEvents txtProduto As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel14 As Solar.Core.SolarLabel
    Private WithEvents lblCVeic As Solar.Core.SolarLabel
    Private WithEvents SolarLabel15 As Label
    Public WithEvents txtQuant As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel5 As Label
    Private WithEvents SolarUIButtonRodape9 As Solar.Core.SolarUIButtonRodape
    Public WithEvents txtMG As Solar.Core.SolarTextBox_

#Region "Drag"

    ''' <summary>
    ''' Clearing the flag makes later MouseMove events leave the window where it is.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            ' Subtracting the stored offset keeps the grabbed point under the cursor instead of
            ' snapping the form's corner to it.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Storing the cursor's offset from the form's corner, e.g. cursor X 500 with Left 300 gives
    ''' mousex 200, so moving the cursor to 520 later sets Left to 320.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' The label repeats the picture box's drag handling against the same shared fields.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Despite the handler names, these three react to SolarBarraMenu.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' The overlay is sized to the screen that holds the dialog's current Location, so the dialog
    ''' should be placed before the call. If anything throws, the default DialogResult value, None,
    ''' is returned.
    ''' </summary>
    Public Function Plexiglass(dialog As Form) As DialogResult
        Try
            Using FakeForm = New Form()
                FakeForm.FormBorderStyle = FormBorderStyle.None
                FakeForm.Bounds = Screen.FromPoint(dialog.Location).Bounds
                FakeForm.StartPosition = FormStartPosition.Manual
                FakeForm.AutoScaleMode = AutoScaleMode.None
                FakeForm.ShowInTaskbar = False
                FakeForm.BackColor = Color.Black
                FakeForm.Opacity = 0.45
                FakeForm.TopMost = True
                ' Showing the overlay first lets it become the owner that CenterParent centres the
                ' dialog on.
                FakeForm.Show()

                dialog.StartPosition = FormStartPosition.CenterParent

                ' ShowDialog blocks until the dialog closes, and only then does Using dispose the
                ' overlay and lift the dimming.
                Return dialog.ShowDialog(FakeForm)
            End Using
        Catch ex As Exception

        End Try
    End Function
#End Region
End Class
