' Styles the form's grids, numbers their rows and colours analysis cells by movement type. Three
' routines give the grids their fonts, header colours and alternating row colours, and turn off
' automatic column generation. Two RowPostPaint handlers draw zero-padded row numbers in the
' headers of gridES and gridIVP. VerificaDadosDataGridAnalise2 colours gridIVP cells from their
' values, and VerificaDados switches the status labels according to how many items lstResultado
' holds.
Imports Cadastro.BLL
Imports Key.Entidades
Imports GENERIC.BLL

Partial Public Class frmProduto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks gridIVP from the top and styles each row by its TipoS value. "E" rows get green type
    ''' text, and "S" rows get red type text. In both cases only the quantity cells whose value is
    ''' greater than zero get a background shade, so cells at zero or below keep the default row
    ''' colour. Each quantity cell must hold text that CDbl can convert, or the conversion throws.
    ''' </summary>
    Private Sub VerificaDadosDataGridAnalise2()
        Dim strTIPO As String = ""
        For i As Integer = 0 To gridIVP.Rows.Count - 1

            ' An empty DocS marks the end of the real data, so that row and every row after it
            ' stay unstyled.
            If gridIVP.Rows(i).Cells("DocS").Value.ToString = "" Then
                Exit For
            End If

            strTIPO = gridIVP.Rows(i).Cells("TipoS").Value.ToString

            ' TipoS values other than "E" or "S" leave the row with default styling.
            If strTIPO = "E" Then
                gridIVP.Rows(i).Cells("TipoS").Style.ForeColor = Color.Green
                If CDbl(gridIVP.Rows(i).Cells("FisicoOLD").Value.ToString) > 0 Then gridIVP.Rows(i).Cells("FisicoOLD").Style.BackColor = Color.FromArgb(192, 255, 255)
                If CDbl(gridIVP.Rows(i).Cells("FiscalOlD").Value.ToString) > 0 Then gridIVP.Rows(i).Cells("FiscalOlD").Style.BackColor = Color.FromArgb(192, 255, 255)
                If CDbl(gridIVP.Rows(i).Cells("FisicoMOV").Value.ToString) > 0 Then gridIVP.Rows(i).Cells("FisicoMOV").Style.BackColor = Color.FromArgb(255, 128, 128)
                If CDbl(gridIVP.Rows(i).Cells("FiscalMOV").Value.ToString) > 0 Then gridIVP.Rows(i).Cells("FiscalMOV").Style.BackColor = Color.FromArgb(255, 128, 128)
                If CDbl(gridIVP.Rows(i).Cells("FisicoAT").Value.ToString) > 0 Then gridIVP.Rows(i).Cells("FisicoAT").Style.BackColor = Color.FromArgb(128, 128, 255)
                If CDbl(gridIVP.Rows(i).Cells("FiscalAT").Value.ToString) > 0 Then gridIVP.Rows(i).Cells("FiscalAT").Style.BackColor = Color.FromArgb(128, 128, 255)
            End If

            ' Uses the same columns as the "E" branch but different shades, so entries and exits
            ' can be told apart in each column group.
            If strTIPO = "S" Then
                gridIVP.Rows(i).Cells("TipoS").Style.ForeColor = Color.Red
                If CDbl(gridIVP.Rows(i).Cells("FisicoOLD").Value.ToString) > 0 Then gridIVP.Rows(i).Cells("FisicoOLD").Style.BackColor = Color.FromArgb(192, 255, 155)
                If CDbl(gridIVP.Rows(i).Cells("FiscalOlD").Value.ToString) > 0 Then gridIVP.Rows(i).Cells("FiscalOlD").Style.BackColor = Color.FromArgb(192, 255, 155)
                If CDbl(gridIVP.Rows(i).Cells("FisicoMOV").Value.ToString) > 0 Then gridIVP.Rows(i).Cells("FisicoMOV").Style.BackColor = Color.FromArgb(255, 228, 128)
                If CDbl(gridIVP.Rows(i).Cells("FiscalMOV").Value.ToString) > 0 Then gridIVP.Rows(i).Cells("FiscalMOV").Style.BackColor = Color.FromArgb(255, 228, 128)
                If CDbl(gridIVP.Rows(i).Cells("FisicoAT").Value.ToString) > 0 Then gridIVP.Rows(i).Cells("FisicoAT").Style.BackColor = Color.FromArgb(198, 128, 255)
                If CDbl(gridIVP.Rows(i).Cells("FiscalAT").Value.ToString) > 0 Then gridIVP.Rows(i).Cells("FiscalAT").Style.BackColor = Color.FromArgb(198, 128, 255)
            End If

        Next

        ' Runs after the loop whether or not the loop stopped early, and shows the label only when
        ' the grid has no rows at all.
        If gridIVP.RowCount = 0 Then
            lblAnalise2.Visible = True
        Else
            lblAnalise2.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Applies the look of gridES, with 43-pixel column header height and row header width;
    ''' gridES_RowPostPaint may widen that row header later.
    ''' </summary>
    Private Sub PFormataGridAnalise1()

        With gridES

            .AutoGenerateColumns = False
            .ColumnHeadersHeight = 43
            .RowHeadersWidth = 43

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            ' Overrides the Blue set above, so the grid lines end up silver.
            .GridColor = Color.Silver
            'Titulo da linhas.....
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)

            End With
        End With
    End Sub

    ''' <summary>
    ''' Gives gridIVP the same styling as gridES, but with 40-pixel header sizes.
    ''' </summary>
    Private Sub PFormataGridAnalise2()

        With gridIVP

            .AutoGenerateColumns = False
            .ColumnHeadersHeight = 40
            .RowHeadersWidth = 40

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            ' As in gridES, this later assignment decides the line colour.
            .GridColor = Color.Silver
            'Titulo da linhas.....
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)

            End With
        End With
    End Sub

    ''' <summary>
    ''' Draws a 1-based row number in each gridES row header after the row is painted.
    ''' </summary>
    Private Sub gridES_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles gridES.RowPostPaint
        Try

            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            ' Pads the number with zeros to the digit count of RowCount; with 150 rows, row index
            ' 4 becomes "5" and then "005", so all numbers have equal width.
            While strRowNumber.Length < gridES.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            ' Widens the header to the text width plus 20 pixels when it is too narrow; the width
            ' never shrinks here.
            If gridES.RowHeadersWidth < CInt(size.Width + 20) Then
                gridES.RowHeadersWidth = CInt(size.Width + 20)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            ' Places the text 15 pixels in from the row's left edge and centres it vertically by
            ' offsetting half the gap between the row height and the text height.
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))

        Catch ex As Exception
            ' Reports any drawing error in a modal box held in frmModalGlobal instead of letting
            ' it leave the paint handler.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Same numbering logic as gridES_RowPostPaint, applied to gridIVP.
    ''' </summary>
    Private Sub gridIVP_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles gridIVP.RowPostPaint
        Try

            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            ' With 9 rows the width is one digit, so no padding is added; with 10 rows, row 1
            ' becomes "01".
            While strRowNumber.Length < gridIVP.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            If gridIVP.RowHeadersWidth < CInt(size.Width + 20) Then
                gridIVP.RowHeadersWidth = CInt(size.Width + 20)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Keeps lblResult visible in both cases and uses an empty lstResultado as the sign that
    ''' loading is still under way.
    ''' </summary>
    Private Sub VerificaDados()

        If lstResultado.Items.Count = 0 Then
            lblResult.Visible = True
            lblResult.Text = "Aguarde Carregando !!!"
            lblMensagem.Visible = True
        Else
            lblResult.Visible = True
            ' For example, 12 items give "Foram Encontrados 12 ,registro(s)."
            lblResult.Text = "Foram Encontrados " & lstResultado.Items.Count & " ,registro(s)."
            lblMensagem.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Styles dgProdutos with light gray headers and alternating rows instead of the steel-blue
    ''' headers of the analysis grids, and leaves header sizes at their existing values.
    ''' </summary>
    Private Sub PFormataGridView()


        With dgProdutos

            .AutoGenerateColumns = False

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.FromArgb(224, 224, 224)
                .ForeColor = Color.Black
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(224, 224, 224)
            .GridColor = Color.Silver
            'Titulo da linhas.....
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)

            End With

        End With

    End Sub



End Class
