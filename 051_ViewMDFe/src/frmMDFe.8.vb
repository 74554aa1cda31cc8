' Drives the MDF-e form's four grids (loading points, unloading points, documents not yet closed,
' and the issued MDF-e list) and its start-up. Each grid shares the same look, numbered row
' headers and an empty-state label. A shared trash icon in column 0 lets the user remove a row
' after a prompt. Clicking an issued or open MDF-e row fills form-level fields (key, protocol, XML
' path) that the print and delete buttons work from. Load formats the grids first, then checks
' user rights and reads config key 608 to choose the UniNFe or Zeus option.
Imports Solar.Core
Imports Key.LOG
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Security
Imports System.IO
Imports Extencoes_Solar.Solar.Extencao
Imports System.Xml
Imports Key.BLL
Imports Vendas.BLL
Imports System.Reflection
Imports System.Net.Mail

Partial Public Class frmMDFe
    Inherits Form

#Region "                          FORMATACAO DO DATAGRID | MEDOTOS                   "

    ''' <summary>
    ''' Styles the loading-point grid. AutoGenerateColumns is off, so binding only fills the columns
    ''' defined in the designer. GridColor is set twice, and the later Silver value is the one that
    ''' stays.
    ''' </summary>
    Sub PFormataGridViewC()
        With gridMCarrega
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
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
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
    ''' Same styling as PFormataGridViewC, applied to the grid of documents not yet closed.
    ''' </summary>
    Sub PFormataGridViewNE()
        With dgNaoEncerrado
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
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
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
    ''' Same styling as PFormataGridViewC, applied to the unloading-point grid.
    ''' </summary>
    Sub PFormataGridViewD()
        With gridMDescarrega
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
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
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
    ''' Shows the "no data" label only when the loading grid has no rows. It must be called again
    ''' after every add or remove, because nothing else updates the label.
    ''' </summary>
    Private Sub VerificaDadosDataGridC()
        If gridMCarrega.RowCount = 0 Then
            Me.lblMensagemC.Visible = True
        Else
            Me.lblMensagemC.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Empty-state label toggle for the not-closed grid, same rule as VerificaDadosDataGridC.
    ''' </summary>
    Private Sub VerificaDadosDataGridNE()
        If dgNaoEncerrado.RowCount = 0 Then
            Me.lblNaoEncerrado.Visible = True
        Else
            Me.lblNaoEncerrado.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Empty-state label toggle for the issued MDF-e grid, same rule as VerificaDadosDataGridC.
    ''' </summary>
    Private Sub VerificaDadosDataGrid()
        If dgMDFe.RowCount = 0 Then
            Me.lblMensagemMDFe.Visible = True
        Else
            Me.lblMensagemMDFe.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Empty-state label toggle for the unloading grid, called after each add and delete there.
    ''' </summary>
    Private Sub VerificaDadosDataGridD()
        If gridMDescarrega.RowCount = 0 Then
            Me.lblMensagemD.Visible = True
        Else
            Me.lblMensagemD.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Draws a 1-based row number in the row header, zero-padded to the digit count of RowCount.
    ''' For example, with 120 rows, index 4 shows as "005". The header width only grows, to text
    ''' width plus 20, and never shrinks. Any drawing error is swallowed so painting goes on.
    ''' </summary>
    Private Sub dgNaoEncerrado_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgNaoEncerrado.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            ' Pads with leading zeros until the number has as many digits as the total row count.
            While strRowNumber.Length < dgNaoEncerrado.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            ' Widens the header only if the measured number plus margin no longer fits.
            If dgNaoEncerrado.RowHeadersWidth < CInt(size.Width + 20) Then
                dgNaoEncerrado.RowHeadersWidth = CInt(size.Width + 20)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            ' Draws 15 px in from the row's left edge and centres the text vertically in the row.
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15,
                e.RowBounds.Location.Y + (e.RowBounds.Height - size.Height) / 2)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Row-number painting for the unloading grid. It works the same way as
    ''' dgNaoEncerrado_RowPostPaint.
    ''' </summary>
    Private Sub gridMDescarrega_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles gridMDescarrega.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < gridMDescarrega.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            If gridMDescarrega.RowHeadersWidth < CInt(size.Width + 20) Then
                gridMDescarrega.RowHeadersWidth = CInt(size.Width + 20)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15,
                e.RowBounds.Location.Y + (e.RowBounds.Height - size.Height) / 2)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Row-number painting for the loading grid. It works the same way as
    ''' dgNaoEncerrado_RowPostPaint.
    ''' </summary>
    Private Sub gridMCarrega_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles gridMCarrega.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < gridMCarrega.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            If gridMCarrega.RowHeadersWidth < CInt(size.Width + 20) Then
                gridMCarrega.RowHeadersWidth = CInt(size.Width + 20)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15,
                e.RowBounds.Location.Y + (e.RowBounds.Height - size.Height) / 2)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Row-number painting for the issued MDF-e grid. It works the same way as
    ''' dgNaoEncerrado_RowPostPaint.
    ''' </summary>
    Private Sub dgMDFe_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgMDFe.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dgMDFe.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            If dgMDFe.RowHeadersWidth < CInt(size.Width + 20) Then
                dgMDFe.RowHeadersWidth = CInt(size.Width + 20)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15,
                e.RowBounds.Location.Y + (e.RowBounds.Height - size.Height) / 2)
        Catch ex As Exception
        End Try
    End Sub

