' Shows a grid (dvDocumentos) of paid accounts and handles all user interaction with it. Relaciona
' reloads the list whenever a filter changes; it is called with 0 for the full list or with a row
' ID to fill dtRecebidas for that record. Grid clicks go first through dvDocumentos_CellClick,
' which records the clicked column for the secondary search box and then hands off to ClicarNoGrid
' to show notes, toggle a row's "estornar" mark or reverse the marked rows. The
' totalmenteCarregado flag is set only at the end of the Load handler, so the combo change
' handlers do not reload while the form is still being set up. The checkbox drawn over the grid
' header mirrors the "estornar" marks and can set them all at once.
Imports Solar
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization.Charting
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro.BLL

Partial Public Class frmContasPagas
    Inherits System.Windows.Forms.Form

#Region "VARIÁVEIS DA SOMA COLUNAS"

#End Region

#Region "TOTALMENTECARREGADO"
#End Region

#Region "DATA VIEW"
#End Region

#Region "DATAGRID CHEKBOX"
#End Region

    ''' <summary>
    ''' Behaviour depends on the clicked column: data columns below index 16 show the record's
    ''' notes, "estornar" toggles the row's reversal mark, and "estornarb" reverses every marked
    ''' row. The pula parameter is not read.
    ''' </summary>
    Public Sub ClicarNoGrid(Optional sender As Object = Nothing, Optional e As DataGridViewCellEventArgs = Nothing, Optional pula As Boolean = False)

        Try

            ' Skips the header row (index -1), the grid's empty new-row placeholder and the
            ' row-header column, none of which has a record ID.
            If e.RowIndex < 0 Then
                Exit Sub
            ElseIf dvDocumentos.Rows(e.RowIndex).IsNewRow = True Then
                Exit Sub
            ElseIf e.ColumnIndex < 0 Then

                Exit Sub

            End If

            Dim lTextoAux As String = ""

            ' Relaciona is given this row's ID and is expected to leave that record in
            ' dtRecebidas. Obs1 and Obs2 are joined with no separator, so "Pago" and "em dinheiro"
            ' show as "Pagoem dinheiro". The Exit Sub keeps the checkbox branches below from
            ' running for data columns.
            If e.ColumnIndex < 16 Then
                Relaciona(CInt(Val(dvDocumentos.Rows(e.RowIndex).Cells("ID").Value.ToString)))
                If dtRecebidas.Rows.Count > 0 Then

                    If Not dtRecebidas.Rows(0)("Obs1").ToString.Trim = "" Then
                        lTextoAux = dtRecebidas.Rows(0)("Obs1").ToString.Trim
                    End If
                    If Not dtRecebidas.Rows(0)("Obs2").ToString.Trim = "" Then
                        lTextoAux &= dtRecebidas.Rows(0)("Obs2").ToString.Trim
                    End If

                End If

                txtObs.Text = lTextoAux
                Exit Sub
            End If

            ' Marking one row clears "estornar" on every other row, so a click leaves at most one
            ' row marked. The loop stops at the first row with an empty ID. Unmarking clears only
            ' the clicked row.
            If e.ColumnIndex = Me.dvDocumentos.Columns("estornar").Index Then

                Dim Key_Checked = CBool(Me.dvDocumentos.Rows(e.RowIndex).Cells("estornar").Value)
                If Key_Checked = True Then
                    Me.dvDocumentos.Rows(e.RowIndex).Cells("estornar").Value = False
                Else
                    Me.dvDocumentos.Rows(e.RowIndex).Cells("estornar").Value = True
                    For x = 0 To dvDocumentos.RowCount - 1
                        If Not dvDocumentos.Rows(x).Cells("ID").Value.ToString = "" Then
                            If Not x = e.RowIndex Then Me.dvDocumentos.Rows(x).Cells("estornar").Value = False
                        Else
                            Exit For
                        End If
                    Next
                End If

            End If

            ' Reversal requires Permis14 in the first row of permissaoUsuario. After that, the
            ' user must confirm; a No answer returns focus to the form and aborts, and any other
            ' dialog result continues.
            If e.ColumnIndex = Me.dvDocumentos.Columns("estornarb").Index Then
                If Not CBool(permissaoUsuario.Rows(0)("Permis14")) Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Exit Sub
                End If

                frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Estornar este Registro ?", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Dim mResultado As DialogResult = frmModalGlobal.DialogResult
                If mResultado = System.Windows.Forms.DialogResult.No Then Me.Select() : Exit Sub
                ' mTf keeps only the result of the last EstornarConta call. If rows 2 and 5 are
                ' marked, row 2 succeeds and row 5 fails, mTf ends False and no success message
                ' appears. If no row is marked, it stays False as well.
                Dim mTf As Boolean
                For x = 0 To dvDocumentos.RowCount - 1
                    If Not dvDocumentos.Rows(x).Cells("ID").Value.ToString = "" Then

                        Dim valor As Boolean = CBool(Me.dvDocumentos.Rows(x).Cells("estornar").Value)
                        If valor = True Then
                            mTf = EstornarConta(x)
                        End If

                    Else
                        Exit For
                    End If
                Next

                If mTf = True Then

                    frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "O Registro(s) selecionado(s) foi(rão) Estornado(s) com Sucesso.", 0, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    ' Reloads the full list so that reversed records reflect their new state.
                    Relaciona(0)
                End If

            End If

        Catch ex As Exception

            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Applies the same guards as ClicarNoGrid before touching row or column data. It then syncs
    ''' the header checkbox and the search column, and finally delegates the click.
    ''' </summary>
    Private Sub dvDocumentos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvDocumentos.CellClick

        If e.RowIndex < 0 Then
            Exit Sub
        ElseIf dvDocumentos.Rows(e.RowIndex).IsNewRow = True Then
            Exit Sub
        ElseIf e.ColumnIndex < 0 Then

            Exit Sub

        End If

        Try
#Region "CHECBOX"

            ' EditedFormattedValue includes an edit still pending in a cell, so the header
            ' checkbox ends up checked only if every row, including the one just clicked, shows
            ' "estornar" as true. The loop stops at the first unmarked row.
            If e.RowIndex >= 0 AndAlso e.ColumnIndex = 17 Then

                Dim isChecked As Boolean = True

                For Each row As DataGridViewRow In dvDocumentos.Rows

                    If Not Convert.ToBoolean(row.Cells("estornar").EditedFormattedValue) Then

                        isChecked = False

                        Exit For

                    End If

                Next

                headerCheckBox.Checked = isChecked

            End If

#End Region

            ' SolarTextBox1_TextChanged searches in the last clicked column, and the watermark
            ' tells the user which column that is.
            campoFiltroRetorno1 = e.ColumnIndex
            SolarTextBox1.WaterMarkText = "Buscar no Resultato por " & dvDocumentos.Columns(campoFiltroRetorno1).HeaderText

            Me.ClicarNoGrid(sender, e)
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

#Region "FORMATAR GRID"
    ''' <summary>
    ''' Sets only appearance; AutoGenerateColumns is False so that binding data does not add columns
    ''' beyond those already defined. GridColor is assigned twice, and Silver is the value that
    ''' remains.
    ''' </summary>
    Private Sub PFormataGridView()
        With dvDocumentos

            .AutoGenerateColumns = False

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

            With .RowTemplate
                .Height = 35
                .MinimumHeight = 33
            End With

            .GridColor = Color.Blue

            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 11, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver

            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With

    End Sub
