' Declares more of the form's controls and lets the user move the form by dragging PictureBox1,
' SolarBarraMenu or Label22. On MouseDown, a handler sets drag and stores in mousex and mousey how
' far the cursor is from the form's top-left corner. While drag is set, MouseMove places the form
' so that this offset stays the same. MouseUp clears drag. All the handlers share these three
' fields.
Partial Public Class frmPontodeVendasNaoFiscal
    Inherits System.Windows.Forms.Form

    Private WithEvents SolarUIButtonRodape1 As Solar.Core.SolarUIButtonRodape
    Private WithEvents picInfoCoi As System.Windows.Forms.PictureBox
    Private WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Public WithEvents cboCCusto As Solar.Core.SolarComboBox_
    Private WithEvents SolarLabel3 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel4 As System.Windows.Forms.Label
    Public WithEvents txtObsDiversas As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel5 As System.Windows.Forms.Label
    Private WithEvents SolarLabel6 As System.Windows.Forms.Label
    Private WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Public WithEvents txtNProd As Solar.Core.SolarTextBox_
    Public WithEvents PictureBox8 As System.Windows.Forms.PictureBox

#Region "drag em formulario removidas"

    Private Sub PictureBox1_MouseUp(ByVal sender As Object,
                 ByVal e As MouseEventArgs) Handles PictureBox1.MouseUp
        ' Without clearing drag here, later mouse moves would keep moving the form after the
        ' button is released.
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object,
                ByVal e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            ' For example, with the cursor at screen X 500 and mousex 120, Left becomes 380, so
            ' the form follows the pointer.
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object,
                 ByVal e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Uses screen coordinates from Cursor.Position rather than e.X, so the offset matches the
        ' Left and Top values used when moving.
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Label22 only has MouseUp and MouseMove handlers here, so it moves the form only while drag
    ''' is already set.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(ByVal sender As Object,
                 ByVal e As MouseEventArgs) Handles Label22.MouseUp
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(ByVal sender As Object,
            ByVal e As MouseEventArgs) Handles Label22.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' SolarBarraMenu.MouseDown also runs SolarPanel1_MouseDown. Both write the same values, so
    ''' their order does not matter.
    ''' </summary>
    Private Sub NsLabel1_MouseDown(ByVal sender As Object,
            ByVal e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object,
                 ByVal e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(ByVal sender As Object,
                ByVal e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(ByVal sender As Object,
            ByVal e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
#End Region

End Class