#End Region


#Region "                          GRID E AÇÕES | MEDOTOS       "
    ''' <summary>
    ''' Hover feedback: when the pointer leaves column 0, the trash icon goes back to black. Header
    ''' cells and the new-row placeholder are skipped.
    ''' </summary>
    Private Sub gridMDescarrega_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles gridMDescarrega.CellMouseLeave
        If e.RowIndex < 0 OrElse gridMDescarrega.Rows(e.RowIndex).IsNewRow OrElse e.ColumnIndex < 0 Then Exit Sub
        If e.ColumnIndex = 0 Then
            gridMDescarrega.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
        End If
    End Sub
    ''' <summary>
    ''' When the pointer enters column 0, the trash icon turns red to show that a click will delete.
    ''' </summary>
    Private Sub gridMDescarrega_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles gridMDescarrega.CellMouseEnter
        If e.RowIndex < 0 OrElse gridMDescarrega.Rows(e.RowIndex).IsNewRow OrElse e.ColumnIndex < 0 Then Exit Sub
        If e.ColumnIndex = 0 Then
            gridMDescarrega.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
        End If
    End Sub
    ''' <summary>
    ''' Restores the black trash icon in the loading grid's column 0.
    ''' </summary>
    Private Sub gridMCarrega_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles gridMCarrega.CellMouseLeave
        If e.RowIndex < 0 OrElse gridMCarrega.Rows(e.RowIndex).IsNewRow OrElse e.ColumnIndex < 0 Then Exit Sub
        If e.ColumnIndex = 0 Then
            gridMCarrega.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
        End If
    End Sub
    ''' <summary>
    ''' Shows the red trash icon in the loading grid's column 0 on hover.
    ''' </summary>
    Private Sub gridMCarrega_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles gridMCarrega.CellMouseEnter
        If e.RowIndex < 0 OrElse gridMCarrega.Rows(e.RowIndex).IsNewRow OrElse e.ColumnIndex < 0 Then Exit Sub
        If e.ColumnIndex = 0 Then
            gridMCarrega.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
        End If
    End Sub

    ''' <summary>
    ''' Loads the key and protocol of the clicked not-closed MDF-e. Both text boxes are cleared
    ''' first, so a header click leaves them empty. The list is then queried over a 2000–2050 date
    ''' range filtered only by key, and xmlPath is taken from the first row found. Any failure is
    ''' swallowed and leaves xmlPath unchanged.
    ''' </summary>
    Private Sub dgNaoEncerrado_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgNaoEncerrado.CellClick
        txtChaveMDFe.Text = ""
        txtProtocolo.Text = ""
        If e.RowIndex < 0 OrElse dgNaoEncerrado.Rows(e.RowIndex).IsNewRow OrElse e.ColumnIndex < 0 Then Exit Sub
        txtChaveMDFe.Text = dgNaoEncerrado.Rows(e.RowIndex).Cells("chMDFe").Value.ToString
        txtProtocolo.Text = dgNaoEncerrado.Rows(e.RowIndex).Cells("nProt").Value.ToString
        Try
            _ObterRelacaoMDFeBo = New ObterRelacaoMDFeBo
            dtRelacaoMDFe = Nothing
            ' Unbinds the issued grid before the query, so stale rows are not shown.
            dgMDFe.DataSource = dtRelacaoMDFe
            dtRelacaoMDFe = _ObterRelacaoMDFeBo.ObterRelacaoMDFe(CDate("01/01/2000"), CDate("01/01/2050"), "", txtChaveMDFe.Text)
            If dtRelacaoMDFe.Rows.Count > 0 Then
                xmlPath = dtRelacaoMDFe.Rows(0)("CaminhoMDFE").ToString
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Copies the clicked MDF-e's situation, number, key, path and protocol into form-level fields.
    ''' Other handlers use these fields, so every click overwrites them. Print and delete start
    ''' disabled. They are turned back on only for an authorized document whose XML file exists,
    ''' after an attempt to restore the file from its backup path.
    ''' </summary>
    Private Sub dgMDFe_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgMDFe.CellClick
        If e.RowIndex < 0 OrElse dgMDFe.Rows(e.RowIndex).IsNewRow OrElse e.ColumnIndex < 0 Then Exit Sub
        Try
            btnPesquisar.Tag = "sim"
            btnNovo.Tag = "nao"
            btnNovo.Enabled = False
            btnImprimir.Enabled = False
            btnExcluir.Enabled = False
            btnNovo.Text = "&Novo"
            situacaoColuna = (dgMDFe.Rows(e.RowIndex).Cells("Situacao").Value).ToString
            numeroMDFe = (dgMDFe.Rows(e.RowIndex).Cells("Doc").Value).ToString
            achaveMDfe = (dgMDFe.Rows(e.RowIndex).Cells("CHAVEMDFE").Value).ToString
            xmlPath = (dgMDFe.Rows(e.RowIndex).Cells("CaminhoMDFE").Value).ToString
            ' The backup path is the sent path with "ENVIADO" replaced by "BACKUP". Replace is
            ' case-sensitive, so a path with different casing gives the same path back.
            xmlBackup = dgMDFe.Rows(e.RowIndex).Cells("CaminhoMDFE").Value.ToString.Replace("ENVIADO", "BACKUP")
            oProt = (dgMDFe.Rows(e.RowIndex).Cells("protocolo").Value).ToString
            _oDoc = (dgMDFe.Rows(e.RowIndex).Cells("DOc").Value).ToString
            txtChaveMDFe.Text = achaveMDfe
            txtProtocolo.Text = oProt
            ' A row counts as authorized if its situation text contains "AUTORIZADO" or the status
            ' code "100".
            If situacaoColuna.Trim.ToUpper.Contains("AUTORIZADO") OrElse situacaoColuna.Trim.ToUpper.Contains("100") Then
                If Not File.Exists(xmlPath) Then
                    If Not File.Exists(xmlBackup) Then
                        If achaveMDfe.Trim <> "" Then
                            Dim anoMes As String
                            ' Builds the month folder name from the four key characters after the
                            ' first two. For example, "2403" gives Right "03" + "20" + Left "24" =
                            ' "032024". The key must have at least 6 characters, or Substring
                            ' throws and the empty Catch ends the handler.
                            anoMes = achaveMDfe.Trim.Substring(2, 4)
                            anoMes = Microsoft.VisualBasic.Right(anoMes, 2) + "20" + Microsoft.VisualBasic.Left(anoMes, 2)
                            ' The folder sits under the selected company's sent-XML folder in
                            ' "\Autorizados\<month>\", and it is created if missing. Row 0 of
                            ' dt_uninfeEmpresaSelecionada must exist.
                            Dim PastaMes As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString + "\Autorizados\" + anoMes + "\"
                            CaminhoGuardar = PastaMes + achaveMDfe + "-procMDFe.xml"
                            If Not System.IO.Directory.Exists(PastaMes) Then
                                System.IO.Directory.CreateDirectory(PastaMes)
                            End If
                            If Not File.Exists(xmlPath) Then
                                If CaminhoGuardar.Trim <> "" Then
                                End If
                            End If
                        End If
                    Else
                        If File.Exists(xmlBackup) Then
                            If Not File.Exists(xmlPath) Then
                                Dim anoMes As String
                                anoMes = achaveMDfe.Trim.Substring(2, 4)
                                anoMes = Microsoft.VisualBasic.Right(anoMes, 2) + "20" + Microsoft.VisualBasic.Left(anoMes, 2)
                                Dim PastaMes As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString + "\Autorizados\" + anoMes + "\"
                                CaminhoGuardar = PastaMes + achaveMDfe + "-procMDFe.xml"
                                ' Restores the missing XML by copying the backup to the original
                                ' path. File.Copy throws if the target folder does not exist, and
                                ' the handler then ends silently.
                                File.Copy(xmlBackup, xmlPath)
                            End If
                        End If
                    End If
                End If
                ' Enables print and delete only when the XML is now on disk.
                If File.Exists(xmlPath) Then
                    btnImprimir.Enabled = True
                    btnExcluir.Enabled = True
                End If
                ' Clicking any column other than column 1 locks the entry panel and leaves the
                ' handler.
                If e.ColumnIndex <> Me.dgMDFe.Columns(1).Index Then
                    pnCadastros.Enabled = False
                    If File.Exists(xmlPath) Then
                        btnImprimir.Enabled = True
                        btnExcluir.Enabled = True
                    End If
                    oProt = oProt
                    achaveMDfe = achaveMDfe
                    Exit Sub
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Column 0 deletes the clicked unloading row after a confirmation dialog; any other column
    ''' copies that row's UF and city into the entry fields. Only a No answer stops the removal, and
    ''' any other dialog result goes on to delete the current row. Focus then returns to the UF box
    ''' and the empty label is refreshed.
    ''' </summary>
    Private Sub gridMDescarrega_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gridMDescarrega.CellClick
        If e.RowIndex < 0 OrElse gridMDescarrega.Rows(e.RowIndex).IsNewRow OrElse e.ColumnIndex < 0 Then Exit Sub
        If e.ColumnIndex = 0 Then
            If Not Me.gridMDescarrega.CurrentRow.IsNewRow Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.Yes
                    Case Windows.Forms.DialogResult.No
                        MyBase.Select()
                        Exit Sub
                End Select
                Me.gridMDescarrega.Rows.RemoveAt(Me.gridMDescarrega.CurrentRow.Index)
                Me.gridMDescarrega.Refresh()
                Me.cboUFDesc.Focus()
                VerificaDadosDataGridD()
            End If
        Else
            cboUFDesc.Text = (gridMDescarrega.Rows(e.RowIndex).Cells("UFD").Value).ToString
            txtxMuniDesc.Text = (gridMDescarrega.Rows(e.RowIndex).Cells("xMunDesCarrega").Value).ToString
        End If
    End Sub
    ''' <summary>
    ''' Loading-grid counterpart of gridMDescarrega_CellClick, using the UFi and xMunCarrega
    ''' columns. Afterwards it always re-enables the add-loading button, whether a row was removed
    ''' or copied into the fields.
    ''' </summary>
    Private Sub gridMCarrega_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gridMCarrega.CellClick
        If e.RowIndex < 0 OrElse gridMCarrega.Rows(e.RowIndex).IsNewRow OrElse e.ColumnIndex < 0 Then Exit Sub
        If e.ColumnIndex = 0 Then
            If Not Me.gridMCarrega.CurrentRow.IsNewRow Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.Yes
                    Case Windows.Forms.DialogResult.No
                        MyBase.Select()
                        Exit Sub
                End Select
                Me.gridMCarrega.Rows.RemoveAt(Me.gridMCarrega.CurrentRow.Index)
                Me.gridMCarrega.Refresh()
                Me.cboUFIni.Focus()
                VerificaDadosDataGridC()
            End If
        Else
            cboUFIni.Text = (gridMCarrega.Rows(e.RowIndex).Cells("UFi").Value).ToString
            txtxMunIni.Text = (gridMCarrega.Rows(e.RowIndex).Cells("xMunCarrega").Value).ToString
        End If
        btnAddMC.Enabled = True
    End Sub

    ''' <summary>
    ''' Appends the chosen loading city to the grid, with its IBGE code in xCibgeCarr. It refuses an
    ''' empty code, and it refuses a code already present. Errors are shown in a modal, and the
    ''' empty-state label is refreshed in all cases.
    ''' </summary>
    Sub AdicionainfQNoGridC()
        Try
            If xCibgeCarr.Trim = "" Then Throw New Exception("Você precisa OBRIGATÓRIAMENTE informar um município de Início de Carragamento.")
            Dim intOcorrencia As Integer = 0
            ' The duplicate scan stops at the first row whose UFI cell is Nothing, so rows after
            ' it are never compared. Blank codes are ignored.
            For i As Integer = 0 To gridMCarrega.RowCount - 1
                If gridMCarrega.Rows(i).Cells("UFI").Value Is Nothing Then
                    Exit For
                Else
                    If gridMCarrega.Rows(i).Cells("cMunCarrega").Value.ToString.Trim <> "" Then
                        If xCibgeCarr.Trim = gridMCarrega.Rows(i).Cells("cMunCarrega").Value.ToString.Trim Then
                            intOcorrencia = intOcorrencia + 1
                        End If
                    End If
                End If
            Next
            If intOcorrencia >= 1 Then Throw New Exception("MAIS ATENÇÃO !!!" & vbNewLine &
                    "Você não pode adicionar mais de uma vez o mesmo MUNICÍPIO na relação.")
            Dim linha As Integer
            linha = gridMCarrega.Rows.Add
            gridMCarrega.Rows.Item(linha).Cells("RemoveCarrega").Value = My.Resources.lixeira16Preto
            gridMCarrega.Rows.Item(linha).Cells("cMunCarrega").Value = xCibgeCarr.Trim
            gridMCarrega.Rows.Item(linha).Cells("xMunCarrega").Value = txtxMunIni.Text.Trim
            gridMCarrega.Rows.Item(linha).Cells("UFI").Value = cboUFIni.Text.Trim
            ' Scrolls so that the newly added last row is visible.
            gridMCarrega.FirstDisplayedScrollingRowIndex = gridMCarrega.Rows.Count - 1
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            VerificaDadosDataGridC()
        End Try
    End Sub
    ''' <summary>
    ''' Appends an unloading entry with no duplicate check. A blank IBGE code or city name is stored
    ''' as "PERCURSO". The document key box is cleared in Finally, so it is emptied even if adding
    ''' fails.
    ''' </summary>
    Sub AdicionainfQNoGridD()
        Try
            Dim linha As Integer
            linha = gridMDescarrega.Rows.Add
            gridMDescarrega.Rows.Item(linha).Cells("RemoveDesCarrega").Value = My.Resources.lixeira16Preto
            gridMDescarrega.Rows.Item(linha).Cells("cMunDesCarrega").Value = If(xCibgeDesCarr.Trim <> "", xCibgeDesCarr.Trim, "PERCURSO")
            gridMDescarrega.Rows.Item(linha).Cells("xMunDesCarrega").Value = If(txtxMuniDesc.Text.Trim <> "", txtxMuniDesc.Text.Trim, "PERCURSO")
            gridMDescarrega.Rows.Item(linha).Cells("chaveDoc").Value = txtDocumentoDescarrega.Text.Trim
            gridMDescarrega.Rows.Item(linha).Cells("UFD").Value = cboUFDesc.Text.Trim
            gridMDescarrega.FirstDisplayedScrollingRowIndex = gridMDescarrega.Rows.Count - 1
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            txtDocumentoDescarrega.Text = ""
            VerificaDadosDataGridD()
        End Try
    End Sub

