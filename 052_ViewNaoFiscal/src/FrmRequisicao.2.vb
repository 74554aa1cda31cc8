' Lets the user move the form by dragging PictureBox1, NsLabel1 or SolarBarraMenu. Each control's
' MouseDown sets the shared drag flag and stores the cursor's offset from the form's corner in
' mousex and mousey. MouseMove then moves the form while drag is set, and MouseUp clears it.
Imports Solar
Imports GENERIC.BLL
Imports EmailUnidanfe.BLL
Imports View.Fiscal
Imports Cadastro.BLL
Partial Public Class FrmRequisicao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These two totals boxes are Public, so other code can reach them; the rest are Private.
    ''' WithEvents lets Handles clauses bind their events.
    ''' </summary>
    Public WithEvents txtVTotP As Solar.Core.SolarTextBox_
    Public WithEvents txtVTotS As Solar.Core.SolarTextBox_
    Private WithEvents txtFisico_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel7 As Solar.Core.SolarLabel
    Private WithEvents txtFiscal_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel8 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel67 As Solar.Core.SolarLabel
    Private WithEvents txtObs_ As Solar.Core.SolarTextBox_
    Private WithEvents txtOriginal_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel20 As Solar.Core.SolarLabel
    Private WithEvents txtFabrica As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel3 As Solar.Core.SolarLabel
    Private WithEvents SolarUIButtonRodape3 As Solar.Core.SolarUIButtonRodape
    Private WithEvents btnCadastroRapido As Solar.Core.SolarUIButtonRodape

    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        ' Once drag is false, later MouseMove events leave the form where it is.
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            ' Cursor.Position is in screen coordinates, as are Left and Top for a top-level form,
            ' so the grabbed point stays under the cursor.
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Example: cursor X 500 and Left 300 give mousex 200; if the cursor then reaches 520,
        ' MouseMove sets Left to 320.
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' The label handlers repeat the picture box logic and share the same drag, mousex and mousey.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' The handler names say SolarPanel1, but the Handles clauses bind them to SolarBarraMenu.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
End Class
