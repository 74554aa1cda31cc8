' Event handlers for a requisition form: vendor lookup, the new/save and edit/save cycles, a total
' discount, the payment dialog, observations, deletion behind a release request, search, printing
' and closing. btnNovo and btnEditar each use their Tag as a two-step state: "nao" opens the data
' panel for input, and "sim" saves through IniciaGravacao or IniciaEdicao. Both read the shared
' retorno field after the call. Timers tm1 and tm2 are one-shot: each disables itself on its first
' tick and then moves focus. The flag blPesquisando separates a loaded document from a new one. It
' decides whether the payment dialog continues with btnNovo or btnEditar, and whether delete and
' print are allowed. Permission flags are read from row 0 of permissaoUsuario (Permis02 new,
' Permis03 edit, Permis04 delete), so that table must hold at least one row.
Imports Key.BLL
Imports Solar.Core
Imports Loguin.Entidades
Imports Key.Entidades
Imports Financeiro.BLL
Imports ChamaBoleto.BLL
Imports Wait.BLL

Partial Public Class FrmRequisicao
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Enter resolves a vendor code from the first five characters of the text. For example, "00012
    ''' JOAO" gives Left 5 = "00012" and Val = 12. The code is then looked up with RelacaoVendedor,
    ''' which is expected to fill dtVendedor. An empty box opens the employee search instead.
    ''' </summary>
    Private Sub txtCVend_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCVend.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim cod As Integer = 0
            If txtCVend.Text.Trim <> "" Then
                Try

                    If (Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCVend.Text.Trim, 5))) > 0 Then
                        cod = (Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCVend.Text.Trim, 5)))
                        RelacaoVendedor(cod)
                        If dtVendedor.Rows.Count > 0 Then
                            ' The text is rewritten as the zero-filled code, two spaces and the
                            ' name, so pressing Enter again parses the same code from the first
                            ' five characters.
                            txtCVend.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtVendedor.Rows(0).Item("CClifor").ToString, 5) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
                        Else
                            ' No matching vendor row: the user is warned and the box is cleared
                            ' for a new entry.
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Este não é um VENDEDOR.", "Para fazer este procedimento você precisa selecionar um funcionário que tenha vínculos na empresa como vendedor." & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", TipoMSG.OK)
                            frmModalGlobal.ShowDialog()
                            txtCVend.Text = ""
                            txtCVend.Enabled = True
                        End If
                        ' tm2 is started whether or not the vendor was found, so focus moves on to
                        ' the next missing field on its tick.
                        tm2.Enabled = True
                    Else
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCVend.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa(TipoPessoa.Funcionario)
                        Else
                            ' Reached when the first five characters do not evaluate to a positive
                            ' number, for example when a name was typed instead of a code.
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes um Vendedor.", TipoMSG.OK)
                            frmModalGlobal.ShowDialog()
                        End If

                    End If
                Catch ex As Exception
                    ' Any exception from the lookup is shown to the user and is not passed on.
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, TipoMSG.Cancelar)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaPessoa(TipoPessoa.Funcionario)
            End If
        End If
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' One-shot timer that returns focus to btnNovo after the form is cleared; it disables itself
    ''' first, so it fires only once per start.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        btnNovo.Focus()
    End Sub

    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        ' Permis02 gates creating a document; without it neither the first nor the saving click
        ' does anything.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis02")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", TipoMSG.OK)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        ' First click with Tag "nao": clear with mode 2, open the data panel and switch the button
        ' to a save role. Print and edit stay disabled until the save completes.
        If btnNovo.Tag = "nao" Then
            LimparControles(True, 2)
            btnNovo.Tag = "sim"
            pnDados.Enabled = True
            tm2.Enabled = True
            btnNovo.Text = "&Salvar"
            btnImprimir.Enabled = False
            Me.TopMost = False
            btnEditar.Enabled = False
        Else
            If btnNovo.Tag = "sim" Then
                ' A zero or non-numeric subtotal triggers a recalculation, so the save does not
                ' store stale totals.
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtSubTotal.Text.Trim) = 0 Then
                    TotalizaItem()
                End If
                ' A document number must already be present in txtDoc; until then saving is
                ' refused and the user is told to wait.
                If txtDoc.Text.Trim = "" Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Aguarde....", "O Sistema está procurando ainda por um número de Documento Disponível em sua base de dados. !!!", TipoMSG.OK)
                    frmModalGlobal.ShowDialog()
                    Exit Sub
                End If
                Try
                    ' Focus is moved onto a label so the input controls lose focus before
                    ' IniciaGravacao reads them. This lets any pending grid or text box edit
                    ' finish first.
                    Label53.Focus()
                    ' The button is disabled during the save to block a second click. Finally
                    ' re-enables it even on failure. Exceptions are swallowed, so a failed save
                    ' leaves the form unchanged with no message here.
                    btnNovo.Enabled = False
                    retorno = IniciaGravacao()
                    If retorno = True Then
                        LimparControles(True, 0)
                        pnDados.Enabled = False
                    End If
                Catch ex As Exception

                Finally
                    btnNovo.Enabled = True
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' One-shot focus chooser. It goes to the first empty field in order: operation combo, then
    ''' client, then the product grid.
    ''' </summary>
    Private Sub tm2_Tick(sender As Object, e As EventArgs) Handles tm2.Tick

        tm2.Enabled = False
        If cboCOi.Text.Trim = "" Then
            cboCOi.Focus()
        Else
            If txtCClifor.Text.Trim = "" Then
                txtCClifor.Focus()
            Else
                Try
                    ' A grid with more than one row already has items, so editing resumes at
                    ' column 8 of the last row.
                    If dgvProdutos.Rows.Count > 1 Then
                        dgvProdutos.CurrentCell = dgvProdutos.Item(8, dgvProdutos.Rows.Count - 1)
                        dgvProdutos.BeginEdit(False)
                        dgvProdutos.Focus()
                        VerificaDadosDataGridProdutosVenda()
                        Exit Sub
                    End If
                Catch ex As Exception

                End Try

                dgvProdutos.Focus()
                Try
                    ' The dv filter CHAVE = 62 selects a setting row whose Dados value 1 means
                    ' entry starts at column 1; any other value, or no row, starts at column 0.
                    ' The filter remains set on dv after this handler.
                    filtro = "CHAVE = 62"
                    dv.RowFilter = filtro
                    If dv.Count > 0 Then
                        If CInt(dv(0).Row("Dados").ToString) = 1 Then
                            dgvProdutos.CurrentCell = dgvProdutos.Item(1, 0)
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
                    ' When positioning throws, for example because the grid has no row 0, a
                    ' product row is added and positioning is retried. The retry reads dv(0)
                    ' without checking Count, and any error there is swallowed.
                    AdicionarProdutoNoGrid(True)
                    Try
                        If CInt(dv(0).Row("Dados").ToString) = 1 Then
                            dgvProdutos.CurrentCell = dgvProdutos.Item(1, 0)
                            dgvProdutos.BeginEdit(False)
                        Else
                            dgvProdutos.CurrentCell = dgvProdutos.Item(0, 0)
                            dgvProdutos.BeginEdit(False)
                        End If
                    Catch exs As Exception

                    End Try
                End Try


                VerificaDadosDataGridProdutosVenda()

            End If
        End If

    End Sub

    Private Sub cboCOi_TextChanged_1(sender As Object, e As EventArgs) Handles cboCOi.TextChanged
    End Sub

    Private Sub txtCVend_TextChanged(sender As Object, e As EventArgs) Handles txtCVend.TextChanged

    End Sub

    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click
        ' Clearing is allowed only while blUsouNumero is False. Afterwards the panel is locked and
        ' tm1 puts focus back on btnNovo.
        If blUsouNumero = False Then
            LimparControles(True, 0)
            pnDados.Enabled = False
            tm1.Enabled = True
        End If
    End Sub

    Private Sub frmRequisicao_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F3 opens the product search and F10 acts as a click on the payment button.
        If e.KeyCode = Keys.F3 Then
            ChamaFormPesquisaProduto(True, False, "")
        End If
        If e.KeyCode = Keys.F10 Then
            btnParcelamento.PerformClick()
        End If
    End Sub

    Private Sub txtVTotal_TextChanged(sender As Object, e As EventArgs) Handles txtVTotal.TextChanged

    End Sub

    ''' <summary>
    ''' Double-clicking a positive total opens the discount dialog. Its base is the current total
    ''' plus the existing total discount, rounded to 2 places; for example, 90,00 + 10,00 gives
    ''' 100,00.
    ''' </summary>
    Private Sub txtVTotal_DoubleClick(sender As Object, e As EventArgs) Handles txtVTotal.DoubleClick
        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtVTotal.Text.Trim) > 0 Then
            Dim oDesconto As New Fiscal.frmDescontoTotal
            Fiscal.frmDescontoTotal.valorOperacao = CDbl(FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtVTotal.Text.Trim) + Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtvDescT.Text.Trim), 2))
            oDesconto.ShowDialog()
            Dim blVDTDiretoNosItens As Boolean = False
            frmModalGlobal = New Solar.Core.MetroMessageBox("Você pode Escolher", "Quer que o desconto seja aplicado na COLUNA DESCONTO ou DIRETAMENTE NO ITEM ?", TipoMSG.SimNao, "COLUNA DESCONTO", "DIRETAMENTE NO ITEM")
            frmModalGlobal.ShowDialog()
            ' A Yes result sets blVDTDiretoNosItens and cuts each unit price. No or any other
            ' result writes the discount into the vDesc column.
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes
                    blVDTDiretoNosItens = True
                Case Windows.Forms.DialogResult.No

            End Select

            ' Only a positive percentage changes the items; cancelling or entering zero leaves the
            ' grid as it was.
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(oDesconto.txtPercent.Text.Trim) > 0 Then

                Dim vDescT As Double = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(oDesconto.txtPercent.Text.Trim)

                ' The loop stops at the first row with no vProd value or an empty CProd, so only
                ' the block of filled rows from the top is changed.
                For i = 0 To dgvProdutos.RowCount - 1
                    If dgvProdutos.Rows(i).Cells("vProd").Value Is Nothing Then
                        Exit For
                    End If
                    If dgvProdutos.Rows(i).Cells("CProd").Value.ToString <> "" Then
                        Dim vProdItem As Double = (Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("qCOM").Value.ToString) * Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("vUnCom").Value.ToString))

                        If Not blVDTDiretoNosItens Then
                            dgvProdutos.Rows(i).Cells("vDesc").Value = "0,00"
                            ' Column mode replaces any earlier item discount with quantity × unit
                            ' price × percent / 100. For example, 3 × 20,00 at 10% gives vDesc
                            ' 6,00.
                            dgvProdutos.Rows(i).Cells("vDesc").Value = FormatNumber(vProdItem * vDescT / 100, 2)
                        Else
                            ' Item mode lowers the unit price by its own percentage. For example,
                            ' 20,00 at 10% gives 18,00, and vDesc is left unchanged.
                            Dim TotalVduCOM As Double = FormatNumber(dgvProdutos.Rows(i).Cells("vUnCom").Value * vDescT / 100, 2)
                            dgvProdutos.Rows(i).Cells("vUnCom").Value = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("vUnCom").Value.ToString) - TotalVduCOM, 2)
                        End If
                        ' The unit margin is recomputed for each changed row, and the totals are
                        ' recomputed once after the loop.
                        Margem_Lucro_Unitaria(dgvProdutos, i)
                    Else
                        Exit For
                    End If
                Next
                TotalizaItem()
            End If
        End If
    End Sub

    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        ' Permis03 gates editing. While a new document is in save mode, editing is blocked and its
        ' button disabled.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", TipoMSG.OK)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If btnNovo.Text = "&Salvar" Then
            btnEditar.Enabled = False
            Exit Sub
        End If
        ' Editing needs a loaded document, which is checked here by the grid having rows.
        If dgvProdutos.Rows.Count = 0 Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não podemos prosseguir.", "Você precisa pesquisar um documento antes de EDITAR !!!", TipoMSG.OK)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        ' Same two-step Tag cycle as btnNovo: "nao" opens the panel and relabels the button, and
        ' "sim" recalculates if needed and saves through IniciaEdicao.
        If btnEditar.Tag = "nao" Then
            btnEditar.Tag = "sim"
            txtCClifor.Focus()
            pnDados.Enabled = True
            btnEditar.Text = "&Salvar"
            btnImprimir.Enabled = False
        Else
            If btnEditar.Tag = "sim" Then
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtSubTotal.Text.Trim) = 0 Then
                    TotalizaItem()
                End If
                retorno = IniciaEdicao()
                If retorno = True Then
                    LimparControles(True, 0)
                    pnDados.Enabled = False
                End If
            End If
        End If
    End Sub


    Private Sub btnParcelamento_Click(sender As Object, e As EventArgs) Handles btnParcelamento.Click

        ' The payment dialog needs a positive total; the wait screen is closed first so the
        ' warning is visible.
        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtVTotal.Text.Trim) <= 0 Then
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Esta certo disso ?", "Seu documento não tem um valor Total !!!", TipoMSG.Cancelar)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Try
            ' A previous payment form that reported data is disposed. If oFormRecebimento is
            ' Nothing, the exception is ignored.
            If oFormRecebimento.temDados Then
                oFormRecebimento.Dispose()
                oFormRecebimento = Nothing
                oFormRecebimento = New Fiscal.frmRecebimento
            End If
        Catch ex As Exception

        End Try

        ' A fresh payment form is created and given the session context, connection, client and
        ' operation tables, document number, issue date and total.
        oFormRecebimento = New Fiscal.frmRecebimento
        Fiscal.frmRecebimento.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        oFormRecebimento.dtConfigGeral = dtConfigGeral
        oFormRecebimento._pathApp = _pathApp
        oFormRecebimento.executavelUninfe = executavelUninfe
        oFormRecebimento.permissaoUsuario = permissaoUsuario
        oFormRecebimento.usuario = usuario
        oFormRecebimento.DadosEmpresaLogada = DadosEmpresaLogada
        oFormRecebimento.LinhaConexao = LinhaConexao
        oFormRecebimento.ShowInTaskbar = True
        ' temDados is reset before showing, so a True value afterwards can only come from the
        ' dialog itself.
        oFormRecebimento.temDados = False
        oFormRecebimento.txtTotal.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtVTotal.Text.Trim), 2)
        oFormRecebimento.txtDoc.Text = txtDoc.Text.Trim
        oFormRecebimento.mskDEmis.Text = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)
        oFormRecebimento.oDtPessoa = dtPessoa
        oFormRecebimento.oDtCoi = dtCOI
        oFormRecebimento.ShowDialog()

        ' When the dialog returns data, the active button is clicked: btnNovo for a new document,
        ' btnEditar for a loaded one. That click saves only if the button's Tag is already "sim";
        ' with "nao" it opens input mode instead.
        If oFormRecebimento.temDados Then
            If blPesquisando = False Then
                btnNovo.PerformClick()
            Else
                btnEditar.PerformClick()
            End If
        End If

    End Sub
    Private Sub btnPbs_Click(sender As Object, e As EventArgs) Handles btnPbs.Click


        ' Observations need at least one product row.
        If dgvProdutos.Rows.Count = 0 Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Veja bem.", "Se não tem nenhum produto lançado em sua relação de Fatura porque quer abrir esta janela ?." & vbCrLf & "Sem produtos não há como prosseguir com sua solicitação.", TipoMSG.OK)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If


        If btnPesquisar.Tag Is "nao" Then
            ' An existing observation form with data is kept unless the user confirms. Yes
            ' replaces it with an empty form, and No returns without showing anything.
            If oFormOBS.temDados Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Escolher SIM irá limpar o Formulário que está querendo abrir. ?", TipoMSG.SimNao)
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.No
                        MyBase.Select()
                        Exit Sub
                    Case Windows.Forms.DialogResult.Yes
                        oFormOBS.Dispose()
                        GC.Collect()
                        oFormOBS = New frmObservacao
                        oFormOBS.txtObsDiversas.Text = ""
                End Select
            Else
                oFormOBS = New frmObservacao

            End If

        End If


        ' obsSt1 collects the non-empty ListaObssT items, one per line, then runs them through
        ' PreparaStringNFe and trims both ends.
        obsSt1 = ""
        For Each item In ListaObssT.Items
            If item.ToString <> "" Then
                obsSt1 += item.ToString.Trim & vbCrLf
            End If
        Next
        obsSt1 = RTrim(LTrim(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(obsSt1)))

        oFormOBS.usuario = usuario
        ' In this state the form is marked as having data and obsCoi is appended to its text. Each
        ' opening in this state appends obsCoi again.
        If btnPesquisar.Tag = "nao" Then

            oFormOBS.temDados = True
            oFormOBS.txtObsDiversas.Text += obsCoi
        End If
        oFormOBS.ShowDialog()
    End Sub

    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        ' Permis04 gates deletion. A loaded document and a Yes confirmation are also required, and
        ' only a No answer stops at the confirmation.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", TipoMSG.OK)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If dgvProdutos.Rows.Count = 0 Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não podemos prosseguir.", "Você precisa pesquisar um documento antes de EXCLUIR !!!", TipoMSG.OK)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", TipoMSG.SimNao)
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.No
                MyBase.Select()
                Exit Sub
        End Select

        ' Only a searched document (blPesquisando) can be deleted. A new unsaved one passes the
        ' checks above but does nothing here.
        If blPesquisando = True Then


            frmModalGlobal = New Solar.Core.MetroMessageBox("Temos um problema.", "Para Excluir / Deletar um documento é necessário liberação por senha" & vbCrLf & "Deseja Abrir pedido de Liberação ?", TipoMSG.SimNao)
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes
                    ' Deletion needs a password release: frmBloqueio gets the session context and
                    ' a reason naming the document. Only LIBERADO = True lets the flow continue.
                    Dim frmLib As New Fiscal.frmBloqueio
                    Fiscal.frmBloqueio.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    frmLib.dtConfigGeral = dtConfigGeral
                    frmLib._pathApp = _pathApp
                    frmLib.executavelUninfe = executavelUninfe
                    frmLib.permissaoUsuario = permissaoUsuario
                    frmLib.usuario = usuario
                    frmLib.DadosEmpresaLogada = DadosEmpresaLogada
                    frmLib.LinhaConexao = LinhaConexao
                    frmLib.ShowInTaskbar = True
                    frmLib.MotivoBloqueio = "SOLICITO LIBERAÇÃO PARA CANCELAR UM DOCUMENTO : " & vbCrLf & "Documento : " & txtDoc.Text.Trim
                    frmLib._Doc = txtDoc.Text.Trim
                    frmLib.ShowDialog()
                    If frmLib.LIBERADO Then
                        frmLib.Dispose()
                        GC.Collect()
                    Else
                        frmLib.Dispose()
                        GC.Collect()
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Não será possível prosseguir.", "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " & vbCrLf & "Você deve resolver o problema para que este processo seja liberado.", TipoMSG.OK)
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                    End If
                Case Windows.Forms.DialogResult.No
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Não será possível prosseguir.", "Existem restrições que estão impedindo sua operação de venda de ser concluída", TipoMSG.OK)
                    frmModalGlobal.ShowDialog()
                    Exit Sub
            End Select


            ''''''''''''''''''' Executa A Exclusao

            ExcluirRegistro()
            ' ExcluirRegistro reports through the shared retorno field. On success the wait screen
            ' is closed, and btnLimpar resets the form if blUsouNumero allows it.
            If retorno = True Then
                Wait.BLL.Wait.Close()
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Documento Cancelado com Sucesso !!!", 0)
                frmModalGlobal.ShowDialog()
                btnLimpar.PerformClick()
            End If

        End If

    End Sub

    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click

        ' The result grid is emptied and the period totals reset to zero before Timer1 starts the
        ' search work.
        Try
            dgNFProcessos.Rows.Clear()
            dgNFProcessos.Refresh()
        Catch ex As Exception

        End Try
        VerificaGrid()
        txtCanceladas.Text = "0,00"
        txtTotalPeriodo.Text = "0,00"
        Timer1.Enabled = True
    End Sub

    Private Sub frmRequisicao_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing asks for confirmation, and No cancels it. With no document number the form is
        ' disposed here; otherwise closing continues normally.
        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Vai mesmo fechar este módulo ?", TipoMSG.SimNao)
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.No
                e.Cancel = True
                MyBase.Select()
                Exit Sub
        End Select
        If txtDoc.Text.Trim = "" Then
            MyBase.Dispose()
            GC.Collect()
            Exit Sub
        End If
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        ' Printing is limited to documents loaded through search.
        If blPesquisando Then
            ImprimirDocumento()
        Else
            frmModalGlobal = New Solar.Core.MetroMessageBox("Buscar um Documento antes.", "Este recurso só está habilitado para documentos já EMITIDOS e autorizados." & vbCrLf & "Então pesquise um documento para iniciar a impressão dele !!!", TipoMSG.OK)
            frmModalGlobal.ShowDialog()
        End If

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

        ' Tab 1 is the search page and focuses the first parameter. The other tab focuses
        ' whichever button is in the middle of an edit cycle.
        If TabControl1.SelectedIndex = 1 Then
            txtParametro1.Focus()
        Else
            If btnEditar.Tag Is "sim" Then
                btnEditar.Focus()
            Else
                btnNovo.Focus()
            End If

        End If

    End Sub

    Private Sub SolarUIButtonRodape3_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape3.Click

        ' The client box Tag steps from "d" to "s" (own clients, with a name prompt) and then to
        ' "ds" (clients by name). At "ds" further clicks change nothing.
        If txtCClifor.Tag Is "d" Then
            txtCClifor.Tag = "s"
            txtCClifor.MEUTipodeCampo = SolarTextBox_.TipoCampo.SeusClientes
            txtCClifor.WaterMarkText = "INFORME O NOME DO CLIENTE"
            txtCClifor.Focus()
            txtCClifor.SelectAll()
        ElseIf txtCClifor.Tag Is "s" Then
            txtCClifor.Tag = "ds"
            txtCClifor.MEUTipodeCampo = SolarTextBox_.TipoCampo.ClientesPornome
        End If
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Relaciona()
    End Sub

    Private Sub txtCVend_Enter(sender As Object, e As EventArgs) Handles txtCVend.Enter


        ' When only the vendor may change the document, the vendor box disables itself on entry so
        ' the vendor cannot be replaced.
        If apenasoVendedorPodealteraroDocumento Then
            txtCVend.Enabled = False
        End If

    End Sub


End Class
