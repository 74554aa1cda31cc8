' Handles the user interface events of a purchase order form: hover tooltips and images for the
' person, concept and local/farm icons, selection of a seller, the two-step new/save and edit/save
' buttons, the product discount, and opening related forms. Much of the state lives in control Tag
' strings. The icon tags ("p", "v", "a", "vv") choose the tooltip text and image. The button tags
' ("nao", "sim") decide whether a click enters editing or saves. Shared tables (dtPessoa,
' dtLocalCliente, dtVendedor, permissaoUsuario) gate each action. The one-shot timers tm1 and tm2
' move focus after other handlers finish.
Imports Vendas.BLL
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Key.BLL
Imports Key.LOG
Imports Key.Entidades
Imports Key.EmpresaBLL
Imports ChamaBoleto.BLL
Imports RPT.Vendas.Generic
Imports Financeiro.BLL
Imports View.Cadastros
Imports View.Fiscal

Partial Public Class frmPedidoDeCompras
    Inherits Form

    ''' <summary>
    ''' Builds the status icon tooltip from picStatus.Tag, but only once dtPessoa holds a row;
    ''' before that the hover does nothing and any earlier tooltip stays. Tags "vv", "p" and "v"
    ''' each select one text, and any other Tag sets no tooltip.
    ''' </summary>
    Private Sub picStatus_MouseHover(sender As Object, e As EventArgs) Handles picStatus.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            If picStatus.Tag = "vv" Then
                Dim texto As String = "Indicação da Situação do Cadastro desta Pessoa junto a esta Empresa." & vbNewLine
                texto &= "Este cadastro Encontra-se BLOQUEADO." & vbNewLine
                texto &= "Talves você encontre mais informações relativas ao cadastro passando o mouse sobre o ícone"
                texto &= vbNewLine
                texto &= "que trata dados da Observação do Cadastro."
                texto &= vbNewLine
                texto &= vbNewLine
                ToolTip1.SetToolTip(picStatus, texto)
            End If
            If picStatus.Tag = "p" Then
                Dim texto As String = "Não há indicação de Status definido." & vbNewLine
                ToolTip1.SetToolTip(picStatus, texto)
            End If
            If picStatus.Tag = "v" Then
                Dim texto As String = "Indicação da Situação do Cadastro desta Pessoa junto a esta Empresa." & vbNewLine
                texto &= "Este cadastro Encontra-se OK." & vbNewLine
                texto &= "ATENÇÃO : Atualize SEMPRE os cadastros de seus relacionamentos antes de Efetuar operações de VENDA." & ";"
                texto &= vbNewLine
                texto &= "Esta é uma boa prática de Negócio."
                texto &= vbNewLine
                texto &= vbNewLine
                ToolTip1.SetToolTip(picStatus, texto)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the same pattern for the concept icon. Tags "p", "v", "a" and "vv" each pick one
    ''' message, and only while dtPessoa has at least one row.
    ''' </summary>
    Private Sub picVIp_MouseHover(sender As Object, e As EventArgs) Handles picVIp.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            If picVIp.Tag = "p" Then
                Dim texto As String = "Não foi definido um conceito para este cadastro."
                ToolTip1.SetToolTip(picVIp, texto)
            End If
            If picVIp.Tag = "v" Then
                Dim texto As String = "O Conceito definido para este Cadastro é: " & vbNewLine
                texto &= "BOM" & vbNewLine
                texto &= "Lembrando que BOM pode ser também considerado o conceiro BASE para um cadastro. então FIQUE ATENTO." & vbNewLine
                texto &= vbNewLine
                ToolTip1.SetToolTip(picVIp, texto)
            End If
            If picVIp.Tag = "a" Then
                Dim texto As String = "O Conceito definido para este Cadastro é: " & vbNewLine
                texto &= "CLIENTE VIP" & vbNewLine
                texto &= "Um cadastro é marcado como VIP quando a pessoa tem um ótimo relacionamento com a empresa." & vbNewLine
                texto &= vbNewLine
                ToolTip1.SetToolTip(picVIp, texto)
            End If
            If picVIp.Tag = "vv" Then
                Dim texto As String = "O Conceito definido para este Cadastro é: " & vbNewLine
                texto &= "NÃO FAÇA NEGÓCIOS COM ESTA PESSOA" & vbNewLine
                texto &= "Isto significa que você ou alguem de sua equipe, marcou essa pessoa como sendo uma pessoa com conceito abaixo do desejável" & vbNewLine
                texto &= "para negociações com esta empresa." & vbNewLine
                texto &= vbNewLine
                ToolTip1.SetToolTip(picVIp, texto)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tooltip for the local/farm icon. For Tags "v" and "a" it also switches the image to the blue
    ''' resource while the mouse is over it, and MouseLeave restores the image that matches the Tag.
    ''' </summary>
    Private Sub picFazendaCliente_MouseHover(sender As Object, e As EventArgs) Handles picFazendaCliente.MouseHover
        If dtLocalCliente.Rows.Count > 0 Then
            If picFazendaCliente.Tag = "p" Then
                Dim texto As String = "O Endereço de Cobrança para esta Fatura é o mesmo do Cadastro da Pessoa."
                ToolTip1.SetToolTip(picFazendaCliente, texto)
            End If
            If picFazendaCliente.Tag = "v" Then
                picFazendaCliente.Image = My.Resources.FazendaCliente128Azul
                Dim texto As String = "Este Destinatário possui Locais / Fazendas" & vbNewLine
                texto &= "que podem ser utilizados nesta fatura." & vbNewLine
                texto &= vbNewLine
                texto &= "Para fazer uso destes dados," & vbNewLine
                texto &= "Você precisa clicar AQUI !!!" & vbNewLine
                ToolTip1.SetToolTip(picFazendaCliente, texto)
            End If
            If picFazendaCliente.Tag = "a" Then
                picFazendaCliente.Image = My.Resources.FazendaCliente128Azul
                Dim texto As String = "Você optou por utilizar o seguinte LOCAL / FAZENDA nesta Fatura.:" & vbNewLine
                texto &= vbNewLine
                ' The chosen local is always read from row 0 of dtLocalCliente, so that row must
                ' be the selected local. Each column is looked up by name, for example
                ' "CLI_LOCAL.IE", and a missing column makes Item throw.
                texto &= dtLocalCliente.Rows.Item(0).Item("CLocal").ToString() & "-" & dtLocalCliente.Rows.Item(0).Item("NLocal").ToString() & " -- " & dtLocalCliente.Rows.Item(0).Item("CLI_LOCAL.IE").ToString() & vbNewLine
                texto &= dtLocalCliente.Rows.Item(0).Item("CLI_LOCAL.End").ToString() & vbNewLine
                texto &= dtLocalCliente.Rows.Item(0).Item("CLI_LOCAL.Bair").ToString() & vbNewLine
                texto &= dtLocalCliente.Rows.Item(0).Item("CLI_LOCAL.Cid").ToString() & "-" & dtLocalCliente.Rows.Item(0).Item("CLI_LOCAL.UF").ToString() & vbNewLine
                texto &= dtLocalCliente.Rows.Item(0).Item("CLI_LOCAL.Cep").ToString() & vbNewLine
                texto &= dtLocalCliente.Rows.Item(0).Item("CLI_LOCAL.Fone1").ToString() & vbNewLine
                texto &= vbNewLine
                texto &= "Se você NÃO DESEJA que estes sejam os dados que serão impressos em sua Fatura," & vbNewLine
                texto &= "Clique AQUI !!!" & vbNewLine
                ToolTip1.SetToolTip(picFazendaCliente, texto)
            End If
        Else
            ' With no local rows the Tag is forced to "p", so the next MouseLeave shows the black
            ' image and a click does nothing.
            picFazendaCliente.Tag = "p"
            Dim texto As String = "Ainda não foi selecionado NENHUM cadastro."
            ToolTip1.SetToolTip(picFazendaCliente, texto)
        End If
    End Sub

    ''' <summary>
    ''' A click advances the local selection by Tag. For "v" it confirms and then opens the local
    ''' search for the current customer. For "a" it confirms and then drops the chosen local. For
    ''' "p" nothing happens.
    ''' </summary>
    Private Sub picFazendaCliente_Click(sender As Object, e As EventArgs) Handles picFazendaCliente.Click
        If picFazendaCliente.Tag = "v" Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de LOCAL/FAZENDA desta Fatura.?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' Only vbNo cancels. Any other dialog result continues with the change.
            Select Case frmModalGlobal.DialogResult
                Case vbNo
                    Me.Select()
                    Exit Sub
                Case Else
            End Select

            ' The customer code is Val of the first 5 characters of txtCClifor. For example,
            ' "00012  NAME" gives Left = "00012" and Val = 12.
            ChamaFormPesquisaLocal(Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)), True, 0)
        Else
            If picFazendaCliente.Tag = "a" Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de LOCAL/FAZENDA desta Fatura.?", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case vbNo
                        Me.Select()
                        Exit Sub
                    Case Else
                End Select
                ' Resetting cLocal to 0 and the Tag to "v" returns the icon to the state with
                ' locals available, so the next click opens the search again.
                cLocal = 0
                picFazendaCliente.Tag = "v"
                picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens frmCOI without a modal loop and hands it this form's configuration, connection string,
    ''' user and permissions. The wait indicator closes as soon as Show returns, not when the new
    ''' form closes.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim Form = New frmCOI
        frmCOI.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        Form.dtConfigGeral = dtConfigGeral
        Form._pathApp = _pathApp
        Form.executavelUninfe = executavelUninfe
        Form.permissaoUsuario = permissaoUsuario
        Form.usuario = usuario
        Form.DadosEmpresaLogada = DadosEmpresaLogada
        Form.LinhaConexao = LinhaConexao
        Form.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        Form.ShowInTaskbar = True
        Form.Show()

        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' Same pattern as above, but it opens frmPessoas with the same set of shared values.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape2.Click

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim Form = New frmPessoas
        frmPessoas.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        Form.dtConfigGeral = dtConfigGeral
        Form._pathApp = _pathApp
        Form.executavelUninfe = executavelUninfe
        Form.permissaoUsuario = permissaoUsuario
        Form.usuario = usuario
        Form.DadosEmpresaLogada = DadosEmpresaLogada
        Form.LinhaConexao = LinhaConexao
        Form.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        Form.ShowInTaskbar = True
        Form.Show()

        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' Puts back the resting image for the current Tag: "v" shows the Vende image, "a" blue and "p"
    ''' black. This undoes the blue image that MouseHover applies for "v".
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
    ''' Holds focus in the seller box until a seller has been loaded into dtVendedor. Leaving while
    ''' the table is empty sends focus back.
    ''' </summary>
    Private Sub txtCVend_Leave(sender As Object, e As EventArgs) Handles txtCVend.Leave
        If dtVendedor.Rows.Count = 0 Then
            Me.txtCVend.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter resolves a seller. The code is Val of the first 5 characters; for example, "00007
    ''' ANA" gives 7. A positive code calls RelacaoVendedor, and if dtVendedor then has a row the
    ''' box is rewritten as the zero-filled code, two spaces and the name. An empty box opens the
    ''' employee search instead.
    ''' </summary>
    Private Sub txtCVend_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCVend.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim cVend As Integer = 0
            If Not Me.txtCVend.Text.Trim = "" Then
                Try
                    If Val(ExtencaoSolar.Left(Me.txtCVend.Text.Trim, 5)) > 0 Then
                        cVend = CInt(Val(ExtencaoSolar.Left(txtCVend.Text.Trim, 5)))
                        RelacaoVendedor(cVend)
                        If dtVendedor.Rows.Count > 0 Then
                            ' ZeroFill pads the stored code to 5 digits, so "7" is shown as
                            ' "00007". This keeps the Left(…, 5) parse above working on the next
                            ' Enter.
                            Me.txtCVend.Text = ZeroFill(dtVendedor.Rows(0).Item("CClifor").ToString(), 5) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
                        Else
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Este não é um VENDEDOR.", "Para fazer este procedimento você precisa selecionar um funcionário que tenha vínculos na empresa como vendedor." & vbNewLine & _
                                                                   "Se o problema persistir." & vbNewLine & _
                                                                   "Informe ao Suporte.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            Me.txtCVend.Text = ""
                            Me.txtCVend.Enabled = True
                        End If
                        ' tm2 starts whether or not the seller was found. On its next tick it
                        ' moves focus to the first field that still needs input.
                        tm2.Enabled = True
                    Else
                        If Val(ExtencaoSolar.Left(Me.txtCVend.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa(TipoPessoa.Funcionario)
                        Else
                            ' This branch is reached when the code part is zero or not numeric;
                            ' for example, "ABC" gives Val = 0. The user is asked to choose a
                            ' seller.
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes um Vendedor.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    ' Any error during the lookup is shown with its exception message, and the box
                    ' keeps its text.
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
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
    ''' One-shot timer: it disables itself before doing anything, so each enable produces exactly
    ''' one focus move to btnNovo.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        btnNovo.Focus()
    End Sub

    ''' <summary>
    ''' Two-step button. It needs Permis02 from row 0 of permissaoUsuario. When repetindo is False,
    ''' the first click (Tag "nao") clears the form, enables the panel and changes the button to
    ''' "&amp;Salvar" with Tag "sim". The next click saves through IniciaGravacao. When repetindo is
    ''' True, the Tag checks are skipped and the click goes straight to saving.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        If Not permissaoUsuario.Rows.Item(0).Item("Permis02") Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If repetindo Then
        Else
            If btnNovo.Tag = "nao" Then
                LimparControles(True, 2)
                btnNovo.Tag = "sim"
                pnDados.Enabled = True
                ' tm2 moves focus to the operation combo, the customer box or the product grid
                ' after this click handler returns.
                tm2.Enabled = True
                btnNovo.Text = "&Salvar"
                btnImprimir.Enabled = False
                Me.TopMost = False
                btnEditar.Enabled = False
                Exit Sub
            End If
            ' Any Tag other than "nao" or "sim" makes the click do nothing.
            If Not btnNovo.Tag = "sim" Then
                Exit Sub
            End If
        End If

        ' For clienteRamoImobiliario there are two separate confirmations, and a No on either one
        ' stops before anything is saved.
        If clienteRamoImobiliario Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja realmente prosseguir com a inclusão deste pedido ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case vbNo
                    Me.Select()
                    Exit Sub
                Case Else
            End Select
            frmModalGlobal = New Solar.Core.MetroMessageBox("Vamos finalizar ?", usuario.NUsuario & "  -  Confirma a inclusão do pedido ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case vbNo
                    Me.Select()
                    Exit Sub
                Case Else
            End Select
        End If

        ' A subtotal that reads as zero triggers TotalizaItem before saving, so totals are
        ' computed at least once.
        If isNumero(txtSubTotal.Text.Trim) = 0 Then
            TotalizaItem()
        End If

        ' An empty document number blocks saving. The message tells the user that a free number is
        ' still being looked for.
        If txtDoc.Text.Trim = "" Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Aguarde....", "O Sistema está procurando ainda por um número de Documento Disponível em sua base de dados. !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Try
            Label53.Focus() 'utilizado para finalizar qualquer edição se tiver alguma acontecendo em celula de grid
            ' The button stays disabled while IniciaGravacao runs, which blocks a second click.
            ' Finally re-enables it whether the save returns True, returns False or throws.
            btnNovo.Enabled = False
            retorno = IniciaGravacao()
            ' Only a True result clears the form and locks the panel. On False the entered data
            ' stays in place so it can be corrected.
            If retorno = True Then
                LimparControles(True, 0)
                pnDados.Enabled = False
            End If
        Catch ex As Exception
        Finally
            btnNovo.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' One-shot timer that sends focus to the first place needing input, in this order: operation
    ''' combo, customer code, then the product grid.
    ''' </summary>
    Private Sub tm2_Tick(sender As Object, e As EventArgs) Handles tm2.Tick
        tm2.Enabled = False
        If cboCOi.Text.Trim = "" Then
            cboCOi.Focus()
            Exit Sub
        End If
        If txtCClifor.Text.Trim = "" Then
            Me.txtCClifor.Focus()
            Exit Sub
        End If

        Try
            ' With more than one grid row, editing resumes at column 8 of the last row, and the
            ' method returns after the grid check.
            If Me.dgvProdutos.Rows.Count > 1 Then
                dgvProdutos.CurrentCell = dgvProdutos(8, dgvProdutos.Rows.Count - 1)
                Me.dgvProdutos.BeginEdit(False)
                Me.dgvProdutos.Focus()
                VerificaDadosDataGridProdutosVenda()
                Exit Sub
            End If
        Catch ex As Exception

        End Try
        'coloco aqui mais por desencargo de consciencia.
        'Tudo foi definido anteriormente na parte que escolhe o COI. 
        'controla entrada no dgv 
        Me.dgvProdutos.Focus()
        Try
            ' The starting column comes from the setting row with CHAVE = 62: Dados = 1 starts at
            ' column 2, and any other value, or no such row, starts at column 0. The RowFilter
            ' stays applied to dv after this.
            filtro = "CHAVE = 62"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                If CInt(dv.Item(0).Row.Item("Dados").ToString()) = 1 Then
                    dgvProdutos.CurrentCell = dgvProdutos(2, 0)
                    Me.dgvProdutos.BeginEdit(False)
                Else
                    dgvProdutos.CurrentCell = dgvProdutos(0, 0)
                    Me.dgvProdutos.BeginEdit(False)
                End If
            Else
                dgvProdutos.CurrentCell = dgvProdutos(0, 0)
                Me.dgvProdutos.BeginEdit(False)
            End If
        Catch ex As Exception
            ' If positioning throws, for example because the grid has no row 0 yet, a row is added
            ' with AdicionarProdutoNoGrid(True) and positioning is tried again. In this retry,
            ' Dados = 1 selects column 1. Errors from the retry are ignored.
            AdicionarProdutoNoGrid(True)
            Try
                If CInt(dv.Item(0).Row.Item("Dados").ToString()) = 1 Then
                    dgvProdutos.CurrentCell = dgvProdutos(1, 0)
                    Me.dgvProdutos.BeginEdit(False)
                Else
                    dgvProdutos.CurrentCell = dgvProdutos(0, 0)
                    Me.dgvProdutos.BeginEdit(False)
                End If
            Catch ex1 As Exception

            End Try

        End Try
        ' This runs on every path that did not return earlier, including after the fallback above.
        VerificaDadosDataGridProdutosVenda()
    End Sub

    ''' <summary>
    ''' Clearing is allowed only while blUsouNumero is False. Afterwards the panel is locked and tm1
    ''' returns focus to btnNovo.
    ''' </summary>
    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click
        If blUsouNumero = False Then
            LimparControles(True, 0)
            pnDados.Enabled = False
            tm1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' F3 handled at form level opens the product search.
    ''' </summary>
    Private Sub frmPedidoDeVendas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then
            ChamaFormPesquisaProduto(True, False, "")
        End If
    End Sub

    Private Sub txtVTotal_TextChanged(sender As Object, e As EventArgs) Handles txtVTotal.TextChanged

    End Sub

    ''' <summary>
    ''' Opens the discount dialog with the amount before discount, which is the total plus the
    ''' current total discount. For example, total 90,00 plus discount 10,00 gives 100,00. Only the
    ''' percentage typed in the dialog is applied afterwards.
    ''' </summary>
    Private Sub txtVTotal_DoubleClick(sender As Object, e As EventArgs) Handles txtVTotal.DoubleClick
        If isNumero(txtVTotal.Text.Trim) > 0 Then
            Dim frmA = New frmDescontoTotal
            frmDescontoTotal.valorOperacao = FormatNumber(isNumero(Me.txtVTotal.Text.Trim) + isNumero(txtvDescT.Text.Trim), 2)
            frmA.ShowDialog()

            Dim condicaoNaColunaDesconto As Boolean = False
            frmModalGlobal = New Solar.Core.MetroMessageBox("Você pode Escolher", "Quer que o desconto seja aplicado na COLUNA DESCONTO ou DIRETAMENTE NO ITEM ?", 5, 0, "COLUNA DESCONTO", "DIRETAMENTE NO ITEM", False, False, "")
            frmModalGlobal.ShowDialog()
            ' A Yes result sets the flag that makes the loop lower vUnCom. Any other result makes
            ' the loop write the discount into vDesc.
            Select Case frmModalGlobal.DialogResult
                Case vbYes
                    condicaoNaColunaDesconto = True
                Case vbNo
            End Select

            Dim Base As Double
            ' A zero or non-numeric percentage leaves the grid unchanged and skips the
            ' recalculation.
            If isNumero(frmA.txtPercent.Text.Trim) > 0 Then
                Base = isNumero(frmA.txtPercent.Text.Trim)
                ' The loop stops at the first row with an empty vProd or CProd, so rows after a
                ' gap are left untouched.
                For indice As Integer = 0 To Me.dgvProdutos.RowCount - 1
                    If Me.dgvProdutos.Rows(indice).Cells("vProd").Value Is Nothing Then
                        Exit For
                    End If
                    If dgvProdutos.Rows(indice).Cells("CProd").Value.ToString <> "" Then
                        ' Row value = quantity × unit price. For example, qCOM 3 and vUnCom 10,00
                        ' give 30,00, and with Base 5 the vDesc written below is 1,50.
                        Dim vProduto As Double = CDbl(isNumero(dgvProdutos.Rows(indice).Cells("qCOM").Value.ToString) * isNumero(dgvProdutos.Rows(indice).Cells("vUnCom").Value.ToString))
                        If Not condicaoNaColunaDesconto Then
                            dgvProdutos.Rows(indice).Cells("vDesc").Value = "0,00"
                            dgvProdutos.Rows(indice).Cells("vDesc").Value = FormatNumber(vProduto * Base / 100, 2)
                        Else
                            ' Here only the unit price changes. For example, vUnCom 10,00 with
                            ' Base 5 loses 0,50 and becomes 9,50. Running the discount again
                            ' reduces it again from the new price.
                            Dim percentualDoProduto As Double = FormatNumber(dgvProdutos.Rows(indice).Cells("vUnCom").Value * Base / 100, 2)
                            dgvProdutos.Rows(indice).Cells("vUnCom").Value = FormatNumber(isNumero(dgvProdutos.Rows(indice).Cells("vUnCom").Value.ToString) - percentualDoProduto, 2)
                        End If
                        ' The unit margin is recalculated for each changed row, and the totals are
                        ' recomputed once after the loop.
                        Margem_Lucro_Unitaria(dgvProdutos, indice)
                    Else
                        Exit For
                    End If
                Next
                TotalizaItem()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Two-step edit button that needs Permis03. It is disabled while btnNovo is in save mode and
    ''' needs grid rows from a loaded document. The first click (Tag "nao") enables the panel and
    ''' changes the button to "&amp;Salvar". The next click saves through IniciaEdicao.
    ''' </summary>
    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click

        If Not permissaoUsuario.Rows.Item(0).Item("Permis03") Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        If btnNovo.Text = "&Salvar" Then
            btnEditar.Enabled = False
            Exit Sub
        End If
        If dgvProdutos.Rows.Count = 0 Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não podemos prosseguir.", "Você precisa pesquisar um documento antes de EDITAR !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If btnEditar.Tag = "nao" Then
            btnEditar.Tag = "sim"
            txtCClifor.Focus()
            pnDados.Enabled = True
            btnEditar.Text = "&Salvar"
            btnImprimir.Enabled = False
        Else
            If btnEditar.Tag = "sim" Then
                If isNumero(txtSubTotal.Text.Trim) = 0 Then
                    TotalizaItem()
                End If
                retorno = IniciaEdicao()
                ' Only a successful edit clears the form and locks the panel. Otherwise the
                ' changes stay on screen.
                If retorno = True Then
                    LimparControles(True, 0)
                    pnDados.Enabled = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the observation form, and only when the grid has rows. When btnPesquisar.Tag is "nao"
    ''' and oFormOBS already holds data, Yes disposes it and starts a fresh instance, while No
    ''' aborts. Without data, a new instance is created. In other modes the existing oFormOBS is
    ''' reused.
    ''' </summary>
    Private Sub btnPbs_Click(sender As Object, e As EventArgs) Handles btnPbs.Click
        If dgvProdutos.Rows.Count = 0 Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Veja bem.", "Se não tem nenhum produto lançado em sua relação de Fatura porque quer abrir esta janela ?." & vbNewLine & _
                                                   "Sem produtos não há como prosseguir com sua solicitação.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        If btnPesquisar.Tag Is "nao" Then
            If oFormOBS.temDados Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Escolher SIM irá limpar o Formulário que está querendo abrir. ?", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case vbNo
                        Me.Select()
                        Exit Sub
                    Case vbYes
                        oFormOBS.Dispose()
                        GC.Collect()
                        oFormOBS = New frmObservacao
                        oFormOBS.txtObsDiversas.Text = ""
                End Select
            Else
                oFormOBS = New frmObservacao
            End If
        End If
        ' obsSt1 is rebuilt on each opening from the non-empty entries of ListaObssT, one per
        ' line. It is then passed through PreparaStringNFe and trimmed at both ends.
        obsSt1 = ""
        For Each obs In ListaObssT.Items
            If obs.ToString <> "" Then
                obsSt1 &= obs.ToString.Trim & vbNewLine
            End If
        Next
        obsSt1 = RTrim(LTrim(PreparaStringNFe(obsSt1, False, False)))

        oFormOBS.usuario = usuario
        ' In "nao" mode obsCoi is appended and temDados is set, so a later opening in this mode
        ' asks before the text is discarded.
        If btnPesquisar.Tag = "nao" Then
            oFormOBS.temDados = True
            oFormOBS.txtObsDiversas.Text &= obsCoi
        End If
        oFormOBS.ShowDialog()

    End Sub

End Class