#End Region

#Region "                  Rotinas Diversas                                  "

    ''' <summary>
    ''' Builds the emitter's address and contact tooltip again on each hover from
    ''' DadosEmpresaLogada, one field per line. It also swaps the picture to the blue icon.
    ''' </summary>
    Private Sub picEnderecoCobranca_MouseHover(sender As Object, e As EventArgs) Handles picEnderecoCobranca.MouseHover
        Me.picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
        Dim txtEndereco As String = "Endereço e Contato do Emitente:" & vbNewLine
        txtEndereco = txtEndereco & vbNewLine
        txtEndereco = txtEndereco & DadosEmpresaLogada.End.ToString & vbNewLine
        txtEndereco = txtEndereco & DadosEmpresaLogada.Bair.ToString & vbNewLine
        txtEndereco = txtEndereco & DadosEmpresaLogada.Cid.ToString & "-" & DadosEmpresaLogada.UF.ToString & vbNewLine
        txtEndereco = txtEndereco & DadosEmpresaLogada.Cep.ToString & vbNewLine
        txtEndereco = txtEndereco & DadosEmpresaLogada.Fone.ToString & vbNewLine
        txtEndereco = txtEndereco & DadosEmpresaLogada.email.ToString & vbNewLine
        txtEndereco = txtEndereco & vbNewLine
        ToolTip1.SetToolTip(Me.picEnderecoCobranca, txtEndereco)
    End Sub
    ''' <summary>
    ''' Start-up order: style the grids, set the empty labels, reset the controls, animate and
    ''' maximize, then show user and version. After that it checks module rights, resolves config
    ''' key 608, and finally starts the refresh timer.
    ''' </summary>
    Private Sub frmMDFe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Turns off WinForms' cross-thread check, so code on other threads can reach controls
        ' without an InvalidOperationException.
        CheckForIllegalCrossThreadCalls = False
        PFormataGridViewC()
        PFormataGridViewD()
        PFormataGridViewNE()
        PFormataGridView()
        VerificaDadosDataGridC()
        VerificaDadosDataGridD()
        VerificaDadosDataGridNE()
        VerificaDadosDataGrid()
        LimparControles(True, 0)
        fade_in()
        Maximizar()
        lblUsuario.Text &= usuario.NUsuario.ToString
        ' If the company fields fail, the version label falls back to the assembly version alone.
        Try
            Dim _version As System.Version = My.Application.Info.Version
            Me.lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString &
                                " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            Me.lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try
        ChecarPermissaoUsuarioModulo()
        ' Looks up config key 608 through the shared DocumentView filter. The filter stays applied
        ' after Load.
        filtro = "CHAVE = 608"
        DocumentView.RowFilter = filtro
        If DocumentView.Count = 0 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim RetornoInt As Boolean = False
                ' Key 608 is missing, so it is created with the description "1- UNINFE  2- ZEUS"
                ' and the value "2". On this path neither option button is set here. A False
                ' return asks the user to add the key by hand.
                RetornoInt = _IncluirKey_SysBo.IncluirKey_SysBo(608, "1- UNINFE  2- ZEUS", "2", False)
                If Not RetornoInt Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 608",
                                                                    "1- UNINFE  2- ZEUS" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            ' A stored value of 2 selects Zeus. Any other number selects UniNFe, and non-numeric
            ' data makes CInt throw out of Load.
            If CInt(DocumentView(0).Row("Dados").ToString) = 2 Then optZeus.Checked = True Else optUninfe.Checked = True
        End If
        RefreshTimer.Enabled = True
    End Sub
    ''' <summary>
    ''' One-shot: the timer switches itself off on its first tick. It then moves focus to the
    ''' loading UF box unless the first tab is selected.
    ''' </summary>
    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles RefreshTimer.Tick
        RefreshTimer.Enabled = False
        If Me.tabMDFe.SelectedIndex = 0 Then Exit Sub
        Me.cboUFIni.Focus()
    End Sub

    ''' <summary>
    ''' Worker body that passes the UniNFe executable name, the worker and the event args to
    ''' VerificaUninfeRodando.
    ''' </summary>
    Private Sub BagkUninfe_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Dim worker As BackgroundWorker = DirectCast(sender, BackgroundWorker)
        Dim obj As Cadastros.FuncoesLocal = DirectCast(e.Argument, Cadastros.FuncoesLocal)
        Call Cadastros.FuncoesLocal.VerificaUninfeRodando(executavelUninfe, worker, e)
    End Sub

    ''' <summary>
    ''' Worker body that pings a public news host and keeps the result in temConexaocomInternet,
    ''' where other code reads connectivity.
    ''' </summary>
    Private Sub bkgInternet_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Me.Cursor = Cursors.Arrow
        Dim worker As BackgroundWorker = DirectCast(sender, BackgroundWorker)
        Dim obj As Funcoes.funcoes = DirectCast(e.Argument, Funcoes.funcoes)
        temConexaocomInternet = obj.Verificar_conexion_a_internet_Ping_2("www.g1.globo.com", worker, e)
    End Sub

    ''' <summary>
    ''' On leaving the UF box, it looks up IBGE data only when both the UF and the city are filled.
    ''' </summary>
    Private Sub cboUFIni_Leave(sender As Object, e As EventArgs) Handles cboUFIni.Leave
        If txtxMunIni.Text.Trim <> "" AndAlso cboUFIni.Text.Trim <> "" Then CarregaDadosIBGE(cboUFIni.Text.Trim, txtxMunIni.Text.Trim, False, 0)
    End Sub
    ''' <summary>
    ''' Entering the UF box and changing its value (next handler) both reload the city list for the
    ''' current UF into txtxMunIni.
    ''' </summary>
    Private Sub cboUFIni_Enter(sender As Object, e As EventArgs) Handles cboUFIni.Enter
        CarregaLIstadeCidades(txtxMunIni, cboUFIni)
    End Sub
    Private Sub cboUFIni_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboUFIni.SelectedValueChanged
        CarregaLIstadeCidades(txtxMunIni, cboUFIni)
    End Sub

#End Region

End Class
