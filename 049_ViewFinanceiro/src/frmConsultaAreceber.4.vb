' Code-behind for a receivables query form. The filter controls are the text parameter, the
' exclusion text, the two dates, the type and situation combos and the date-type options, and they
' all lead to Relaciona. The "Selecionar" column lets the user mark rows; each change re-sums the
' marked Saldo values into txtSelecionado and keeps a grouping value that is non-zero only when
' every marked row shares one CClifor account. A second search box highlights the first match in
' whichever column was last clicked. Load sets the defaults and sets totalmenteCarregado last, so
' the combo change handlers stay quiet during setup.
Imports Solar.Core
Imports Key.Entidades
Imports Key.BLL
Imports Loguin.Entidades
Imports System.IO
Imports System.ComponentModel
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmConsultaAreceber
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Recomputes the selection totals and, when pula is False, first toggles the clicked row's
    ''' checkbox and afterwards loads that row's details. When pula is True, e may be Nothing,
    ''' because nothing below touches it. Example: three rows with IDs 1, 2 and 0, where rows 1 and
    ''' 2 are marked with Saldo 10.50 and 4.50 and both have CClifor 7. The scan stops at the ID 0
    ''' row, the total is 15.00, and one account gives a grouping value of 15.00. If row 2 had
    ''' CClifor 8, the total would still be 15.00 but the grouping value would be 0.
    ''' </summary>
    Sub ClicarNoGrid(Optional sender As Object = Nothing, Optional ByVal e As DataGridViewCellEventArgs = Nothing, Optional pula As Boolean = False)
        Try
            Try
                If pula = True Then

                Else
                    ' Clicks on the column header (row -1), on the row-header column (column -1)
                    ' or on the grid's new-row placeholder leave before any toggling or
                    ' recomputation.
                    If e.RowIndex >= 0 AndAlso Not dvDocumentos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
                    Else
                        Exit Sub
                    End If

                    ' Only a click on the Selecionar column flips the mark, so clicks elsewhere
                    ' just refresh the totals and the detail view.
                    If (e.ColumnIndex = dvDocumentos.Columns("Selecionar").Index) Then
                        Dim vDadoDaCelula As Boolean = dvDocumentos.Rows(e.RowIndex).Cells("Selecionar").Value

                        If vDadoDaCelula Then
                            dvDocumentos.Rows(e.RowIndex).Cells("Selecionar").Value = False
                        Else
                            dvDocumentos.Rows(e.RowIndex).Cells("Selecionar").Value = True
                        End If

                    End If

                End If

                Dim vValor2 As Double = 0

                Dim vContasRepetidas2 As New List(Of String)


                Dim jaCalculado As Integer = 0

                ' Rows are read from the top, and the first row whose ID does not parse to a
                ' positive number ends the scan. Marked rows below that point are not counted.
                For i As Integer = 0 To dvDocumentos.RowCount - 1


                    If Val(dvDocumentos.Rows(i).Cells("ID").Value) > 0 Then

                        If dvDocumentos.Rows(i).Cells("Selecionar").Value Then
                            ' The Saldo cell's text goes through the isNumero extension before it
                            ' is added to the running Double total.
                            vValor2 += dvDocumentos.Rows(i).Cells("Saldo").Value.ToString.isNumero
                            jaCalculado += 1
                            ' The account number is held as an Integer but the list is of String,
                            ' so it is stored and compared in its text form. The list ends up
                            ' holding each distinct account once.
                            Dim minhaContaCount As Integer = dvDocumentos.Rows(i).Cells("CClifor").Value
                            If vContasRepetidas2.Contains(minhaContaCount) Then
                                'ja tem contadasa
                            Else
                                vContasRepetidas2.Add(minhaContaCount)
                            End If
                        End If
                    Else
                        Exit For
                    End If

                Next


                txtSelecionado.Text = FormatNumber(vValor2, 2)

                ' A grouping value is kept only when all marked rows belong to exactly one
                ' account. Zero marked rows or mixed accounts both reset it to 0.
                If vContasRepetidas2.Count = 1 Then ' SE  FOR APENAS 1 , JÁ QUE É O QUE DEVE SER AGRUPADO
                    If jaCalculado < 1 Then
                        VouAgruparOSaldoSelecionadoqueEemumaContaApenas = 0
                    Else
                        VouAgruparOSaldoSelecionadoqueEemumaContaApenas = FormatNumber(vValor2, 2)
                    End If
                Else
                    VouAgruparOSaldoSelecionadoqueEemumaContaApenas = 0
                End If

                vContasRepetidas2 = Nothing

                GC.Collect()

                If pula = True Then

                Else
                    ' The clicked row index is passed on so the detail fields follow the row that
                    ' was clicked, not the whole selection.
                    ObterDadosLinhaSelecionada(e.RowIndex)
                End If
            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' The grouping value is zeroed before anything else, so a click on an invalid cell also clears
    ''' it.
    ''' </summary>
    Private Sub dvDocumentos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvDocumentos.CellClick
        VouAgruparOSaldoSelecionadoqueEemumaContaApenas = 0
        If e.RowIndex >= 0 AndAlso Not dvDocumentos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
        Else
            Exit Sub
        End If
        If e.RowIndex >= 0 Then

            ' On a click in column index 13, the header checkbox is re-synced. It ends up checked
            ' only if every row reads as checked. EditedFormattedValue is read so that the clicked
            ' cell's uncommitted new state is included.
            If e.ColumnIndex = 13 Then
                Dim checked As Boolean = True
                For Each row As DataGridViewRow In dvDocumentos.Rows
                    If Not Convert.ToBoolean(row.Cells("Selecionar").EditedFormattedValue) Then
                        checked = False
                        Exit For
                    End If
                Next
                headerCheckBox.Checked = checked
            End If
        End If

        ' Remembers the clicked column for SolarTextBox1_TextChanged, which searches only that
        ' column, and shows its header text in the watermark.
        campoFiltroRetorno1 = e.ColumnIndex
        SolarTextBox1.WaterMarkText = "Buscar no Resultato por " + dvDocumentos.Columns(campoFiltroRetorno1).HeaderText
        ClicarNoGrid(sender, e, False)
    End Sub

    ''' <summary>
    ''' Uses the Dados value of the CHAVE = 61 row in dtConfigGeral as a minimum text length before
    ''' requerying. With a minimum of 3, "ab" does nothing, "abc" runs Relaciona, and clearing the
    ''' box to "" also runs it so the full list returns. With no such row the minimum stays 0, so
    ''' every change requeries.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            Dim parametroGeral As Integer = 0

            Dim filterExpressionG As String = "CHAVE = 61"
            Dim rowFilterG As New DataView(dtConfigGeral)
            rowFilterG.RowFilter = filterExpressionG
            If rowFilterG.Count > 0 Then
                parametroGeral = rowFilterG(0).Row("Dados").ToString
            End If


            ' The empty-text case is checked separately, because otherwise deleting the text below
            ' the minimum would leave the last filtered result showing.
            If txtParametro.Text.Trim.Length >= parametroGeral OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If

        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas a Receber", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same CHAVE = 61 minimum length as txtParametro, but instead of requerying it
    ''' searches rows already loaded in the grid.
    ''' </summary>
    Private Sub SolarTextBox1_TextChanged(sender As Object, e As EventArgs) Handles SolarTextBox1.TextChanged
        Try

            Dim parametroGeral As Integer = 0

            Dim filterExpressionG As String = "CHAVE = 61"
            Dim rowFilterG As New DataView(dtConfigGeral)
            rowFilterG.RowFilter = filterExpressionG
            If rowFilterG.Count > 0 Then
                parametroGeral = rowFilterG(0).Row("Dados").ToString
            End If

            If SolarTextBox1.Text.Trim.Length < parametroGeral Then
                Exit Sub
            End If


            ' The previous selection is cleared and PFormataGridView runs again before the new
            ' match is painted.
            dvDocumentos.ClearSelection()

            PFormataGridView()

            For i As Integer = 0 To dvDocumentos.Rows.Count - 1

                ' Rows whose first cell is Nothing are skipped and do not end the loop.
                If dvDocumentos.Rows(i).Cells(0).Value Is Nothing Then

                Else

                    ' The match is a case-insensitive substring test on the remembered column.
                    ' Only the first matching row is selected, scrolled to the top and painted
                    ' orange on white, and the scan then stops. Because every string contains "",
                    ' an empty box under a minimum of 0 highlights the first non-empty row.
                    If dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Value.ToString.ToUpper.Contains(SolarTextBox1.Text.Trim.ToUpper) Then

                        dvDocumentos.Rows(i).Selected = True
                        dvDocumentos.FirstDisplayedScrollingRowIndex = i
                        dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Style.BackColor = Color.Orange
                        dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Style.ForeColor = Color.White
                        Exit For

                    End If

                End If

            Next
        Catch ex As ObterOperacoesInternasExceptions
        End Try
    End Sub
    ''' <summary>
    ''' Down arrow moves focus to the grid's first cell. Enter's action depends on the checked
    ''' search option.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            dvDocumentos.CurrentCell = dvDocumentos.Rows(0).Cells(0)
            dvDocumentos.Focus()
            Exit Sub
        End If
        If e.KeyCode = Keys.Enter Then
            ' In account mode, an empty box opens the account search form. Otherwise Val reads a
            ' number from ExtencaoSolar.Left of the trimmed text with length 5. A positive number
            ' loads that account through RelacaoContas and moves focus to the grid; anything else
            ' shows a "select an account" message.
            If optCConta.Checked Then
                Dim vConta As Integer = 0
                If txtParametro.Text.Trim = "" Then
                    ChamaFormPesquisaContas()
                Else
                    Try

                        If Val(ExtencaoSolar.Left(txtParametro.Text.Trim, 5)) > 0 Then
                            vConta = Val(ExtencaoSolar.Left(txtParametro.Text.Trim, 5))
                            RelacaoContas(vConta)
                            dvDocumentos.CurrentCell = dvDocumentos.Rows(0).Cells(0)
                            dvDocumentos.Focus()
                        Else

                            If Val(ExtencaoSolar.Left(txtParametro.Text.Trim, 5)) > 0 Then
                                ChamaFormPesquisaContas()
                            Else
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma Conta Gerencial.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                                Exit Sub
                            End If

                        End If
                    Catch ex As Exception
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                End If
            Else
                ' When both optValor and optSaldo are checked, Enter only moves focus to the grid.
                ' Every other mode requeries, which matches the tooltip telling users to press
                ' Enter after typing a value or balance.
                If optValor.Checked AndAlso optSaldo.Checked Then
                    dvDocumentos.CurrentCell = dvDocumentos.Rows(0).Cells(0)
                    dvDocumentos.Focus()
                Else

                    Relaciona()
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Leaving either date picker requeries, so the list follows the range even without pressing
    ''' Enter.
    ''' </summary>
    Private Sub dtInicio_Leave(sender As Object, e As EventArgs) Handles dtInicio.Leave
        Relaciona()
    End Sub
    Private Sub dtFim_Leave(sender As Object, e As EventArgs) Handles dtFim.Leave
        Relaciona()
    End Sub

    ''' <summary>
    ''' Setup order matters. The permission check comes first, then labels, grid layout, default
    ''' dates, options and combos, then one explicit Relaciona. totalmenteCarregado is set last, so
    ''' setting the combo indexes does not trigger extra requeries.
    ''' </summary>
    Private Sub frmConsultaAreceber_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ChecarPermissaoUsuarioModulo()

        ' In conversion mode a user without Permis04 sees the message and Timer1 is started. Its
        ' tick disposes the form once Load has returned, and the rest of Load still runs
        ' meanwhile.
        If _converter Then
            If Not permissaoUsuario.Rows(0)("Permis04") Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!" & vbNewLine & "Este módulo será encerrado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Timer1.Enabled = True
            End If

        End If



        lblUsuario.Text &= usuario.NUsuario.ToString
        ' If reading the connected company's data throws, the label falls back to the assembly
        ' version alone.
        Try

            Dim vDadosVer As Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            vDadosVer = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString
        End Try


        pnSelecionado.Visible = False
        ' Conversion mode exposes the save button, the selection column and the selected-total
        ' panel. In plain query mode these stay hidden.
        If _converter Then
            btnGravar.Visible = True
            dvDocumentos.Columns("Selecionar").Visible = True
            pnSelecionado.Visible = True
        End If

        PFormataGridView()

        ' The start date is built as day/"01"/year text: ZeroFill pads PrimeiroDiaAno's result to
        ' 2 digits and the year to 4. The end date is PegaUltimoDiaMes of today.
        dtInicio.Value = ZeroFill(PrimeiroDiaAno(Now), 2) & "/01/" & ZeroFill(Year(Now).ToString, 4)
        dtFim.Value = PegaUltimoDiaMes(Date.Now)


        ' Setting Checked in code does not raise the Click handlers, so the dates just set are not
        ' overwritten with today here.
        optVenc.Checked = True
        optNome.Checked = True

        cboTipo.SelectedIndex = 0
        cboSutuacao.SelectedIndex = 0

        fade_in()
        Maximizar()

        ' tm1 defers focusing txtParametro until after Load, when the form is shown and can take
        ' focus.
        tm1.Enabled = True

        ' DoWork only creates an frmRAreceber1 instance on the worker thread and keeps no
        ' reference to it.
        BackgroundWorker1.RunWorkerAsync()

        Relaciona()


        totalmenteCarregado = True

    End Sub


    ''' <summary>
    ''' Runs once: the timer turns itself off before setting focus.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False

        txtParametro.Focus()

    End Sub

    ''' <summary>
    ''' Each of the three date-basis options (movement, due date, issue date) resets both dates to
    ''' today and requeries. The parameter text is then selected so it can be overtyped at once.
    ''' </summary>
    Private Sub optMov_Click(sender As Object, e As EventArgs) Handles optMov.Click

        dtInicio.Value = FormatDateTime(Date.Now, vbShortDate)
        dtFim.Value = FormatDateTime(Date.Now, vbShortDate)

        Relaciona()

        txtParametro.SelectAll() ' ------------------------> txtParametro.Text
        txtParametro.Focus()
    End Sub

    Private Sub optVenc_Click(sender As Object, e As EventArgs) Handles optVenc.Click

        dtInicio.Value = FormatDateTime(Date.Now, vbShortDate)
        dtFim.Value = FormatDateTime(Date.Now, vbShortDate)

        Relaciona()

        txtParametro.SelectAll() ' ------------------------> txtParametro.Text
        txtParametro.Focus()

    End Sub
    Private Sub optEmis_Click(sender As Object, e As EventArgs) Handles optEmis.Click

        dtInicio.Value = FormatDateTime(Date.Now, vbShortDate)
        dtFim.Value = FormatDateTime(Date.Now, vbShortDate)

        Relaciona()

        txtParametro.SelectAll() ' ------------------------> txtParametro.Text
        txtParametro.Focus()

    End Sub


    ''' <summary>
    ''' The search-field options only return focus to the parameter box. The list is not requeried
    ''' until the text changes or Enter is pressed.
    ''' </summary>
    Private Sub optNome_Click(sender As Object, e As EventArgs) Handles optNome.Click
        txtParametro.SelectAll() ' ------------------------> txtParametro.Text
        txtParametro.Focus()
    End Sub

    Private Sub optCódigo_Click(sender As Object, e As EventArgs) Handles optCódigo.Click
        txtParametro.SelectAll() ' ------------------------> txtParametro.Text
        txtParametro.Focus()
    End Sub
    Private Sub optCPFCNPJ_Click(sender As Object, e As EventArgs) Handles optCPFCNPJ.Click
        txtParametro.SelectAll() ' ------------------------> txtParametro.Text
        txtParametro.Focus()
    End Sub
    Private Sub optIE_Click(sender As Object, e As EventArgs) Handles optIE.Click
        txtParametro.SelectAll() ' ------------------------> txtParametro.Text
        txtParametro.Focus()
    End Sub

    Private Sub optNossoNumero_Click(sender As Object, e As EventArgs) Handles optNossoNumero.Click
        txtParametro.SelectAll() ' ------------------------> txtParametro.Text
        txtParametro.Focus()
    End Sub

    Private Sub optDoc_Click(sender As Object, e As EventArgs) Handles optDoc.Click
        txtParametro.SelectAll() ' ------------------------> txtParametro.Text
        txtParametro.Focus()
    End Sub
    Private Sub optSaldo_Click(sender As Object, e As EventArgs) Handles optSaldo.Click
        txtParametro.SelectAll() ' ------------------------> txtParametro.Text
        txtParametro.Focus()
    End Sub

    Private Sub optValor_Click(sender As Object, e As EventArgs) Handles optValor.Click
        txtParametro.SelectAll() ' ------------------------> txtParametro.Text
        txtParametro.Focus()
    End Sub

    Private Sub optCConta_Click(sender As Object, e As EventArgs) Handles optCConta.Click
        txtParametro.SelectAll() ' ------------------------> txtParametro.Text
        txtParametro.Focus()
    End Sub

    ''' <summary>
    ''' Requires at least one marked row and the Permis02 permission. Unlike the totals scan, this
    ''' loop checks every row and does not stop at a non-positive ID.
    ''' </summary>
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click

        '/-- com check no select
        Dim vEhSelecao As Boolean = False
        For i As Integer = 0 To dvDocumentos.RowCount - 1
            If dvDocumentos.Rows(i).Cells("Selecionar").Value Then
                vEhSelecao = True
                Exit For
            End If
        Next

        If Not vEhSelecao Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Selecionr um Banco.", "Sem selecionar um Banco não tem como gerar um boleto. !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        If Not permissaoUsuario.Rows(0)("Permis02") Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' The form is hidden rather than closed, so it and its field values remain alive after
        ' confirmation.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Fires only when Load enabled it after a failed Permis04 check. It turns itself off and then
    ''' disposes the form.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the boleto path in txtPDF with the file's associated program, after checking that the
    ''' text is not empty and that the file exists.
    ''' </summary>
    Private Sub btnAbrirPDF_Click(sender As Object, e As EventArgs) Handles btnAbrirPDF.Click

        If txtPDF.Text.Trim = "" Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Precisa existir um Boleto emitido para usar este recurso", "Este recurso só irá funcionar caso você tenha emitido um boleto bancário pelo solar.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Exit Sub

        End If

        If File.Exists(txtPDF.Text.Trim) = True Then

            Process.Start(txtPDF.Text.Trim)

        Else

            frmModalGlobal = New Solar.Core.MetroMessageBox("Arquivo não encontrado.", "O Arquivo de Boleto : " & vbLf & txtPDF.Text.Trim & vbNewLine & "Não foi encontrado no caminho especificado.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' The combos requery when focus leaves them and, once loading has finished, whenever their
    ''' value changes.
    ''' </summary>
    Private Sub cboTipo_Leave(sender As Object, e As EventArgs) Handles cboTipo.Leave
        Relaciona()
    End Sub

    Private Sub cboSutuacao_Leave(sender As Object, e As EventArgs) Handles cboSutuacao.Leave
        Relaciona()
    End Sub

    Private Sub cboTipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipo.SelectedIndexChanged

    End Sub

    Private Sub cboSutuacao_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboSutuacao.SelectedValueChanged
        If totalmenteCarregado = True Then
            Relaciona()
        End If

    End Sub

    Private Sub cboTipo_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboTipo.SelectedValueChanged
        If totalmenteCarregado = True Then
            Relaciona()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the start date moves on to the end date and requeries. Enter in the end date keeps
    ''' focus there and requeries.
    ''' </summary>
    Private Sub dtInicio_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
            Relaciona()
        End If
    End Sub
    Private Sub dtFim_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
            Relaciona()
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ImprimirRelacao()
    End Sub
    Private Sub picInfoCoi_MouseHover(sender As Object, e As EventArgs) Handles picInfoCoi.MouseHover

        Dim txtToolTip As String = "Se estiver fazendo a busca por VALOR ou por SALDO digite o valor e pressione ENTER ao final"

        ToolTip1.SetToolTip(picInfoCoi, txtToolTip)

    End Sub
    ''' <summary>
    ''' Every keystroke in the exclusion box requeries, with no minimum length unlike txtParametro.
    ''' Only ObterOperacoesInternasExceptions is caught here.
    ''' </summary>
    Private Sub txtExceto_TextChanged(sender As Object, e As EventArgs) Handles txtExceto.TextChanged
        Try
            Relaciona()
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas a Receber", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub
    Private Sub PictureBox6_MouseHover(sender As Object, e As EventArgs) Handles PictureBox6.MouseHover
        Dim txtToolTip As String = " Quer temover alguma coisa da Busca..." & vbNewLine & "Então Digite PARTE DO NOME da pessoa que deseja remover desta pesquisa."
        ToolTip1.SetToolTip(PictureBox6, txtToolTip)
    End Sub
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub optMov_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optMov.CheckedChanged

    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim FrmR1 As New RPT.Financeiro.Areceber_1.frmRAreceber1


    End Sub


    ''' <summary>
    ''' Marks or clears every row from the top, stopping at the first row whose trimmed Doc text is
    ''' empty. It then recomputes the total and the single-account grouping value with the same
    ''' ID-bounded scan as ClicarNoGrid.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Dim vValor As Double = 0

        Dim vContasRepetidas1 As New List(Of String)
        Dim jaCalculado As Integer = 0

        If CheckBox1.Checked = True Then

            For i As Integer = 0 To dvDocumentos.RowCount - 1

                If dvDocumentos.Rows(i).Cells("Doc").Value.ToString.Trim <> "" Then
                    dvDocumentos.Rows(i).Cells("Selecionar").Value = True
                Else
                    Exit For
                End If

            Next


        Else

            For i As Integer = 0 To dvDocumentos.RowCount() - 1


                If dvDocumentos.Rows(i).Cells("Doc").Value.ToString.Trim <> "" Then
                    dvDocumentos.Rows(i).Cells("Selecionar").Value = False
                Else
                    Exit For
                End If


            Next

        End If
        For i As Integer = 0 To dvDocumentos.RowCount - 1


            If Val(dvDocumentos.Rows(i).Cells("ID").Value) > 0 Then

                If dvDocumentos.Rows(i).Cells("Selecionar").Value Then
                    vValor += dvDocumentos.Rows(i).Cells("Saldo").Value.ToString.isNumero
                    jaCalculado += 1
                    Dim minhaConta As Integer = dvDocumentos.Rows(i).Cells("CClifor").Value
                    If vContasRepetidas1.Contains(minhaConta) Then

                    Else
                        vContasRepetidas1.Add(minhaConta)
                    End If
                End If
            Else
                Exit For
            End If

        Next


        ' As in ClicarNoGrid, a grouping value survives only when the marked rows share exactly
        ' one account. Otherwise, or with nothing marked, it is 0.
        If vContasRepetidas1.Count = 1 Then ' SE  FOR APENAS 1 , JÁ QUE É O QUE DEVE SER AGRUPADO
            If jaCalculado < 1 Then
                VouAgruparOSaldoSelecionadoqueEemumaContaApenas = 0
            Else
                VouAgruparOSaldoSelecionadoqueEemumaContaApenas = FormatNumber(vValor, 2)
            End If
        Else
            VouAgruparOSaldoSelecionadoqueEemumaContaApenas = 0
        End If
        vContasRepetidas1 = Nothing
        GC.Collect()

        txtSelecionado.Text = FormatNumber(vValor, 2)

    End Sub


End Class
