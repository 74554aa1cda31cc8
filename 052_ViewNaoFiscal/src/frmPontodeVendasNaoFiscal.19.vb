' Event handlers for a non-fiscal point-of-sale form. They cover spreading an extra charge over
' the product grid, opening and closing the cash register through child forms, looking up a
' product by code or by description when Enter is pressed, guarding the COI field, and the status
' icons next to the customer. The icons work as small state machines: each keeps a letter in its
' Tag ("p", "v", "a" or "vv"), and the hover, leave and click handlers read that letter to pick
' the image, the tooltip text and the next state. The handlers share form-level fields such as
' dtPessoa, dtLocalCliente, dtCoi, dtProduto and qRowSelecionada. The session context (user,
' permissions, connection and company data) is copied into every child form before it is shown.
Imports Key.Entidades
Imports Financeiro.BLL
Imports Key.BLL
Imports Cadastro.BLL
Imports Vendas.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.Entidades
Imports Loguin.BLL
Imports Key.LOG
Imports View.Financeiro
Imports VIew.Cadastros
Imports View.Fiscal
Imports Key.EmpresaBLL
Imports EmailUnidanfe.BLL
Imports Wait.BLL
Imports Solar.Core
Imports Solar.Form.Base

Partial Public Class frmPontodeVendasNaoFiscal
    Inherits System.Windows.Forms.Form

#Region "Declarações"
    ';Variável vai receber o texto que será usado no fitro da ras coisas
    ';Cria o objeto que vai receber qdo eu fizer o Select.
#End Region

#Region "Propriedades"
    ';Variável pra guardar a pasta do Uninfe para trabalhar com XMl.
    ';Vou instanciar a Empresa Selecionada.
#End Region

