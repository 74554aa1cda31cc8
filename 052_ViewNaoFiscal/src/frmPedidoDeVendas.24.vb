' Event handlers for the sales order form. The hover handlers turn a picture's Tag ("p", "v", "a"
' or "vv", set elsewhere) into a tooltip, using the first row of dtPessoa or dtLocalCliente. The
' click handler on the farm icon and its MouseLeave handler share that same Tag. btnNovo works in
' two phases: the first click clears the form for a new order, and the second click checks
' permissions and restrictions, collects payment, saves through IniciaGravacao and may open the
' boleto form. The one-shot timers tm1 and tm2 move focus after other handlers finish, and
' btnLimpar releases a document's editing status before clearing.
Imports Cadastro.BLL
Imports ChamaBoleto.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Financeiro.BLL
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports Loguin.BLL
Imports Loguin.Entidades
Imports RPT.Vendas.Generic
Imports Solar.Core
Imports Vendas.BLL
Imports View.Cadastros
Imports View.Fiscal
Imports SS = Extencoes_Solar.Solar.Extencao.ExtencaoSolar


Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only acts once a person is loaded. Each Tag value is tested in its own If, so a Tag other
    ''' than "vv" or "p" leaves whatever tooltip was set before.
    ''' </summary>
    Private Sub picFaturarAcima_MouseHover(sender As Object, e As EventArgs) Handles picFaturarAcima.MouseHover
        If (dtPessoa.Rows.Count > 0) Then

            If picFaturarAcima.Tag = "vv" Then
                Dim oBuilder As String = "Esta pessoa solicitou que fosse ALERTADA que deseja que seja feito fechamento para" & vbNewLine
                oBuilder &= "este cadastro assim que o valor pendente à faturar estiver próximo do valor informado abaixo.:" & vbNewLine
                ' FatuAcimaDE is converted to Double and formatted with two decimals, so a stored
                ' 1500 shows as 1500 with two decimal places. This branch expects the column to
                ' hold a number whenever the Tag is "vv".
                oBuilder &= FormatNumber(CDbl(dtPessoa.Rows(0)("FatuAcimaDE").ToString), 2) & vbNewLine
                oBuilder &= vbNewLine
                ToolTip1.SetToolTip(picFaturarAcima, oBuilder)
            End If

            If picFaturarAcima.Tag = "p" Then
                Dim oBuilder As String = "Não existem alertas de Faturamento pré-definido para o cadastro selecionado." & vbNewLine
                ToolTip1.SetToolTip(picFaturarAcima, oBuilder)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Maps the status icon's Tag to a message: "vv" means the registration is blocked, "v" means
    ''' it is OK and "p" means no status is defined. It does nothing while dtPessoa is empty.
    ''' </summary>
    Private Sub picStatus_MouseHover(sender As Object, e As EventArgs) Handles picStatus.MouseHover
        If (dtPessoa.Rows.Count > 0) Then
            If picStatus.Tag = "vv" Then
                Dim oBuilder As String = "Indicação da Situação do Cadastro desta Pessoa junto a esta Empresa." & vbNewLine
                oBuilder &= "Este cadastro Encontra-se BLOQUEADO." & vbNewLine
                oBuilder &= "Talves você encontre mais informações relativas ao cadastro passando o mouse sobre o ícone" & vbNewLine
                oBuilder &= "que trata dados da Observação do Cadastro." & vbNewLine
                oBuilder &= vbNewLine
                ToolTip1.SetToolTip(picStatus, oBuilder)
            End If


            If picStatus.Tag = "p" Then
                Dim oBuilder As String = "Não há indicação de Status definido." & vbNewLine
                ToolTip1.SetToolTip(picStatus, oBuilder)
            End If

            If picStatus.Tag = "v" Then
                Dim oBuilder As String = "Indicação da Situação do Cadastro desta Pessoa junto a esta Empresa." & vbNewLine
                oBuilder &= "Este cadastro Encontra-se OK." & vbNewLine
                oBuilder &= "ATENÇÃO : Atualize SEMPRE os cadastros de seus relacionamentos antes de Efetuar operações de VENDA.;" & vbNewLine
                oBuilder &= "Esta é uma boa prática de Negócio." & vbNewLine
                oBuilder &= vbNewLine
                ToolTip1.SetToolTip(picStatus, oBuilder)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps the concept icon's Tag to a message: "p" means no concept, "v" means BOM, "a" means VIP
    ''' and "vv" means do not do business. Each is a separate If, so an unknown Tag sets nothing.
    ''' </summary>
    Private Sub picVIp_MouseHover(sender As Object, e As EventArgs) Handles picVIp.MouseHover
        If (dtPessoa.Rows.Count > 0) Then
            If picVIp.Tag = "p" Then
                Dim oBuilder As String = "Não foi definido um conceito para este cadastro."
                ToolTip1.SetToolTip(picVIp, oBuilder)
            End If

            If picVIp.Tag = "v" Then
                Dim oBuilder As String = "O Conceito definido para este Cadastro é: " & vbNewLine
                oBuilder &= "BOM" & vbNewLine
                oBuilder &= "Lembrando que BOM pode ser também considerado o conceiro BASE para um cadastro. então FIQUE ATENTO." & vbNewLine
                oBuilder &= vbNewLine
                ToolTip1.SetToolTip(picVIp, oBuilder)
            End If

            If picVIp.Tag = "a" Then
                Dim oBuilder As String = "O Conceito definido para este Cadastro é: " & vbNewLine
                oBuilder &= "CLIENTE VIP" & vbNewLine
                oBuilder &= "Um cadastro é marcado como VIP quando a pessoa tem um ótimo relacionamento com a empresa." & vbNewLine
                oBuilder &= vbNewLine
                ToolTip1.SetToolTip(picVIp, oBuilder)
            End If

            If picVIp.Tag = "vv" Then
                Dim oBuilder As String = "O Conceito definido para este Cadastro é: " & vbNewLine
                oBuilder &= "NÃO FAÇA NEGÓCIOS COM ESTA PESSOA" & vbNewLine
                oBuilder &= "Isto significa que você ou alguem de sua equipe, marcou essa pessoa como sendo uma pessoa com conceito abaixo do desejável" & vbNewLine
                oBuilder &= "para negociações com esta empresa." & vbNewLine
                oBuilder &= vbNewLine
                ToolTip1.SetToolTip(picVIp, oBuilder)
            End If

        End If
    End Sub

    ''' <summary>
    ''' This handler depends on dtLocalCliente rather than dtPessoa. For "v" and "a" it also
    ''' switches to the blue image as a hover highlight, which picFazendaCliente_MouseLeave later
    ''' reverts according to the same Tag.
    ''' </summary>
    Private Sub picFazendaCliente_MouseHover(sender As Object, e As EventArgs) Handles picFazendaCliente.MouseHover
        If (dtLocalCliente.Rows.Count > 0) Then
            If picFazendaCliente.Tag = "p" Then
                Dim oBuilder As String = "O Endereço de Cobrança para esta Fatura é o mesmo do Cadastro da Pessoa."
                ToolTip1.SetToolTip(picFazendaCliente, oBuilder)
            End If

            If picFazendaCliente.Tag = "v" Then
                picFazendaCliente.Image = My.Resources.FazendaCliente128Azul
                Dim oBuilder As String = "Este Destinatário possui Locais / Fazendas" & vbNewLine
                oBuilder &= "que podem ser utilizados nesta fatura." & vbNewLine
                oBuilder &= vbNewLine
                oBuilder &= "Para fazer uso destes dados," & vbNewLine
                oBuilder &= "Você precisa clicar AQUI !!!" & vbNewLine
                ToolTip1.SetToolTip(picFazendaCliente, oBuilder)
            End If

            If picFazendaCliente.Tag = "a" Then
                picFazendaCliente.Image = My.Resources.FazendaCliente128Azul
                Dim oBuilder As String = "Você optou por utilizar o seguinte LOCAL / FAZENDA nesta Fatura.:" & vbNewLine
                oBuilder &= vbNewLine
                ' The chosen location's details come from the first row of dtLocalCliente, using
                ' the column names prefixed with "CLI_LOCAL.". An empty column simply adds an
                ' empty line to the tooltip.
                oBuilder &= dtLocalCliente.Rows(0)("CLocal").ToString & "-" & dtLocalCliente.Rows(0)("NLocal").ToString & " -- " & dtLocalCliente.Rows(0)("CLI_LOCAL.IE").ToString & vbNewLine
                oBuilder &= dtLocalCliente.Rows(0)("CLI_LOCAL.End").ToString & vbNewLine
                oBuilder &= dtLocalCliente.Rows(0)("CLI_LOCAL.Bair").ToString & vbNewLine
                oBuilder &= dtLocalCliente.Rows(0)("CLI_LOCAL.Cid").ToString & "-" & dtLocalCliente.Rows(0)("CLI_LOCAL.UF").ToString & vbNewLine
                oBuilder &= dtLocalCliente.Rows(0)("CLI_LOCAL.Cep").ToString & vbNewLine
                oBuilder &= dtLocalCliente.Rows(0)("CLI_LOCAL.Fone1").ToString & vbNewLine
                oBuilder &= vbNewLine

                oBuilder &= "Se você NÃO DESEJA que estes sejam os dados que serão impressos em sua Fatura," & vbNewLine
                oBuilder &= "Clique AQUI !!!" & vbNewLine
                ToolTip1.SetToolTip(picFazendaCliente, oBuilder)
            End If

        Else

            ' Forcing the Tag to "p" when no location rows exist makes the click handler ignore
            ' the icon, because it only reacts to "v" or "a". MouseLeave will then show the black
            ' image.
            picFazendaCliente.Tag = "p"
            Dim oBuilder As String = "Ainda não foi selecionado NENHUM cadastro."
            ToolTip1.SetToolTip(picFazendaCliente, oBuilder)

        End If
    End Sub

    ''' <summary>
    ''' With Tag "v", a click opens the location search for the current client after confirmation.
    ''' With Tag "a", a click drops the chosen location and returns the icon to the "v" state. Any
    ''' other Tag does nothing.
    ''' </summary>
    Private Sub picFazendaCliente_Click(sender As Object, e As EventArgs) Handles picFazendaCliente.Click
        If picFazendaCliente.Tag = "v" Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de LOCAL/FAZENDA desta Fatura.?", MetroMessageBoxIcon.Objetivo, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' Only a No result cancels; any other dialog result continues to the search.
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.No
                    Me.Select()
                    Exit Sub
                Case Else

            End Select
            ' The client code is the first five characters of txtCClifor parsed with Val. For
            ' example, "00042  NAME" gives 42, and text starting with letters gives 0.
            ChamaFormPesquisaLocal(Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)), True, 0)
        ElseIf picFazendaCliente.Tag = "a" Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de LOCAL/FAZENDA desta Fatura.?", MetroMessageBoxIcon.Objetivo, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.No
                    Me.Select()
                    Exit Sub
                Case Else

            End Select
            ' Resetting cLocal to 0 together with Tag "v" and the sale image puts the form back in
            ' the "locations available, none chosen" state. The next hover then offers the choice
            ' again.
            cLocal = 0
            picFazendaCliente.Tag = "v"
            picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
        End If

    End Sub

    ''' <summary>
    ''' Opens frmCOI without a modal dialog and hands it the same session context this form holds.
    ''' The wait screen is closed right after Show returns, because Show does not block.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm As New View.Cadastros.frmCOI
        frmCOI.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        frm.dtConfigGeral = dtConfigGeral
        frm._pathApp = _pathApp
        frm.executavelUninfe = executavelUninfe
        frm.permissaoUsuario = permissaoUsuario
        frm.usuario = usuario
        frm.DadosEmpresaLogada = DadosEmpresaLogada
        frm.LinhaConexao = LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frm.ShowInTaskbar = True
        frm.Show()
        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' Same pattern as the previous button, opening the person registration form (frmPessoas) with
    ''' the shared session context.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape2.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm As New View.Cadastros.frmPessoas
        frmPessoas.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        frm.dtConfigGeral = dtConfigGeral
        frm._pathApp = _pathApp
        frm.executavelUninfe = executavelUninfe
        frm.permissaoUsuario = permissaoUsuario
        frm.usuario = usuario
        frm.DadosEmpresaLogada = DadosEmpresaLogada
        frm.LinhaConexao = LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frm.ShowInTaskbar = True
        frm.Show()
        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' Restores the image that matches the Tag after a hover may have switched it to blue: "v" gets
    ''' the sale image, "a" stays blue and "p" gets black.
    ''' </summary>
    Private Sub picFazendaCliente_MouseLeave(sender As Object, e As EventArgs) Handles picFazendaCliente.MouseLeave
        If picFazendaCliente.Tag = "v" Then
            picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
        End If

        If picFazendaCliente.Tag = "a" Then
            picFazendaCliente.Image = My.Resources.FazendaCliente128Azul
        End If

        If picFazendaCliente.Tag = "p" Then
            picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
        End If
    End Sub

    ''' <summary>
    ''' While no salesperson has been resolved into dtVendedor, leaving the field sends focus back
    ''' to it. The user must resolve a code with Enter before moving on.
    ''' </summary>
    Private Sub txtCVend_Leave(sender As Object, e As EventArgs) Handles txtCVend.Leave
        If Me.dtVendedor.Rows.Count = 0 Then

            txtCVend.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' On Enter, an empty field opens the employee search. Otherwise the leading code is looked up
    ''' through RelacaoVendedor, which fills dtVendedor. A hit rewrites the text in its normalized
    ''' form and a miss clears the field.
    ''' </summary>
    Private Sub txtCVend_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCVend.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            Dim CodigoVendedor As Integer = 0
            If Not txtCVend.Text.Trim = "" Then
                Try
                    ' Val returns 0 for text that does not start with digits, so input such as
                    ' "abc" skips the lookup.
                    If Val(ExtencaoSolar.Left(txtCVend.Text.Trim, 5)) > 0 Then
                        CodigoVendedor = Val(ExtencaoSolar.Left(txtCVend.Text.Trim, 5))
                        RelacaoVendedor(CodigoVendedor)
                        If Me.dtVendedor.Rows.Count > 0 Then
                            ' Normalizes the display to a five-digit zero-filled code, two spaces
                            ' and the name. For example, typing "7" becomes "00007  NAME", and the
                            ' Left(…, 5) parsing used elsewhere relies on this layout.
                            txtCVend.Text = ZeroFill(dtVendedor.Rows(0)("CClifor").ToString, 5) & "  " & dtVendedor.Rows(0)("NClifor").ToString
                        Else
                            frmModalGlobal = New MetroMessageBox("Este não é um VENDEDOR.", "Para fazer este procedimento você precisa selecionar um funcionário que tenha vínculos na empresa como vendedor." & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", MetroMessageBoxIcon.Alerta_Backup, MetroMessageBoxButtons.OK, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            txtCVend.Text = ""
                            txtCVend.Enabled = True
                        End If
                        ' tm2 is armed whether or not a salesperson was found, so focus routing
                        ' runs on its next tick.
                        tm2.Enabled = True
                    Else
                        If Val(ExtencaoSolar.Left(txtCVend.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa(TipoPessoa.Funcionario)
                        Else
                            ' Reached when the typed text parses to zero or less; the user is
                            ' asked to pick a salesperson first.
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes um Vendedor.", MetroMessageBoxIcon.Alerta_Backup, MetroMessageBoxButtons.OK, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    ' Any exception during the lookup is shown as an error and the handler stops
                    ' without arming tm2.
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Erro_UI, MetroMessageBoxButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Exit Sub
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
    ''' tm1 is one-shot: it disables itself and then focuses btnNovo. btnLimpar arms it so focus
    ''' lands after the clearing has finished.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        btnNovo.Focus()
    End Sub

    ''' <summary>
    ''' Permis02 on the first row of permissaoUsuario gates both phases of this button, so a user
    ''' without it can neither start nor save an order.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", MetroMessageBoxIcon.Alerta_Backup, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' When repetindo is set, the Tag state machine is bypassed and the click goes straight to
        ' saving. Otherwise Tag "nao" means "start a new order" and "sim" means "save"; any other
        ' Tag ends the click.
        If Not repetindo Then
            If btnNovo.Tag = "nao" Then
                ' The first phase clears the form in mode 2, flips the Tag to "sim", enables data
                ' entry and arms tm2 to place focus. It also renames the button to Salvar, with
                ' Alt+S from the ampersand, and turns off printing and editing until the save
                ' completes.
                LimparControles(True, 2)
                btnNovo.Tag = "sim"
                pnDados.Enabled = True
                tm2.Enabled = True
                btnNovo.Text = "&Salvar"
                btnImprimir.Enabled = False
                Me.TopMost = False
                btnEditar.Enabled = False
                Exit Sub
            End If

            If btnNovo.Tag <> "sim" Then
                Exit Sub
            End If
        End If


        ' Clients in the real-estate branch must confirm twice. Only a No on either dialog
        ' cancels; any other result proceeds.
        If clienteRamoImobiliario Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja realmente prosseguir com a inclusão deste pedido ?", MetroMessageBoxIcon.Objetivo, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.No
                    Me.Select()
                    Exit Sub
                Case Else

            End Select

            frmModalGlobal = New MetroMessageBox("Vamos finalizar ?", usuario.NUsuario & "  -  Confirma a inclusão do pedido ?", MetroMessageBoxIcon.Objetivo, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.No
                    Me.Select()
                    Exit Sub
                Case Else

            End Select
        End If

        ' A subtotal that isNumero reads as 0 triggers TotalizaItem, so the totals are recomputed
        ' before they are saved.
        If ExtencaoSolar.isNumero(txtSubTotal.Text.Trim) = 0 Then
            TotalizaItem()
        End If

        ' An empty document number means no free number has been reserved yet, so saving is
        ' refused until one appears.
        If txtDoc.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Aguarde....", "O Sistema está procurando ainda por um número de Documento Disponível em sua base de dados. !!!", MetroMessageBoxIcon.Alerta_Backup, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If


        Try
            ' VerificaRestricoes_1 is a hard block with no override. The reason in MotivoBloqueio
            ' is shown only when it is non-empty, and the wait screen is closed either way.
            If Not VerificaRestricoes_1() Then
                If Not MotivoBloqueio.Trim = "" Then
                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New MetroMessageBox("Temos um problema.", MotivoBloqueio, MetroMessageBoxIcon.Alerta_Backup, MetroMessageBoxButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
                Wait.BLL.Wait.Close()
                Exit Sub
            End If

            ' VerificaRestricoes is a soft block. Yes opens frmBloqueio modally with the reason
            ' and document, and the save continues only if that form reports LIBERADO. No stops
            ' the save, and any other dialog result falls through and continues.
            If Not VerificaRestricoes() Then

                frmModalGlobal = New MetroMessageBox("Temos um problema.", "Existem restrições que estão impedindo sua operação de venda de ser concluída" & vbCrLf & "Deseja ver o motivo e solicitar liberação ?", MetroMessageBoxIcon.Objetivo, MetroMessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.Yes
                        Dim frmBloq As New frmBloqueio
                        frmBloqueio.dt_uninfeEmpresaSelecionada = Me.dt_uninfeEmpresaSelecionada
                        frmBloq.dtConfigGeral = dtConfigGeral
                        frmBloq._pathApp = _pathApp
                        frmBloq.executavelUninfe = executavelUninfe
                        frmBloq.permissaoUsuario = permissaoUsuario
                        frmBloq.usuario = usuario
                        frmBloq.DadosEmpresaLogada = DadosEmpresaLogada
                        frmBloq.LinhaConexao = LinhaConexao
                        frmBloq.ShowInTaskbar = True
                        frmBloq.MotivoBloqueio = Me.MotivoBloqueio
                        frmBloq._Doc = txtDoc.Text.Trim
                        frmBloq.ShowDialog()

                        If frmBloq.LIBERADO Then
                            frmBloq.Dispose()
                            GC.Collect()
                            Exit Select
                        Else
                            frmBloq.Dispose()
                            GC.Collect()
                            frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " & vbCrLf & "Você deve resolver o problema para que este processo seja liberado.", MetroMessageBoxIcon.Alerta_Backup, MetroMessageBoxButtons.OK, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()

                            Exit Sub


                        End If


                    Case Windows.Forms.DialogResult.No
                        frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", "Existem restrições que estão impedindo sua operação de venda de ser concluída", MetroMessageBoxIcon.Alerta_Backup, MetroMessageBoxButtons.OK, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                End Select
            End If

            Label53.Focus()
            ' Disabling the button stops a second click while the save runs; the Finally block
            ' always re-enables it.
            btnNovo.Enabled = False
            ' Payment data that was already collected is reused. A cash sale, where the first
            ' dtCOI row has AVIsta set and the combo text contains "VISTA", skips the payment
            ' form. Every other case opens a new frmRecebimento modally with the total, document,
            ' issue date and the person and COI tables.
            If oFormRecebimento.temDados Then

            Else
                'Se for a vista, nào chamo com modal , simplesmente ainda mando para BD apos seleçào do meio de pagemnto.
                If CBool(dtCOI.Rows(0)("AVIsta")) AndAlso Not oFormRecebimento.temDados AndAlso cboCOi.Text.Trim.ToUpper.Contains("VISTA") Then

                Else
                    oFormRecebimento = New frmRecebimento
                    frmRecebimento.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    oFormRecebimento.dtConfigGeral = dtConfigGeral
                    oFormRecebimento._pathApp = _pathApp
                    oFormRecebimento.executavelUninfe = executavelUninfe
                    oFormRecebimento.permissaoUsuario = permissaoUsuario
                    oFormRecebimento.usuario = usuario
                    oFormRecebimento.DadosEmpresaLogada = DadosEmpresaLogada
                    oFormRecebimento.LinhaConexao = LinhaConexao
                    oFormRecebimento.ShowInTaskbar = True
                    oFormRecebimento.temDados = False
                    oFormRecebimento.txtTotal.Text = FormatNumber(isNumero(txtVTotal.Text.Trim()), 2)
                    oFormRecebimento.txtDoc.Text = txtDoc.Text.Trim
                    oFormRecebimento.mskDEmis.Text = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)

                    oFormRecebimento.oDtPessoa = dtPessoa
                    oFormRecebimento.oDtCoi = dtCOI
                    oFormRecebimento.ShowDialog()
                End If
            End If

            ' IniciaGravacao saves the order. Only a True result runs the boleto check and clears
            ' the form, so after a failure the entered data stays on screen.
            retorno = IniciaGravacao()

            If retorno = True Then
                If oFormRecebimento.temDados = True Then
                    ' The installment grid is scanned in order. The scan stops at the first row
                    ' whose first cell is Nothing. At the first row whose Tipo contains "Boleto",
                    ' the boleto form is opened once and the scan ends.
                    For i = 0 To oFormRecebimento.dgParcelas.Rows.Count - 1
                        If Not oFormRecebimento.dgParcelas.Rows(i).Cells(0).Value Is Nothing Then
                            If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString.Contains("Boleto") Then
                                Wait.BLL.Wait.Show("Aguarde carregando componente Boleto Solar...")
                                ' Any earlier boleto form is disposed before a new one is built,
                                ' so oFormChamaBoleto holds at most one live instance.
                                If Not oFormChamaBoleto Is Nothing Then
                                    oFormChamaBoleto.Dispose()
                                    oFormChamaBoleto = Nothing
                                    GC.Collect()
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
                ' After a successful save, the form is cleared in mode 0 and entry is disabled
                ' until the next new order.
                LimparControles(True, 0)
                pnDados.Enabled = False

            End If
        Catch ex As Exception

        Finally
            btnNovo.Enabled = True
        End Try
    End Sub


    ''' <summary>
    ''' tm2 is one-shot focus routing. It sends focus to the first empty required field (the
    ''' operation combo, then the client). If product lines already exist, it goes to column 8 of
    ''' the last row. Otherwise it opens the first row at a column chosen by configuration.
    ''' </summary>
    Private Sub tm2_Tick(sender As Object, e As EventArgs) Handles tm2.Tick
        tm2.Enabled = False

        If cboCOi.Text.Trim = "" Then
            cboCOi.Focus()
            Exit Sub
        End If

        If txtCClifor.Text.Trim = "" Then
            txtCClifor.Focus()
            Exit Sub
        End If

        Try
            ' Count > 1 means there is at least one row besides the last one. The edit then
            ' resumes at column 8 of the last row, and the grid check runs before the handler
            ' exits.
            If Me.dgvProdutos.Rows.Count > 1 Then
                Me.dgvProdutos.CurrentCell = dgvProdutos.Item(8, Me.dgvProdutos.Rows.Count - 1)
                Me.dgvProdutos.BeginEdit(False)
                Me.dgvProdutos.Focus()

                VerificaDadosDataGridProdutosVenda()
                Exit Sub
            End If
        Catch ex As Exception

        End Try

        dgvProdutos.Focus()
        Try

            ' Setting RowFilter on the shared dv leaves the filter in place after this handler
            ' returns. Any later code that reads dv sees only the CHAVE = 62 entry.
            filtro = "CHAVE = 62"
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                'HABILITA COLUNA SC
                If CInt(dv(0).Row("Dados").ToString) = 1 Then

                    Me.dgvProdutos.CurrentCell = dgvProdutos.Item(2, 0)
                    Me.dgvProdutos.BeginEdit(False)
                Else

                    Me.dgvProdutos.CurrentCell = dgvProdutos.Item(0, 0)
                    Me.dgvProdutos.BeginEdit(False)
                End If
            Else
                Me.dgvProdutos.CurrentCell = dgvProdutos.Item(0, 0)
                Me.dgvProdutos.BeginEdit(False)
            End If
        Catch ex As Exception
            ' If positioning fails, for example because the grid has no row 0 yet, a product row
            ' is added and positioning is retried. This retry uses column 1 instead of 2 for the
            ' key-62 case, and any second failure is ignored.
            AdicionarProdutoNoGrid(True)
            Try
                'HABILITA COLUNA SC
                If CInt(dv(0).Row("Dados").ToString) = 1 Then

                    Me.dgvProdutos.CurrentCell = dgvProdutos.Item(1, 0)
                    Me.dgvProdutos.BeginEdit(False)
                Else

                    Me.dgvProdutos.CurrentCell = dgvProdutos.Item(0, 0)
                    Me.dgvProdutos.BeginEdit(False)
                End If
            Catch ex2 As Exception

            End Try
        End Try


        ' Runs after every routing path that reaches this point, so the grid is checked whether
        ' focus went to column 0, 1 or 2.
        VerificaDadosDataGridProdutosVenda()
    End Sub


    ''' <summary>
    ''' Does nothing while blUsouNumero is True. Otherwise it may release the document's editing
    ''' status, then clears the form, disables entry and arms tm1 to focus btnNovo.
    ''' </summary>
    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click
        If blUsouNumero = True Then
            Exit Sub
        End If


        'BEG btnLimpar_Click
        If Not txtDoc.Text.Trim = "" Then
            ' The status is reset only for a loaded document in search mode where comeceiporaqui
            ' is set. When the stored status is "EDITAN", it is set back to "NORMAL" for "VENDA"
            ' and the flag is cleared, so a second clear does not repeat the update.
            If btnPesquisar.Tag Is "sim" Then
                If comeceiporaqui Then
                    Dim oRetorno As String = VeriricaDocumentoemEDICAO(txtDoc.Text.Trim, "VENDA")
                    If oRetorno.Trim = "EDITAN" Then
                        Dim retornoUP As Boolean = AlterarStatusEDICAO(txtDoc.Text.Trim, "NORMAL", "VENDA")
                        comeceiporaqui = False
                    End If
                End If
            End If
        End If
        LimparControles(True, 0)
        pnDados.Enabled = False
        tm1.Enabled = True
        'END btnLimpar_Click
    End Sub

End Class
