' Drives the dialog where the user builds the list of referenced fiscal notes for a return, along
' with the products taken from them. Notes enter the dgRef grid either from a manual entry
' (btIncluir) or from a search result row in gridNF, and leave it through column 9, which also
' drops their products and recomputes the product total. The product grid can be filtered by text,
' and the user marks rows there; unmarked rows can then be pruned. Config row CHAVE = 61 in
' dtConfigGeral sets how many typed characters start a search. Ordinary closes are cancelled and
' routed through btnGravar_Click, which hides the form with temDados set rather than disposing it.
Imports Solar.Core
Imports System.ServiceProcess
Imports System.IO.Ports
Imports System.ServiceModel
Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports Microsoft
Imports Extencoes_Solar
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmNotaRererenciada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the form to the working-area size of the screen that holds its current location, then
    ''' moves it to the origin.
    ''' </summary>
    Private Sub Maximizar()
        Dim scr As Screen = Screen.FromPoint(Me.Location)
        Me.Size = scr.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub
    ''' <summary>
    ''' One-shot timer enabled as the last step of Load; it disables itself first so that focusing
    ''' and selecting the search box happens once, after the form is shown.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtParametro.Focus()
        txtParametro.SelectAll()
    End Sub
    Private Sub cbomod_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbomod.SelectedValueChanged
        ' The numeric prefix of the combo text drives the case. "55-..." gives Val 55 and then
        ' "55". "01-..." gives Val 1 and then "1", matching Case 1. "04-Produtor" gives "4", which
        ' matches neither case, so the lock states stay as they were.
        Select Case ExtencaoSolar.Left(Val(cbomod.Text).ToString, 2)
            ' Model 1 opens only the access-key field and locks number, CNPJ, series and
            ' year/month.
            Case 1
                txtNFref.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Liberado
                txtnNF.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Bloqueado
                txtCNPJ.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Bloqueado
                txtserie.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Bloqueado
                txtAAMM.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Bloqueado
                txtnNF.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Bloqueado
                txtNFref.Text = ""
            ' Model 55 is the reverse: the key field is locked and the manual identification
            ' fields are opened and cleared.
            Case 55
                txtNFref.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Bloqueado
                txtnNF.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Liberado
                txtCNPJ.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Liberado
                txtserie.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Liberado
                txtAAMM.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Liberado
                txtnNF.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Liberado
                txtnNF.Text = ""
                txtCNPJ.Text = ""
                txtserie.Text = ""
                txtAAMM.Text = ""
                txtnNF.Text = ""
        End Select
    End Sub
    Private Sub btIncluir_Click(sender As Object, e As EventArgs) Handles btIncluir.Click
        ' The producer model requires the state registration before a row can be added. Any other
        ' model clears it, so a value left over from a producer entry is not carried into the row.
        If cbomod.Text = "04-Produtor" Then
            If txtIE.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("Inscrição Estadual Do Produtor.", "Em caso de Nota Fiscal de Produtor, o campo Inscrição Estadual deverá ser preenchido.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
        Else
            txtIE.Text = ""
        End If

        AdicionarLinhaNoGrid1(False, 0)
        ' Keeps the two radio buttons exclusive. The first one wins if both were checked.
        If ChromeRadioButton1.Checked Then
            ChromeRadioButton2.Checked = False
        ElseIf ChromeRadioButton2.Checked Then
            ChromeRadioButton1.Checked = False
        End If
        btnGravar.Focus()
    End Sub
    Private Sub frmNotaRererenciada_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Turns off cross-thread access checks for all controls, so background code can touch
        ' controls without an InvalidOperationException.
        CheckForIllegalCrossThreadCalls = False
        fade_in()
        Maximizar()

        lblUsuario.Text &= usuario.NUsuario.ToString

        ' If reading the logged company's data throws, the label falls back to the version text
        ' without the connection details.
        Try
            Dim v As System.Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString() & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            v = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Try

        ' Initialisation runs first, then grid formatting, then the data checks for both note
        ' grids and the product grid. The opening text for the reference note is queued after
        ' that.
        Inicia()
        PFormataGridView1()
        PFormataGridView2()
        VerificaDadosDataGrid1()
        VerificaDadosDataGrid2()
        VerificaDadosDataGridProdutos()
        obsReferente.Add("DEVOLUCAO REFERENTE AO(s) DOCUMENTO(s) ")
        ' Starts tm1 so focus moves to the search box once loading is finished.
        tm1.Enabled = True
    End Sub

    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            ' Defaults to 0 when config row CHAVE = 61 is absent. In that case every keystroke
            ' starts a search.
            Dim qtCaracteresDisparaoBuscaRemota As Integer = 0
            Dim FiltroFunci As String = "CHAVE = 61"
            Dim dv As New DataView(Me.dtConfigGeral)
            dv.RowFilter = (FiltroFunci)
            If dv.Count > 0 Then
                qtCaracteresDisparaoBuscaRemota = dv.Item(0).Row.Item("Dados").ToString
            End If
            ' With a threshold of 3, typing "AB" does nothing and "ABC" searches. Clearing the box
            ' also searches, because length 0 always passes.
            If txtParametro.Text.Trim.Length >= qtCaracteresDisparaoBuscaRemota OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If

        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Faturas",
                                                 "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & _
                                                 txtParametro.Text.Trim & vbCrLf & _
                                                 "Se o problema persistir." & vbCrLf & _
                                                 "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End Try
    End Sub

    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            ' Down arrow jumps into the first cell of the result grid. This expects gridNF to have
            ' at least one row.
            Me.gridNF.CurrentCell = gridNF.Rows(0).Cells(0)
            gridNF.Focus()
        End If
    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        ' Hides instead of closing, so the caller can still read the collected notes and products
        ' and see temDados = True.
        temDados = True
        Me.Hide()
    End Sub

    Protected Overrides Sub OnFormClosing(e As System.Windows.Forms.FormClosingEventArgs)
        ' System shutdown, Application.Exit and Task Manager are allowed to close the form
        ' normally.
        If e.CloseReason = CloseReason.WindowsShutDown OrElse e.CloseReason = CloseReason.ApplicationExitCall Then Return
        If e.CloseReason = CloseReason.TaskManagerClosing Then Return
        ' Every other close, including the window's close box, is cancelled and handled as a
        ' save-and-hide.
        e.Cancel = True
        btnGravar_Click(Nothing, Nothing)
    End Sub


    Private Sub frmNotaRererenciada_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        btnGravar_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Each of the option clicks below returns focus to the search box with its text selected, so
    ''' the next search can be typed over it.
    ''' </summary>
    Private Sub ChromeRadioButton1_Click(sender As Object, e As EventArgs) Handles ChromeRadioButton1.Click
        txtParametro.Focus()
        txtParametro.SelectAll()
    End Sub

    Private Sub txtNFref_Leave(sender As Object, e As EventArgs) Handles txtNFref.Leave
        ' An invalid access key is cleared when focus leaves, and the watermark shows the reason
        ' in its place.
        If Not ExtencaoSolar.ValidaChavenfe(txtNFref.Text.Trim) Then
            txtNFref.Text = ""
            txtNFref.WaterMarkText = "CHAVE INFORMADA INVÁLIDA"
        End If
    End Sub

    Private Sub ChromeRadioButton2_Click(sender As Object, e As EventArgs) Handles ChromeRadioButton2.Click
        txtParametro.Focus()
        txtParametro.SelectAll()
    End Sub

    Private Sub optDoc_Click(sender As Object, e As EventArgs) Handles optDoc.Click
        txtParametro.Focus()
        txtParametro.SelectAll()
    End Sub

    Private Sub optNCli_Click(sender As Object, e As EventArgs) Handles optNCli.Click
        txtParametro.Focus()
        txtParametro.SelectAll()
    End Sub
    
    ''' <summary>
    ''' Enter moves from the start date to the end date, then from the end date to the search box.
    ''' </summary>
    Private Sub dtInicio_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
        End If
    End Sub
    Private Sub dtFim_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtParametro.Focus()
            txtParametro.SelectAll()
        End If
    End Sub

    Private Sub gridNF_KeyDown(sender As Object, e As KeyEventArgs) Handles gridNF.KeyDown
        ' Up arrow on the first row hands focus back to the search box, mirroring the Down arrow
        ' handler on txtParametro.
        If e.KeyCode = Keys.Up Then
            If gridNF.CurrentCell.RowIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If
    End Sub
    Private Sub gridNF_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridNF.CellClick
        ' Header clicks, row-header clicks and the new-row placeholder are ignored.
        If e.RowIndex < 0 OrElse gridNF.Rows(e.RowIndex).IsNewRow OrElse e.ColumnIndex < 0 Then Exit Sub
        ' Column 5 acts as the "include" button for the clicked search result.
        If e.ColumnIndex = 5 Then
            If Not Me.gridNF.CurrentRow.IsNewRow Then
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Incluir esta Nota ?", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.No
                        Me.Select()
                        Return
                    ' Any answer other than No, including closing the dialog, adds the current row
                    ' by its index.
                    Case Else
                        AdicionarLinhaNoGrid1(True, Me.gridNF.CurrentRow.Index)
                        btnGravar.Focus()
                End Select
            End If
        End If
    End Sub

    Private Sub dgRef_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgRef.CellClick
        If e.RowIndex < 0 OrElse Me.dgRef.Rows(e.RowIndex).IsNewRow OrElse e.ColumnIndex < 0 Then Exit Sub
        Try
            ' Column 9 acts as the "remove" button for a referenced note.
            If e.ColumnIndex = 9 Then
                If Not Me.dgRef.CurrentRow.IsNewRow Then

                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir esta Nota ?", 5, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Select Case frmModalGlobal.DialogResult
                        Case Windows.Forms.DialogResult.No
                            Me.Select()
                            Return
                        Case Else

                    End Select

                    Dim achou As Boolean = False
                    ' Products are removed from dtProdutos when it has rows, otherwise from
                    ' dtRelacaoProdutos; achou records which table was used. The loop bound is
                    ' fixed when the loop starts, and each pass removes at most one row. With 3
                    ' rows of which 2 belong to the note, passes 1 and 2 remove them and pass 3
                    ' finds nothing.
                    If dtProdutos.Rows.Count > 0 Then
                        achou = True
                        For i = 0 To dtProdutos.Rows.Count - 1
                            Dim rowFilter As String = "Doc='" & Me.dgRef.Rows(e.RowIndex).Cells("nNF").Value.ToString.Trim & "'"
                            Dim selectedRows() As DataRow = dtProdutos.Select(rowFilter)
                            If selectedRows.Count > 0 Then
                                dtProdutos.Rows.Remove(selectedRows(0))
                            End If
                        Next
                    Else
                        If Me.dtRelacaoProdutos IsNot Nothing Then
                            If Me.dtRelacaoProdutos.Rows.Count > 0 Then
                                For i = 0 To dtRelacaoProdutos.Rows.Count - 1
                                    ' This branch matches products on the grid's Doc cell, while
                                    ' the dtProdutos branch matches on nNF.
                                    Dim rowFilter As String = "Doc='" & Me.dgRef.Rows(e.RowIndex).Cells("Doc").Value.ToString.Trim & "'"
                                    Dim selectedRows() As DataRow = dtRelacaoProdutos.Select(rowFilter)
                                    If selectedRows.Count > 0 Then
                                        Me.dtRelacaoProdutos.Rows.Remove(selectedRows(0))
                                    End If
                                Next
                            End If
                        End If
                    End If
                    If achou = True Then ' pega o valor acumulado e exibe
                        dgvProdutos.DataSource = dtProdutos
                        Dim vTotal As String
                        ' SUM over no rows returns DBNull, whose text is empty, so an emptied
                        ' table shows 0,00.
                        vTotal = dtProdutos.Compute("SUM(VTot)", Nothing).ToString
                        If vTotal.Trim <> "" Then
                            vTotProd.Text = FormatNumber(vTotal, 2)
                        Else
                            vTotProd.Text = FormatNumber(0, 2)
                        End If
                    Else
                        dgvProdutos.DataSource = Me.dtRelacaoProdutos
                        If dtRelacaoProdutos IsNot Nothing Then
                            Dim vTotal As String = Me.dtRelacaoProdutos.Compute("SUM(VTot)", Nothing).ToString
                            If vTotal.Trim <> "" Then
                                vTotProd.Text = FormatNumber(vTotal, 2)
                            Else
                                vTotProd.Text = FormatNumber(0, 2)
                            End If
                        End If
                    End If

                    ' The note number is read before the row is removed, because the row is gone
                    ' afterwards. It is then taken out of listaNF as well.
                    Dim nfRemovida As String = Me.dgRef.Rows(e.RowIndex).Cells("nNF").Value.ToString.Trim
                    Me.dgRef.Rows.RemoveAt(Me.dgRef.CurrentRow.Index)
                    Me.dgRef.Refresh()
                    Me.listaNF.Remove(nfRemovida)
                    btnGravar.Focus()
                    VerificaDadosDataGrid2()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub SolarDataPicker1_Leave(sender As Object, e As EventArgs) Handles SolarDataPicker1.Leave
        ' Builds a year-then-month value from date text shaped as dd/MM/yyyy: the last two
        ' characters give the year, and characters 4–5 give the month, zero-filled to two digits.
        txtAAMM.Text = ExtencaoSolar.Right(Me.SolarDataPicker1.Text, 2) &
                                       ExtencaoSolar.ZeroFill(Mid(Me.SolarDataPicker1.Text.ToString, 4, 2), 2)
    End Sub


    Private Sub dtFim_ValueChanged(sender As Object, e As EventArgs) Handles dtFim.ValueChanged

    End Sub

    Private Sub SolarTextBox1_TextChanged(sender As Object, e As EventArgs) Handles SolarTextBox1.TextChanged
        Try
            Dim qtCaracteresDisparaoBuscaRemota As Integer = 0
            Dim FiltroFunci As String = "CHAVE = 61"
            Dim dv As New DataView(Me.dtConfigGeral)
            dv.RowFilter = (FiltroFunci)
            If dv.Count > 0 Then
                qtCaracteresDisparaoBuscaRemota = dv.Item(0).Row.Item("Dados").ToString
            End If

            ' Uses the same CHAVE = 61 threshold as the note search. Unlike that search, empty
            ' text does not force a pass unless the threshold is 0.
            If SolarTextBox1.Text.Trim.Length >= qtCaracteresDisparaoBuscaRemota Then
                Me.dgvProdutos.ClearSelection()
                PFormataGridViewProdutos()
                For i = 0 To Me.dgvProdutos.Rows.Count - 1
                    ' Skips rows whose first cell is empty, such as the new-row placeholder.
                    If dgvProdutos.Rows(i).Cells(0).Value IsNot Nothing Then
                        ' Finds the first row whose Ref or CProd contains the filter text,
                        ' ignoring case. It selects the row, scrolls to it, highlights it, and
                        ' stores its CProd and index for SolarUIButtonRodape1.
                        If Me.dgvProdutos.Rows(i).Cells("Ref").Value.ToString.ToUpper.Contains(SolarTextBox1.Text.Trim.ToUpper) OrElse _
                            Me.dgvProdutos.Rows(i).Cells("CProd").Value.ToString.ToUpper.Contains(SolarTextBox1.Text.Trim.ToUpper) Then
                            Me.dgvProdutos.Rows(i).Selected = True
                            Me.dgvProdutos.FirstDisplayedScrollingRowIndex = i
                            Me.dgvProdutos.Rows(i).Cells("Ref").Style.BackColor = Color.Orange
                            Me.dgvProdutos.Rows(i).Cells("Ref").Style.ForeColor = Color.White
                            Me.itemFiltrado = Me.dgvProdutos.Rows(i).Cells("Cprod").Value.ToString
                            Me.linhaItemFiltrado = i
                            Exit For
                        Else
                            ' Each non-matching row resets the result to empty with index 99999.
                            ' If nothing matches, that sentinel is left in place.
                            Me.itemFiltrado = String.Empty
                            Me.linhaItemFiltrado = 99999
                        End If
                    End If
                Next
            End If
        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Produtos da NF Referenciada",
                                                 "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & _
                                                 Me.SolarTextBox1.Text.Trim & vbCrLf & _
                                                 "Se o problema persistir." & vbCrLf & _
                                                 "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End Try
    End Sub

    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape2.Click
        frmModalGlobal = New MetroMessageBox("Tem Certeza?",
                                             "Quer mesmo que o sistema remova da relação da devolução os produtos que não estiverem como MARCADOS pelo filtro ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.No
                Me.Select()
                Return
            Case Else
        End Select
        ' First pass: finds out whether any product with Cprod > 0 is marked. A marcado value that
        ' cannot be parsed counts as not marked.
        Dim existeSelecao As Boolean = False

        For k = 0 To Me.dgvProdutos.RowCount - 1
            Dim marcadox As Boolean = False
            If CInt(Me.dgvProdutos.Rows(k).Cells("Cprod").Value.ToString) > 0 Then
                Try
                    marcadox = CBool(Me.dgvProdutos.Rows(k).Cells("marcado").Value.ToString)
                Catch ex As Exception
                End Try
                If marcadox = True Then
                    existeSelecao = True
                    Exit For
                End If
            End If
        Next
        ' Second pass, run only if something is marked: flags every unmarked product as
        ' desmarcado. If nothing is marked, only rows flagged earlier get removed.
        If existeSelecao = True Then
            For i = 0 To Me.dgvProdutos.RowCount - 1
                Dim marcadox As Boolean = False
                If CInt(Me.dgvProdutos.Rows(i).Cells("Cprod").Value.ToString) > 0 Then
                    Try
                        marcadox = CBool(Me.dgvProdutos.Rows(i).Cells("marcado").Value.ToString)
                    Catch ex As Exception
                    End Try
                    If marcadox = False Then
                        Me.dgvProdutos.Rows(i).Cells("desmarcado").Value = True
                    End If
                End If
            Next
        End If
' Third pass: removes flagged rows. The scan restarts from the top after each removal because the
' remaining rows shift down one index.
REFAZER:
        For i = 0 To Me.dgvProdutos.RowCount - 1
            Dim desmarcaox As Boolean = False
            If CInt(Me.dgvProdutos.Rows(i).Cells("Cprod").Value.ToString) > 0 Then
                Try
                    desmarcaox = CBool(Me.dgvProdutos.Rows(i).Cells("desmarcado").Value.ToString)
                Catch ex As Exception
                End Try
                If desmarcaox = True Then
                    Me.dgvProdutos.Rows.RemoveAt(i)
                    Me.dgvProdutos.Refresh()
                    GoTo REFAZER
                End If
            End If
        Next
        ' Recomputes the totals and grid checks after pruning, then clears the filter text.
        Totalizador2()
        VerificaDadosDataGridProdutos()
        SolarTextBox1.Text = ""
    End Sub

    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click
        ' 99999 is the "no filter match" sentinel set by the product filter. Otherwise the matched
        ' row is marked and its removal flag is cleared.
        If Not Me.linhaItemFiltrado = 99999 Then
            Me.dgvProdutos.Rows(Me.linhaItemFiltrado).Cells("marcado").Value = True
            Me.dgvProdutos.Rows(Me.linhaItemFiltrado).Cells("desmarcado").Value = False
        End If
        SolarTextBox1.Text = ""
    End Sub

    Private Sub lblMensagem1_Click(sender As Object, e As EventArgs) Handles lblMensagem1.Click

    End Sub

    Private Sub cboUF_Leave(sender As Object, e As EventArgs) Handles cboUF.Leave
        ' Fills the state code from the UF abbreviation once the combo loses focus.
        txtcUF.Text = ExtencaoSolar.meuCUF(Me.cboUF.Text.Trim)
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        ' Sets temDados to False before asking the form to close.
        temDados = False
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub SolarTextBox1_Leave(sender As Object, e As EventArgs) Handles SolarTextBox1.Leave
    End Sub

    ''' <summary>
    ''' Attaching a handler at all stops the DataGridView from showing its default error dialog for
    ''' cell value failures.
    ''' </summary>
    Private Sub dgvProdutos_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvProdutos.DataError
        Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Explicit integer values 0–3. Any code that stores or compares these as numbers depends on
    ''' them staying fixed.
    ''' </summary>
    Public Enum TipoPessoa As Integer
        Cliente = 0
        Fornecedor = 1
        Funcionario = 2
        Todos = 3
    End Enum

    ''' <summary>
    ''' Explicit integer values 0–5 for the search target, kept fixed for the same reason.
    ''' </summary>
    Public Enum oQueBuscar As Integer
        NCLifor = 0
        CCLifor = 1
        Doc = 2
        Origem = 3
        Valor = 4
        Status = 5
    End Enum

End Class