#Region "Controles"
#End Region

    ''' <summary>
    ''' Distributes the amount typed in txtVOutro over the product grid when the box loses focus.
    ''' Nothing happens if the grid is empty, a search is running, or the box is blank. The amount
    ''' is first turned into a percentage of the subtotal, and that percentage is applied to each
    ''' row's vProd, so every row gets a share in proportion to its product value.
    ''' </summary>
    Private Sub txtAcres_Leave(sender As Object, e As EventArgs) Handles txtVOutro.Leave
        If dgvProdutos.RowCount > 0 Then
            If Not blPesquisando = True Then
                If txtVOutro.Text <> "" Then
                    ' The value 99999 in qRowSelecionada means no single row is targeted, so the
                    ' amount is spread over every row. Any other value is used directly as the
                    ' index of the row that receives the charge.
                    If qRowSelecionada = 99999 Then
                        ' Only runs when the subtotal is above zero, because the subtotal is the
                        ' divisor on the next line.
                        If isNumero(txtSubTotal.Text.Trim) > 0 Then
                            Dim Valorcomdesconto As Double = 0
                            ' Worked example: 10 typed against a subtotal of 200 gives 5, which is
                            ' a percentage. A row with vProd 80 then receives 80 * 5 / 100 = 4.00
                            ' in vOutro.
                            Valorcomdesconto = isNumero(txtVOutro.Text) / isNumero(txtSubTotal.Text) * 100
                            With dgvProdutos
                                For i As Integer = 0 To dgvProdutos.RowCount - 1
                                    Dim vDesconto As Double = (isNumero(.Rows(i).Cells("vProd").Value.ToString()) * Valorcomdesconto) / 100
                                    .Rows(i).Cells("vOutro").Value = FormatNumber(vDesconto, 2)

                                Next
                            End With
                            recalculaGrid()
                        End If
                    Else
                        Dim vDesconto As Double = 0

                        ' A trailing "%" means the user typed a percentage rather than an amount.
                        ' Percent converts it against the subtotal, and the result, rounded to 2
                        ' decimals, replaces the text in the box and is written to the selected
                        ' row.
                        If ExtencaoSolar.Right(txtVOutro.Text.Trim, 1) = "%" Then

                            txtVOutro.Text = FormatNumber(Percent(txtVOutro.Text.Trim, isNumero(txtSubTotal.Text.Trim)), 2)
                            dgvProdutos.Rows(qRowSelecionada).Cells("vOutro").Value = FormatNumber(txtVOutro.Text, 2)
                        Else
                            Dim perDesconto As Double = 0
                            ' The plain amount is also turned into a share of the subtotal before
                            ' it reaches the selected row. For example, 10 against a subtotal of
                            ' 200 with the row's vProd at 50 stores 50 * 5 / 100 = 2.50, not the
                            ' full 10.
                            perDesconto = isNumero(txtVOutro.Text) / isNumero(txtSubTotal.Text) * 100

                            vDesconto = (isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vProd").Value.ToString()) * perDesconto) / 100


                            dgvProdutos.Rows(qRowSelecionada).Cells("vOutro").Value = FormatNumber(vDesconto, 2)
                        End If
                    End If
                    ' Recomputes the grid after the cells change. It runs in both branches,
                    ' including when the subtotal was zero and no cell was written.
                    recalculaGrid()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles clicks on both Label15 and Label16 and leads to the cash-closing screen. The user
    ''' must answer a first warning, pass the Permis02 check in the first permission row, answer a
    ''' second confirmation, and have a register selected. Only a No answer aborts at the two
    ''' prompts; any other dialog result lets the flow continue.
    ''' </summary>
    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click, Label16.Click

        frmModalGlobal = New MetroMessageBox(usuario.NUsuario & vbCrLf & "Preste Atenção !!!", "Deseja REALMENTE fazer SANGRIA OU SUPRIMENTO no CAIXA  ?", 5)
        frmModalGlobal.ShowDialog()
        If frmModalGlobal.DialogResult = System.Windows.Forms.DialogResult.No Then
            Call Me.Select()
            Exit Sub
        End If

        ' The permission flag is read from row 0 of permissaoUsuario. CBool means a stored false
        ' or 0 blocks the operation, and the user only gets the access-denied message.
        If Not CBool(permissaoUsuario.Rows(0)("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()

        Else
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Confirma mesmo o Encerramento para o CAIXA ?", 5)
            frmModalGlobal.ShowDialog()
            If frmModalGlobal.DialogResult = System.Windows.Forms.DialogResult.No Then
                Call Me.Select()
                Exit Sub
            End If
            ' codigoCaixa must be positive, meaning a register is linked to the current operator.
            ' Otherwise the user is told to pick an operator bound to a register first.
            If codigoCaixa > 0 Then

                Try
                    ' The closing form receives the same session context this form holds. deHoje
                    ' is set to True and the current register code is passed, and ShowDialog
                    ' blocks here until the form closes.
                    Dim frm As New View.Financeiro.frmFecharCaixas
                    frm.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    frm.dtConfigGeral = dtConfigGeral
                    frm._pathApp = _pathApp
                    frm.executavelUninfe = executavelUninfe
                    frm.permissaoUsuario = permissaoUsuario
                    frm.usuario = usuario
                    frm.DadosEmpresaLogada = DadosEmpresaLogada
                    frm.LinhaConexao = LinhaConexao
                    frm.ShowInTaskbar = True
                    frm.deHoje = True
                    frm.codigoCaixa = codigoCaixa
                    frm.ShowDialog()

                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                Finally
                    ' Runs whether the closing form succeeded or threw. It drops the cached
                    ' register-open check so it is evaluated again, then forces a garbage
                    ' collection.
                    _VerificarSeCaixadoUsuarioEstaAberto = Nothing
                    GC.Collect()
                End Try


            Else
                frmModalGlobal = New MetroMessageBox("Escolha um Caixa.", "Antes de Abrir ou Fechar um caixa você primeiro tem que escolher um OPERADOR vinculado a um caixa para prosseguir.", 6)
                frmModalGlobal.ShowDialog()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Opens the register-opening form modally with the session context and the current
    ''' codigoCaixa. Unlike the closing path, there is no confirmation or permission check here.
    ''' </summary>
    Private Sub Label18_Click(sender As Object, e As EventArgs) Handles Label18.Click

        Dim frm As New View.Financeiro.frmAbrirCaixa()
        frm.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        frm.dtConfigGeral = dtConfigGeral
        frm._pathApp = _pathApp
        frm.executavelUninfe = executavelUninfe
        frm.permissaoUsuario = permissaoUsuario
        frm.usuario = usuario
        frm.DadosEmpresaLogada = DadosEmpresaLogada
        frm.LinhaConexao = LinhaConexao
        frm.ShowInTaskbar = True
        frm.codigoCaixa = codigoCaixa
        frm.ShowDialog()
        ' Timer2 is enabled only after the modal form has closed, so its ticks start once the user
        ' leaves the opening screen.
        Timer2.Enabled = True

    End Sub

    ''' <summary>
    ''' Clearing the COI box hides its info icon and swaps dtCoi for a new empty table instead of
    ''' leaving it Nothing. That keeps the Rows.Count check in txtCCoi_Leave from failing on a null
    ''' reference.
    ''' </summary>
    Private Sub txtCCoi_TextChanged(sender As Object, e As EventArgs) Handles txtCCoi.TextChanged
        If txtCCoi.Text.Trim = "" Then
            picInfoCoi.Visible = False
            dtCoi = Nothing
            dtCoi = New DataTable
        End If
    End Sub
    ''' <summary>
    ''' On Enter, resolves the typed text into either a product code or a description, queries the
    ''' products, and adds the first match to the grid through AdicionaProdutoNoGrid. Other keys
    ''' pass through untouched.
    ''' </summary>
    Private Sub txtBuscaProdutos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscaProdutos.KeyPress
        'Verfico se foi pressionada a tecla ENTER
        If e.KeyChar = Chr(13) Then
            ' A customer and a COI must both be filled before any product can be searched.
            If txtCClifor.Text.Trim = "" OrElse txtCCoi.Text.Trim = "" Then
                Exit Sub
            End If

            Dim cProd As Integer = 0
            Dim descProduto As String = ""

            ' When picBusca is tagged "b", the setting stored under key 607 in dv decides the
            ' search mode. A Dados value of "1" searches by code; any other value, or no row for
            ' that key, searches by description.
            If picBusca.Tag Is "b" AndAlso Not txtBuscaProdutos.Text.Trim = "" Then
                ' RowFilter changes the shared view dv, so dv stays filtered to key 607 after this
                ' handler returns.
                filtro = "CHAVE = 607"
                dv.RowFilter = filtro
                If dv.Count > 0 Then
                    If dv(0).Row("Dados").ToString = "1" Then
                        ' The code is taken from the first five characters. For example, "00123
                        ' ARROZ" gives "00123", and Val turns that into 123. Text that does not
                        ' start with digits yields 0.
                        cProd = CStr(Val(ExtencaoSolar.Left(txtBuscaProdutos.Text, 5)))
                    Else
                        descProduto = txtBuscaProdutos.Text.Trim()
                    End If
                Else
                    descProduto = txtBuscaProdutos.Text.Trim()
                End If
            Else
                cProd = CStr(Val(ExtencaoSolar.Left(txtBuscaProdutos.Text, 5)))
            End If

            ' Stops when neither a non-zero code nor a description was obtained, so an empty query
            ' is never sent.
            If cProd = 0 AndAlso descProduto.Trim = "" Then
                Exit Sub
            End If

            Dim _ObterRelacaoProdutos_2 As New ObterRelacaoProdutos_2Bo
            ' The result is stored in the form field dtProduto before AdicionaProdutoNoGrid is
            ' called. Only the code and description arguments vary between searches; the others
            ' are fixed here.
            dtProduto = _ObterRelacaoProdutos_2.ObterRelacaoProdutos(LinhaConexao, "", Val(cProd), "", descProduto, "", "", "M", 0, 0, 0, False, , , , , , True)
            _ObterRelacaoProdutos_2 = Nothing
            GC.Collect()


            ' With at least one row the product goes straight into the grid, and the search box is
            ' cleared and refocused for the next item.
            If dtProduto.Rows.Count > 0 Then
                ';Se buscou traz pra dentro na mesma hora.
                AdicionaProdutoNoGrid()

                Me.txtBuscaProdutos.Text = ""
                Me.txtBuscaProdutos.ValorSelecionado = ""
                txtBuscaProdutos.Focus()
            Else
                ' The "search first" warning appears only when lblNProd is blank, and only then is
                ' the keystroke marked handled. Either way the box is reset and the label gets the
                ' prompt text.
                If lblNProd.Text.Trim = "" Then
                    frmModalGlobal = New MetroMessageBox("Não vamos prosseguir.", "Só é possível incluir um produto depois de buscar ele em sua base de dados.", 6)
                    frmModalGlobal.ShowDialog()
                    e.Handled = True
                End If

                Me.txtBuscaProdutos.Text = ""
                lblNProd.Text = "Informe o nome ou o código do produto."
                Me.txtBuscaProdutos.ValorSelecionado = ""
                txtBuscaProdutos.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Keeps focus in the COI box while dtCoi has no rows, so the user cannot move on without a
    ''' resolved COI.
    ''' </summary>
    Private Sub txtCCoi_Leave(sender As Object, e As EventArgs) Handles txtCCoi.Leave
        If dtCoi.Rows.Count = 0 Then
            txtCCoi.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The wait indicator covers only building and showing frmCOI. Show is non-modal, so the
    ''' indicator closes as soon as the form appears, and this form stays usable.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm As New frmCOI
        frm.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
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
    ''' Restores the image that matches the current Tag after a hover: "v" uses the Vende image, "a"
    ''' the blue one and "p" the black one. The hover handler may have swapped in the blue image for
    ''' "v", and this puts it back.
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
    ''' Builds the tooltip for the billing-address icon from the Tag and the EndCob, BairCob,
    ''' CidCob, UFCob, CepCob and FoneCob fields in the first dtPessoa row. With no person loaded,
    ''' the Tag is forced back to "p".
    ''' </summary>
    Private Sub picEnderecoCobranca_MouseHover(sender As Object, e As EventArgs) Handles picEnderecoCobranca.MouseHover
        If dtPessoa.Rows.Count > 0 Then

            If picEnderecoCobranca.Tag = "p" Then
                Dim strTexto As String = "O Endereço de Cobrança para esta Fatura é o mesmo do Cadastro da Pessoa."
                ToolTip1.SetToolTip(picEnderecoCobranca, strTexto)

            End If

            ' In state "v" a different billing address exists but is not in use. The blue image
            ' previews the "a" state while hovering, and MouseLeave restores the green one.
            If picEnderecoCobranca.Tag = "v" Then
                picEnderecoCobranca.Image = My.Resources.Cobranca128Azul

                Dim strTexto As String = "Este Destinatário tem como endereço para correspondência.:" & vbCrLf
                strTexto += vbCrLf
                strTexto += dtPessoa.Rows(0)("EndCob").ToString & vbCrLf
                strTexto += dtPessoa.Rows(0)("BairCob").ToString & vbCrLf
                strTexto += dtPessoa.Rows(0)("CidCob").ToString & "-" & dtPessoa.Rows(0)("UFCob").ToString & vbCrLf
                strTexto += dtPessoa.Rows(0)("CepCob").ToString & vbCrLf
                strTexto += dtPessoa.Rows(0)("FoneCob").ToString & vbCrLf
                strTexto += vbCrLf
                strTexto += "Para que estes se tornem os dados que serão impressos em sua Fatura," & vbCrLf
                strTexto += "Você precisa clicar AQUI !!!" & vbCrLf
                ToolTip1.SetToolTip(picEnderecoCobranca, strTexto)

            End If

            If picEnderecoCobranca.Tag = "a" Then
                picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
                Dim strTexto As String = "O seguinte endereço foi selecionado para ser o edereço de correspondência para esta Fatura:" & vbCrLf
                strTexto += vbCrLf
                strTexto += dtPessoa.Rows(0)("EndCob").ToString & vbCrLf
                strTexto += dtPessoa.Rows(0)("BairCob").ToString & vbCrLf
                strTexto += dtPessoa.Rows(0)("CidCob").ToString & "-" & dtPessoa.Rows(0)("UFCob").ToString & vbCrLf
                strTexto += dtPessoa.Rows(0)("CepCob").ToString & vbCrLf
                strTexto += dtPessoa.Rows(0)("FoneCob").ToString & vbCrLf
                strTexto += vbCrLf
                strTexto += "Se você NÃO DESEJA que estes sejam os dados que serão impressos em sua Fatura," & vbCrLf
                strTexto += "Clique AQUI !!!" & vbCrLf
                ToolTip1.SetToolTip(picEnderecoCobranca, strTexto)
            End If

        Else
            ' Resetting the Tag here means later clicks do nothing and leave restores the black
            ' image until a person is loaded again.
            picEnderecoCobranca.Tag = "p"

            Dim strTexto As String = "Ainda não foi selecionado NENHUM cadastro."
            ToolTip1.SetToolTip(picEnderecoCobranca, strTexto)

        End If
    End Sub
    ''' <summary>
    ''' Toggles the billing-address choice between "v" (available, green) and "a" (selected, blue)
    ''' after a confirmation. Any other Tag, including "p", is ignored.
    ''' </summary>
    Private Sub picEnderecoCobranca_Click(sender As Object, e As EventArgs) Handles picEnderecoCobranca.Click

        If picEnderecoCobranca.Tag Is "v" Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de Cobrança desta Fatura.?", 5)
            frmModalGlobal.ShowDialog()
            If frmModalGlobal.DialogResult = System.Windows.Forms.DialogResult.No Then
                Call Me.Select()
                Exit Sub
            End If
            ' Each branch exits right after switching, so one click moves the state only once.
            picEnderecoCobranca.Tag = "a"
            picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
            Exit Sub
        End If
        If picEnderecoCobranca.Tag Is "a" Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de Cobrança desta Fatura.?", 5)
            frmModalGlobal.ShowDialog()
            If frmModalGlobal.DialogResult = System.Windows.Forms.DialogResult.No Then
                Call Me.Select()
                Exit Sub
            End If
            picEnderecoCobranca.Tag = "v"
            picEnderecoCobranca.Image = My.Resources.cobranca128Verde
            Exit Sub
        End If


    End Sub
    ''' <summary>
    ''' Puts back the image that belongs to the current Tag after the hover preview.
    ''' </summary>
    Private Sub picEnderecoCobranca_MouseLeave(sender As Object, e As EventArgs) Handles picEnderecoCobranca.MouseLeave
        If picEnderecoCobranca.Tag = "v" Then
            picEnderecoCobranca.Image = My.Resources.cobranca128Verde
        End If
        If picEnderecoCobranca.Tag = "a" Then
            picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
        End If
        If picEnderecoCobranca.Tag = "p" Then
            picEnderecoCobranca.Image = My.Resources.cobranca128Preto
        End If
    End Sub
    ''' <summary>
    ''' Shows the Obs field of the first dtPessoa row when the icon is tagged "v", or a no-notes
    ''' text for "p". With no person loaded, the previous tooltip text stays.
    ''' </summary>
    Private Sub picObsdoCliente_MouseHover(sender As Object, e As EventArgs) Handles picObsdoCliente.MouseHover
        If dtPessoa.Rows.Count > 0 Then

            If picObsdoCliente.Tag = "v" Then
                Dim strTexto As String = "Esta pessoa possui observações em seu cadastro." & vbCrLf
                strTexto += dtPessoa.Rows(0)("Obs").ToString & vbCrLf
                strTexto += vbCrLf
                ToolTip1.SetToolTip(picObsdoCliente, strTexto)
            End If
            If picObsdoCliente.Tag = "p" Then
                Dim strTexto As String = "Não Existem Observações para cadastro." & vbCrLf
                ToolTip1.SetToolTip(picObsdoCliente, strTexto)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Tag "vv" means a billing alert exists, and the tooltip shows FatuAcimaDE formatted to 2
    ''' decimals. Tag "p" gives the no-alert text.
    ''' </summary>
    Private Sub picFaturarAcima_MouseHover(sender As Object, e As EventArgs) Handles picFaturarAcima.MouseHover
        If dtPessoa.Rows.Count > 0 Then

            If picFaturarAcima.Tag = "vv" Then
                Dim strTexto As String = "Esta pessoa solicitou que fosse ALERTADA que deseja que seja feito fechamento para" & vbCrLf
                strTexto += "este cadastro assim que o valor pendente à faturar estiver próximo do valor informado abaixo.:" & vbCrLf
                strTexto += FormatNumber(CDbl(dtPessoa.Rows(0)("FatuAcimaDE").ToString), 2) & vbCrLf
                strTexto += vbCrLf
                ToolTip1.SetToolTip(picFaturarAcima, strTexto)
            End If
            If picFaturarAcima.Tag = "p" Then
                Dim strTexto As String = "Não existem alertas de Faturamento pré-definido para o cadastro selecionado." & vbCrLf
                ToolTip1.SetToolTip(picFaturarAcima, strTexto)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Tag "vv" shows the blocked-status text, "v" the OK text and "p" the undefined one. Any other
    ''' Tag, or no person loaded, leaves the last tooltip unchanged.
    ''' </summary>
    Private Sub picStatus_MouseHover(sender As Object, e As EventArgs) Handles picStatus.MouseHover
        If dtPessoa.Rows.Count > 0 Then

            If picStatus.Tag = "vv" Then
                Dim strTexto As String = "Indicação da Situação do Cadastro desta Pessoa junto a esta Empresa." & vbCrLf
                strTexto += "Este cadastro Encontra-se BLOQUEADO." & vbCrLf
                strTexto += "Talves você encontre mais informações relativas ao cadastro passando o mouse sobre o ícone" & vbCrLf
                strTexto += "que trata dados da Observação do Cadastro." & vbCrLf
                strTexto += vbCrLf
                ToolTip1.SetToolTip(picStatus, strTexto)
            End If

            If picStatus.Tag = "p" Then
                Dim strTexto As String = "Não há indicação de Status definido." & vbCrLf

                ToolTip1.SetToolTip(picStatus, strTexto)
            End If

            If picStatus.Tag = "v" Then
                Dim strTexto As String = "Indicação da Situação do Cadastro desta Pessoa junto a esta Empresa." & vbCrLf
                strTexto += "Este cadastro Encontra-se OK." & vbCrLf
                strTexto += "ATENÇÃO : Atualize SEMPRE os cadastros de seus relacionamentos antes de Efetuar operações de VENDA.;" & vbCrLf
                strTexto += "Esta é uma boa prática de Negócio." & vbCrLf
                strTexto += vbCrLf
                ToolTip1.SetToolTip(picStatus, strTexto)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Maps the rating Tag to a text: "p" none, "v" BOM, "a" VIP and "vv" do not deal. Only these
    ''' four letters produce a tooltip.
    ''' </summary>
    Private Sub picVIp_MouseHover(sender As Object, e As EventArgs) Handles picVIp.MouseHover
        If dtPessoa.Rows.Count > 0 Then

            If picVIp.Tag = "p" Then
                Dim strTexto As String = "Não foi definido um conceito para este cadastro."
                ToolTip1.SetToolTip(picVIp, strTexto)
            End If
            If picVIp.Tag = "v" Then
                Dim strTexto As String = "O Conceito definido para este Cadastro é: " & vbCrLf
                strTexto += "BOM" & vbCrLf
                strTexto += "Lembrando que BOM pode ser também considerado o conceiro BASE para um cadastro. então FIQUE ATENTO." & vbCrLf
                strTexto += vbCrLf
                ToolTip1.SetToolTip(picVIp, strTexto)
            End If
            If picVIp.Tag = "a" Then
                Dim strTexto As String = "O Conceito definido para este Cadastro é: " & vbCrLf
                strTexto += "CLIENTE VIP" & vbCrLf
                strTexto += "Um cadastro é marcado como VIP quando a pessoa tem um ótimo relacionamento com a empresa." & vbCrLf
                strTexto += vbCrLf
                ToolTip1.SetToolTip(picVIp, strTexto)
            End If
            If picVIp.Tag = "vv" Then
                Dim strTexto As String = "O Conceito definido para este Cadastro é: " & vbCrLf
                strTexto += "NÃO FAÇA NEGÓCIOS COM ESTA PESSOA" & vbCrLf
                strTexto += "Isto significa que você ou alguem de sua equipe, marcou essa pessoa como sendo uma pessoa com conceito abaixo do desejável" & vbCrLf
                strTexto += "para negociações com esta empresa." & vbCrLf
                strTexto += vbCrLf
                ToolTip1.SetToolTip(picVIp, strTexto)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Works from dtLocalCliente rather than dtPessoa. With no location rows, the Tag is forced to
    ''' "p" and only the no-selection text is shown.
    ''' </summary>
    Private Sub picFazendaCliente_MouseHover(sender As Object, e As EventArgs) Handles picFazendaCliente.MouseHover

        If dtLocalCliente.Rows.Count > 0 Then

            If picFazendaCliente.Tag = "p" Then
                Dim strTexto As String = "O Endereço de Cobrança para esta Fatura é o mesmo do Cadastro da Pessoa."
                ToolTip1.SetToolTip(picFazendaCliente, strTexto)

            End If

            If picFazendaCliente.Tag = "v" Then
                picFazendaCliente.Image = My.Resources.FazendaCliente128Azul
                Dim strTexto As String = "Este Destinatário possui Locais / Fazendas" & vbCrLf
                strTexto += "que podem ser utilizados nesta fatura." & vbCrLf
                strTexto += vbCrLf
                strTexto += "Para fazer uso destes dados," & vbCrLf
                strTexto += "Você precisa clicar AQUI !!!" & vbCrLf
                ToolTip1.SetToolTip(picFazendaCliente, strTexto)

            End If

            ' In state "a" the tooltip lists the chosen location from the first dtLocalCliente
            ' row. That row supplies code, name, IE, street, district, city, state, postal code
            ' and phone, using the CLI_LOCAL-prefixed columns.
            If picFazendaCliente.Tag = "a" Then
                picFazendaCliente.Image = My.Resources.FazendaCliente128Azul
                Dim strTexto As String = "Você optou por utilizar o seguinte LOCAL / FAZENDA nesta Fatura.:" & vbCrLf
                strTexto += vbCrLf
                strTexto += dtLocalCliente.Rows(0)("CLocal").ToString & "-" & dtLocalCliente.Rows(0)("NLocal").ToString & " -- " & dtLocalCliente.Rows(0)("CLI_LOCAL.IE").ToString & vbCrLf
                strTexto += dtLocalCliente.Rows(0)("CLI_LOCAL.End").ToString & vbCrLf
                strTexto += dtLocalCliente.Rows(0)("CLI_LOCAL.Bair").ToString & vbCrLf
                strTexto += dtLocalCliente.Rows(0)("CLI_LOCAL.Cid").ToString & "-" & dtLocalCliente.Rows(0)("CLI_LOCAL.UF").ToString & vbCrLf
                strTexto += dtLocalCliente.Rows(0)("CLI_LOCAL.Cep").ToString & vbCrLf
                strTexto += dtLocalCliente.Rows(0)("CLI_LOCAL.Fone1").ToString & vbCrLf
                strTexto += vbCrLf
                strTexto += "Se você NÃO DESEJA que estes sejam os dados que serão impressos em sua Fatura," & vbCrLf
                strTexto += "Clique AQUI !!!" & vbCrLf

                ToolTip1.SetToolTip(picFazendaCliente, strTexto)
            End If
        Else
            picFazendaCliente.Tag = "p"
            Dim strTexto As String = "Ainda não foi selecionado NENHUM cadastro."
            ToolTip1.SetToolTip(picFazendaCliente, strTexto)
        End If
    End Sub
    ''' <summary>
    ''' In state "v", confirming opens the location search for the customer code in the first five
    ''' characters of txtCClifor. That search call does not change the Tag itself.
    ''' </summary>
    Private Sub picFazendaCliente_Click(sender As Object, e As EventArgs) Handles picFazendaCliente.Click
        If picFazendaCliente.Tag Is "v" Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de LOCAL/FAZENDA desta Fatura.?", 5)
            frmModalGlobal.ShowDialog()
            If frmModalGlobal.DialogResult = System.Windows.Forms.DialogResult.No Then
                Call Me.Select()
                Exit Sub
            End If
            ChamaFormPesquisaLocal(Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)), True, 0)
            Exit Sub
        End If
        If picFazendaCliente.Tag Is "a" Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de LOCAL/FAZENDA desta Fatura.?", 5)
            frmModalGlobal.ShowDialog()
            If frmModalGlobal.DialogResult = System.Windows.Forms.DialogResult.No Then
                Call Me.Select()
                Exit Sub
            End If
            ' Leaving state "a" clears cLocal to 0 and returns the icon to "v" with the Vende
            ' image, so no location is applied to the invoice.
            cLocal = 0
            picFazendaCliente.Tag = "v"
            picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
            Exit Sub
        End If
    End Sub

End Class
