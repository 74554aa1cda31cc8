' Lets the user move the form by dragging its picture box, label or menu bar, and shows how many
' receivable entries exist for a given client code. All three drag handler groups share the drag
' flag and the mousex/mousey offsets. MouseDown records the cursor's offset from the form's
' top-left corner. MouseMove keeps that offset while the flag is set, and MouseUp clears the flag.
Imports Solar.Core
Imports Financeiro.BLL
Imports System.Windows.Forms
Imports System.ComponentModel

Partial Public Class meupinto
    Inherits System.Windows.Forms.Form

    Public WithEvents dvDocumentos As System.Windows.Forms.DataGridView
    Private WithEvents btnCadastroRapido As Solar.Core.SolarUIButtonRodape
    Public WithEvents picCalc1 As System.Windows.Forms.PictureBox
    Public WithEvents picFluxo As System.Windows.Forms.PictureBox
    Public WithEvents picHP As System.Windows.Forms.PictureBox
    Private WithEvents Button3 As System.Windows.Forms.Button

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            ' The form follows the cursor at the stored offset. Because the flag is shared, a
            ' press on any of the three controls lets moves on any of them drag the form.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Example: with the cursor at X 500 and Left at 420, this stores 80. A later move to X 600
        ' then puts Left at 520.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

#Region " Drag-Reposicionar "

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
#End Region

#Region " Drag-Reposicionar "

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
#End Region

    ''' <summary>
    ''' Queries the receivables business object for the given code and writes the count of returned
    ''' rows into lblQuantasCOntas. Any error outside the query itself is reported in a modal
    ''' message box.
    ''' </summary>
    Public Sub ObtrerNumeroDeParcelas(ByVal oCClifor As Integer)

        lblQuantasCOntas.ForeColor = Color.Green

        ' Zero or negative codes clear the label and skip the query entirely.
        If oCClifor <= 0 Then
            lblQuantasCOntas.Text = ""
            Exit Sub
        End If

        Dim _tabela As New DataTable

        Try

            Dim j As Integer

            Try

                _ObterRelacaoContasAReceber = New ObterRelacaoContasAReceberBo

                ' A failing query is swallowed here. _tabela then stays the empty table created
                ' above, so the label is cleared instead of showing an error.
                _tabela = _ObterRelacaoContasAReceber.ObterRelacaoContasAReceber(oCClifor, "", "", Nothing, Nothing, 0, "", "", Nothing, Nothing, Nothing, 0.0, "S", "S", "", "", "", 0.0, "DVenc", 0, Nothing, 0, "", False, "", "", True, 0, 0, 0, 0, True, False, Nothing, False)

            Catch ex As Exception

            End Try

            j = 1

            If _tabela.Rows.Count = 0 Then
                lblQuantasCOntas.Text = ""
            Else
                lblQuantasCOntas.Text = "A Receber:" & _tabela.Rows.Count
            End If

            ' A single pending entry is shown in red. Any other nonzero count keeps the green set
            ' at the start.
            If _tabela.Rows.Count = 1 Then
                lblQuantasCOntas.ForeColor = Color.Red
            End If


        Catch ex As Exception

            ' Closes the wait indicator before the error dialog is shown.
            Wait.BLL.Wait.Close()

            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally

            ' Runs on both success and failure. Each call builds a new business object, so none is
            ' kept between calls.
            Me._ObterRelacaoContasAReceber = Nothing
        End Try


    End Sub

End Class
