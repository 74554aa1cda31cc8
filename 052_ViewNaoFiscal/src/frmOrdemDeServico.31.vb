' Drives the order-of-service form's main actions through a two-step btnNovo button. The first
' click clears and unlocks the data panel and arms the tm2 timer, which places focus. The second
' click checks restrictions, may collect payment terms in frmRecebimento, calls IniciaGravacao
' and, for a boleto parcel, opens the boleto form. btnLimpar returns the document's edit status to
' NORMAL and resets the form, and Ctrl+L resets edit status in both tables. Double-clicking the
' total spreads a percentage discount over the grid rows; btnNovo.Tag, repetindo, comeceiporaqui,
' oFormRecebimento and frmModalGlobal carry state between these handlers.
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Key.Entidades
Imports Key.DAL
Imports View.Fiscal
Imports Loguin.Entidades
Imports Key.DAL.Cls_ChaveFiscal
Imports GENERIC.DAL.CLS_GENERIC
Imports Financeiro.DAL.Cls_Financeiro
Imports Cadastro.Dal
Imports Vendas.DAL
Imports Vendas.DAL.CLS_NotaFiscal

Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    Private Sub btnNovo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        ' Permis02 in the first permission row gates both starting and saving a document; without
        ' it nothing below runs.
        If Not permissaoUsuario.Rows(0).Item("Permis02") Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        ' When repetindo is set, the new/save toggle is bypassed and the click goes straight to
        ' the save path.
        If repetindo Then

        Else
            ' Tag "nao" means idle, so this click only prepares a blank entry and exits; "sim"
            ' falls through to saving; any other tag value ignores the click.
            If btnNovo.Tag = "nao" Then
                LimparControles(True, 2)

                btnNovo.Tag = "sim"
                pnDados.Enabled = True
                ' tm2 fires once after the panel is enabled to move focus to the first field still
                ' needing input (see tm2_Tick).
                tm2.Enabled = True
                btnNovo.Text = "&Salvar"
                btnImprimir.Enabled = False
                TopMost = False
                btnEditar.Enabled = False
                Exit Sub
            ElseIf btnNovo.Tag = "sim" Then

            Else
                Exit Sub
            End If
        End If

        ' A subtotal that parses to zero triggers a re-total first, so the total passed to
        ' frmRecebimento and saved is current.
        If isNumero(txtSubTotal.Text.Trim) = 0 Then
            TotalizaItem(False)
        End If

        ' An empty document number means none has been reserved yet, and saving waits until one
        ' is.
        If txtDoc.Text.Trim = "" Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Aguarde....", "O Sistema está procurando ainda por um número de Documento Disponível em sua base de dados. !!!", 6, 0)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        'VERIFICAR RESTRIÇÔES BLOQUEIO DO CLIENTE.. E TODO O RESTANTE.
        'SE PODE SEGUIR EM FRENTE..


        Try
            ' Restrictions are checked in two layers. A VerificaRestricoes_1 failure is final,
            ' with its reason shown only when MotivoBloqueio is not blank. A VerificaRestricoes
            ' failure can be lifted through frmBloqueio.
            If VerificaRestricoes_1() = False Then
                If MotivoBloqueio.Trim <> "" Then
                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Temos um problema.", MotivoBloqueio, 6, 0)
                    frmModalGlobal.ShowDialog()
                End If
                Wait.BLL.Wait.Close()
                Exit Sub
            End If
            Dim bv As View.Fiscal.frmBloqueio
            If VerificaRestricoes() = False Then
                'abre form para aprovações..
                frmModalGlobal = New Solar.Core.MetroMessageBox("Temos um problema.", "Existem restrições que estão impedindo sua operação de venda de ser concluída" + vbCrLf + "Deseja ver o motivo e solicitar liberação ?", 5, 0)
                frmModalGlobal.ShowDialog()

                ' Yes opens frmBloqueio with the session context, the block reason and the
                ' document number. Saving continues only if that form comes back with LIBERADO
                ' true; No stops here.
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.No
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Não será possível prosseguir.", "Existem restrições que estão impedindo sua operação de venda de ser concluída", 6, 0)
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                    Case Windows.Forms.DialogResult.Yes
                        bv = New frmBloqueio

                        bv.dt_uninfeEmpresaSelecionada = frmOrdemDeServico.dt_uninfeEmpresaSelecionada
                        bv.dtConfigGeral = dtConfigGeral
                        bv._pathApp = _pathApp
                        bv.executavelUninfe = executavelUninfe
                        bv.permissaoUsuario = permissaoUsuario
                        bv.usuario = usuario
                        bv.DadosEmpresaLogada = DadosEmpresaLogada
                        bv.LinhaConexao = LinhaConexao
                        bv.ShowInTaskbar = True
                        bv.MotivoBloqueio = MotivoBloqueio
                        bv._Doc = txtDoc.Text.Trim
                        bv.ShowDialog()
                        If bv.LIBERADO = True Then
                            bv.Dispose()
                            GC.Collect()
                        Else
                            bv.Dispose()
                            GC.Collect()
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Não será possível prosseguir.", "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " + vbCrLf + "Você deve resolver o problema para que este processo seja liberado.", 6, 0)
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        End If

                End Select
            End If


            Label3.Focus()
            ' Disabling btnNovo blocks a second click while saving; Finally re-enables it whether
            ' the save succeeds, exits early or throws.
            btnNovo.Enabled = False
            ' Payment entry is skipped when parcels were already chosen, or for a COI flagged
            ' AVIsta whose name contains VISTA, or when the first OS type is selected. Otherwise
            ' frmRecebimento opens modally with the total, document, emission date, person and
            ' COI.
            If oFormRecebimento.temDados Then
                'Então Já foi selecionado os pagamentos..
            ElseIf dtCOI.Rows(0).Item("AVIsta") AndAlso oFormRecebimento.temDados = False AndAlso cboCOi.Text.Trim.ToUpper.Contains("VISTA") Then

            ElseIf cboTipoOS.SelectedIndex = 0 Then

            Else
                oFormRecebimento = New Fiscal.frmRecebimento
                oFormRecebimento.dt_uninfeEmpresaSelecionada = frmOrdemDeServico.dt_uninfeEmpresaSelecionada
                oFormRecebimento.dtConfigGeral = dtConfigGeral
                oFormRecebimento._pathApp = _pathApp
                oFormRecebimento.executavelUninfe = executavelUninfe
                oFormRecebimento.permissaoUsuario = permissaoUsuario
                oFormRecebimento.usuario = usuario
                oFormRecebimento.DadosEmpresaLogada = DadosEmpresaLogada
                oFormRecebimento.LinhaConexao = LinhaConexao
                oFormRecebimento.ShowInTaskbar = True


                oFormRecebimento.temDados = False 'Não tem dados de recebimento ainda.
                oFormRecebimento.txtTotal.Text = FormatNumber(isNumero(txtVTotal.Text.Trim), 2)
                oFormRecebimento.txtDoc.Text = txtDoc.Text.Trim
                oFormRecebimento.mskDEmis.Text = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)
                oFormRecebimento.oDtPessoa = frmOrdemDeServico.dtPessoa
                oFormRecebimento.oDtCoi = dtCOI
                oFormRecebimento.ShowDialog()

            End If

            ' Only a successful IniciaGravacao leads to boleto handling and the reset; on failure
            ' the entered data stays on screen.
            retorno = IniciaGravacao()
            If retorno Then
                If oFormRecebimento.temDados Then
                    ' Parcels are scanned until the first row with an empty first cell, and only
                    ' the first boleto parcel opens the boleto form, non-modally. For example,
                    ' rows Dinheiro, Boleto, Boleto, empty open it once, at index 1.
                    For idx = 0 To oFormRecebimento.dgParcelas.Rows.Count - 1

                        If Not oFormRecebimento.dgParcelas.Rows(idx).Cells(0).Value Is Nothing Then
                            If oFormRecebimento.dgParcelas.Rows(idx).Cells("Tipo").Value.ToString.Contains("Boleto") Then

                                ' ATENÇÂO TEM PARCELA BOLETO..CHAMA O FORM DE BOLETO....
                                Wait.BLL.Wait.Show("Aguarde carregando componente Boleto Solar...")
                                ' Any previous boleto form is disposed before a new one is built,
                                ' so the field holds a single instance.
                                If Not oFormChamaBoleto Is Nothing Then
                                    oFormChamaBoleto.Dispose()

                                    oFormChamaBoleto = Nothing
                                    System.GC.Collect()
                                    oFormChamaBoleto = New ChamaBoleto.BLL.frmChamaBoleto
                                Else
                                    oFormChamaBoleto = New ChamaBoleto.BLL.frmChamaBoleto
                                End If
                                oFormChamaBoleto.dt_uninfeEmpresaSelecionada = frmOrdemDeServico.dt_uninfeEmpresaSelecionada
                                oFormChamaBoleto.dtConfigGeral = dtConfigGeral
                                oFormChamaBoleto._pathApp = _pathApp
                                oFormChamaBoleto.executavelUninfe = executavelUninfe
                                oFormChamaBoleto.permissaoUsuario = permissaoUsuario
                                oFormChamaBoleto.usuario = usuario
                                oFormChamaBoleto.DadosEmpresaLogada = DadosEmpresaLogada
                                oFormChamaBoleto.LinhaConexao = LinhaConexao
                                oFormChamaBoleto.ShowInTaskbar = True
                                oFormChamaBoleto._Doc = txtDoc.Text.Trim
                                Wait.BLL.Wait.Close()
                                oFormChamaBoleto.Show()
                                Exit For
                            End If

                        Else
                            Exit For
                        End If

                    Next
                End If


                ' After a successful save, the form is cleared and the panel locked until the next
                ' new-entry click.
                LimparControles(True, 0)
                pnDados.Enabled = False
            End If
        Catch ex As Exception

        Finally
            btnNovo.Enabled = True
        End Try

    End Sub

    Private Sub tm2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm2.Tick
        ' The timer is switched off first so it acts as a one-shot.
        tm2.Enabled = False
        ' Focus goes to the first empty required field: COI, then customer code. Only when both
        ' are filled does focus enter the product grid.
        If cboCOi.Text.Trim = "" Then
            cboCOi.Focus()
            Exit Sub
        End If

        If txtCClifor.Text.Trim = "" Then
            txtCClifor.Focus()
            Exit Sub
        End If

        Try

            ' With more than one grid row, editing resumes at column 8 of the last row and the
            ' grid data is re-checked.
            If dgvProdutos.Rows.Count > 1 Then
                dgvProdutos.CurrentCell = dgvProdutos.Item(8, (dgvProdutos.Rows.Count - 1))
                dgvProdutos.BeginEdit(False)
                dgvProdutos.Focus()
                VerificaDadosDataGridProdutosVenda()
                Exit Sub
            End If
        Catch ex As Exception

        End Try

        dgvProdutos.Focus()
        Try
            ' The dv setting row with CHAVE 62 picks the starting column: Dados 1 starts at column
            ' 2; any other value, or no such row, starts at column 0.
            filtro = "CHAVE = 62"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                If CType(dv.Item(0).Row.Item("Dados").ToString, Integer) = 1 Then
                    dgvProdutos.CurrentCell = dgvProdutos.Item(2, 0)
                    dgvProdutos.BeginEdit(False)
                Else
                    dgvProdutos.CurrentCell = dgvProdutos.Item(0, 0)
                    dgvProdutos.BeginEdit(False)
                End If
            Else
                dgvProdutos.CurrentCell = dgvProdutos.Item(0, 0)
                dgvProdutos.BeginEdit(False)
            End If


        Catch ex As Exception
            ' If positioning throws, for instance when row 0 does not exist yet, a product row is
            ' added and focus retried. Here, Dados 1 selects column 1 instead of 2.
            AdicionarProdutoNoGrid(True, True)
            Try
                If CType(dv.Item(0).Row.Item("Dados").ToString, Integer) = 1 Then
                    dgvProdutos.CurrentCell = dgvProdutos.Item(1, 0)
                    dgvProdutos.BeginEdit(False)
                Else
                    dgvProdutos.CurrentCell = dgvProdutos.Item(0, 0)
                    dgvProdutos.BeginEdit(False)
                End If

            Catch ex2 As Exception

            End Try
        End Try
        VerificaDadosDataGridProdutosVenda()
    End Sub

    Private Sub btnLimpar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        ' While blUsouNumero is set, the clear button has no effect.
        If blUsouNumero Then

        Else
            If txtDoc.Text.Trim <> "" Then
                ' Edit status goes back to NORMAL only when this session started the edit
                ' (comeceiporaqui) and the stored status is EDITAN. Documents beginning with OA
                ' use TMP_DOS; all others use VENDA.
                If btnPesquisar.Tag Is "sim" Then
                    If comeceiporaqui Then
                        Dim vcEdicao As String = VeriricaDocumentoemEDICAO(txtDoc.Text.Trim, IIf(ExtencaoSolar.Left(txtDoc.Text.Trim, 2) = "OA", "TMP_DOS", "VENDA"))
                        If vcEdicao.Trim = "EDITAN" Then
                            Dim vs As Boolean = AlterarStatusEDICAO(txtDoc.Text.Trim, "NORMAL", IIf(ExtencaoSolar.Left(txtDoc.Text.Trim, 2) = "OA", "TMP_DOS", "VENDA"))
                            comeceiporaqui = False
                        End If
                    End If
                End If
            End If

            ' A repeated save still in save mode and not being edited calls
            ' RemoverServicosTecnicoOS with only the document number before the form is cleared.
            If repetindo Then
                If btnNovo.Text = "&Salvar" Then
                    If btnEditar.Text = "&Editar" Then
                        RemoverServicosTecnicoOS("", "", txtDoc.Text.Trim)
                    End If

                End If

            End If
            LimparControles(True, 0)
            pnDados.Enabled = False
            tm1.Enabled = True
        End If

    End Sub

    Private Sub frmPedidoDeVendas_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F3 opens product search and F10 clicks btnParcelamento; both checks run independently of
        ' the Ctrl+L case below.
        If e.KeyCode = Keys.F3 Then
            ChamaFormPesquisaProduto(True, False, "")
        End If

        If e.KeyCode = Keys.F10 Then
            btnParcelamento.PerformClick()
        End If

        Select Case e.KeyData
            Case Keys.L + Keys.Control

                ' AlterarStatusEDICAO is called with an empty document number for TMP_DOS and for
                ' VENDA, and comeceiporaqui is cleared so a later clear does not repeat the
                ' release.
                Dim vsTMP_DOS As Boolean = AlterarStatusEDICAO("", "NORMAL", "TMP_DOS")
                Dim vsVENDA As Boolean = AlterarStatusEDICAO("", "NORMAL", "VENDA")
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Documentos LIBERADOS para EDIÇÃO !!!", 0, 0)
                frmModalGlobal.ShowDialog()
                comeceiporaqui = False
        End Select
    End Sub

    Private Sub txtVTotal_TextChanged(sender As Object, e As System.EventArgs) Handles txtVTotal.TextChanged

    End Sub

    Private Sub txtVTotal_DoubleClick(sender As Object, e As System.EventArgs) Handles txtVTotal.DoubleClick
        If isNumero(txtVTotal.Text.Trim) > 0 Then
            Dim oForm As New frmDescontoTotal
            ' The discount form receives the gross value, the current total plus the existing
            ' total discount; for example 90,00 plus 10,00 gives 100,00.
            frmDescontoTotal.valorOperacao = FormatNumber(isNumero(txtVTotal.Text.Trim) + isNumero(txtvDescT.Text.Trim), 2)
            oForm.ShowDialog()

            Dim isDesconto As Boolean = False
            ' Yes sets isDesconto, which below lowers the unit price itself. No leaves it false,
            ' which writes the discount into the vDesc column.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Você pode Escolher", "Quer que o desconto seja aplicado na COLUNA DESCONTO ou DIRETAMENTE NO ITEM ?", 5, 0, "COLUNA DESCONTO", "DIRETAMENTE NO ITEM")
            frmModalGlobal.ShowDialog()

            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes
                    isDesconto = True
                Case Windows.Forms.DialogResult.No
            End Select

            ' Only a positive percentage is applied, row by row, stopping at the first row whose
            ' vProd is Nothing or whose CProd is empty.
            If isNumero(oForm.txtPercent.Text.Trim) > 0 Then
                Dim valorPercent As Double = isNumero(oForm.txtPercent.Text.Trim)
                For id As Integer = 0 To dgvProdutos.RowCount - 1
                    If dgvProdutos.Rows(id).Cells("vProd").Value Is Nothing Then
                        Exit For
                    End If
                    If dgvProdutos.Rows(id).Cells("CProd").Value.ToString = "" Then
                        Exit For
                    End If
                    Dim VordemTotalItem As Double = isNumero(dgvProdutos.Rows(id).Cells("qCOM").Value.ToString) * isNumero(dgvProdutos.Rows(id).Cells("vUnCom").Value.ToString)
                    If isDesconto = False Then
                        dgvProdutos.Rows(id).Cells("vDesc").Value = "0,00"
                        ' The item discount replaces any earlier one rather than adding to it;
                        ' quantity 3 at unit 20,00 with 10% gives 6,00.
                        dgvProdutos.Rows(id).Cells("vDesc").Value = FormatNumber(((VordemTotalItem) * valorPercent) / 100, 2)
                    Else
                        ' The unit price is reduced by the rounded percentage, so 20,00 at 10%
                        ' becomes 18,00, and quantity is untouched.
                        Dim VvDescontoUnitatio As Double = FormatNumber((dgvProdutos.Rows(id).Cells("vUnCom").Value * valorPercent) / 100, 2)
                        dgvProdutos.Rows(id).Cells("vUnCom").Value = FormatNumber(isNumero(dgvProdutos.Rows(id).Cells("vUnCom").Value.ToString) - VvDescontoUnitatio, 2)
                    End If

                    ' Each changed row's margin is recalculated, and after the loop TotalizaItem
                    ' rebuilds the totals from the new values.
                    Margem_Lucro_Unitaria(dgvProdutos, id)
                Next
                TotalizaItem(False)
            End If
        End If
    End Sub
End Class
