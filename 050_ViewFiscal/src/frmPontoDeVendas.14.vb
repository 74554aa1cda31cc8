' Handles the point-of-sale form's sale grid, settings and register controls. Leaving the
' extra-charge box spreads the charge over the grid rows, either over every row or onto the
' selected one, and then recalculates totals. Other handlers remove an item, add a product found
' by code or description, change a row's quantity, and cancel a stored invoice after a password
' release. Further handlers set the register and terminal numbers, store configuration keys and
' reload dtConfigGeral, and open the open-register and close-register windows. qRowSelecionada is
' shared across handlers, with 99999 meaning no grid row is selected. blPesquisando marks that a
' stored document is loaded rather than a new sale.
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL
Imports Key.Entidades
Imports Cadastro.BLL
Imports Wait.BLL



Partial Public Class frmPontoDeVendas
    Inherits System.Windows.Forms.Form


#Region "GERENCIADOR DO PDV"

    ''' <summary>
    ''' Spreads the value typed in txtVOutro into the grid's vOutro column, in proportion to each
    ''' product's vProd. Nothing happens while a stored document is loaded or the grid is empty.
    ''' </summary>
    Private Sub txtAcres_Leave(sender As Object, e As EventArgs) Handles txtVOutro.Leave
        If dgvProdutos.RowCount > 0 AndAlso Not blPesquisando Then
            If txtVOutro.Text <> "" Then
                ' With no row selected, the charge is split across every row by its share of the
                ' subtotal. For example, a subtotal of 200 and a charge of 20 give 10 percent, so
                ' a row with vProd 50 gets vOutro 5.00.
                If qRowSelecionada = 99999 Then
                    ' The subtotal must be above zero before it is used as a divisor; otherwise
                    ' the rows are left unchanged.
                    If isNumero(txtSubTotal.Text.Trim) > 0 Then
                        Dim percentual As Double = 0
                        percentual = (isNumero(txtVOutro.Text) / isNumero(txtSubTotal.Text)) * 100
                        With dgvProdutos
                            For i = 0 To dgvProdutos.RowCount - 1
                                Dim valor As Double = ((isNumero(.Rows(i).Cells("vProd").Value.ToString)) * percentual) / 100
                                .Rows(i).Cells("vOutro").Value = FormatNumber(valor, 2)
                            Next
                        End With
                        recalculaGrid()
                    End If
                Else

                    Dim valor As Double = 0
                    ' A trailing "%" means the text is a percentage. Percent turns it into an
                    ' amount against the subtotal, the text box is overwritten with that amount to
                    ' 2 decimals, and the amount goes straight into the selected row.
                    If ExtencaoSolar.Right(txtVOutro.Text.Trim, 1) = "%" Then
                        txtVOutro.Text = FormatNumber(Percent(txtVOutro.Text.Trim, isNumero(txtSubTotal.Text.Trim)), 2)
                        dgvProdutos.Rows(qRowSelecionada).Cells("vOutro").Value = FormatNumber(txtVOutro.Text, 2)
                    Else
                        ' A plain amount is first converted to a share of the whole subtotal, and
                        ' that share is applied to the selected row's vProd. For example, a
                        ' subtotal of 200 and 20 typed give 10 percent, so a row with vProd 80
                        ' gets vOutro 8.00.
                        Dim percentualB As Double = 0
                        percentualB = isNumero(txtVOutro.Text) / isNumero(txtSubTotal.Text) * 100
                        valor = ((isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vProd").Value.ToString)) * percentualB) / 100
                        dgvProdutos.Rows(qRowSelecionada).Cells("vOutro").Value = FormatNumber(valor, 2)
                    End If
                End If
                ' Runs for both the all-rows and the single-row cases, so the totals match the new
                ' vOutro values.
                recalculaGrid()
            End If
        End If
    End Sub

    ''' <summary>
    ''' On leaving the NF-e version combo, saves its text to configuration key 610 and makes sure
    ''' key 611 holds the company's main CNAE, asking the user for it if it is absent. Any
    ''' exception, including a failed key write, is caught and shown in an error dialog.
    ''' </summary>
    Private Sub bnoVersaoNFe_Leave(sender As Object, e As EventArgs) Handles cboVersaoNFe.Leave
        Try
            ' Users without Permis04 cannot change the version; the handler stops before asking
            ' for confirmation.
            If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")              'Configura as propriedades do form
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If

            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Está mesmo certo disso ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' Only a No answer cancels. Yes, and any other result, falls through to saving the
            ' value.
            Select Case frmModalGlobal.DialogResult
                Case DialogResult.Yes

                Case DialogResult.No
                    Me.Select()
                    Exit Sub

            End Select

            Dim _bllAlterarValorKeySys As New AlterarValorKey_SysBo

            Dim _retorno = _bllAlterarValorKeySys.AlterarValorKey_Sys(cboVersaoNFe.Text.Trim, 610)
            If Not _retorno Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
            Dim _bllobterValorKeySys As New ObterValorChaveConfigBo
            ' dtConfigGeral is rebuilt from every key, so the rest of the form sees the value just
            ' written.
            dtConfigGeral = New DataTable
            dtConfigGeral = _bllobterValorKeySys.ObterDadosChave("", "")
            _bllobterValorKeySys = Nothing
            _bllAlterarValorKeySys = Nothing
            GC.Collect()

            'BUSCANDO O CNAE PADRÃO DA EMPRESA 
            filtro = "CHAVE = 611"
            ' The lookup goes through the form's dv view with a row filter, and the filter stays
            ' set on dv after this handler.
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                cnaePrincipalDaEmpresa = dv.Item(0).Row.Item("Dados").ToString
            Else
                'Caso não tenha a chave de CONFIGURAÇÂO do CNAE PRINCIPAL DA EMPRESA 
                '           ME OBRIGUE A ESCOLHER UM PARA CONTINUARMOS A OPERAÇÃO 
                frmModalGlobalImput = New Solar.Core.MetroImputBox("Informe o CNAE principal ", " de sua Empresa.", "", "")              'Configura as propriedades do form
                frmModalGlobalImput.ShowDialog()
                ' A blank answer leaves cnaePrincipalDaEmpresa unchanged, and the save below is
                ' skipped when that value is blank.
                If frmModalGlobalImput.Text.Trim <> "" Then
                    cnaePrincipalDaEmpresa = frmModalGlobalImput.Text.Trim
                End If

                If cnaePrincipalDaEmpresa.Trim <> "" Then
                    '----------
                    _bllAlterarValorKeySys = New AlterarValorKey_SysBo

                    ' Stores the CNAE in key 611 and reloads the configuration again, using the
                    ' same write-then-reload steps as for key 610.
                    _retorno = _bllAlterarValorKeySys.AlterarValorKey_Sys(cnaePrincipalDaEmpresa, 611)
                    If Not _retorno Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                    _bllobterValorKeySys = New ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    dtConfigGeral = _bllobterValorKeySys.ObterDadosChave("", "")
                    _bllobterValorKeySys = Nothing
                    _bllAlterarValorKeySys = Nothing
                    GC.Collect()
                    '----------
                End If
            End If

        Catch ex As Exception
            'Rotina de captura de exeçções
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")              'Configura as propriedades do form
            frmModalGlobal.ShowDialog()

        End Try


    End Sub

    ''' <summary>
    ''' Selects the whole text on entry, so typing replaces the previous charge instead of appending
    ''' to it.
    ''' </summary>
    Private Sub txtVOutro_Enter(sender As Object, e As EventArgs) Handles txtVOutro.Enter
        txtVOutro.SelectAll()
    End Sub

#End Region

#Region "EVENTOS DE ENTRADA E SAIDA DO MOUSE OVER BUTTON"

    ''' <summary>
    ''' The hover and leave handlers below swap each button's image between a highlighted version
    ''' and a normal version. Every MouseHover sets the highlight and the matching MouseLeave
    ''' restores the normal image.
    ''' </summary>
    Private Sub btnCancelarItem_MouseLeave(sender As Object, e As EventArgs) Handles btnCancelarItem.MouseLeave
        btnCancelarItem.Image = My.Resources.lixeira64Preto
    End Sub

    Private Sub btnCancelarItem_MouseHover(sender As Object, e As EventArgs) Handles btnCancelarItem.MouseHover
        btnCancelarItem.Image = My.Resources.lixeira64Vermelho
    End Sub

    Private Sub SolarUIButton1_MouseHover(sender As Object, e As EventArgs) Handles SolarUIButton1.MouseHover
        SolarUIButton1.Image = My.Resources.cancelarNFCe64Vermelho
    End Sub

    Private Sub SolarUIButton1_MouseLeave(sender As Object, e As EventArgs) Handles SolarUIButton1.MouseLeave
        SolarUIButton1.Image = My.Resources.cancelarNFCe64Preto
    End Sub

    Private Sub btnReceber_MouseHover(sender As Object, e As EventArgs) Handles btnReceber.MouseHover
        btnReceber.Image = My.Resources.cifrao64Vermelho
    End Sub

    Private Sub btnReceber_MouseLeave(sender As Object, e As EventArgs) Handles btnReceber.MouseLeave
        btnReceber.Image = My.Resources.cifrao64Verde
    End Sub

    Private Sub btnLimpar_MouseHover(sender As Object, e As EventArgs) Handles btnLimpar.MouseHover
        btnLimpar.Image = My.Resources.Desistir64Vermelho
    End Sub

    Private Sub btnLimpar_MouseLeave(sender As Object, e As EventArgs) Handles btnLimpar.MouseLeave
        btnLimpar.Image = My.Resources.Desistir64Preto
    End Sub

    Private Sub btnPesquisar_MouseLeave(sender As Object, e As EventArgs) Handles btnPesquisar.MouseLeave
        btnPesquisar.Image = My.Resources.pesquisar64Preto
    End Sub

    Private Sub btnPesquisar_MouseHover(sender As Object, e As EventArgs) Handles btnPesquisar.MouseHover
        btnPesquisar.Image = My.Resources.pesquisar64Vermelho
    End Sub
#End Region

#Region "CANCELAR ITEM SELECIONADO NO GRID"
    ''' <summary>
    ''' Removes the grid's current row after confirmation, and only for a new sale that has a
    ''' selected row. The row removed is dgvProdutos.CurrentRow; qRowSelecionada only gates entry to
    ''' the method.
    ''' </summary>
    Private Sub btnCancelarItem_Click(sender As Object, e As EventArgs) Handles btnCancelarItem.Click
        If qRowSelecionada <> 99999 AndAlso dgvProdutos.RowCount > 0 AndAlso Not blPesquisando Then
            ' The grid's blank new-entry row is never removed.
            If Not dgvProdutos.CurrentRow.IsNewRow Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Produto ?", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case DialogResult.Yes

                    Case DialogResult.No
                        Me.Select()
                        Exit Sub

                End Select
                dgvProdutos.Rows.RemoveAt(dgvProdutos.CurrentRow.Index)
                dgvProdutos.Refresh()
                recalculaGrid()
                ' When removing the item brings the total to zero or below, Padrao resets the form
                ' to its starting state.
                If isNumero(txtVTotal.Text.Trim) <= 0 Then
                    Padrao()
                End If
                ' Timer1 is switched back on in both the success path and the refusal path.
                Timer1.Enabled = True
            End If
        Else
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não vamos prosseguir.", "Só é possível excluir um item de um documento NOVO que contenha produtos.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Timer1.Enabled = True
        End If
    End Sub
#End Region

#Region "BUSCA POR DESCRIÇÃO DO PRODUTO"
    ''' <summary>
    ''' Enter in the search box looks up a product and passes the result to AdicionaProdutoNoGrid
    ''' through the dtProduto field.
    ''' </summary>
    Private Sub txtBuscaProdutos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscaProdutos.KeyPress

        If e.KeyChar = ChrW(Keys.Return) Then
            Dim cProd As Integer = 0
            Dim descBusca As String = ""

            ' When picBusca is in "b" mode, configuration key 607 chooses the meaning of the text.
            ' A value of "1" treats it as a product code; anything else, or a missing key, treats
            ' it as a description.
            If picBusca.Tag Is "b" AndAlso txtBuscaProdutos.Text.Trim <> "" Then
                filtro = "CHAVE = 607"
                dv.RowFilter = filtro
                If dv.Count > 0 Then
                    If dv.Item(0).Row.Item("Dados").ToString = "1" Then
                        ' The code is taken from the first 5 characters with Val. For example,
                        ' "00123 ARROZ" gives 123, while text that starts with letters gives 0.
                        cProd = CInt(CStr(Val(ExtencaoSolar.Left(txtBuscaProdutos.Text, 5))))
                    Else
                        descBusca = txtBuscaProdutos.Text.Trim
                    End If
                Else
                    descBusca = txtBuscaProdutos.Text.Trim
                End If
            Else
                cProd = CInt(CStr(Val(ExtencaoSolar.Left(txtBuscaProdutos.Text, 5))))
            End If

            ' A zero code together with an empty description means there is nothing to search for.
            If cProd = 0 AndAlso descBusca.Trim = "" Then Exit Sub

            Dim bllListagemProdutos As New ObterRelacaoProdutos_2Bo
            ' Only one of cProd and descBusca is ever set, so the query filters either by code or
            ' by description.
            dtProduto = bllListagemProdutos.ObterRelacaoProdutos(LinhaConexao, "", Val(cProd), "", descBusca, "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
            bllListagemProdutos = Nothing
            GC.Collect()

            If dtProduto.Rows.Count > 0 Then

                AdicionaProdutoNoGrid()
                txtBuscaProdutos.Text = ""
                txtBuscaProdutos.ValorSelecionado = ""
                txtBuscaProdutos.Focus()
            Else
                ' The warning appears only when no product name is on display. The search box and
                ' lblNProd are reset after any search that finds nothing.
                If lblNProd.Text.Trim = "" Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Não vamos prosseguir.", "Só é possível incluir um produto depois de buscar ele em sua base de dados.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    e.Handled = True
                End If

                txtBuscaProdutos.Text = ""
                lblNProd.Text = "Informe o nome ou o código do produto."
                txtBuscaProdutos.ValorSelecionado = ""
                txtBuscaProdutos.Focus()
            End If
        End If
    End Sub

    Private Sub txtBuscaProdutos_TextChanged(sender As Object, e As EventArgs) Handles txtBuscaProdutos.TextChanged
    End Sub
#End Region

#Region "ROTINAS DE VENDAS POR PESO E VOLUME"

    ''' <summary>
    ''' Asks for a new quantity for the selected row, or for the last row when none is selected, and
    ''' recomputes that row's vProd.
    ''' </summary>
    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click, Label19.Click
        If dgvProdutos.Rows.Count > 0 Then
            If qRowSelecionada = 99999 Then
                ' Falling back to the last row also stores that index in qRowSelecionada, so later
                ' handlers treat that row as selected.
                qRowSelecionada = dgvProdutos.RowCount - 1
            End If
            frmModalGlobalImput = New Solar.Core.MetroImputBox("Informe a quantidade  ", " Linha : " & (qRowSelecionada + 1).ToString, "", "")
            'Configura as propriedades do form
            frmModalGlobalImput.ShowDialog()

            If frmModalGlobalImput.Text.Trim <> "" Then
                ' The input is rounded to 4 decimals. Empty input, zero, and negative values
                ' change nothing.
                Dim quantidade As Double = FormatNumber(isNumero(frmModalGlobalImput.Text.Trim), 4)

                If quantidade > 0 Then
                    dgvProdutos.Rows(qRowSelecionada).Cells("qCom").Value = quantidade
                    dgvProdutos.Rows(qRowSelecionada).Cells("qTrib").Value = quantidade
                    ' vProd = vUnCom × quantity − vDesc + vOutro, rounded to 2 decimals. For
                    ' example, 4.50 × 2.5 − 1.00 + 0 = 10.25. qCom and qTrib are both set to the
                    ' same quantity first, because the formula reads qCOM back from the cell.
                    dgvProdutos.Rows(qRowSelecionada).Cells("vProd").Value = FormatNumber(((isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vUnCom").Value.ToString) * isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("qCOM").Value.ToString)) - isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vDesc").Value.ToString)) + isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vOutro").Value.ToString), 2)
                    recalculaGrid()
                    Timer1.Enabled = True
                End If
            End If
        End If
    End Sub

#End Region

#Region "CANCELAR NOTA DE CONSUMIDOR"
    ''' <summary>
    ''' Cancels a stored consumer invoice. The user needs Permis04, must confirm, and a stored
    ''' document must be loaded; a release through frmBloqueio is then required before
    ''' ExcluirRegistro runs.
    ''' </summary>
    Private Sub SolarUIButton1_Click(sender As Object, e As EventArgs) Handles SolarUIButton1.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")              'Configura as propriedades do form
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case DialogResult.Yes

            Case DialogResult.No
                Me.Select()
                Exit Sub

        End Select


        ' With no stored document loaded, the handler ends silently after confirmation.
        If blPesquisando Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Temos um problema.", "Para Excluir / Deletar um documento é necessário liberação por senha" & vbNewLine &
                                                      "Deseja Abrir pedido de Liberação ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Select Case frmModalGlobal.DialogResult
                Case DialogResult.Yes
                    Dim tela As New frmBloqueio
                    ' dt_uninfeEmpresaSelecionada is assigned through the type name frmBloqueio,
                    ' not through tela. The remaining session data is copied onto the tela
                    ' instance.
                    frmBloqueio.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    tela.dtConfigGeral = Me.dtConfigGeral
                    tela._pathApp = Me._pathApp
                    tela.executavelUninfe = Me.executavelUninfe
                    tela.permissaoUsuario = Me.permissaoUsuario
                    tela.usuario = Me.usuario
                    tela.DadosEmpresaLogada = Me.DadosEmpresaLogada
                    tela.LinhaConexao = Me.LinhaConexao
                    tela.ShowInTaskbar = True
                    tela.MotivoBloqueio = "SOLICITO LIBERAÇÃO PARA CANCELAR UMA NOTA FISCAL : " & vbNewLine &
                                           "Documento : " & txtDoc.Text.Trim
                    tela._Doc = txtDoc.Text.Trim
                    tela.ShowDialog()
                    ' Only a release granted in frmBloqueio lets execution reach ExcluirRegistro.
                    ' A refused release or a No answer ends the handler with a message.
                    If tela.LIBERADO Then
                        tela.Dispose()
                        GC.Collect()
                    Else
                        tela.Dispose()
                        GC.Collect()
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Não será possível prosseguir.", "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " & vbNewLine & "Você deve resolver o problema para que este processo seja liberado.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                    End If

                Case DialogResult.No
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Não será possível prosseguir.", "Existem restrições que estão impedindo sua operação de venda de ser concluída", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Exit Sub

            End Select

            ExcluirRegistro(True)
            ' The form field retorno decides whether the success steps run. When it is false,
            ' nothing further is shown here.
            If retorno Then
                Wait.BLL.Wait.Close()
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Nota Fiscal Cancelada com Sucesso !!!", 0, 0, "", "", False, False, "")              'Configura as propriedades do form
                frmModalGlobal.ShowDialog()
                ' After a successful cancellation the form is reset and the configuration is
                ' loaded again.
                Padrao()

                CarregaConfiguracoes()
            End If

        End If


    End Sub

#End Region

#Region "DEFINIR O NÚMERO DO CAIXA QUE SERÁ CONECTADO"

    ''' <summary>
    ''' Sets the current user's register number. The user needs Permis03, the number is saved as the
    ''' employee record's CGru, and the user's code is then written to configuration key 572.
    ''' </summary>
    Private Sub lblCodigoCaixa_Click(sender As Object, e As EventArgs) Handles lblCodigoCaixa.Click, Label23.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")              'Configura as propriedades do form
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        frmModalGlobalImput = New Solar.Core.MetroImputBox("Número do   ", " Caixa Conectado. ", "", "")              'Configura as propriedades do form
        frmModalGlobalImput.ShowDialog()

        If frmModalGlobalImput.Text.Trim <> "" Then
            ' Non-numeric input becomes 0 and leads to the warning below. Numeric input is
            ' converted with CInt, so "12.6" becomes 13.
            Dim _Caixa As Integer = If(IsNumeric(frmModalGlobalImput.Text.Trim), CInt(frmModalGlobalImput.Text.Trim), 0)
            'Codigo do Caixa
            If _Caixa > 0 Then
                '------------

                _AlterardadosPessoaSelecionada = New AlterarDadosSeletivosPessoaBo
                ' Fresh Pessoa, Cliente, Funcionario and Fornecedor objects are created on every
                ' call. Only Tipo, CGru and IdClifor are filled before AlterarDadosSeletivosPessoa
                ' is called.
                _Pessoa = New Pessoa
                _Cliente = New Cliente
                _Funcionario = New Funcionario
                _Fornecedor = New Fornecedor

                _Funcionario.Tipo = "FUN"
                _Funcionario.CGru = _Caixa
                _Pessoa.IdClifor = usuario.CCLifor

                _AlterardadosPessoaSelecionada._Cliente = _Cliente
                _AlterardadosPessoaSelecionada._Pessoa = _Pessoa
                _AlterardadosPessoaSelecionada._Funcionario = _Funcionario
                _AlterardadosPessoaSelecionada._Fornecedor = _Fornecedor

                retorno = _AlterardadosPessoaSelecionada.AlterarDadosSeletivosPessoa()
                If Not retorno Then Throw New Exception("Ocorreu um problema na tentativa de manipular o Código do Caixa do usuário Conectado." & vbNewLine & "Contacte o Suporte, e informe o problema.")

                Dim _bllAlterarValorKeySys As New AlterarValorKey_SysBo

                ' Key 572 receives the logged-in user's CCLifor, not the register number. The
                ' configuration is then reloaded into dtConfigGeral.
                Dim _retorno = _bllAlterarValorKeySys.AlterarValorKey_Sys(usuario.CCLifor, 572)
                If Not _retorno Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                Dim _bllobterValorKeySys As New ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                dtConfigGeral = _bllobterValorKeySys.ObterDadosChave("", "")
                _bllobterValorKeySys = Nothing
                _bllAlterarValorKeySys = Nothing
                GC.Collect()
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.",
                                                            "Código do Caixa alterado com Sucesso !!!", 0, 0, "", "", False, False, "")              'Configura as propriedades do form
                frmModalGlobal.ShowDialog()
                '--------



            Else
                frmModalGlobal = New Solar.Core.MetroMessageBox("Temos um problema.",
                                                           "Sem informar um valor NUMÉRICO para o caixa você não conseguirá fazer nenhum lançamento.", 6, 0, "", "", False, False, "")              'Configura as propriedades do form
                frmModalGlobal.ShowDialog()
            End If

        End If

        ' Runs even when the input was empty or rejected, so CarregaConfiguracoes always reloads
        ' the settings at the end.
        _AlterardadosPessoaSelecionada = Nothing
        GC.Collect()
        CarregaConfiguracoes()

    End Sub

    ''' <summary>
    ''' Follows the same steps as the register handler, but stores the number as the employee's
    ''' CList, which is the terminal.
    ''' </summary>
    Private Sub lblCodigoPDV_Click(sender As Object, e As EventArgs) Handles lblCodigoPDV.Click, Label26.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")              'Configura as propriedades do form
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        frmModalGlobalImput = New Solar.Core.MetroImputBox("Número do   ", " Terminal PDV. ", "", "")              'Configura as propriedades do form
        frmModalGlobalImput.ShowDialog()

        If frmModalGlobalImput.Text.Trim <> "" Then
            ' Input is validated the same way as the register number: non-numeric text becomes 0,
            ' and 0 or below is refused.
            Dim _Terminal As Integer = If(IsNumeric(frmModalGlobalImput.Text.Trim), CInt(frmModalGlobalImput.Text.Trim), 0)
            If _Terminal > 0 Then
                '------------

                _AlterardadosPessoaSelecionada = New AlterarDadosSeletivosPessoaBo
                _Pessoa = New Pessoa
                _Cliente = New Cliente
                _Funcionario = New Funcionario
                _Fornecedor = New Fornecedor

                _Funcionario.Tipo = "FUN"
                _Funcionario.CList = _Terminal
                _Pessoa.IdClifor = usuario.CCLifor

                _AlterardadosPessoaSelecionada._Cliente = _Cliente
                _AlterardadosPessoaSelecionada._Pessoa = _Pessoa
                _AlterardadosPessoaSelecionada._Funcionario = _Funcionario
                _AlterardadosPessoaSelecionada._Fornecedor = _Fornecedor

                retorno = _AlterardadosPessoaSelecionada.AlterarDadosSeletivosPessoa()
                If Not retorno Then Throw New Exception("Ocorreu um problema na tentativa de manipular o Código do PDV (TERMINAL) Conectado." & vbNewLine & "Contacte o Suporte, e informe o problema.")

                ' Here the success message is shown before key 572 is written. In the register
                ' handler it is shown after.
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Código do TERMINAL alterado com Sucesso !!!", 0, 0, "", "", False, False, "")              'Configura as propriedades do form
                frmModalGlobal.ShowDialog()

                Dim _bllAlterarValorKeySys As New AlterarValorKey_SysBo

                Dim _retorno = _bllAlterarValorKeySys.AlterarValorKey_Sys(usuario.CCLifor, 572)
                If Not _retorno Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                Dim _bllobterValorKeySys As New ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                dtConfigGeral = _bllobterValorKeySys.ObterDadosChave("", "")
                _bllobterValorKeySys = Nothing
                _bllAlterarValorKeySys = Nothing
                GC.Collect()

            Else
                frmModalGlobal = New Solar.Core.MetroMessageBox("Temos um problema.",
                                                           "Sem informar um valor NUMÉRICO para o TERMINAL DO CAIXA não conseguirá fazer nenhum lançamento.", 6, 0, "", "", False, False, "")              'Configura as propriedades do form
                frmModalGlobal.ShowDialog()
            End If

        End If

        ' Clears the update object and reloads the configuration whatever the outcome of the
        ' input.
        _AlterardadosPessoaSelecionada = Nothing
        GC.Collect()
        CarregaConfiguracoes()


    End Sub

#End Region

#Region "ABRIR E FECHAR CAIXA"

    ''' <summary>
    ''' Opens the open-register window modally and passes it the session data and codigoCaixa.
    ''' </summary>
    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click, Label18.Click

        Dim form As New View.Financeiro.frmAbrirCaixa
        ' dt_uninfeEmpresaSelecionada is assigned through the type name, while the other values go
        ' onto the form instance that is shown.
        View.Financeiro.frmAbrirCaixa.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        form.dtConfigGeral = Me.dtConfigGeral
        form._pathApp = Me._pathApp
        form.executavelUninfe = Me.executavelUninfe
        form.permissaoUsuario = Me.permissaoUsuario
        form.usuario = Me.usuario
        form.DadosEmpresaLogada = Me.DadosEmpresaLogada
        form.LinhaConexao = Me.LinhaConexao
        form.ShowInTaskbar = True
        form.codigoCaixa = codigoCaixa
        form.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens the close-register window modally with deHoje set to True, and passes the same session
    ''' data and codigoCaixa.
    ''' </summary>
    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click, Label17.Click

        Dim form As New View.Financeiro.frmFecharCaixas
        View.Financeiro.frmFecharCaixas.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        form.dtConfigGeral = Me.dtConfigGeral
        form._pathApp = Me._pathApp
        form.executavelUninfe = Me.executavelUninfe
        form.permissaoUsuario = Me.permissaoUsuario
        form.usuario = Me.usuario
        form.DadosEmpresaLogada = Me.DadosEmpresaLogada
        form.LinhaConexao = Me.LinhaConexao
        form.ShowInTaskbar = True
        form.deHoje = True
        form.codigoCaixa = codigoCaixa
        form.ShowDialog()
        ' Timer1 is switched back on only after the close-register window has been closed.
        Timer1.Enabled = True

    End Sub


#End Region


End Class
