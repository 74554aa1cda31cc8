' Event handlers for the service-order form, arranged around its tabs. Switching tabs clears
' controls and reloads the list for the chosen tab. Clicks on the OSA document grid tick a
' "fechar" cell and add that document's products to, or remove them from, the shared table
' dtProdutosDGVOSa, which feeds the products grid. Typing in the search boxes reloads the service
' lists once the text reaches a minimum length read through the shared DataView dv. Other handlers
' write configuration keys and then reload dtConfigGeral, so later reads see the new values.
Imports Solar
Imports Solar.Core
Imports Loguin.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports RPT.Vendas.Generic
Imports Loguin.Entidades
Imports Key.EmpresaBLL
Imports Key.BLL
Imports Cadastro.BLL
Imports View.Financeiro


Partial Public Class frmOrdemDeServico
    Inherits Form


    ''' <summary>
    ''' Each branch sets its date range to the first and last day of the current month, selects the
    ''' first filter option, clears the search text and totals, starts a focus timer and reloads its
    ''' list. For a date in March, the start becomes March 1 and the end becomes the last day of
    ''' March.
    ''' </summary>
    Private Sub TabControlMais_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControlMais.SelectedIndexChanged
        If TabControlMais.SelectedIndex = 0 Then
            dtIniS.Value = FormatDateTime(PrimeiroDiaMes(Date.Now), vbShortDate)
            ' The end date is taken from the start date set on the line above, so these two lines
            ' must stay in this order.
            dtFinS.Value = FormatDateTime(UltimoDiaMes(dtIniS.Value), vbShortDate)
            cboFiltroSituacaoS.SelectedIndex = 0
            optNTec.Checked = True
            txtCriterioS.Text = ""
            chkCanceladasS.Checked = False
            ' Timer4_Tick turns the timer off and focuses dtIniS, so the focus moves only after
            ' this handler and the reload have finished.
            Timer4.Enabled = True
            txtVTotSSNC.Text = "0,00"
            txtVTotSSC.Text = "0,00"
            txtVTotSS.Text = "0,00"
            relacionaServicosTecnico(Nothing, Nothing)
        ElseIf TabControlMais.SelectedIndex = 1 Then
            dtIniV.Value = FormatDateTime(PrimeiroDiaMes(Date.Now), vbShortDate)
            dtFinV.Value = FormatDateTime(UltimoDiaMes(dtIniV.Value), vbShortDate)
            cboFiltrarV.SelectedIndex = 0
            optPlacaV.Checked = True
            txtCriterioV.Text = ""
            Timer5.Enabled = True
            txtVTotSv.Text = "0,00"
            relacionaServicosVeiculo()
        End If
    End Sub

    ''' <summary>
    ''' Before the new tab loads, technician services tied to the current document are removed, but
    ''' only when repetindo is set, the form is in new-document mode (btnNovo shows "&amp;Salvar")
    ''' and no edit is in progress. Each tab index then clears the controls and runs that tab's own
    ''' listing.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If repetindo = True Then
            If btnNovo.Text = "&Salvar" Then
                If btnEditar.Text = "&Editar" Then
                    RemoverServicosTecnicoOS("", "", txtDoc.Text.Trim)
                End If
            End If
        End If
        If TabControl1.SelectedIndex = 1 Then
            txtParametro1.Focus

            LimparControles(False, 0)
            ' Button9_Click is called directly, so cboFiltrar decides which listing runs, just as
            ' a real click would.
            Me.Button9_Click(Nothing, Nothing)
        ElseIf TabControl1.SelectedIndex = 0 Then

            If btnEditar.Tag Is "sim" Then
                btnEditar.Focus()
            Else
                btnNovo.Focus()
            End If

        ElseIf TabControl1.SelectedIndex = 2 Then

            txtParametro2.Focus

            LimparControles(False, 0)
            Button1_Click(Nothing, Nothing)

        ElseIf TabControl1.SelectedIndex = 3 Then

            LimparControles(False, 0)
            ' The handler is called directly because setting SelectedIndex raises
            ' SelectedIndexChanged only when the index actually changes. If the inner tab was
            ' already 0, this call is the only reload. If it was another tab, the next line raises
            ' the event again and the list reloads a second time.
            TabControlMais_SelectedIndexChanged(sender, New EventArgs())
            TabControlMais.SelectedIndex = 0 '' Relaciona
        End If
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ' Index 1 runs Relaciona. Every other index, including -1 when nothing is selected, runs
        ' RelacionaOSAX.
        If cboFiltrar.SelectedIndex = 1 Then
            Relaciona()
        Else
            RelacionaOSAX()
        End If
    End Sub

    ''' <summary>
    ''' The picture's Tag switches between "p" and "v". With "p", the user confirms, the vehicle
    ''' search opens and the Tag becomes "v". With "v", the user confirms, and the Tag and image go
    ''' back to "p". Answering No in either prompt leaves everything as it was.
    ''' </summary>
    Private Sub picVeiculosClientes_Click(sender As Object, e As EventArgs) Handles picVeiculosClientes.Click
        If picVeiculosClientes.Tag = "p" Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Veículo/Bem vinculado a esta O.S.?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case DialogResult.No
                    Me.Select()
                    Exit Sub
            End Select
            ChamaFormPesquisaVeiculoCliente()
            picVeiculosClientes.Tag = "v"
            ' The plate is read from _Veiculo after the search returns. It is appended only when
            ' the observation text does not already contain "PLACA" (a case-sensitive check), so
            ' picking a vehicle again does not add a second plate.
            If _Veiculo.Placa <> "" Then
                If Not txtObsDiversas_1.Text.Trim.ToString.Contains("PLACA") Then
                    txtObsDiversas_1.Text += " PLACA : " & _Veiculo.Placa
                End If
            End If
        ElseIf picVeiculosClientes.Tag = "v" Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Veículo/Bem vinculado desta O.S.?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case DialogResult.No
                    Me.Select()
                    Exit Sub
            End Select
            picVeiculosClientes.Tag = "p"
            picVeiculosClientes.Image = My.Resources.car_insurance
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the OSA products table from scratch. The grid is unbound and its rows cleared.
    ''' dtProdutosDGVOSa is then rebuilt from the grid's columns, so its schema matches the grid,
    ''' and finally RelacionaOSA reloads the document list.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        dtProdutosDGVOSa.Clear()
        ' A bound DataGridView throws on Rows.Clear, so the data source is removed first. Any
        ' exception from the clear below is still ignored.
        dgProdutosOSa.DataSource = Nothing

        ' After this assignment, and the one that assigns back further down, both fields refer to
        ' the same grid object.
        dgProdutosOSa = dgvProdutosTMPOSa
        Try
            dgProdutosOSa.Rows.Clear()
        Catch ex As Exception

        End Try

        dgProdutosOSa.Refresh()
        ' The rows that gridOSa_CellClick adds and removes go into this table, so its columns must
        ' match the grid's.
        dtProdutosDGVOSa = GetDataTableFromDataGridView(dgProdutosOSa)

        dgvProdutosTMPOSa = dgProdutosOSa
        RelacionaOSA()
    End Sub

    ''' <summary>
    ''' Writes 1 or 0 into configuration key "567" to match the checkbox, then reloads dtConfigGeral
    ''' so later reads see the change. A failed write throws out of the click handler. dv is not
    ''' rebuilt here, so it still views the table it was created on.
    ''' </summary>
    Private Sub chkUltimosValores_Click(sender As Object, e As EventArgs) Handles chkUltimosValores.Click
        Dim _AlterarValorKey_SysBo As New Key.BLL.AlterarValorKey_SysBo
        Dim status_ As Boolean
        status_ = _AlterarValorKey_SysBo.AlterarValorKey_Sys(If(chkUltimosValores.Checked = True, 1, 0), "567")
        If status_ = False Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        Else
            Dim _ObterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo
            dtConfigGeral = New DataTable
            dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave("", "")
            _ObterValorChaveConfigBo = Nothing
        End If
        _AlterarValorKey_SysBo = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' The image is restored according to the current Tag. A Tag other than "v" or "p" leaves the
    ''' image unchanged.
    ''' </summary>
    Private Sub picVeiculosClientes_MouseLeave(sender As Object, e As EventArgs) Handles picVeiculosClientes.MouseLeave
        If picVeiculosClientes.Tag = "v" Then
            picVeiculosClientes.Image = My.Resources.car_insurance
        End If
        If picVeiculosClientes.Tag = "p" Then
            picVeiculosClientes.Image = My.Resources.car_insurance__1_
        End If
    End Sub

    Private Sub dtFim2_ValueChanged(sender As Object, e As EventArgs) Handles dtFim2.ValueChanged
    End Sub

    Private Sub txtNVend2__TextChanged(sender As Object, e As EventArgs) Handles txtNVend2_.TextChanged
    End Sub

    ''' <summary>
    ''' Shared by several search options on the OSA tab. The parameter box gets focus with its text
    ''' selected, so the next keystrokes replace the old criterion.
    ''' </summary>
    Private Sub optValor_Click(sender As Object, e As EventArgs) Handles optValor.Click, optNomeCli.Click, RadioButton4.Click, CheckBox1.Click, RadioButton5.Click, optOSA.Click
        txtParametro2.Focus()
        txtParametro2.SelectAll()
    End Sub


    ''' <summary>
    ''' Handles only column 6, the "fechar" checkbox. The new checked state comes from the
    ''' FODENDOGRID flag and the cell's current value. The document's products are then loaded: a
    ''' checked document adds its products to dtProdutosDGVOSa, and an unchecked one removes the
    ''' rows whose Doc matches it.
    ''' </summary>
    Private Sub gridOSa_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridOSa.CellClick
        Dim valor_ As Boolean = False
        ' Ignores the header row (-1), the new-row placeholder and the row-header column (-1).
        If (Not (e.RowIndex >= 0) OrElse gridOSa.Rows(e.RowIndex).IsNewRow) OrElse e.ColumnIndex < 0 Then
            Exit Sub
        End If

        If Not (e.ColumnIndex = 6) Then
            Exit Sub
        End If
        qRowSelecionada = e.RowIndex

        If e.ColumnIndex = 6 Then
            ' valor_ is reassigned in each branch below, so from here on it holds the cell's new
            ' state, not the value it had before the click.
            valor_ = gridOSa.Rows(e.RowIndex).Cells("fechar").Value
            If FODENDOGRID = True Then
                gridOSa.Rows(e.RowIndex).Cells("fechar").Value = True
                valor_ = True
            ElseIf FODENDOGRID = False OrElse valor_ = True Then
                gridOSa.Rows(e.RowIndex).Cells("fechar").Value = False
                valor_ = False
                FODENDOGRID = Nothing
            Else
                gridOSa.Rows(e.RowIndex).Cells("fechar").Value = True
                valor_ = True
            End If
        End If


        ' The products grid stays unbound unless the query below returns rows, so a document with
        ' no products leaves the grid empty.
        dgProdutosOSa.DataSource = Nothing


        Dim _codigoDoc As String = Me.gridOSa.Rows(e.RowIndex).Cells("DocOSa").Value.ToString()
        _ObterRelacaoProdutosDocumentoOSABo = New Vendas.BLL.ObterRelacaoProdutosDocumentoOSABo
        RelacionaOSA_VARIAVEL(_codigoDoc)

        VerificaGridgridProdutosOSa()

        Dim _DTRelacao As New DataTable
        Try
            ' The products are fetched for this document code within the dtInicio2–dtFim2 date
            ' range. All the other arguments are passed as zero, empty or False.
            _DTRelacao = _ObterRelacaoProdutosDocumentoOSABo.ObterRelacaoProdutosDocumentos(_codigoDoc, dtInicio2.Value, dtFim2.Value, 0, 0, 0, 0, 0, "", "", False)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The business object is released here, so the next click must create a new one, as
            ' the code above does.
            _ObterRelacaoProdutosDocumentoOSABo = Nothing
            GC.Collect()

            If _DTRelacao.Rows.Count > 0 Then
                dgProdutosOSa.DataSource = Nothing

                If valor_ = True Then
                    ' The new products are appended, then the grid is bound again to the shared
                    ' table.
                    AdicionarProdutoNoGridOSA(_DTRelacao)
                    dgProdutosOSa.DataSource = dtProdutosDGVOSa
                Else
                    If e.ColumnIndex = 6 Then
                        Dim existe As Boolean = False
                        ' In VB the For bound is read once, so the loop runs as many times as
                        ' there were rows at the start. Each pass removes the first row matching
                        ' the clicked document. With 5 rows, 3 of them for document "10", passes
                        ' 1–3 remove those rows and passes 4–5 find nothing.
                        If dtProdutosDGVOSa.Rows.Count > 0 Then
                            existe = True
                            Dim i As Integer = 0
                            For i = 0 To dtProdutosDGVOSa.Rows.Count - 1
                                Dim dr() As DataRow
                                dr = dtProdutosDGVOSa.Select("Doc='" & gridOSa.Rows(e.RowIndex).Cells("DocOSA").Value.ToString.Trim & "'")
                                If dr.Count > 0 Then
                                    dtProdutosDGVOSa.Rows.Remove(dr(0))
                                End If
                            Next
                        Else
                            If dtProdutosDGVOSa IsNot Nothing Then
                                If dtProdutosDGVOSa.Rows.Count > 0 Then
                                    Dim i As Integer = 0
                                    For i = 0 To dtProdutosDGVOSa.Rows.Count - 1
                                        Dim dr() As DataRow
                                        dr = dtProdutosDGVOSa.Select("Doc='" & gridOSa.Rows(e.RowIndex).Cells("DocOSA").Value.ToString.Trim & "'")
                                        If dr.Count > 0 Then
                                            dtProdutosDGVOSa.Rows.Remove(dr(0))
                                        End If
                                    Next
                                End If
                            End If
                        End If

                        ' existe is True only when the table had rows before the removal.
                        If existe = True Then
                            dgProdutosOSa.DataSource = dtProdutosDGVOSa
                        Else
                            dgvProdutos.DataSource = dtProdutosDGVOSa
                        End If
                    End If
                End If

                VerificaGridgridProdutosOSa()

            End If
        End Try
        ' When agora is set, FODENDOGRID is cleared after every click, so a forced state applies
        ' to one click only.
        If agora = True Then
            FODENDOGRID = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Handles only column 7, the "FecharPOSA" checkbox, using the same flag pattern with
    ''' FODENDOGRID_POSA. A product line stays ticked only if isNumero reads its vTotOSA as greater
    ''' than zero; a line with "0,00" is unticked again at once. VerificaGridgridProdutosOSa runs in
    ''' Finally, so it runs after every click that passes the guard, even if an error occurred.
    ''' </summary>
    Private Sub dgProdutosOSa_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgProdutosOSa.CellClick
        If (Not (e.RowIndex >= 0) OrElse dgProdutosOSa.Rows(e.RowIndex).IsNewRow) OrElse e.ColumnIndex < 0 Then
            Exit Sub
        End If


        Try
            If e.ColumnIndex = 7 Then
                Dim valor_ As Boolean = dgProdutosOSa.Rows(e.RowIndex).Cells("FecharPOSA").Value
                If FODENDOGRID_POSA = True Then
                    dgProdutosOSa.Rows(e.RowIndex).Cells("FecharPOSA").Value = True
                    If isNumero(dgProdutosOSa.Rows(e.RowIndex).Cells("vTotOSA").Value.ToString()) <= 0 Then
                        dgProdutosOSa.Rows(e.RowIndex).Cells("FecharPOSA").Value = False
                    End If
                ElseIf FODENDOGRID_POSA = False OrElse valor_ = True Then
                    dgProdutosOSa.Rows(e.RowIndex).Cells("FecharPOSA").Value = False
                    FODENDOGRID_POSA = Nothing
                Else
                    dgProdutosOSa.Rows(e.RowIndex).Cells("FecharPOSA").Value = True
                    If isNumero(dgProdutosOSa.Rows(e.RowIndex).Cells("vTotOSA").Value.ToString()) <= 0 Then
                        dgProdutosOSa.Rows(e.RowIndex).Cells("FecharPOSA").Value = False
                    End If
                End If
            End If
            If agora_POSA = True Then
                FODENDOGRID_POSA = Nothing
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            VerificaGridgridProdutosOSa()
        End Try

    End Sub

    ''' <summary>
    ''' Handling this event stops the DataGridView from showing its default data-error dialog. The
    ''' empty body discards the error.
    ''' </summary>
    Private Sub dgvProdutos_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvProdutos.DataError
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears the client, COI, document and seller fields before IniciaConversao. Each table is
    ''' emptied before it is replaced, so any other reference to the old table object also sees it
    ''' empty.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        txtCClifor.Text = ""
        cboCOi.Text = ""
        dtCOI.Clear()
        dtCOI = New DataTable
        txtDoc.Text = ""
        dtEmissao.Value = FormatDateTime(Now, vbShortDate)

        dtPessoa.Clear()
        dtPessoa = New DataTable

        dtVendedor.Clear()
        dtVendedor = New DataTable

        IniciaConversao()
    End Sub

    Private Sub dgProdutosOSa_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgProdutosOSa.DataError
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Index 0 hides the installment button. Any other index, including -1, shows it.
    ''' </summary>
    Private Sub cboTipoOS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipoOS.SelectedIndexChanged
        Dim index As Integer = cboTipoOS.SelectedIndex
        Select Case index
            Case 0
                btnParcelamento.Visible = False
            Case Else
                btnParcelamento.Visible = True
        End Select
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        ' The timer disables itself first, so LimpaConversao runs once each time the timer is
        ' enabled.
        Timer3.Enabled = False
        LimpaConversao(True)
    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        Timer4.Enabled = False

        dtIniS.Focus()
    End Sub

    Private Sub txtCVend_Enter(sender As Object, e As EventArgs) Handles txtCVend.Enter
        ' The field is locked on entry, so once the flag is set, the first attempt to enter the
        ' seller code disables the control.
        If apenasoVendedorPodealteraroDocumento = True Then
            txtCVend.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' The minimum length comes from the "Dados" column of the configuration row with CHAVE = 61.
    ''' If "Dados" is "3", typing "ab" does nothing, "abc" reloads, and clearing the box reloads the
    ''' full list. If that row is missing, the minimum is 0 and every change reloads. Only
    ''' ObterOperacoesInternasExceptions is caught here.
    ''' </summary>
    Private Sub txtCriterioS_TextChanged(sender As Object, e As EventArgs) Handles txtCriterioS.TextChanged
        Try
            Dim QtdeCaracteresQueRelaciona As Integer = 0
            filtro = "CHAVE = 61"

            ' The shared dv keeps this row filter after the handler returns, so any code that uses
            ' dv later must set its own filter.
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                QtdeCaracteresQueRelaciona = dv(0).Row.Item("Dados").ToString
            End If
            If txtCriterioS.Text.Trim.Length >= QtdeCaracteresQueRelaciona OrElse txtCriterioS.Text.Trim.Length = 0 Then
                relacionaServicosTecnico(Nothing, Nothing)
            End If
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Serviços Feitos por Técnicos", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro1.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same key 61 minimum length as the technician search, but reloads the vehicle list.
    ''' </summary>
    Private Sub txtCriterioV_TextChanged(sender As Object, e As EventArgs) Handles txtCriterioV.TextChanged

        Try
            Dim QtdeCaracteresQueRelaciona As Integer = 0
            filtro = "CHAVE = 61"

            dv.RowFilter = filtro
            If dv.Count > 0 Then
                QtdeCaracteresQueRelaciona = dv(0).Row.Item("Dados").ToString
            End If
            If txtCriterioV.Text.Trim.Length >= QtdeCaracteresQueRelaciona OrElse txtCriterioV.Text.Trim.Length = 0 Then
                relacionaServicosVeiculo()
            End If
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Serviços Feitos à Veículos", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro1.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    Private Sub optNServV_Click(sender As Object, e As EventArgs) Handles optNCliforV.Click, optNServV.Click, optNVeicV.Click, optPlacaV.Click, optValorV.Click
        txtCriterioV.Focus()
    End Sub

    Private Sub optNTec_Click(sender As Object, e As EventArgs) Handles optNCliforS.Click, optNTec.Click, optNServS.Click, optNVeicS.Click, optValorS.Click
        txtCriterioS.Focus()
    End Sub

    ''' <summary>
    ''' Pressing Enter in the start date moves to the end date. Pressing Enter there runs the search
    ''' and then focuses the criterion box.
    ''' </summary>
    Private Sub dtIniS_KeyDown(sender As Object, e As KeyEventArgs) Handles dtIniS.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFinS.Focus()
        End If
    End Sub

    Private Sub dtIniv_KeyDown(sender As Object, e As KeyEventArgs) Handles dtIniV.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFinV.Focus()
        End If
    End Sub


    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        relacionaServicosTecnico(Nothing, Nothing)

    End Sub

    Private Sub dtFinS_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFinS.KeyDown
        If e.KeyCode = Keys.Enter Then


            ' The list runs before the focus moves, so the criterion box receives focus with
            ' results already shown.
            Button3_Click(Nothing, Nothing)

            txtCriterioS.Focus()
        End If
    End Sub

    Private Sub dtFinv_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFinV.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button4_Click(Nothing, Nothing)
            txtCriterioV.Focus()
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        relacionaServicosVeiculo()
    End Sub

    ''' <summary>
    ''' An empty services grid raises an exception, so control jumps to the Catch block, which
    ''' closes the wait window before showing the message. Finally closes the window on every path.
    ''' </summary>
    Private Sub btnImprimirConciliacao_Click(sender As Object, e As EventArgs) Handles btnImprimirConciliacao.Click
        Try
            Wait.BLL.Wait.Show("Aguarde... Carregando Relatório.")

            If dgServicos.Rows.Count <= 0 Then
                Throw New Exception("Não Existem dados Para impressão.")
            End If

            PreparaRelatorioServicosTecnico()
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs only when document data exists and the receiving form already reports temDados.
    ''' Configuration, connection, user and company data are copied into that form before it opens
    ''' as a modal dialog. The document values passed are the total formatted to two decimals, the
    ''' document code and the short-form issue date.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If dsDadosDocumento IsNot Nothing Then

            If oFormRecebimento.temDados Then
                View.Fiscal.frmRecebimento.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                oFormRecebimento.dtConfigGeral = dtConfigGeral
                oFormRecebimento._pathApp = _pathApp
                oFormRecebimento.executavelUninfe = executavelUninfe
                oFormRecebimento.permissaoUsuario = permissaoUsuario
                oFormRecebimento.usuario = usuario
                oFormRecebimento.DadosEmpresaLogada = DadosEmpresaLogada
                oFormRecebimento.LinhaConexao = LinhaConexao

                oFormRecebimento.ShowInTaskbar = True
                oFormRecebimento.temDados = True
                ' isNumero turns the total text into a number before formatting, so for example
                ' "1.234,5" is shown as "1.234,50" under a comma-decimal culture.
                oFormRecebimento.txtTotal.Text = FormatNumber(isNumero(txtVTotal.Text.Trim), 2)
                oFormRecebimento.txtDoc.Text = txtDoc.Text.Trim
                oFormRecebimento.oDtPessoa = dtPessoa
                oFormRecebimento.oDtCoi = dtCOI
                oFormRecebimento.mskDEmis.Text = FormatDateTime(dtEmissao.Value, vbShortDate)

                oFormRecebimento.ShowDialog()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Leaving the situation combo reloads the technician services list with the chosen situation.
    ''' </summary>
    Private Sub cboFiltroSituacaoS_Leave(sender As Object, e As EventArgs) Handles cboFiltroSituacaoS.Leave
        relacionaServicosTecnico(Nothing, Nothing)
    End Sub

    Private Sub cboManterPadrao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboManterPadrao.SelectedIndexChanged

    End Sub

    Private Sub dgNFProcessos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgNFProcessos.CellContentClick

    End Sub

    ''' <summary>
    ''' Saves the choice as configuration key 630 ("MANTER PADRÃO DA IMPRESSÃO"). dv is filtered to
    ''' that key to check whether it exists. Indices 1 and 2 insert the key with that value, or
    ''' update it if it already exists; any other index does nothing. A failed insert shows a
    ''' message asking for the key to be added manually, while a failed update throws.
    ''' </summary>
    Private Sub cboManterPadrao_Leave(sender As Object, e As EventArgs) Handles cboManterPadrao.Leave
        filtro = "CHAVE = 630"
        dv.RowFilter = filtro
        Dim _adicionado As Boolean = False
        If dv.Count > 0 Then
            _adicionado = True
        End If
        If cboManterPadrao.SelectedIndex = 1 Then
            If _adicionado = False Then

                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim status_ As Boolean
                status_ = _IncluirKey_SysBo.IncluirKey_SysBo(630, "MANTER PADRÃO DA IMPRESSÃO", "1", False)
                If status_ = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 630", "MANTER PADRÃO DA IMPRESSÃO" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    ' manterPadrao is assigned here on the insert path. After the insert,
                    ' dtConfigGeral is reloaded and dv rebuilt on top of it.
                    manterPadrao = 1
                    Dim _ObterValorChaveConfigBo As New ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave("", "")
                    _ObterValorChaveConfigBo = Nothing
                    GC.Collect()
                    ' The new DataView has no RowFilter, so code that reads dv afterwards starts
                    ' from the whole configuration table.
                    dv = New DataView(dtConfigGeral)

                End If

            Else
                Dim _AlterarValorKey_SysBo As New AlterarValorKey_SysBo
                Dim status_ As Boolean
                ' The update path reloads dtConfigGeral but keeps the existing dv, which still has
                ' the CHAVE = 630 filter set above.
                status_ = _AlterarValorKey_SysBo.AlterarValorKey_Sys(1, 630)
                If status_ = False Then
                    Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                Else
                    Dim _ObterValorChaveConfigBo As New ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave("", "")
                    _ObterValorChaveConfigBo = Nothing
                End If
                _AlterarValorKey_SysBo = Nothing
                GC.Collect()
            End If
        ElseIf cboManterPadrao.SelectedIndex = 2 Then
            If _adicionado = False Then

                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim status_ As Boolean
                status_ = _IncluirKey_SysBo.IncluirKey_SysBo(630, "MANTER PADRÃO DA IMPRESSÃO", "2", False)
                If status_ = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 630", "MANTER PADRÃO DA IMPRESSÃO" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    ' Same insert path as above, storing value 2.
                    manterPadrao = 2
                    Dim _ObterValorChaveConfigBo As New ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave("", "")
                    _ObterValorChaveConfigBo = Nothing
                    GC.Collect()
                    dv = New DataView(dtConfigGeral)

                End If

            Else
                Dim _AlterarValorKey_SysBo As New AlterarValorKey_SysBo
                Dim status_ As Boolean
                status_ = _AlterarValorKey_SysBo.AlterarValorKey_Sys(2, 630)
                If status_ = False Then
                    Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                Else
                    Dim _ObterValorChaveConfigBo As New ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave("", "")
                    _ObterValorChaveConfigBo = Nothing
                End If
                _AlterarValorKey_SysBo = Nothing
                GC.Collect()
            End If

        End If

    End Sub
End Class