#End Region

    ''' <summary>
    ''' Updates the record count and the total boxes from the SomaColuna fields, which are filled
    ''' elsewhere. Zero or negative sums are shown as 0 with two decimals, e.g. -5 shows as 0,00.
    ''' Antecipado goes to txtVH, atraso to txtVC and em dia to txtVA.
    ''' </summary>
    Private Sub VerificaDadosDataGrid()
        If dvDocumentos.RowCount = 0 Then
            lblMensagem.Visible = True
            lblResult.Visible = False
            lblResult.Text = "Registros Encontrados : 0"

        Else
            lblMensagem.Visible = False
            lblResult.Visible = True
            lblResult.Text = "Registros Encontrados : " & dvDocumentos.RowCount

        End If

        txtTotal.Text = "0,00"
        txtRecebido.Text = "0,00"
        txtVA.Text = "0,00"
        txtVC.Text = "0,00"
        txtVH.Text = "0,00"
        If SomaColunaValor > 0 Then
            txtTotal.Text = FormatNumber(SomaColunaValor, 2)
        Else
            txtTotal.Text = FormatNumber(0, 2)
        End If

        If SomaColunaRecebido > 0 Then
            txtRecebido.Text = FormatNumber(SomaColunaRecebido, 2)
        Else
            txtRecebido.Text = FormatNumber(0, 2)
        End If

        If SomaColunaValoAntecipado > 0 Then
            txtVH.Text = FormatNumber(SomaColunaValoAntecipado, 2)
        Else
            txtVH.Text = FormatNumber(0, 2)
        End If

        If SomaColunaValorAtraso > 0 Then
            txtVC.Text = FormatNumber(SomaColunaValorAtraso, 2)
        Else
            txtVC.Text = FormatNumber(0, 2)
        End If

        If SomaColunaValoremDia > 0 Then
            txtVA.Text = FormatNumber(SomaColunaValoremDia, 2)
        Else
            txtVA.Text = FormatNumber(0, 2)
        End If
    End Sub

    ''' <summary>
    ''' Draws a 1-based row number in the row header, zero-padded to the digit count of RowCount.
    ''' With 120 rows, row index 4 shows "005". The header is widened to the text width plus 20 when
    ''' it is too narrow and is never narrowed.
    ''' </summary>
    Private Sub dvDocumentos_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dvDocumentos.RowPostPaint

        Try

            Dim Str_brec As String = (e.RowIndex + 1).ToString

            While Str_brec.Length < dvDocumentos.RowCount.ToString.Length
                Str_brec = "0" & Str_brec
            End While

            Dim size As SizeF = e.Graphics.MeasureString(Str_brec, Me.Font)

            If dvDocumentos.RowHeadersWidth < Val(size.Width + 20) Then
                dvDocumentos.RowHeadersWidth = CInt(Val(size.Width + 20))
            End If

            Dim b As Brush = SystemBrushes.ControlText
            ' The number is drawn 15 pixels from the row's left edge and centred vertically within
            ' the row height.
            e.Graphics.DrawString(Str_brec, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))

        Catch ex As Exception

            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Places headerCheckBox over the header of column 17, using the first data row's cell position
    ''' shifted 90 pixels right and 27 up. With no rows, GetCellDisplayRectangle throws and the
    ''' empty Catch leaves the checkbox unplaced. It is called once, from the Load handler, after
    ''' the first Relaciona.
    ''' </summary>
    Public Sub CheckboxNoHeader()
        Try

            Dim rect As Point = dvDocumentos.GetCellDisplayRectangle(0, -1, True).Location
            Dim headerCell As Object = dvDocumentos.GetCellDisplayRectangle(17, 0, True).Location
            Dim p1 = headerCell.X + 90
            Dim p2 = headerCell.Y - 27

            headerCheckBox.Location = New Point(p1, p2)
            headerCheckBox.BackColor = Color.SteelBlue
            headerCheckBox.Size = New Size(18, 18)

            AddHandler headerCheckBox.Click, AddressOf HeaderCheckBox_Clicked
            dvDocumentos.Controls.Add(headerCheckBox)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' EndEdit commits any pending cell edit first, so that edit does not overwrite the value set
    ''' below. Every row's "estornar" then takes the header state, which can mark several rows at
    ''' once, unlike a single cell click.
    ''' </summary>
    Private Sub HeaderCheckBox_Clicked(sender As Object, e As EventArgs)
        dvDocumentos.EndEdit()

        For Each row As DataGridViewRow In dvDocumentos.Rows

            Dim checkCell As DataGridViewCheckBoxCell = TryCast(row.Cells("estornar"), DataGridViewCheckBoxCell)

            checkCell.Value = headerCheckBox.Checked

        Next
    End Sub

#Region "FORM LOAD"
    ''' <summary>
    ''' The order of steps matters. The SelectedIndex assignments raise the combos' change events
    ''' while totalmenteCarregado is still False, so they do not reload. Relaciona(0) then loads the
    ''' rows once before the flag is set, and CheckboxNoHeader runs last because it needs a data row
    ''' to position itself.
    ''' </summary>
    Private Sub frmContasPagas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Turns off WinForms' cross-thread control access check for the whole application.
        Control.CheckForIllegalCrossThreadCalls = False

        ChecarPermissaoUsuarioModulo()

        dv = New DataView(dtConfigGeral)

        lblUsuario.Text += usuario.NUsuario.ToString

        Try
            Dim vVersion As System.Version = My.Application.Info.Version
            ' Adds the logged company's CGC and Fant to the version label; if reading them throws,
            ' only the assembly version is shown.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try

        PFormataGridView()

        ' The default range runs from today to the last day of the current month, via the
        ' PegaUltimoDiaMes extension.
        dtInicio.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
        dtFim.Value = (Date.Now).PegaUltimoDiaMes

        cboFiltrarTipo.SelectedIndex = 1
        cboFiltrar.SelectedIndex = 0
        cboTipo.SelectedIndex = 0
        cboSutuacao.SelectedIndex = 0

        fade_in()
        Maximizar()
        ' tm1 is a one-shot timer that moves focus to txtParametro after the form has finished
        ' showing.
        tm1.Enabled = True

        Me.Relaciona(0)

        totalmenteCarregado = True

        Me.CheckboxNoHeader()

    End Sub

    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtParametro.Focus()
    End Sub
#End Region

    ''' <summary>
    ''' Disables itself before disposing the form, so the tick acts only once.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Ignores changes raised while the Load handler is still running; once loading has finished,
    ''' each change reloads the list.
    ''' </summary>
    Private Sub cboSutuacao_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboSutuacao.SelectedValueChanged
        If totalmenteCarregado = False Then
            Exit Sub
        End If
        Relaciona(0)
    End Sub

    Private Sub cboTipo_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboTipo.SelectedValueChanged
        If totalmenteCarregado = False Then
            Exit Sub
        End If
        Relaciona(0)
    End Sub

    ''' <summary>
    ''' Unlike the change handlers, the Leave handlers are not gated, so every focus exit from these
    ''' controls reloads the list.
    ''' </summary>
    Private Sub cboTipo_Leave(sender As Object, e As EventArgs) Handles cboTipo.Leave
        Relaciona(0)
    End Sub

    Private Sub cboSutuacao_Leave(sender As Object, e As EventArgs) Handles cboSutuacao.Leave
        Relaciona(0)
    End Sub

    ''' <summary>
    ''' Pressing Enter on the start date moves focus to the end date and reloads; Enter on the end
    ''' date keeps focus there and reloads.
    ''' </summary>
    Private Sub dtInicio_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
            Relaciona(0)
        End If
    End Sub

    Private Sub dtFim_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
            Relaciona(0)
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        Dim frm As New RPT.Financeiro.Pagas_1.frmParametros

    End Sub

    Private Sub picInfoCoi_MouseHover(sender As Object, e As EventArgs) Handles picInfoCoi.MouseHover
        Dim toolTipTexto As String = "Se estiver fazendo a busca por VALOR ou por Pago digite o valor e pressione ENTER ao final"
        ToolTip1.SetToolTip(Me.picInfoCoi, toolTipTexto)
    End Sub

    ''' <summary>
    ''' Every keystroke in the exclusion box reloads the list. Only ObterOperacoesInternasExceptions
    ''' is caught, and its message quotes txtParametro rather than txtExceto.
    ''' </summary>
    Private Sub txtExceto_TextChanged(sender As Object, e As EventArgs) Handles txtExceto.TextChanged
        Try
            Relaciona(0)
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas a Pagar", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro.Text.Trim & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    Private Sub PictureBox6_MouseHover(sender As Object, e As EventArgs) Handles PictureBox6.MouseHover
        Dim toolTipTexto As String = " Quer Remover alguma coisa da Busca..." & vbCrLf & "Então Digite PARTE DO NOME da pessoa que deseja remover desta pesquisa."
        ToolTip1.SetToolTip(Me.PictureBox6, toolTipTexto)
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub SolarComboBox_1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFiltrar.SelectedIndexChanged
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub dtFim_Leave(sender As Object, e As EventArgs) Handles dtFim.Leave

        Relaciona(0)

    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' The minimum search length comes from the dtConfigGeral row where CHAVE = 61, read from its
    ''' "Dados" column; with no such row it is 0, so every change reloads. With Dados "3", typing
    ''' "ab" does not reload, "abc" does, and clearing the box reloads.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try

            Dim mChaveGeralTamanhoCodigo As Integer = 0
            Dim mFiltroGeral6 As String = "CHAVE = 61"

            Dim dvFiltroGeral6 As New DataView(Me.dtConfigGeral)
            dvFiltroGeral6.RowFilter = mFiltroGeral6

            If dvFiltroGeral6.Count > 0 Then

                mChaveGeralTamanhoCodigo = CInt(dvFiltroGeral6(0).Row.Item("Dados").ToString)

            End If

            If txtParametro.Text.Trim.Length >= mChaveGeralTamanhoCodigo OrElse txtParametro.Text.Trim.Length = 0 Then

                Relaciona(0)

            End If

        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas Pagas", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro.Text.Trim & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Searches the rows already loaded instead of reloading, using the same CHAVE = 61 minimum
    ''' length. Text matches if the cell in the last clicked column contains it, ignoring case. Only
    ''' the first match is selected, scrolled to and coloured orange, and rows whose first cell is
    ''' Nothing are skipped.
    ''' </summary>
    Private Sub SolarTextBox1_TextChanged(sender As Object, e As EventArgs) Handles SolarTextBox1.TextChanged
        Try

            Dim mChaveGeralTamanhoCodigo As Integer = 0
            Dim mFiltroGeral6 As String = "CHAVE = 61"

            Dim dvFiltroGeral6 As New DataView(Me.dtConfigGeral)
            dvFiltroGeral6.RowFilter = mFiltroGeral6

            If dvFiltroGeral6.Count > 0 Then

                mChaveGeralTamanhoCodigo = CInt(dvFiltroGeral6(0).Row.Item("Dados").ToString)

            End If

            If SolarTextBox1.Text.Trim.Length < mChaveGeralTamanhoCodigo Then

            Else

                dvDocumentos.ClearSelection()
                Me.PFormataGridView()

                For i As Integer = 0 To dvDocumentos.Rows.Count - 1
                    If dvDocumentos.Rows(i).Cells(0).Value IsNot Nothing Then
                        If dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Value.ToString().ToUpper().Contains(SolarTextBox1.Text.Trim.ToUpper) Then
                            dvDocumentos.Rows(i).Selected = True

                            dvDocumentos.FirstDisplayedScrollingRowIndex = i

                            dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Style.BackColor = Color.Orange
                            dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Style.ForeColor = Color.White

                            Exit For
                        End If
                    End If
                Next

            End If
        Catch ex As ObterOperacoesInternasExceptions

        End Try

    End Sub

End Class
