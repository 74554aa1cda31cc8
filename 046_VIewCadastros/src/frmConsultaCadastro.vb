' Shows a list of registry records in a grid. The caller fills the public table before the form
' loads; on load the table is bound, the columns are styled and the form fades in. Picking a row
' copies its cells into a new frmColetarDadosOnline and disposes this form. A checkbox column
' allows at most one row to be checked at a time. Three header controls share one drag state so
' the borderless window can be moved.
Imports Key.BLL
Imports Key.Entidades

Public Class frmConsultaCadastro

    ''' <summary>
    ''' The caller fills this table before the form loads; it becomes the grid's data source and
    ''' must hold the columns formataGrud looks up by name.
    ''' </summary>
    Public dt As New DataTable
    ''' <summary>
    ''' Shared by the picture box, the label and the menu panel, so a drag can start on one of them
    ''' and be released on another.
    ''' </summary>
    Dim drag As Boolean = False
    ''' <summary>
    ''' Offset between the cursor and the form's left edge, taken at mouse-down; mousey holds the
    ''' same for the top edge.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
    ' ------------------------------------ INICIO_Funções Barra Superior Transparête -------------------------------------------------------
    Private Sub PictureBox1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            ' Subtracting the offset keeps the grabbed point under the cursor: with Left at 100
            ' and the press at X 130, mousex is 30, so a cursor at 200 puts Left at 170.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub


    Private Sub NsLabel1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    '--------------------------------------- FIM_Funções Barra Superior Transparente ---------------------------------------------------------


    Public Sub fade_in()
        ' Opacity is set to 0, then 0.5, then 1.0, with a 2 ms pause after each; the next value,
        ' 1.5, exceeds 1.1 and ends the loop.
        Dim op As Double = 0
        Do
            Me.Opacity = op
            ' Refresh repaints at once, because the UI thread is blocked by Sleep and the opacity
            ' steps would not show otherwise.
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            op += 0.5
        Loop While op <= 1.1
    End Sub

    Public Sub formataGrud()
        With Me.gridCadastros

            With .ColumnHeadersDefaultCellStyle

                .Alignment = DataGridViewContentAlignment.MiddleCenter

                .BackColor = SystemColors.Highlight

                .ForeColor = Color.White

                .Font = New Font("Segoe UI Semibold", 10.0, FontStyle.Bold)

            End With

            .GridColor = Color.Blue

            .DefaultCellStyle.ForeColor = Color.Black

            .RowsDefaultCellStyle.BackColor = Color.White

            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption

            .GridColor = Color.Silver

            ' Named lookups depend on the bound table having columns IE, CPF, xNome, xFant, UF,
            ' xLgr, CEP, xMun, cMun and cSit; a missing name returns no column, and setting its
            ' style then fails.
            .Columns("IE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns("IE").DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10.0, FontStyle.Bold)

            .Columns("CPF").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns("CPF").DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10.0, FontStyle.Bold)

            .Columns("xNome").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns("xNome").DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10.0, FontStyle.Bold)

            .Columns("xFant").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns("xFant").DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10.0, FontStyle.Bold)

            .Columns("UF").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns("UF").DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10.0, FontStyle.Bold)

            .Columns("xLgr").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns("xLgr").DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10.0, FontStyle.Bold)

            .Columns("CEP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns("CEP").DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10.0, FontStyle.Bold)

            .Columns("xMun").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns("xMun").DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10.0, FontStyle.Bold)

            .Columns("cMun").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns("cMun").DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10.0, FontStyle.Bold)

            .Columns("cSit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns("cSit").DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10.0, FontStyle.Bold)
            ' cSit is hidden here and its column is also sized to width 0 below. Its value is
            ' still read when a row is clicked.
            .Columns("cSit").Visible = False


            ' Widths and header texts are set by position, so they assume twelve columns in this
            ' exact order, with the choice column first.
            .Columns(0).Width = 80
            .Columns(1).Width = 100
            .Columns(2).Width = 100
            .Columns(3).Width = 200
            .Columns(4).Width = 200
            .Columns(5).Width = 60
            .Columns(6).Width = 200
            .Columns(7).Width = 150
            .Columns(8).Width = 100
            .Columns(9).Width = 120
            .Columns(10).Width = 80
            .Columns(11).Width = 0

            .Columns(0).HeaderText = "Escolha"
            .Columns(1).HeaderText = "IE"
            .Columns(2).HeaderText = "CPF"
            .Columns(3).HeaderText = "Nome"
            .Columns(4).HeaderText = "Fantasia"
            .Columns(5).HeaderText = "UF"
            .Columns(6).HeaderText = "Logradouro"
            .Columns(7).HeaderText = "Bairro"
            .Columns(8).HeaderText = "CEP"
            .Columns(9).HeaderText = "Município"
            .Columns(10).HeaderText = "IBGE"
            .Columns(11).HeaderText = "Situação"


        End With
    End Sub

    Private Sub frmConsultaCadastro_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The grid is bound before formataGrud runs because the named columns exist only after
        ' binding; the fade comes last so the form is already laid out.
        Me.gridCadastros.DataSource = dt
        formataGrud()
        fade_in()
    End Sub

    Private Sub gridCadastros_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridCadastros.CellClick
        ' Every cell read below comes from the current row, not from the clicked cell's row index.
        ' Cells with no value would fail at ToString.
        If gridCadastros.RowCount > 0 Then
            Dim frm As New frmColetarDadosOnline
            ' Each grid cell is copied as text into a field of the new form. cMun is passed as
            ' IBGE, matching the "IBGE" header given to that column.
            frm.xIE = gridCadastros.CurrentRow.Cells("IE").Value.ToString
            frm.xNome = gridCadastros.CurrentRow.Cells("xNome").Value.ToString
            frm.xEnder = gridCadastros.CurrentRow.Cells("xLgr").Value.ToString
            frm.xFant = gridCadastros.CurrentRow.Cells("xFant").Value.ToString
            frm.UF = gridCadastros.CurrentRow.Cells("UF").Value.ToString
            frm.xBairro = gridCadastros.CurrentRow.Cells("xBairro").Value.ToString
            frm.CEP = gridCadastros.CurrentRow.Cells("CEP").Value.ToString
            frm.xMun = gridCadastros.CurrentRow.Cells("xMun").Value.ToString
            frm.IBGE = gridCadastros.CurrentRow.Cells("cMun").Value.ToString
            frm.cSit = gridCadastros.CurrentRow.Cells("cSit").Value.ToString
            frm.xEnder = gridCadastros.CurrentRow.Cells("xLgr").Value.ToString

            ' This form is disposed as soon as the values are copied, so the grid and its table
            ' are released right after the choice.
            Me.Dispose()
        End If
    End Sub

    Private Sub gridCadastros_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridCadastros.CellContentClick
        Dim strval As String

        ' Only clicks on data rows in column 0 are handled; the header row reports RowIndex -1.
        If e.RowIndex = -1 Or e.ColumnIndex > 0 Then
            Exit Sub
        Else
            strval = gridCadastros.Rows(e.RowIndex).Cells(0).Value
            ' EndEdit commits the checkbox cell's pending edit before the values are read and
            ' changed below.
            gridCadastros.EndEdit()

            Dim i As Integer = e.RowIndex
            ' Clearing column 0 in every other row means that, after the toggle below, no more
            ' than one row is checked.
            For Each ffrow As DataGridViewRow In gridCadastros.Rows
                If Not i = ffrow.Index Then
                    ffrow.Cells(0).Value = False
                End If
            Next

            ' The clicked row's column 0 value is inverted after the other rows are cleared.
            If gridCadastros.Rows(e.RowIndex).Cells(0).Value = True Then
                gridCadastros.Rows(e.RowIndex).Cells(0).Value = False
            Else
                gridCadastros.Rows(e.RowIndex).Cells(0).Value = True
            End If
        End If

    End Sub


    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub


    ''' <summary>
    ''' Draws a 1-based row number in each row header.
    ''' </summary>
    Private Sub gridCadastros_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles gridCadastros.RowPostPaint

        Try

            Dim rowNumber As String = (e.RowIndex + 1).ToString()

            ' Numbers are padded with zeros to the digit count of RowCount, so they line up: with
            ' 120 rows, row index 4 is drawn as "005".
            While rowNumber.Length < gridCadastros.RowCount.ToString().Length

                rowNumber = "0" & rowNumber

            End While

            Dim size As SizeF = e.Graphics.MeasureString(rowNumber, Me.Font)

            ' The header width grows to fit the text plus 20 px and never shrinks, so the widest
            ' number seen so far sets the width.
            If gridCadastros.RowHeadersWidth < CInt(size.Width + 20) Then

                gridCadastros.RowHeadersWidth = CInt(size.Width + 20)

            End If

            Dim b As Brush = SystemBrushes.ControlText

            ' The text is drawn 15 px in from the row's left edge and centred vertically: half of
            ' the row height left over after the text height is added to the row's top.
            e.Graphics.DrawString(rowNumber, Me.Font, b, CSng(e.RowBounds.Location.X + 15), CSng(e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2)))

        Catch ex As Exception

        End Try


    End Sub

End Class
