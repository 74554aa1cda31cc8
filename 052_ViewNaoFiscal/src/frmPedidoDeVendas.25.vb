' Holds the keyboard shortcuts, total-discount, edit/save, installment and observation handlers of
' the sales order form. Editing takes two clicks on btnEditar: with Tag "nao" it marks the
' document "EDITAN" and unlocks the data panel; with Tag "sim" it runs restriction checks, may ask
' for a password release through frmBloqueio, makes sure oFormRecebimento holds a payment
' schedule, then calls IniciaEdicao and clears the form. btnParcelamento, also reachable by F10,
' rebuilds that schedule and then clicks btnNovo or btnEditar to carry on saving. The handlers
' share oFormRecebimento, frmModalGlobal (its DialogResult is read after each prompt),
' comeceiporaqui and the Tag and Text of the buttons.
Imports View.Fiscal.frmBuscaFiscal
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Key.BLL
Imports Key.Entidades
Imports View.Cadastros
Imports VIew.Fiscal.uc.ucRelacaoCalculosFiscais
Imports View.Fiscal
Imports View.Financeiro
Imports ChamaBoleto.BLL
Imports Financeiro.BLL

Partial Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form-level shortcuts: F3 opens product search, F10 runs the installment button as if
    ''' clicked, and Ctrl+L resets the edit status. KeyCode is tested for the single keys and
    ''' KeyData for the Ctrl combination, because KeyData also carries the modifier bits.
    ''' </summary>
    Private Sub frmPedidoDeVendas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        Me.KeyDown
        If e.KeyCode = 114 Then ' 114 a partir de 0 é a f3  
            Call ChamaFormPesquisaProduto(True, False, "")
        End If


        If e.KeyCode = Keys.F10 Then
            Me.btnParcelamento.PerformClick()
        End If

        Select Case e.KeyData
            Case Keys.Control Or Keys.L
                Dim l As Boolean = False
                ' Passes an empty document with status "NORMAL" for kind "VENDA", so the status
                ' change is not tied to the document on screen.
                l = AlterarStatusEDICAO("", "NORMAL", "VENDA")
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Documentos LIBERADOS para EDIÇÃO !!!")
                frmModalGlobal.ShowDialog()
                ' Clears the flag that btnEditar_Click sets to True when it enters edit mode.
                comeceiporaqui = False
        End Select
    End Sub


    Private Sub txtVTotal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVTotal.TextChanged


    End Sub

    ''' <summary>
    ''' Double-clicking the total spreads a percentage discount over the product rows, either into
    ''' the vDesc column or by cutting each unit price, then recomputes the totals.
    ''' </summary>
    Private Sub txtVTotal_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtVTotal.DoubleClick
        If isNumero(txtVTotal.Text.Trim()) > 0 Then
            Dim newfrmdescTota As New frmDescontoTotal
            ' The base is the current total plus the discount already given, i.e. the value before
            ' any discount: total 90,00 with discount 10,00 gives 100,00.
            frmDescontoTotal.valorOperacao = FormatNumber(isNumero(txtVTotal.Text.Trim()) + _
                                                          isNumero(txtvDescT.Text.Trim()), 2)
            newfrmdescTota.ShowDialog()

            ' Only a Yes answer sets this flag, and it selects the unit-price mode below; any
            ' other answer keeps the discount-column mode.
            Dim jaDescontei As Boolean = False
            frmModalGlobal = New MetroMessageBox _
                ("Você pode Escolher", "Quer que o desconto seja aplicado na COLUNA DESCONTO ou DIRETAMENTE NO ITEM ?",
                 5, 0, "COLUNA DESCONTO", "DIRETAMENTE NO ITEM")
            frmModalGlobal.ShowDialog()
            Dim r As DialogResult = frmModalGlobal.DialogResult
            Select Case r
                Case Windows.Forms.DialogResult.No
                Case Windows.Forms.DialogResult.Yes
                    jaDescontei = True
            End Select

            ' A blank or zero percentage leaves every row unchanged and skips the recalculation.
            If isNumero(newfrmdescTota.txtPercent.Text.Trim) > 0 Then
                Dim percentual As Double = isNumero(newfrmdescTota.txtPercent.Text.Trim)
                ' The loop stops at the first row with no vProd value or an empty CProd, so rows
                ' are assumed to be filled from the top with no gaps.
                For x = 0 To dgvProdutos.RowCount - 1

                    If dgvProdutos.Rows(x).Cells("vProd").Value Is Nothing Then
                        Exit For
                    End If

                    If dgvProdutos.Rows(x).Cells("CProd").Value.ToString() <> "" Then
                        Dim ValorCalculado As Double = isNumero(dgvProdutos.Rows(x).Cells("qCOM").Value.ToString()) * _
                                                       isNumero(dgvProdutos.Rows(x).Cells("vUnCom").Value.ToString())

                        ' Column mode overwrites any earlier discount with quantity × unit price ×
                        ' percent: qCOM 2, vUnCom 50,00 and 10% give vDesc 10,00.
                        If Not jaDescontei Then
                            dgvProdutos.Rows(x).Cells("vDesc").Value = "0,00"
                            dgvProdutos.Rows(x).Cells("vDesc").Value = _
                                FormatNumber(ValorCalculado * percentual / 100, 2)
                        Else
                            ' Unit-price mode lowers vUnCom itself: 50,00 at 10% gives a 5,00 cut
                            ' and a new price of 45,00. Running it again applies the percent to
                            ' the already reduced price.
                            Dim vDesc As Double = FormatNumber(
                                dgvProdutos.Rows(x).Cells("vUnCom").Value * percentual / 100,
                                2)

                            dgvProdutos.Rows(x).Cells("vUnCom").Value = FormatNumber(isNumero(
                                dgvProdutos.Rows(x).Cells("vUnCom").Value.ToString()) - vDesc,
                                                                                     2)
                        End If

                        ' Margin is recalculated per row straight after its price or discount
                        ' changes, and TotalizaItem then runs once for the whole grid.
                        Margem_Lucro_Unitaria(dgvProdutos, x)
                    Else
                        Exit For
                    End If
                Next
                TotalizaItem()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Two-stage edit button. The first click locks the document and opens it for editing; the
    ''' second click validates, handles payment and boleto, and saves through IniciaEdicao. Each
    ''' blocking condition shows a message and leaves the handler.
    ''' </summary>
    Private Sub btnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditar.Click
        ' The permission flag is read from the first row of permissaoUsuario; without it the user
        ' can only go on through a password release request.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal =
                New MetroMessageBox _
                    ("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6,
                     0, "", "")
            frmModalGlobal.ShowDialog()

            frmModalGlobal =
                New MetroMessageBox _
                    ("Temos um problema.",
                     "Para EDITAR  um documento é necessário liberação por senha" & vbNewLine & _
                     "Deseja Abrir pedido de Liberação ?",
                     5, 0, "", "")
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes
                    Dim UnFBloqueio As New frmBloqueio
                    UnFBloqueio.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    UnFBloqueio.dtConfigGeral = dtConfigGeral
                    UnFBloqueio._pathApp = _pathApp
                    UnFBloqueio.executavelUninfe = executavelUninfe
                    UnFBloqueio.permissaoUsuario = permissaoUsuario
                    UnFBloqueio.usuario = usuario
                    UnFBloqueio.DadosEmpresaLogada = DadosEmpresaLogada
                    UnFBloqueio.LinhaConexao = LinhaConexao

                    UnFBloqueio.ShowInTaskbar = True
                    UnFBloqueio.MotivoBloqueio = "SOLICITO LIBERAÇÃO PARA CANCELAR UM DOCUMENTO : " & vbNewLine & _
                                                 "Documento : " & txtDoc.Text.Trim()
                    UnFBloqueio._Doc = txtDoc.Text.Trim()
                    UnFBloqueio.ShowDialog()
                    ' A granted release jumps to Inicio, which skips the lock check and the switch
                    ' into edit mode and goes straight to validation and saving.
                    If UnFBloqueio.LIBERADO = True Then
                        UnFBloqueio.Dispose()
                        System.GC.Collect()
                        GoTo Inicio
                    Else
                        UnFBloqueio.Dispose()
                        System.GC.Collect()
                        frmModalGlobal =
                            New MetroMessageBox _
                                ("Não será possível prosseguir.",
                                 "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " & _
                                 vbNewLine &
                                 "Você deve resolver o problema para que este processo seja liberado.", 6, 0, "", "")
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                    End If

                Case Windows.Forms.DialogResult.No
                    frmModalGlobal =
                        New MetroMessageBox _
                            ("Não será possível prosseguir.",
                             "Existem restrições que estão impedindo sua operação de venda de ser concluída", 6, 0, "",
                             "")
                    frmModalGlobal.ShowDialog()
                    Exit Sub
            End Select

            ' Reached for any other dialog result, so without the permission nothing runs below.
            Exit Sub
        End If

        ' "&Salvar" on btnNovo means a new document is being entered, so editing is switched off
        ' instead.
        If btnNovo.Text = "&Salvar" Then
            'desativa
            btnEditar.Enabled = False
            Exit Sub
        End If

        ' An empty grid means no document has been loaded by a search yet.
        If Me.dgvProdutos.Rows.Count = 0 Then
            frmModalGlobal =
                New MetroMessageBox _
                    ("Não podemos prosseguir.", "Você precisa pesquisar um documento antes de EDITAR !!!", 6, 0, "",
                     "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' Tag "nao" marks the first click. The document is locked as "EDITAN" for kind "VENDA"
        ' unless another session already holds that status, in which case editing is refused.
        If btnEditar.Tag = "nao" Then
            Dim Emedicao As String
            'a primeira coisa é verificar se o doc não está sendo editadotambem
            Emedicao = VeriricaDocumentoemEDICAO(txtDoc.Text.Trim(), "VENDA")

            If Emedicao.Trim() <> "EDITAN" Then
                Dim alterar As Boolean = AlterarStatusEDICAO(txtDoc.Text.Trim(), "EDITAN", "VENDA")
            ElseIf Emedicao.Trim() = "EDITAN" Then
                frmModalGlobal =
                    New MetroMessageBox _
                        ("Temos um problema.",
                         "Algum usuário do sistema está neste momento com o DOCUMENTO : " & txtDoc.Text & _
                         " em processo de EDIÇÃO, e configuramos o sistema para que ENQUANTO um usuário estiver ALTERANDO um documento o mesmo seja BLOQUEADO para edições por outro usuário para evitar problemas." & _
                         vbNewLine &
                         "Verifique QUEM está editando o documento antes de fazer outra tentativa de modifica-lo.", 6, 0,
                         "", "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If


            ' Switching the Tag to "sim" and relabelling the button makes the next click go
            ' through the save path below; printing stays off while editing.
            comeceiporaqui = True
            btnEditar.Tag = "sim"

            Me.txtCClifor.Focus()
            Me.pnDados.Enabled = True
            Me.btnEditar.Text = "&Salvar"
            Me.btnImprimir.Enabled = False

            Exit Sub
        End If


        ' Any Tag other than "nao" or "sim" ends the click here.
        If btnEditar.Tag <> "sim" Then Exit Sub
' Target of the GoTo used after a granted release from the permission check.
Inicio:
        ' A zero subtotal is recalculated first so the restriction checks see current totals.
        If isNumero(Me.txtSubTotal.Text.Trim) = 0 Then
            Call TotalizaItem()
        End If

        ' This first check has no release route: it only shows MotivoBloqueio when that is
        ' non-empty and stops.
        If VerificaRestricoes_1() = False Then
            If MotivoBloqueio.Trim() <> "" Then
                frmModalGlobal = New MetroMessageBox("Temos um problema.", MotivoBloqueio, 6, 0, "", "")
                frmModalGlobal.ShowDialog()
            End If

            Exit Sub
        End If

        ' The second check can be overridden: with a granted release in frmBloqueio execution
        ' falls through to the date check, otherwise it stops.
        If VerificaRestricoes() = False Then
            frmModalGlobal =
                New MetroMessageBox _
                    ("Temos um problema.",
                     "Existem restrições que estão impedindo sua operação de venda de ser concluída" & vbNewLine &
                     "Deseja ver o motivo e solicitar liberação ?", 5, 0, "", "")
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult


                Case Windows.Forms.DialogResult.Yes
                    Dim UnFBloqueio As New frmBloqueio
                    UnFBloqueio.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    UnFBloqueio.dtConfigGeral = dtConfigGeral
                    UnFBloqueio._pathApp = _pathApp
                    UnFBloqueio.executavelUninfe = executavelUninfe
                    UnFBloqueio.permissaoUsuario = permissaoUsuario
                    UnFBloqueio.usuario = usuario
                    UnFBloqueio.DadosEmpresaLogada = DadosEmpresaLogada
                    UnFBloqueio.LinhaConexao = LinhaConexao

                    UnFBloqueio.ShowInTaskbar = True
                    UnFBloqueio.MotivoBloqueio = MotivoBloqueio
                    UnFBloqueio._Doc = txtDoc.Text.Trim()
                    UnFBloqueio.ShowDialog()
                    If UnFBloqueio.LIBERADO = True Then
                        UnFBloqueio.Dispose()
                        System.GC.Collect()
                    Else
                        UnFBloqueio.Dispose()
                        System.GC.Collect()
                        frmModalGlobal =
                            New MetroMessageBox _
                                ("Não será possível prosseguir.",
                                 "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " & _
                                 vbNewLine &
                                 "Você deve resolver o problema para que este processo seja liberado.", 6, 0, "", "")
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                    End If

                Case Windows.Forms.DialogResult.No
                    frmModalGlobal =
                        New MetroMessageBox _
                            ("Não será possível prosseguir.",
                             "Existem restrições que estão impedindo sua operação de venda de ser concluída", 6, 0, "",
                             "")
                    frmModalGlobal.ShowDialog()
                    Exit Sub
            End Select
        End If

        ' SE CHEGOU AQUI É PORQUE PASSOU NA VERIFICA RESTRIÇÕES

        Dim DocEmitidoMasNaoSaira As Boolean = False
        ' Dates are compared as short-date values, so only the day counts. A document issued today
        ' skips the received-accounts check.
        If DateValue(FormatDateTime(Me.dtEmissao.Value, DateFormat.ShortDate)) =
           DateValue(FormatDateTime(Date.Now, DateFormat.ShortDate)) Then
            DocEmitidoMasNaoSaira = True
        Else
            '' verifica se não há recebimento
            If usarBloqueioEmVendas Then
                Dim verificarContasRecebidas As Global.Financeiro.BLL.ObterrelacaoContasRecebidasBo = _
                        New Global.Financeiro.BLL.ObterrelacaoContasRecebidasBo()
                Dim Tcr As DataTable

                ' The customer code is the first five characters of txtCClifor passed through Val,
                ' e.g. "00123 - X" gives 123; together with the document number this finds
                ' receipts already posted.
                Tcr = verificarContasRecebidas.ObterrelacaoContasRecebidas(
                    Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5)), "", _
                    txtDoc.Text.Trim())

                ' Any received-account row means money may already have moved, so a password
                ' release is required before the change goes on.
                If Tcr.Rows.Count > 0 Then
                    frmModalGlobal =
                        New MetroMessageBox _
                            ("Ops", "Você está tentando modificar um documento que pode ter movimentado : " & vbNewLine & _
                             "Contas Recebidas" & vbNewLine & _
                             " para prosseguir precisamos de sua liberação e é necessário liberação por senha" & vbNewLine & _
                             "Deseja Abrir pedido de Liberação ?", 5, 0, "", "")
                    frmModalGlobal.ShowDialog()

                    Select Case frmModalGlobal.DialogResult
                        Case Windows.Forms.DialogResult.Yes
                            Dim UnFBloqueio As New frmBloqueio
                            UnFBloqueio.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                            UnFBloqueio.dtConfigGeral = dtConfigGeral
                            UnFBloqueio._pathApp = _pathApp
                            UnFBloqueio.executavelUninfe = executavelUninfe
                            UnFBloqueio.permissaoUsuario = permissaoUsuario
                            UnFBloqueio.usuario = usuario
                            UnFBloqueio.DadosEmpresaLogada = DadosEmpresaLogada
                            UnFBloqueio.LinhaConexao = LinhaConexao

                            UnFBloqueio.ShowInTaskbar = True
                            UnFBloqueio.MotivoBloqueio = "SOLICITO LIBERAÇÃO PARA ALTERAR UM DOCUMENTO : " & vbNewLine & _
                                                         "Documento : " & txtDoc.Text.Trim()
                            UnFBloqueio._Doc = txtDoc.Text.Trim()
                            UnFBloqueio.ShowDialog()
                            If UnFBloqueio.LIBERADO = True Then
                                UnFBloqueio.Dispose()
                                System.GC.Collect()
                            Else
                                UnFBloqueio.Dispose()
                                System.GC.Collect()
                                frmModalGlobal =
                                    New MetroMessageBox _
                                        ("Não será possível prosseguir.",
                                         "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " &
                                         vbNewLine &
                                         "Você deve resolver o problema para que este processo seja liberado.", 6, 0,
                                         "", "")
                                frmModalGlobal.ShowDialog()
                                Exit Sub
                            End If

                        Case Windows.Forms.DialogResult.No
                            frmModalGlobal =
                                New MetroMessageBox _
                                    ("Não será possível prosseguir.",
                                     "Existem restrições que estão impedindo sua operação de venda de ser concluída", 6,
                                     0, "", "")
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                    End Select
                End If
            End If
        End If
        ' An existing schedule with data is reused as it is; only when there is none is the
        ' payment form created and filled with the total, document, emission date and the dtPessoa
        ' and dtCOI tables, then shown modally.
        If oFormRecebimento.temDados = True Then
            'a venda já está registrada e portanto não poderá haver mudança em seus valores
            'a menos que se solicite um Desbloqueiodo docuemnto pra extoque para que ele possa ser alterado
            'e quando alterado o mesmo será bloqueado para alterações.
        Else
            oFormRecebimento = New frmRecebimento
            oFormRecebimento.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            oFormRecebimento.dtConfigGeral = dtConfigGeral
            oFormRecebimento._pathApp = _pathApp
            oFormRecebimento.executavelUninfe = executavelUninfe
            oFormRecebimento.permissaoUsuario = permissaoUsuario
            oFormRecebimento.usuario = usuario
            oFormRecebimento.DadosEmpresaLogada = DadosEmpresaLogada
            oFormRecebimento.LinhaConexao = LinhaConexao

            oFormRecebimento.ShowInTaskbar = True
            oFormRecebimento.temDados = False
            oFormRecebimento.txtTotal.Text = FormatNumber(isNumero(Me.txtVTotal.Text.Trim()), 2)
            oFormRecebimento.txtDoc.Text = Me.txtDoc.Text.Trim()
            oFormRecebimento.mskDEmis.Text =
                FormatDateTime(Me.dtEmissao.Value, DateFormat.ShortDate)

            oFormRecebimento.oDtPessoa = dtPessoa
            oFormRecebimento.oDtCoi = dtCOI

            oFormRecebimento.ShowDialog()
        End If
        ' Boleto handling and form clearing run only when IniciaEdicao returns True; on False the
        ' form keeps its data and edit state.
        retorno = IniciaEdicao()
        If retorno = True Then

            If oFormRecebimento.temDados = True Then
                ' Scans the installments until the first row whose first cell is empty.
                For x = 0 To oFormRecebimento.dgParcelas.Rows.Count - 1
                    If oFormRecebimento.dgParcelas.Rows(x).Cells(0).Value Is Nothing Then
                        Exit For
                    End If

                    ' Only the first installment whose Tipo contains "Boleto" opens the boleto
                    ' form; Exit For stops after it whatever the number of boleto rows.
                    If oFormRecebimento.dgParcelas.Rows(x).Cells("Tipo").Value.ToString().Contains("Boleto") Then
                        Call Wait.BLL.Wait.Show("Aguarde carregando componente Boleto Solar...")
                        ' Any boleto form left from an earlier save is disposed and replaced, so
                        ' one instance is open at a time.
                        If Not oFormChamaBoleto Is Nothing Then
                            oFormChamaBoleto.Dispose()
                            oFormChamaBoleto = Nothing
                            System.GC.Collect()
                            oFormChamaBoleto = New frmChamaBoleto
                        Else
                            oFormChamaBoleto = New frmChamaBoleto
                        End If

                        frmChamaBoleto.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                        oFormChamaBoleto.dtConfigGeral = dtConfigGeral
                        oFormChamaBoleto._pathApp = _pathApp
                        oFormChamaBoleto.executavelUninfe = executavelUninfe
                        oFormChamaBoleto.permissaoUsuario = permissaoUsuario
                        oFormChamaBoleto.usuario = usuario
                        oFormChamaBoleto.DadosEmpresaLogada = DadosEmpresaLogada
                        oFormChamaBoleto.LinhaConexao = LinhaConexao

                        oFormChamaBoleto.ShowInTaskbar = True
                        oFormChamaBoleto._Doc = txtDoc.Text.Trim()

                        ' The wait indicator is closed before the boleto form opens; Show is
                        ' non-modal, so clearing the form below does not wait for it.
                        Wait.BLL.Wait.Close()
                        oFormChamaBoleto.Show()
                        Exit For
                    End If
                Next
            End If
            ' Clearing the controls and disabling the panel ends the edit cycle for this document.
            Call LimparControles(True, 0)
            Me.pnDados.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the payment schedule for the current total and, once it holds data, continues the
    ''' save through btnNovo or btnEditar.
    ''' </summary>
    Private Sub btnParcelamento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        btnParcelamento.Click
        ' Closes the wait indicator in case a caller opened it, because the handler stops here for
        ' a zero or negative total.
        If isNumero(Me.txtVTotal.Text.Trim()) <= 0 Then
            Wait.BLL.Wait.Close()
            frmModalGlobal =
                New MetroMessageBox _
                    ("Esta certo disso ?", "Seu documento não tem um valor Total !!!", 2, 0, "", "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        '# Verifica se já há recebimento e analisa para saber alguma outra escolha de parcela pode ser aceita..
        If CBool(dtCOI.Rows(0).Item("AVIsta")) Then
            ' When the operation in dtCOI is cash-only and its name contains "VISTA", no schedule
            ' can be entered while none exists yet.
            If oFormRecebimento.temDados = False Then
                If Me.cboCOi.Text.Trim().ToUpper().Contains("VISTA") Then
                    Wait.BLL.Wait.Close()
                    frmModalGlobal =
                        New MetroMessageBox _
                            ("Você já escolheu que a operação será a vista.",
                             "Quando escolheu a operação interna " & vbNewLine & cboCOi.Text.Trim() & vbNewLine &
                             "Optou que a operação seria A VISTA, logo outras opções de recebimento não serão aceitas." &
                             vbNewLine &
                             "Se quiser escolher outra opção para recebimento MUDE a operação interna para uma que NÃO CONTENHA A VISTA no nome. !!!",
                             2, 0, "", "")
                    frmModalGlobal.ShowDialog()
                    Exit Sub
                End If
            End If
        End If
        Try
            If oFormRecebimento.temDados Then
                oFormRecebimento.Dispose()
                oFormRecebimento = Nothing
                oFormRecebimento = New frmRecebimento
            End If
        Catch ex As Exception
        End Try

        oFormRecebimento = New frmRecebimento
        oFormRecebimento.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        oFormRecebimento.dtConfigGeral = dtConfigGeral
        oFormRecebimento._pathApp = _pathApp
        oFormRecebimento.executavelUninfe = executavelUninfe
        oFormRecebimento.permissaoUsuario = permissaoUsuario
        oFormRecebimento.usuario = usuario
        oFormRecebimento.DadosEmpresaLogada = DadosEmpresaLogada
        oFormRecebimento.LinhaConexao = LinhaConexao

        oFormRecebimento.ShowInTaskbar = True
        ' Marked empty on creation; the payment form is then expected to set temDados when the
        ' user confirms installments, which the checks below rely on.
        oFormRecebimento.temDados = False
        oFormRecebimento.txtTotal.Text = FormatNumber(isNumero(Me.txtVTotal.Text.Trim()), 2)
        oFormRecebimento.txtDoc.Text = Me.txtDoc.Text.Trim()

        oFormRecebimento.oDtPessoa = dtPessoa
        oFormRecebimento.oDtCoi = dtCOI


        oFormRecebimento.mskDEmis.Text =
            FormatDateTime(Me.dtEmissao.Value, DateFormat.ShortDate)
        oFormRecebimento.ShowDialog()

        ' For clients with clienteRamoImobiliario set, a No answer stops before saving while the
        ' new schedule stays in oFormRecebimento.
        If clienteRamoImobiliario = True Then
            frmModalGlobal =
                New MetroMessageBox _
                    ("Você está prestes a gravar ?", "Deseja realmente prosseguir com a inclusão deste pedido ?",
                     5, 0, "", "")
            frmModalGlobal.ShowDialog()
            Dim r As DialogResult = frmModalGlobal.DialogResult
            Select Case r
                Case Windows.Forms.DialogResult.No
                    Me.Select()
                    Exit Sub
                Case Windows.Forms.DialogResult.Yes

            End Select
        End If

        ' blPesquisando chooses the route: False saves a new document through btnNovo, True
        ' re-enters btnEditar_Click, where the filled schedule keeps the payment form from opening
        ' again.
        If oFormRecebimento.temDados = True Then
            If blPesquisando = False Then
                Me.btnNovo.PerformClick()
                'aki foi chamado o novo
            Else
                'aki foi chamando uma edição via número da nota ou pela pesquisa
                Me.btnEditar.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the observation window once products exist, preloading it with the operation's
    ''' observations when btnPesquisar's Tag is "nao".
    ''' </summary>
    Private Sub btnPbs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPbs.Click
        If Me.dgvProdutos.Rows.Count = 0 Then
            frmModalGlobal =
                New MetroMessageBox _
                    ("Veja bem.",
                     "Se não tem nenhum produto lançado em sua relação de Fatura porque quer abrir esta janela ?." &
                     vbNewLine &
                     "Sem produtos não há como prosseguir com sua solicitação.", 6, 0, "", "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        ' With Tag "nao" an observation form that already has data is only replaced after a Yes
        ' answer, and a missing one is created. Under other Tags the current instance is reused as
        ' it is.
        If btnPesquisar.Tag Is "nao" Then
            If oFormOBS.temDados = True Then
                frmModalGlobal =
                    New MetroMessageBox _
                        ("Tem Certeza?", "Escolher SIM irá limpar o Formulário que está querendo abrir. ?", 5, 0, "",
                         "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.No
                        Me.Select()
                        Exit Sub
                    Case Windows.Forms.DialogResult.Yes
                        oFormOBS.Dispose()
                        System.GC.Collect()
                End Select
            Else
                oFormOBS = New frmObservacao
            End If
        End If

        ' Rebuilds obsSt1 from the non-empty ListaObssT entries, one per line, then passes it
        ' through PreparaStringNFe with False and trims both ends.
        Me.obsSt1 = ""
        For Each a In Me.ListaObssT.Items
            If a.ToString() <> "" Then
                obsSt1 += (a.ToString.Trim()) & vbNewLine
            End If
        Next
        Me.obsSt1 = RTrim(LTrim(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(obsSt1, False)))
        oFormOBS.usuario = usuario
        ' Marks the observation form as filled and appends obsCoi to its general observations
        ' text, so the user sees them already loaded.
        If btnPesquisar.Tag = "nao" Then
            oFormOBS.temDados = True
            '* pois bem ao ser chamado OBS comercial ja estará com dados prontos
            oFormOBS.txtObsDiversas.Text += obsCoi
        End If

        ' Shown modally, so the order form waits until the observation window closes.
        oFormOBS.ShowDialog()
    End Sub

End Class
