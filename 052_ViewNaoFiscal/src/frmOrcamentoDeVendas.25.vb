' Drives the user-facing behaviour of the sales quote form. It keeps the status pictures' images
' and tooltips in step with their Tag codes and the loaded tables. It opens other registration
' forms, passing them the session data this form holds. The New and Edit buttons each act as
' two-step switches keyed by their Tag: the first click enables data entry, and the second saves
' through IniciaGravacao or IniciaEdicao. An edit lock is kept in the document status ("EDITAN" /
' "NORMAL"), and comeceiporaqui marks that this session set it. Two one-shot timers, tm1 and tm2,
' move focus after a state change.
Imports Financeiro.BLL
Imports Financeiro.BLL.VendasBLL
Imports Financeiro.BLL.ContasAReceberBLL
Imports Cadastro.BLL
Imports System.Linq
Imports Key.BLL

Imports VIew.Cadastros
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms.DataVisualization
Imports System.Data.SqlClient

Imports Vendas.BLL
Imports Solar.Core
Imports Key.Entidades
Imports View.VIew.Cadastros
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.TextBox
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form

#Region "METODO PARA CARREGAR OUTRAS ENTIDADES DA NOTA....."

    ''' <summary>
    ''' Builds the tooltip only while dtPessoa has rows. Each Tag value ("p", "v", "a", "vv") is
    ''' tested in its own If and sets its own text. Any other Tag leaves whatever tooltip was set
    ''' before.
    ''' </summary>
    Private Sub picVIp_MouseHover(sender As Object, e As EventArgs) Handles picVIp.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            If picVIp.Tag = "p" Then
                Dim strToolTip As String = "Não foi definido um conceito para este cadastro."

                'TOOLTIP END

                ToolTip1.SetToolTip(Me.picVIp, strToolTip)
            End If
            If picVIp.Tag = "v" Then
                Dim strToolTip As String = "O Conceito definido para este Cadastro é: " & vbNewLine
                strToolTip += "BOM" & vbNewLine
                strToolTip += "Lembrando que BOM pode ser também considerado o conceiro BASE para um cadastro. então FIQUE ATENTO." & vbNewLine
                strToolTip += "" & vbNewLine


                'TOOLTIP END

                ToolTip1.SetToolTip(Me.picVIp, strToolTip)
            End If

            If picVIp.Tag = "a" Then
                Dim strToolTip As String = "O Conceito definido para este Cadastro é: " & vbNewLine
                strToolTip += "CLIENTE VIP" & vbNewLine
                strToolTip += "Um cadastro é marcado como VIP quando a pessoa tem um ótimo relacionamento com a empresa." & vbNewLine
                strToolTip += "" & vbNewLine


                'TOOLTIP END

                ToolTip1.SetToolTip(Me.picVIp, strToolTip)
            End If

            If picVIp.Tag = "vv" Then
                Dim strToolTip As String = "O Conceito definido para este Cadastro é: " & vbNewLine
                strToolTip += "NÃO FAÇA NEGÓCIOS COM ESTA PESSOA" & vbNewLine
                strToolTip += "Isto significa que você ou alguem de sua equipe, marcou essa pessoa como sendo uma pessoa com conceito abaixo do desejável" & vbNewLine
                strToolTip += "para negociações com esta empresa." & vbNewLine
                strToolTip += "" & vbNewLine


                'TOOLTIP END

                ToolTip1.SetToolTip(Me.picVIp, strToolTip)
            End If


        End If





    End Sub



    ''' <summary>
    ''' When dtLocalCliente has rows, the tooltip follows Tag. The "v" and "a" branches also switch
    ''' the image to the blue resource while hovering, and MouseLeave restores the image for the
    ''' tag. With no rows, Tag is forced to "p".
    ''' </summary>
    Private Sub picFazendaCliente_MouseHover(sender As Object, e As EventArgs) Handles picFazendaCliente.MouseHover
        If dtLocalCliente.Rows.Count > 0 Then
            If picFazendaCliente.Tag = "p" Then
                Dim strToolTip As String = "O Endereço de Cobrança para esta Fatura é o mesmo do Cadastro da Pessoa."

                'TOOLTIP END

                ToolTip1.SetToolTip(Me.picFazendaCliente, strToolTip)
            End If

            If picFazendaCliente.Tag = "v" Then
                Me.picFazendaCliente.Image = My.Resources.FazendaCliente128Azul
                Dim strToolTip As String = "Este Destinatário possui Locais / Fazendas" & vbNewLine
                strToolTip += "que podem ser utilizados nesta fatura." & vbNewLine
                strToolTip += "" & vbNewLine
                strToolTip += "Para fazer uso destes dados," & vbNewLine
                strToolTip += "Você precisa clicar AQUI !!!" & vbNewLine

                'TOOLTIP END

                ToolTip1.SetToolTip(Me.picFazendaCliente, strToolTip)
            End If

            If picFazendaCliente.Tag = "a" Then
                Me.picFazendaCliente.Image = My.Resources.FazendaCliente128Azul
                Dim strToolTip As String = "Você optou por utilizar o seguinte LOCAL / FAZENDA nesta Fatura.:" & vbNewLine

                strToolTip += "" & vbNewLine
                ' Only the first row of dtLocalCliente is shown. Columns are read by name,
                ' including the dotted "CLI_LOCAL.*" names, so the table must carry exactly those
                ' columns or Item throws.
                strToolTip += dtLocalCliente.Rows(0).Item("CLocal").ToString & "-" & dtLocalCliente.Rows(0).Item("NLocal").ToString & " -- " & dtLocalCliente.Rows(0).Item("CLI_LOCAL.IE").ToString & vbNewLine
                strToolTip += dtLocalCliente.Rows(0).Item("CLI_LOCAL.End").ToString & vbNewLine
                strToolTip += dtLocalCliente.Rows(0).Item("CLI_LOCAL.Bair").ToString & vbNewLine
                strToolTip += dtLocalCliente.Rows(0).Item("CLI_LOCAL.Cid").ToString & "-" & dtLocalCliente.Rows(0).Item("CLI_LOCAL.UF").ToString & vbNewLine
                strToolTip += dtLocalCliente.Rows(0).Item("CLI_LOCAL.Cep").ToString & vbNewLine
                strToolTip += dtLocalCliente.Rows(0).Item("CLI_LOCAL.Fone1").ToString & vbNewLine
                strToolTip += "" & vbNewLine
                strToolTip += "Se você NÃO DESEJA que estes sejam os dados que serão impressos em sua Fatura," & vbNewLine
                strToolTip += "Clique AQUI !!!" & vbNewLine

                'TOOLTIP END

                ToolTip1.SetToolTip(Me.picFazendaCliente, strToolTip)
            End If
        Else
            ' Resetting Tag to "p" makes MouseLeave show the black image. The Click handler then
            ' ignores the picture, because it acts only on "v" or "a".
            picFazendaCliente.Tag = "p"
            Dim strToolTip As String = "Ainda não foi selecionado NENHUM cadastro."

            'TOOLTIP END

            ToolTip1.SetToolTip(Me.picFazendaCliente, strToolTip)

        End If
    End Sub


    ''' <summary>
    ''' Acts only for Tag "v" or "a". Both branches first ask for confirmation, and a No result
    ''' returns focus to the form and stops. A Yes result falls through to the change below.
    ''' </summary>
    Private Sub picFazendaCliente_Click(sender As Object, e As EventArgs) Handles picFazendaCliente.Click
        If picFazendaCliente.Tag = "v" Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de LOCAL/FAZENDA desta Fatura.?", 5, 0)
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes

                Case Windows.Forms.DialogResult.No
                    Me.Select()
                    Exit Sub
            End Select

            ' The customer code is the numeric prefix of the first five characters of txtCClifor.
            ' For example, "00042  NAME" gives Val("00042") = 42, while a non-numeric prefix gives
            ' 0.
            Call ChamaFormPesquisaLocal(Val(txtCClifor.Text.Trim.Left(5)), True, 0)

        ElseIf picFazendaCliente.Tag = "a" Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de LOCAL/FAZENDA desta Fatura.?", 5, 0)
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes

                Case Windows.Forms.DialogResult.No
                    Me.Select()
                    Exit Sub
            End Select


            ' Clearing cLocal drops the chosen local, and Tag goes back to "v" with the matching
            ' image. The next click therefore opens the local search instead of asking to remove
            ' it.
            cLocal = 0
            picFazendaCliente.Tag = "v"
            picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
        End If
    End Sub


