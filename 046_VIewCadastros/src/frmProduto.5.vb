' Lets the user move the product form by dragging its picture box, label or menu bar, and
' summarizes the entry and exit grid. Each of the three surfaces sets the shared drag flag and the
' cursor offsets mousex and mousey on mouse down, repositions the form from those offsets on mouse
' move, and clears the flag on mouse up, so the handlers only act in down, move, up order.
' VerificaDadosDataGridAnalise1 walks gridES, colors its cells by movement type and writes the
' fiscal and physical totals into the summary labels.
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices.Marshal
Imports System.Xml.XPath
Imports System.Math
Imports System.Drawing.Bitmap
Imports System.Windows.Forms.DataVisualization.Charting
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.Entidades
Imports Solar.Core
Imports Solar.Fiscal
Imports Extencoes_Solar.SolarExtensions
Imports Financeiro.BLL
Imports GENERIC.BLL

Partial Public Class frmProduto
    Inherits System.Windows.Forms.Form

    Public WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Private WithEvents SolarLabel69 As Solar.Core.SolarLabel
    Public WithEvents txtUltimoFornecedor As Solar.Core.SolarTextBox_
    Private WithEvents btnImprimir As System.Windows.Forms.Button

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Does nothing unless a mouse down on one of the drag surfaces has set drag and the offsets.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Stores the cursor's distance from the form's corner. For example, cursor X 500 with Left 300
    ''' gives mousex 200, so moving the cursor to 520 puts Left at 320 and the grabbed point stays
    ''' under the pointer.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' The label and the menu bar repeat the picture box behavior and share the same flag and
    ''' offsets, so a drag begun on one surface keeps moving the form while the mouse is over
    ''' another.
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
    ''' Builds four totals over gridES: fiscal and physical entries from rows typed "E", and fiscal
    ''' and physical exits from rows typed "S". Rows of any other type only get their VUn1 cell
    ''' colored.
    ''' </summary>
    Private Sub VerificaDadosDataGridAnalise1()
        Dim entradaFiscal As Double = 0
        Dim entradaFisico As Double = 0
        Dim saidaFiscal As Double = 0
        Dim saidaFisico As Double = 0
        Dim tipo As String = ""
        For i As Integer = 0 To gridES.Rows.Count - 1
            ' The first row with an empty Doc ends the scan, so rows after it are neither colored
            ' nor counted.
            If gridES.Rows(i).Cells("Doc").Value.ToString() = "" Then
                Exit For
            End If
            tipo = gridES.Rows(i).Cells("Tipo").Value.ToString()
            gridES.Rows(i).Cells("VUn1").Style.ForeColor = Color.Blue
            If tipo = "E" Then
                gridES.Rows(i).Cells("Tipo").Style.ForeColor = Color.Green
                ' Only positive quantities are highlighted and added. CDbl parses the cell text
                ' with the current culture, so a row with 3 fiscal and 0 physical adds 3 to
                ' entradaFiscal only.
                If CDbl(gridES.Rows(i).Cells("EFiscal").Value.ToString()) > 0 Then
                    gridES.Rows(i).Cells("EFiscal").Style.BackColor = Color.FromArgb(192, 255, 255)
                    entradaFiscal += CDbl(gridES.Rows(i).Cells("EFiscal").Value.ToString())
                End If
                If CDbl(gridES.Rows(i).Cells("EFisico").Value.ToString()) > 0 Then
                    gridES.Rows(i).Cells("EFisico").Style.BackColor = Color.GreenYellow
                    entradaFisico += CDbl(gridES.Rows(i).Cells("EFisico").Value.ToString())
                End If
            End If
            If tipo = "S" Then
                gridES.Rows(i).Cells("Tipo").Style.ForeColor = Color.Red
                If CDbl(gridES.Rows(i).Cells("SFiscal").Value.ToString()) > 0 Then
                    gridES.Rows(i).Cells("SFiscal").Style.BackColor = Color.FromArgb(192, 255, 255)
                    saidaFiscal += CDbl(gridES.Rows(i).Cells("SFiscal").Value.ToString())
                End If
                If CDbl(gridES.Rows(i).Cells("SFisico").Value.ToString()) > 0 Then
                    gridES.Rows(i).Cells("SFisico").Style.BackColor = Color.GreenYellow
                    saidaFisico += CDbl(gridES.Rows(i).Cells("SFisico").Value.ToString())
                End If
            End If
        Next
        ' Which branch runs depends on the grid's row count, not on how many rows were summed. A
        ' grid whose first row has an empty Doc still shows the totals, all zero, formatted to two
        ' decimals.
        If gridES.RowCount > 0 Then
            lblAnalise1.Visible = False
            lblEntradasFis.Text = FormatNumber(entradaFisico, 2)
            lblEntradasFc.Text = FormatNumber(entradaFiscal, 2)
            lblSaídasFc.Text = FormatNumber(saidaFiscal, 2)
            lblSaídasFis.Text = FormatNumber(saidaFisico, 2)
        Else
            ' With no rows, lblAnalise1 is shown and the totals are set to fixed zero text.
            lblAnalise1.Visible = True
            lblEntradasFis.Text = "0,00"
            lblEntradasFc.Text = "0,00"
            lblSaídasFc.Text = "0,00"
            lblSaídasFis.Text = "0,00"
        End If
    End Sub

End Class
