' Post-processes and styles the grids of a purchase-entries form and reacts to clicks on the
' entries grid. After the entries grid is filled, TerminaGrid walks its rows to build display
' text, colour return rows, check whether each row's XML file exists and total the balance into
' txtSaldo. A click on a data row can open that row's file, launch an external print command with
' an auxiliary file, or query the document's products into dgvProdutos2 through
' ObterDadosDocumentoBo. Results pass between handlers through form-level state such as
' qRowSelecionada, origemEntrada and dsDadosDocumento. Clicking outside the data rows reruns
' VerificaDadosGridView and then TerminaGrid, in that order.
Option Explicit On

Imports System.Data.SqlClient
Imports System.IO
Imports Solar.Core.MetroMessageBox
Imports System.Xml
Imports EmailUnidanfe.BLL
Imports ImportarNFe.BLL
Imports VIew.Cadastros.Cadastros
Imports Extencoes_Solar.Solar.Extencao
Imports Vendas.BLL.ObterDadosDocumentoBo
Imports VIew
Imports ImportarCTe.BLL
Imports Vendas.BLL

Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form


#Region "FOMATAÇÕES"

    ''' <summary>
    ''' Makes one pass over the entries grid and uses the progress bar as feedback. Returns (Devol
    ''' true) are added to sml and the other rows to smd, and the balance is smd minus sml. For
    ''' example, two normal rows of 100.00 and 50.00 and one return of 30.00 give a balance of
    ''' 120.00.
    ''' </summary>
    Public Sub TerminaGrid(Optional nemTudo As Boolean = False)
        Dim sa As Double = 0
        Dim sml As Double = 0
        Dim smd As Double = 0

        ' An empty grid returns before the Finally block, so txtSaldo keeps whatever value it had
        ' before.
        If dgEntradas.RowCount <= 0 Then Exit Sub

        Pb2.Minimum = 0
        Pb2.Value = 0
        Pb2.Step = 1
        Pb2.Maximum = dgEntradas.RowCount - 1
        Pb2.Visible = True
        Pb2.DisplayFormat = "{0}% Aguarde Processando Dados... !!!"

        Try

            For k = 0 To dgEntradas.RowCount - 1

                ' Stops at the first row with no ID, such as the placeholder new row. Rows after
                ' it are neither formatted nor totalled.
                If dgEntradas.Rows(k).Cells("ID").Value Is Nothing Then Exit For

                ' Converts the supplier code text to Integer implicitly. A non-numeric value
                ' throws here and the outer Catch ends the whole pass.
                Dim CC As Integer = dgEntradas.Rows(k).Cells("CClifor").Value.ToString
                Dim NF As String = dgEntradas.Rows(k).Cells("NClifor").Value.ToString.Trim
                dgEntradas.Rows(k).Cells("Fornecedor").Value = CC & "-" & NF

                If dgEntradas.Rows(k).Cells("Devol").Value Then
                    dgEntradas.Rows(k).DefaultCellStyle.BackColor = Color.Red

                    ' FormatNumber rounds each value to two decimals as text, and that text is
                    ' converted back to a number when added, so the totals are sums of rounded
                    ' values.
                    sml += FormatNumber(CDbl(dgEntradas.Rows(k).Cells("VDoc").Value.ToString), 2)

                Else

                    smd += FormatNumber(CDbl(dgEntradas.Rows(k).Cells("VDoc").Value.ToString), 2)

                End If

                ' Puts the code before the name only when the code is a positive number. CCoi 5
                ' with NCoi " COMPRA " gives "5-COMPRA", while CCoi 0 gives just "COMPRA".
                dgEntradas.Rows(k).Cells("Operacao").Value = If(Val(dgEntradas.Rows(k).Cells("CCoi").Value) > 0, dgEntradas.Rows(k).Cells("CCoi").Value.ToString & "-", "") & dgEntradas.Rows(k).Cells("NCoi").Value.ToString.Trim

                ' Rows with a positive ID get the mdfe flag, and only flagged rows go through the
                ' file check below.
                If Val(dgEntradas.Rows(k).Cells("ID").Value) > 0 Then
                    dgEntradas.Rows(k).Cells("mdfe").Value = True
                Else
                    dgEntradas.Rows(k).Cells("mdfe").Value = False
                End If

                If dgEntradas.Rows(k).Cells("mdfe").Value Then

                    ' An empty path skips the lookup and goes straight to the "not found" marking.
                    Dim pasta As String = dgEntradas.Rows(k).Cells("DAR").Value.ToString.Trim
                    If pasta.Trim = "" Then GoTo zero
                    ' A path that cannot be parsed as a URI throws here, which aborts the loop for
                    ' every remaining row.
                    Dim url As New System.Uri(pasta)
                    Dim arquivoExiste As Boolean = ExtencaoSolar.VerifyFileExists(url, 100)
                    ' When the file is found, the Imprimir cell is tagged "carrega" and the XML
                    ' cell turns green with the green icon. The mouse-enter and mouse-leave
                    ' handlers later read the XML cell's Tag.
                    If arquivoExiste Then
                        dgEntradas.Rows(k).Cells("Imprimir").Tag = "carrega"
                        dgEntradas.Item("Imprimir", k).Value = "Carregar"
                        dgEntradas.Rows(k).Cells("XML").Style.BackColor = System.Drawing.Color.Green
                        dgEntradas.Rows(k).Cells("XML").Tag = "verde"
                        dgEntradas.Rows(k).Cells("XML").Value = My.Resources.xmlVerde16
                        dgEntradas.Rows(k).Cells("XML").ToolTipText = "XML localizado."
                        ' Jumps past the "not found" block so a found file is not overwritten with
                        ' the missing-file state.
                        GoTo clr
                    End If
' Reached either from an empty path or by falling through when the file check failed. Both cases
' mark the row as "baixar" with a yellow, red-icon XML cell.
zero:
                    dgEntradas.Rows(k).Cells("Imprimir").Tag = "baixar"
                    dgEntradas.Rows(k).Cells("Imprimir").Value = "Baixar"
                    dgEntradas.Item("Imprimir", k).Value = "Baixar"
                    dgEntradas.Rows(k).Cells("XML").Style.BackColor = System.Drawing.Color.Yellow
                    dgEntradas.Rows(k).Cells("XML").Tag = "vermelho"
                    dgEntradas.Rows(k).Cells("XML").Value = My.Resources.xmlVermelho16
                    dgEntradas.Rows(k).Cells("XML").ToolTipText = "XML NÃO localizado."
clr:
                End If

                ' Operations whose name contains "COMPRA" get a light green background on that
                ' cell.
                If dgEntradas.Rows(k).Cells("NCoi").Value.ToString.Trim.Contains("COMPRA") Then
                    dgEntradas.Rows(k).Cells("NCoi").Style.BackColor = Color.FromArgb(192, 255, 192)
                End If
                If Pb2.Value = Pb2.Maximum Then Pb2.Value = 0
                Pb2.PerformStep()

            Next

        Catch ex As Exception
            Pb2.Visible = False
            Pb2.Value = 0
            ' Shows the error and leaves. The Finally block still runs, so the bar is hidden and
            ' txtSaldo gets the partial totals gathered up to the failing row.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        Finally
            Pb2.Visible = False
            Pb2.Value = 0
            ' The balance is computed in Finally, so it is written on both normal and failed
            ' passes.
            sa = (smd - sml)
            txtSaldo.Text = FormatNumber(sa, 2)

        End Try
    End Sub


    ''' <summary>
    ''' Reloads the entries for a single ID through CarregarEntradas. Any exception is shown in the
    ''' shared modal box instead of reaching the caller.
    ''' </summary>
    Public Sub DadosDaLinhaSelecionada(id As Integer)
        Try
            CarregarEntradas(id, True, "", "", 0, False, "")
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared visual style on the scanner grid at 10 pt. AutoGenerateColumns is off, so
    ''' only the columns defined at design time appear when the grid is bound.
    ''' </summary>
    Private Sub PFormataGridViewScanner()

        With Me.dgvScanner
            .AutoGenerateColumns = False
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
            .AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
            ' This assignment comes after the earlier Blue, so the grid lines end up silver. The
            ' same applies to the other grids below.
            .GridColor = Color.Silver

            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With


    End Sub

    ''' <summary>
    ''' Same style as the scanner grid but at 12 pt, with fixed heights of 42 for the column headers
    ''' and row headers.
    ''' </summary>
    Private Sub PFormataGridView()

        With Me.dgEntradas
            .AutoGenerateColumns = False
            .ColumnHeadersHeight = 42
            .RowHeadersWidth = 42

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            End With
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black


            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver

            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            End With
        End With


    End Sub
    ''' <summary>
    ''' Applies the same 12 pt style as dgEntradas to dgvProdutos2.
    ''' </summary>
    Private Sub PFormataGridViewProdutos2()

        With Me.dgvProdutos2
            .AutoGenerateColumns = False
            .ColumnHeadersHeight = 42
            .RowHeadersWidth = 42
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            End With
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black

            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver

            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            End With
        End With


    End Sub
    ''' <summary>
    ''' Applies the same 12 pt style to dgvProdutos.
    ''' </summary>
    Private Sub PFormataGridViewProdutos()

        With Me.dgvProdutos
            .AutoGenerateColumns = False
            .ColumnHeadersHeight = 42
            .RowHeadersWidth = 42
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            End With
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black

            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver

            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            End With
        End With


    End Sub

    ''' <summary>
    ''' Applies the same 12 pt style to dgFretes.
    ''' </summary>
    Private Sub PFormataGridViewFrete()
        With Me.dgFretes
            .AutoGenerateColumns = False
            .ColumnHeadersHeight = 42
            .RowHeadersWidth = 42
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            End With
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black

            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver

            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Draws a 1-based row number in each row header. The number is zero-padded to the digit count
    ''' of RowCount, so with 120 rows, row index 4 shows "005".
    ''' </summary>
    Private Sub dgFretes_RowPostPaint(sender As System.Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgFretes.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dgFretes.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Font)

            ' The header width only grows, to the text width plus 20, and never shrinks when there
            ' are fewer rows.
            If dgFretes.RowHeadersWidth < CType((size.Width + 20), Integer) Then
                dgFretes.RowHeadersWidth = CType((size.Width + 20), Integer)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            ' The text is drawn 15 px from the row's left edge and centred vertically, using the
            ' form's Font.
            e.Graphics.DrawString(strRowNumber, Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Same row-number painting as dgFretes, applied to the entries grid.
    ''' </summary>
    Private Sub dgEntradas_RowPostPaint(sender As System.Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgEntradas.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dgEntradas.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Font)

            If dgEntradas.RowHeadersWidth < CType((size.Width + 20), Integer) Then
                dgEntradas.RowHeadersWidth = CType((size.Width + 20), Integer)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Same row-number painting, applied to the scanner grid.
    ''' </summary>
    Private Sub dgvScanner_RowPostPaint(sender As System.Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvScanner.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dgvScanner.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Font)

            If dgvScanner.RowHeadersWidth < CType((size.Width + 20), Integer) Then
                dgvScanner.RowHeadersWidth = CType((size.Width + 20), Integer)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Double-clicking a data cell records the row index and clears the access key box. It then
    ''' reloads that entry by its ID.
    ''' </summary>
    Private Sub dgEntradas_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEntradas.CellDoubleClick
        If e.RowIndex >= 0 AndAlso Not dgEntradas.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then

            qRowSelecionada = e.RowIndex
            Dim idEntrada As Integer = dgEntradas.Rows(e.RowIndex).Cells("ID").Value.ToString
            txtCHaveNF.Text = ""
            DadosDaLinhaSelecionada(idEntrada)
        End If
    End Sub

    ''' <summary>
    ''' Clicks on a header, the row-header column or the new row take the first branch. Clicks on
    ''' data cells act on the branch chosen by column position.
    ''' </summary>
    Private Sub dgEntradas_CellClick(sender As Object,
        e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEntradas.CellClick
        If e.RowIndex >= 0 AndAlso Not dgEntradas.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then

        Else
            ' Re-checks the grid and then reformats it, which recomputes the XML states and the
            ' balance.
            VerificaDadosGridView()
            TerminaGrid(True)
            Exit Sub
        End If

        txtCHaveNF.Text = ""
        If e.RowIndex >= 0 AndAlso Not dgEntradas.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then

            qRowSelecionada = e.RowIndex
            Dim idEntrada As Integer = dgEntradas.Rows(e.RowIndex).Cells("ID").Value.ToString
            Dim pasta As String = ""
            ' The columns are chosen by index, so changing the designer column order changes which
            ' action a column triggers.
            If e.ColumnIndex = 12 Then

                ' Opens the stored file with the program Windows associates with it. Nothing
                ' happens if the file does not exist.
                If File.Exists(dgEntradas.Rows(e.RowIndex).Cells("DAR").Value.ToString) Then
                    Process.Start(dgEntradas.Rows(e.RowIndex).Cells("DAR").Value.ToString.Trim)

                End If


            ElseIf e.ColumnIndex = 11 Then

                pasta = dgEntradas.Rows(e.RowIndex).Cells("DAR").Value.ToString
                ' Whether the file exists sets the Imprimir cell to green or red. Only a missing
                ' file sets the Tag to "n", which picks the branch below.
                Dim arquivoExiste As Boolean = File.Exists(dgEntradas.Rows(e.RowIndex).Cells("DAR").Value.ToString)
                If arquivoExiste Then
                    dgEntradas.Rows(e.RowIndex).Cells("Imprimir").Style.BackColor = System.Drawing.Color.Green
                    dgEntradas.Rows(e.RowIndex).Cells("Imprimir").ToolTipText = "Você pode Imprimir esta NOTA."
                Else

                    dgEntradas.Rows(e.RowIndex).Cells("Imprimir").Style.BackColor = System.Drawing.Color.Red
                    dgEntradas.Rows(e.RowIndex).Cells("Imprimir").ToolTipText = "Você NÃO pode Imprimir esta NOTA."
                    dgEntradas.Rows(e.RowIndex).Cells("Imprimir").Tag = "n"
                End If

                ' IsNot compares references. It matches "n" because the literal assigned above is
                ' the same interned string.
                If dgEntradas.Rows(e.RowIndex).Cells("imprimir").Tag IsNot "n" Then

                    emailUD = New EmailUnidanfe.BLL.emailExt
                    emailUD.DadosEmpresaLogada = DadosEmpresaLogada

                    ' Writes an auxiliary XML into the temp folder. The command line below expects
                    ' it at the temp path plus Doc plus "_aux.XML"; for Doc "123" that is
                    ' "<temp>\123_aux.XML". GetTempPath already ends with a separator.
                    emailUD.CriarArquivoAuxiliar(Path.GetTempPath, dgEntradas.Rows(e.RowIndex).Cells("Doc").Value.ToString, "aux.XML", 1, "RETRATO", "")


                    'ARQUIVO QUE ACIONA O EXE
                    emailUD.executavelUninfe = executavelUninfe
                    Dim TipodeImpressao As String = ""
                    ' Builds the command line for the executable in the selected company's folder.
                    ' It passes the document file as a=, p=1 and the auxiliary file as au=.
                    TipodeImpressao = pastaUninfedaEmpresaSelecionada & "\unidanfe.exe" & " " & "a=" & pasta & " p=1" & " au=" & Path.GetTempPath().ToString & dgEntradas.Rows(e.RowIndex).Cells("Doc").Value.ToString & "_aux.XML"

                    emailUD = Nothing
                    GC.Collect()
                    ' Shell starts the process without waiting for it and gives its window focus.
                    Shell(TipodeImpressao, AppWinStyle.NormalFocus)
                Else

                    ' When the file is missing, the document's products are loaded from the
                    ' database instead.
                    Dim xcon As New ObterDadosDocumentoBo
                    Try
                        ' Origin is read from the first row of dtEntradas, not from the clicked
                        ' row. If that table is empty, the exception is swallowed and
                        ' dsDadosDocumento keeps the result of the previous load.
                        origemEntrada = dtEntradas.Rows(0).Item("Origem").ToString
                        ' Dates are cut to their date part by formatting to a short date and
                        ' parsing back. The date field is "Dmov" when the first filter option is
                        ' selected, otherwise "DEmis". This branch passes the row's supplier code;
                        ' the branch for other columns passes 0.
                        dsDadosDocumento = xcon.ObterDadosDocumento(New Nullable(Of Date)(CDate(FormatDateTime(dtInicio.Value, DateFormat.ShortDate))),
                                                              New Nullable(Of Date)(CDate(FormatDateTime(dtFim.Value, DateFormat.ShortDate))),
                                                              dgEntradas.Rows(e.RowIndex).Cells("Doc").Value.ToString.Trim, "", "ENTRADA", origemEntrada, False,
                                                              CInt(Val(dgEntradas.Rows(e.RowIndex).Cells("CClifor").Value.ToString.Trim)), False, False,
                                                              CInt(dgEntradas.Rows(e.RowIndex).Cells("ID").Value.ToString),
                                                              If(cboFiltrarPor.SelectedIndex = 0, "Dmov", "DEmis"),
                                                              False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", , Nothing, "", "", , 0)

                    Catch exa As Exception
                    Finally
                        xcon = Nothing
                        GC.Collect()
                    End Try
                    ' Clearing DataSource before rebinding forces the grid to rebuild from the new
                    ' ES_PRODUTOS table.
                    dgvProdutos2.DataSource = Nothing
                    dgvProdutos2.DataSource = dsDadosDocumento.Tables("ES_PRODUTOS")
                End If

            Else

                ' Any other column loads the same document query but with supplier code 0,
                ' filtering by ID and document number.
                Dim xcon As New ObterDadosDocumentoBo
                Try
                    origemEntrada = dtEntradas.Rows(0).Item("Origem").ToString
                    dsDadosDocumento = xcon.ObterDadosDocumento(New Nullable(Of Date)(CDate(FormatDateTime(dtInicio.Value, DateFormat.ShortDate))),
                                                          New Nullable(Of Date)(CDate(FormatDateTime(dtFim.Value, DateFormat.ShortDate))),
                                                          dgEntradas.Rows(e.RowIndex).Cells("Doc").Value.ToString.Trim, "", "ENTRADA", origemEntrada, False, 0, False, False,
                                                          CInt(dgEntradas.Rows(e.RowIndex).Cells("ID").Value.ToString),
                                                          If(cboFiltrarPor.SelectedIndex = 0, "Dmov", "DEmis"),
                                                          False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", , Nothing, "", "", , 0)

                    Dim cc As Double = Val(dgEntradas.Rows(e.RowIndex).Cells("CClifor").Value.ToString.Trim)

                Catch exa As Exception

                Finally
                    xcon = Nothing
                    GC.Collect()
                End Try
                dgvProdutos2.DataSource = Nothing
                dgvProdutos2.DataSource = dsDadosDocumento.Tables("ES_PRODUTOS")
            End If

            ' The notes and access key come from the first row of the Detalhes table. If the table
            ' or row is missing, both boxes are left empty.
            txtObsDiversas.Text = ""
            Try
                txtObsDiversas.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("OBS").ToString.Trim
                txtCHaveNF.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CHVNFE").ToString.Trim
            Catch ex As Exception
                txtObsDiversas.Text = ""
                txtCHaveNF.Text = ""
            End Try

            ' Runs after the product grid is bound, so it sees the newly loaded products.
            VerificaDadosGridViewProdutos2()
        End If
    End Sub


    ''' <summary>
    ''' Leaving column 12 flips the icon shown there between green and red, based on the XML cell's
    ''' Tag. Paired with the enter handler, hovering shows the opposite icon and leaving restores
    ''' it.
    ''' </summary>
    Private Sub dgEntradas_CellMouseLeave(sender As Object,
        e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEntradas.CellMouseLeave

        If e.RowIndex >= 0 AndAlso Not dgEntradas.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then

        Else
            Exit Sub
        End If
        If e.ColumnIndex = 12 Then
            ' Is compares references. It matches the "verde" literal stored by TerminaGrid and by
            ' these handlers.
            If dgEntradas.Rows(e.RowIndex).Cells("XML").Tag Is "verde" Then
                dgEntradas.Rows(e.RowIndex).Cells("XML").Tag = "vermelho"
                dgEntradas.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.xmlVermelho16
            Else
                dgEntradas.Rows(e.RowIndex).Cells("XML").Tag = "verde"
                dgEntradas.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.xmlVerde16
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entering column 12 flips the same Tag and icon as the leave handler, so one enter followed
    ''' by one leave returns the cell to its original state.
    ''' </summary>
    Private Sub dgEntradas_CellMouseEnter(sender As Object,
            e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEntradas.CellMouseEnter

        If e.RowIndex >= 0 AndAlso Not dgEntradas.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then

        Else
            Exit Sub
        End If
        If e.ColumnIndex = 12 Then
            If dgEntradas.Rows(e.RowIndex).Cells("XML").Tag Is "verde" Then
                dgEntradas.Rows(e.RowIndex).Cells("XML").Tag = "vermelho"
                dgEntradas.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.xmlVermelho16
            Else
                dgEntradas.Rows(e.RowIndex).Cells("XML").Tag = "verde"
                dgEntradas.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.xmlVerde16
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Pressing Enter in any of these filter boxes reloads the list with ID 0 and the other
    ''' arguments empty or false.
    ''' </summary>
    Private Sub txtNNF_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSNF.KeyDown, txtNNF.KeyDown, txtCCLiforNF.KeyDown, txtVNF.KeyDown, txtOrigemNF.KeyDown, txtCHaveNF.KeyDown, txtResponsavel.KeyDown
        If e.KeyCode = Keys.Enter Then
            CarregarEntradas(0, False, "", "", 0, False, "")
        End If
    End Sub

    ''' <summary>
    ''' Disables itself first so it fires only once. It then focuses the supplier box when the
    ''' selected tab's TabIndex property is 0.
    ''' </summary>
    Private Sub tm1_Tick(sender As System.Object, e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False

        If TabEntradas.SelectedTab.TabIndex = 0 Then
            txtCCLiforNF.Focus()
        Else
        End If
    End Sub

End Class