#End Region

    ''' <summary>
    ''' Opens frmCOI without a modal dialog after copying this form's session data into it.
    ''' dt_uninfeEmpresaSelecionada is assigned through the class name, not the instance, so it is
    ''' shared by every frmCOI. The wait message spans construction and Show.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click


        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim ojanela As New VIew.Cadastros.frmCOI

        VIew.Cadastros.frmCOI.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

        ojanela.dtConfigGeral = dtConfigGeral
        ojanela._pathApp = _pathApp

        ojanela.executavelUninfe = executavelUninfe
        ojanela.permissaoUsuario = permissaoUsuario
        ojanela.usuario = usuario
        ojanela.DadosEmpresaLogada = DadosEmpresaLogada
        ojanela.LinhaConexao = LinhaConexao
        ojanela.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

        ojanela.ShowInTaskbar = True
        ojanela.Show()
        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' Same sequence as the COI button, for frmPessoas. Here too the company table is set on the
    ''' class before the instance fields are copied.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape2.Click

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim ojanela As New VIew.Cadastros.frmPessoas

        VIew.Cadastros.frmPessoas.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

        ojanela.dtConfigGeral = dtConfigGeral
        ojanela._pathApp = _pathApp

        ojanela.executavelUninfe = executavelUninfe
        ojanela.permissaoUsuario = permissaoUsuario
        ojanela.usuario = usuario
        ojanela.DadosEmpresaLogada = DadosEmpresaLogada
        ojanela.LinhaConexao = LinhaConexao
        ojanela.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

        ojanela.ShowInTaskbar = True
        ojanela.Show()
        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' Restores the idle image for each Tag. Without this, the blue image set on hover for "v"
    ''' would stay after the mouse leaves.
    ''' </summary>
    Private Sub picFazendaCliente_MouseLeave(sender As Object, e As EventArgs) Handles picFazendaCliente.MouseLeave

        If picFazendaCliente.Tag = "v" Then picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
        If picFazendaCliente.Tag = "a" Then picFazendaCliente.Image = My.Resources.FazendaCliente128Azul
        If picFazendaCliente.Tag = "p" Then picFazendaCliente.Image = My.Resources.FazendaCliente128Preto

    End Sub

    ''' <summary>
    ''' Focus is returned to the seller field while dtVendedor is empty, so the user cannot leave it
    ''' without a seller loaded.
    ''' </summary>
    Private Sub txtCVend_Leave(sender As Object, e As EventArgs) Handles txtCVend.Leave
        If dtVendedor.Rows.Count = 0 Then txtCVend.Focus()
    End Sub

    ''' <summary>
    ''' Enter with a positive numeric prefix loads the seller through RelacaoVendedor. For a match,
    ''' the text is normalised to a zero-filled code, two spaces and the name: typing "42" gives
    ''' "00042  NAME". Blank text opens the employee search instead.
    ''' </summary>
    Private Sub txtCVend_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCVend.KeyDown
        If e.KeyCode = Keys.Enter Then

            Dim verificador As Integer = 0
            If txtCVend.Text.Trim <> "" Then
                Try
                    If Val(txtCVend.Text.Trim.Left(5)) > 0 Then

                        verificador = Val(txtCVend.Text.Trim.Left(5))
                        Call RelacaoVendedor(verificador)
                        If dtVendedor.Rows.Count > 0 Then
                            txtCVend.Text = dtVendedor.Rows(0).Item("CClifor").ToString.ZeroFill(5) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
                        Else

                            ' No matching seller row means the code is not a seller, so the field
                            ' is cleared and left enabled for another try.
                            frmModalGlobal = New MetroMessageBox("Este não é um VENDEDOR.", "Para fazer este procedimento você precisa selecionar um funcionário que tenha vínculos na empresa como vendedor." & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6, 0)
                            frmModalGlobal.ShowDialog()
                            txtCVend.Text = ""
                            txtCVend.Enabled = True
                        End If

                        ' tm2 is started whether or not the seller was found, so the focus router
                        ' runs after either outcome.
                        tm2.Enabled = True

                    Else
                        If Val(txtCVend.Text.Trim.Left(5)) > 0 Then
                            ChamaFormPesquisaPessoa(TipoPessoa.Funcionario, False)
                        Else
                            ' Reached when the prefix evaluates to zero or less, for example "abc"
                            ' gives Val = 0, so the user is asked to pick a seller.
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes um Vendedor.", 6, 0)
                            frmModalGlobal.ShowDialog()

                        End If

                    End If
                Catch ex As Exception
                    ' Any exception from the lookup is reported with its message, and the field
                    ' keeps its text.
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
                    frmModalGlobal.ShowDialog()
                End Try

            Else
                Call ChamaFormPesquisaPessoa(TipoPessoa.Funcionario, False)
            End If
        End If
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub


    ''' <summary>
    ''' One-shot timer that turns itself off before focusing btnNovo, so it fires once per enable;
    ''' btnLimpar enables it after clearing.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        btnNovo.Focus()
    End Sub

    ''' <summary>
    ''' Requires the Permis02 flag on the first permission row. When repetindo is False, the button
    ''' is a switch: Tag "nao" prepares a new entry, and Tag "sim" saves it. When repetindo is True,
    ''' the switch is skipped and the code goes straight to saving.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click


        If CBool(permissaoUsuario.Rows(0).Item("Permis02")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0)

            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        If repetindo = False Then

            'SE ELE CLICAR NO NOVO PARA DAR ENTRADA NO DOCUMENTO!
            If btnNovo.Tag = "nao" Then
                'mudar o texto do Botão para Salvar.
                LimparControles(True, 2)
                ' From here the next click takes the save path. Printing and editing are disabled
                ' so neither can run on an unsaved entry.
                btnNovo.Tag = "sim"
                pnDados.Enabled = True
                tm2.Enabled = True
                btnNovo.Text = "&Salvar"
                btnImprimir.Enabled = False
                Me.TopMost = False
                btnEditar.Enabled = False


                Exit Sub
            End If


            'SE ELE CLICAR NO TAG NESTA CONDICAO É POR QUE JA ESTA SALVANDO A NOTA EM BRANCO :D
            If btnNovo.Tag <> "sim" Then Exit Sub

        End If

        'Verifica se o valor total foi totalizado
        If isNumero(txtSubTotal.Text.Trim) = 0 Then TotalizaItem()
        ' Saving needs a document number in txtDoc, so the save is refused until that field is
        ' filled.
        If txtDoc.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Aguarde....", "O Sistema está procurando ainda por um número de Documento Disponível em sua base de dados. !!!", 6, 0)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If


        Try
NaoTemNumerodeDocCopiadoVe:
            Label53.Focus()


            ' The button is disabled during IniciaGravacao and re-enabled in Finally, so a second
            ' click cannot start another save. The button comes back even when an exception is
            ' raised. Only a True result clears the form and locks the data panel.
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

    End Sub

    ''' <summary>
    ''' One-shot focus router. It focuses the COI combo if empty, else the customer field, else the
    ''' products grid. With more than one grid row, it edits column 8 of the last row and validates
    ''' the grid.
    ''' </summary>
    Private Sub tm2_Tick(sender As Object, e As EventArgs) Handles tm2.Tick
        tm2.Enabled = False


        If cboCOi.Text.Trim = "" Then
            cboCOi.Focus()
        ElseIf Me.txtCClifor.Text.Trim = "" Then

            Me.txtCClifor.Focus()
        Else
            'Procurar Escolhe no Grid um Item que esteja inativo '
            Try
                If dgvProdutos.Rows.Count > 1 Then
                    dgvProdutos.CurrentCell = dgvProdutos.Item(8, dgvProdutos.Rows.Count - 1)
                    dgvProdutos.BeginEdit(False)
                    dgvProdutos.Focus()
                    Call VerificaDadosDataGridProdutosVenda()
                    Exit Sub
                End If
            Catch ex As Exception

            End Try

            dgvProdutos.Focus()
            Try

                ' The default search column is read from dv, filtered on the CHAVE column. A Dados
                ' value of 1 starts editing in column 1, and any other value, or no matching row,
                ' starts in column 0.
                filtro = "CHAVE = " & 62
                dv.RowFilter = filtro
                If dv.Count > 0 Then


                    If CInt(dv.Item(0).Row.Item("Dados").ToString) = 1 Then
                        dgvProdutos.CurrentCell = dgvProdutos.Item(1, 0)
                        dgvProdutos.BeginEdit(False)
                    Else
                        dgvProdutos.CurrentCell = dgvProdutos.Item(0, 0)
                        dgvProdutos.BeginEdit(False)
                    End If

                Else
                    'usuario não cadastrou as opçoes padrao para pesquisa avancada no grid
                    dgvProdutos.CurrentCell = dgvProdutos.Item(0, 0)
                    dgvProdutos.BeginEdit(False)
                End If


            Catch ex As Exception

                ' If positioning fails, for example because the grid has no row 0, a row is added
                ' and positioning is retried. The retry reads dv.Item(0) directly, so with no
                ' matching option row it throws and the error is ignored.
                Call AdicionarProdutoNoGrid(True)

                Try

                    If CInt(dv.Item(0).Row.Item("Dados").ToString) = 1 Then
                        dgvProdutos.CurrentCell = dgvProdutos.Item(1, 0)
                        dgvProdutos.BeginEdit(False)
                    Else
                        dgvProdutos.CurrentCell = dgvProdutos.Item(0, 0)
                        dgvProdutos.BeginEdit(False)
                    End If

                Catch exs As Exception

                End Try


            End Try

            Call VerificaDadosDataGridProdutosVenda()
            Exit Sub

        End If
    End Sub

    Private Sub cboCOi_TextChanged_1(sender As Object, e As EventArgs) Handles cboCOi.TextChanged

    End Sub

    Private Sub txtCVend_TextChanged(sender As Object, e As EventArgs) Handles txtCVend.TextChanged

    End Sub

    ''' <summary>
    ''' Does nothing while blUsouNumero is True. Otherwise, if this session set the edit lock on a
    ''' searched document, the lock goes back to "NORMAL" before the form is cleared and tm1
    ''' refocuses btnNovo.
    ''' </summary>
    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click

        If blUsouNumero = True Then


        ElseIf blUsouNumero = False Then
            If txtDoc.Text.Trim <> "" AndAlso btnPesquisar.Tag Is "sim" AndAlso comeceiporaqui = True Then


                Dim Editando = VeriricaDocumentoemEDICAO(txtDoc.Text.Trim, "VENDA")

                ' The comparison with "EDITAN" is evaluated first, and its Boolean result is then
                ' compared with True.
                If Editando.Trim = "EDITAN" = True Then
                    Dim gravou = AlterarStatusEDICAO(txtDoc.Text.Trim, "NORMAL", "VENDA")

                    ' Clearing comeceiporaqui records that this session no longer holds the edit
                    ' lock.
                    comeceiporaqui = False
                End If


            End If
            LimparControles(True, 0)
            pnDados.Enabled = False
            tm1.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' F3 opens the product search and F10 clicks the installment button. Ctrl+L is matched on the
    ''' full KeyData, so no other modifier may be held.
    ''' </summary>
    Private Sub frmOrcamentoDeVendas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F3 Then
            ChamaFormPesquisaProduto(True, False, "")

        End If
        If e.KeyCode = Keys.F10 Then
            btnParcelamento.PerformClick()
        End If
        Select Case e.KeyData


            Case Keys.Control Or Keys.L
                Dim gravou As Boolean = False
                ' Ctrl+L passes an empty document number with status "NORMAL", then reports the
                ' documents as released and clears this session's lock flag.
                gravou = AlterarStatusEDICAO("", "NORMAL", "VENDA")


                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Documentos LIBERADOS para EDIÇÃO !!!", 0, 0)
                frmModalGlobal.ShowDialog()
                comeceiporaqui = False

                Exit Sub

        End Select

    End Sub

    Private Sub txtVTotal_TextChanged(sender As Object, e As EventArgs) Handles txtVTotal.TextChanged

    End Sub

    ''' <summary>
    ''' Opens the total-discount dialog with the pre-discount amount, which is total plus total
    ''' discount. For example, VTotal 90,00 and vDescT 10,00 give 100,00.
    ''' </summary>
    Private Sub txtVTotal_DoubleClick(sender As Object, e As EventArgs) Handles txtVTotal.DoubleClick
        If isNumero(txtVTotal.Text.Trim) > 0 Then
            Dim oForm As New View.Fiscal.frmDescontoTotal

            View.Fiscal.frmDescontoTotal.valorOperacao = FormatNumber(isNumero(txtVTotal.Text.Trim) + isNumero(txtvDescT.Text.Trim), 2)

            oForm.ShowDialog()

            Dim AplicaNoPreco As Boolean = False
            ' A Yes result sets AplicaNoPreco, which lowers each unit price. Any other result
            ' writes the discount into the vDesc column instead.
            frmModalGlobal = New MetroMessageBox("Você pode Escolher", "Quer que o desconto seja aplicado na COLUNA DESCONTO ou DIRETAMENTE NO ITEM ?", 5, 0, "COLUNA DESCONTO", "DIRETAMENTE NO ITEM")
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes


                    AplicaNoPreco = True

                Case Windows.Forms.DialogResult.No


            End Select
            ' Each item row is processed until the first row whose vProd is Nothing or whose CProd
            ' is empty, such as the grid's new row.
            If isNumero(oForm.txtPercent.Text.Trim) > 0 Then

                Dim percentualDesconto As Double
                percentualDesconto = isNumero(oForm.txtPercent.Text.Trim)

                Dim l, t1 As Integer
                l = dgvProdutos.RowCount - 1

                For t1 = 0 To l
                    If dgvProdutos.Rows(t1).Cells("vProd").Value Is Nothing Then Exit For
                    If dgvProdutos.Rows(t1).Cells("CProd").Value.ToString <> "" Then


                        ' Line gross is quantity times unit price. For example, qCOM 3 × vUnCom
                        ' 20,00 = 60,00, so at 10% vDesc becomes 6,00, replacing any earlier
                        ' discount.
                        Dim total As Double = isNumero(dgvProdutos.Rows(t1).Cells("qCOM").Value.ToString) * isNumero(dgvProdutos.Rows(t1).Cells("vUnCom").Value.ToString)

                        If AplicaNoPreco = False Then
                            dgvProdutos.Rows(t1).Cells("vDesc").Value = "0,00"
                            dgvProdutos.Rows(t1).Cells("vDesc").Value = FormatNumber(total * percentualDesconto / 100, 2)




                        Else

                            Dim reducao As Double

                            ' The reduction is rounded to two decimals and then subtracted, and
                            ' the new price keeps ten decimals. For example, 20,00 at 10% gives
                            ' reducao 2,00 and vUnCom 18.
                            reducao = FormatNumber(dgvProdutos.Rows(t1).Cells("vUnCom").Value * percentualDesconto / 100, 2)
                            'PARA PRECISAO MELHOR USARIA 10 para preços com mais decimais.
                            dgvProdutos.Rows(t1).Cells("vUnCom").Value = FormatNumber(isNumero(dgvProdutos.Rows(t1).Cells("vUnCom").Value.ToString) - reducao, 10)


                        End If
                        ' The unit margin is recomputed for each changed row. TotalizaItem after
                        ' the loop refreshes the form totals from the new values.
                        Margem_Lucro_Unitaria(dgvProdutos, t1)


                    Else
                        Exit For

                    End If

                Next

                TotalizaItem()



            End If


        End If
    End Sub

    ''' <summary>
    ''' Requires the Permis03 flag. It is blocked while a new entry is pending save, and needs a
    ''' searched document in the grid. Tag "nao" takes the edit lock; Tag "sim" saves through
    ''' IniciaEdicao.
    ''' </summary>
    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        If CBool(permissaoUsuario.Rows(0).Item("Permis03")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0)

            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Dim Status As String
        If btnNovo.Text = "&Salvar" Then btnEditar.Enabled = False : Exit Sub
        'VAI PRECISAR PESQUISAR A NOTA DE ENTRADA ANTES DE EDITAR.
        If dgvProdutos.Rows.Count = 0 Then
            frmModalGlobal = New MetroMessageBox("Não podemos prosseguir.", "Você precisa pesquisar um documento antes de EDITAR !!!", 6, 0)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If btnEditar.Tag = "nao" Then
            'mudar o texto do Botão para Salvar.

            'BLOQUEAR PARA OUTRO USUARIO PODER EDITAR ENQUANTO VOCE ESTIVER EDITANDO
            Status = VeriricaDocumentoemEDICAO(txtDoc.Text.Trim, "VENDA")


            ' The lock is taken only when the document is not already "EDITAN". If another user
            ' holds it, the edit is refused and the state stays unchanged.
            If Status.Trim <> "EDITAN" Then
                Dim gravou As Boolean = AlterarStatusEDICAO(txtDoc.Text.Trim, "EDITAN", "VENDA")
            ElseIf Status.Trim = "EDITAN" Then

                frmModalGlobal = New MetroMessageBox("Temos um problema.", "Algum usuário do sistema está neste momento com o DOCUMENTO : " & txtDoc.Text & " em processo de EDIÇÃO, e configuramos o sistema para que ENQUANTO um usuário estiver ALTERANDO um documento o mesmo seja BLOQUEADO" & " para edições por outro usuário para evitar problemas." & vbNewLine & "Verifique QUEM está editando o documento antes de fazer outra tentativa de modifica-lo.", 6, 0)
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If




            ' comeceiporaqui marks that this session set the lock, so btnLimpar knows to release
            ' it.
            comeceiporaqui = True
            btnEditar.Tag = "sim"
            txtCClifor.Focus()


            pnDados.Enabled = True
            btnEditar.Text = "&Salvar"
            btnImprimir.Enabled = False

            Exit Sub
        End If

        If btnEditar.Tag = "sim" Then

            'Verifica se o valor total foi totalizado
            If isNumero(txtSubTotal.Text.Trim) = 0 Then TotalizaItem()

            ' Reading temDados requires oFormRecebimento to already exist. If it holds data, that
            ' receipt is reused; otherwise a new receipt form is filled from this form and shown
            ' modally before saving.
            If oFormRecebimento.temDados = True Then


            Else
                oFormRecebimento = New Fiscal.frmRecebimento


                View.Fiscal.frmRecebimento.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

                oFormRecebimento.dtConfigGeral = dtConfigGeral
                oFormRecebimento._pathApp = _pathApp

                oFormRecebimento.executavelUninfe = executavelUninfe
                oFormRecebimento.permissaoUsuario = permissaoUsuario
                oFormRecebimento.usuario = usuario
                oFormRecebimento.DadosEmpresaLogada = DadosEmpresaLogada
                oFormRecebimento.LinhaConexao = LinhaConexao

                oFormRecebimento.ShowInTaskbar = True

                'recebimento

                oFormRecebimento.temDados = False
                ' The receipt total is the current total rounded to two decimals, and the
                ' document, issue date, person and COI tables come from this form.
                oFormRecebimento.txtTotal.Text = FormatNumber(isNumero(txtVTotal.Text.Trim), 2)
                oFormRecebimento.txtDoc.Text = txtDoc.Text.Trim

                oFormRecebimento.mskDEmis.Text = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)

                oFormRecebimento.oDtPessoa = dtPessoa
                oFormRecebimento.oDtCoi = dtCOI
                oFormRecebimento.ShowDialog()

            End If


            ' Only a True result from IniciaEdicao clears the form and disables the data panel.
            retorno = IniciaEdicao()
            If retorno = True Then
                LimparControles(True, 0)
                pnDados.Enabled = False

            End If


            Exit Sub

        End If


    End Sub

End Class
