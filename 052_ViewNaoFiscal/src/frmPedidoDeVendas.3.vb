' Lets the user drag the form across the screen by pressing on the picture box, the label or the
' menu bar, and declares more of the form's controls. All three sets of handlers share the drag
' flag and the mousex/mousey offsets. MouseDown must come first to record the offset, MouseMove
' moves the form only while the flag is set, and MouseUp clears it. Screen coordinates from
' Cursor.Position are used rather than the event's control-relative ones, so the same arithmetic
' works whichever control was pressed.
Imports Solar.Core
Imports Key.BLL
Imports GENERIC.BLL
Imports View.Financeiro
Imports Key.Entidades
Imports Extencoes_Solar
Imports Vendas.BLL
Imports Loguin.BLL


Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses in this partial class bind to these controls' events; the
    ''' Public ones can also be reached from outside the form.
    ''' </summary>
    Public WithEvents txtVTotP As Solar.Core.SolarTextBox_
    Public WithEvents txtVTotS As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel67 As Solar.Core.SolarLabel
    Private WithEvents txtObs_ As Solar.Core.SolarTextBox_
    Private WithEvents txtOriginal_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel20 As Solar.Core.SolarLabel
    Private WithEvents txtFisico_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel7 As Solar.Core.SolarLabel
    Private WithEvents txtFiscal_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel8 As Solar.Core.SolarLabel
    Private WithEvents txtFabrica As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel3 As Solar.Core.SolarLabel
    Public WithEvents cboManterPadrao As Solar.Core.SolarComboBox_
    Private WithEvents btnCadastroRapido As Solar.Core.SolarUIButtonRodape
    Private WithEvents btnRepetir As System.Windows.Forms.Button
    Private WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Public WithEvents txtObsDiversas_1 As Solar.Core.SolarTextBox_

    ''' <summary>
    ''' Clearing the flag stops later mouse moves from shifting the form until the next press.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Keeps the recorded offset constant. For example, with mousex = 30, moving the cursor to
    ''' screen X = 200 sets Left to 170.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If (drag) Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' Stores how far the cursor sits from the form's top-left corner. For example, with Left = 100
    ''' and cursor X = 130, mousex is 30.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' The label ends a drag the same way the picture box does.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If (drag) Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' Captures the same offset as the picture box, so a drag started on the label behaves
    ''' identically.
    ''' </summary>
    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub


    ''' <summary>
    ''' The menu bar clears the shared flag, so it ends a drag it started.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If (drag) Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' Pressing on the menu bar starts a drag with the same offset rule as the other two controls.
    ''' </summary>
    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

End Class
