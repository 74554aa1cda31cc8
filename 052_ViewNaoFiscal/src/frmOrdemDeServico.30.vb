' Handles events for the service-order form's customer, internal-operation and vendor boxes, and
' for the row of indicator icons beside the customer. Pressing Enter in a code box reads the
' numeric code at the start of the text and calls RelacaoCOI or RelacaoVendedor with it, or opens
' a search form. Clearing a box swaps the matching shared DataTable (dtPessoa, dtVeiculos, dtCOI)
' for an empty one. Each indicator icon keeps its state as a short string in its Tag ("p", "v",
' "a" or "vv"): hover handlers build tooltip text from that Tag and row 0 of the loaded table,
' clicks toggle the Tag after a Yes/No confirmation, and MouseLeave redraws the image from the
' Tag. Footer buttons open other forms without blocking and hand them the form's session fields.
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports VIew.Cadastros
Imports VIew.Fiscal
Imports Key.Entidades
Imports Key.LOG
Imports Solar.Form.FormBase.ModernDropDown
Imports Solar.Form.FormBase
Imports Wait.BLL
Imports Solar.Form.Base
Imports Vendas.BLL
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.EmpresaBLL
Imports VIew.Financeiro
Imports Loguin.BLL
Imports Financeiro.BLL
Partial Public Class frmOrdemDeServico
    Inherits Form

    ''' <summary>
    ''' Runs on every edit but acts only when the box is emptied. The customer tables are then
    ''' replaced with new empty ones and every indicator returns to its black image with Tag "p", so
    ''' the hover handlers find zero rows and neutral states instead of the previous customer's
    ''' data.
    ''' </summary>
    Private Sub txtCClifor_TextChanged(sender As Object, e As EventArgs) Handles txtCClifor.TextChanged

        If txtCClifor.Text.Trim = "" Then
            dtVeiculos.Clear()
            dtVeiculos = Nothing
            dtVeiculos = New DataTable()

            dtPessoa = Nothing
            dtPessoa = New DataTable()

            ' The hover and leave handlers read Tag, not the picture, so image and Tag are reset
            ' together for each icon; changing only one would let MouseLeave redraw an image that
            ' disagrees with the state.
            picEnderecoCobranca.Image = My.Resources.cobranca128Preto
            picEnderecoCobranca.Tag = ("p")

            picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
            picFazendaCliente.Tag = ("p")

            picObsdoCliente.Image = My.Resources.detalhes128Preto
            picObsdoCliente.Tag = ("p")

            picVIp.Image = My.Resources.vip128Preto
            picVIp.Tag = ("p")

            picFaturarAcima.Image = My.Resources.faturarAcimade128preto
            picFaturarAcima.Tag = ("p")

            picStatus.Image = My.Resources.StatusNaoDefinido128
            picStatus.Tag = ("p")

            picVeiculosClientes.Image = My.Resources.car_insurance
            picVeiculosClientes.Tag = ("p")
        End If
    End Sub
    ''' <summary>
    ''' Enter in the internal-operation box has three outcomes. An empty box opens the search form.
    ''' Text whose first five characters parse to a positive number selects that code. Anything else
    ''' shows a "complete the information" message.
    ''' </summary>
    Private Sub cboCOi_KeyDown(sender As Object, e As KeyEventArgs) Handles cboCOi.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim coi As Integer = 0
            If cboCOi.Text.Trim <> "" Then
                Try


                    ' Val reads digits from the start of the five-character slice and stops at the
                    ' first non-numeric character. For example, "00012  VENDA" gives "00012",
                    ' which parses to 12; "VENDA" gives 0 and falls to the Else.
                    If Val(ExtencaoSolar.Left(cboCOi.Text.Trim, 5)) > 0 Then
                        coi = Val(ExtencaoSolar.Left(cboCOi.Text.Trim(), 5))
                        ' The parsed code is stored in idCoiPadrao before RelacaoCOI runs, so the
                        ' field is set even if that call then throws.
                        idCoiPadrao = coi
                        RelacaoCOI(coi)


                    Else

                        If Val(ExtencaoSolar.Left(cboCOi.Text.Trim(), 5)) > 0 Then
                            ChamaFormPesquisaCOI(False)
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Operação Interna.", 6, 0)
                            Call frmModalGlobal.ShowDialog()
                        End If
                    End If

                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
                    Call frmModalGlobal.ShowDialog()

                End Try
            Else
                Call ChamaFormPesquisaCOI(False)
            End If


        End If
    End Sub
    ''' <summary>
    ''' Clearing the box hides the info icon and swaps dtCOI for an empty table, which makes
    ''' picInfoCoi_MouseHover skip building its tooltip.
    ''' </summary>
    Private Sub cboCOi_TextChanged(sender As Object, e As EventArgs) Handles cboCOi.TextChanged
        If cboCOi.Text.Trim = "" Then
            picInfoCoi.Visible = False
            dtCOI = Nothing
            dtCOI = New DataTable()
        End If
    End Sub
    ''' <summary>
    ''' Builds the tooltip from row 0 of dtCOI. One line is added for each true flag, in the order
    ''' Areceber, Apagar, CXV, Comis, Fisico, Fiscal, so the text lists only the movements this
    ''' operation is set up for.
    ''' </summary>
    Private Sub picInfoCoi_MouseHover(sender As Object, e As EventArgs) Handles picInfoCoi.MouseHover

        If dtCOI.Rows.Count > 0 Then
            Dim texto As String = "A operação interna " & cboCOi.Text & vbCrLf
            texto &= "Está previamente configurada para movimentar." & vbCrLf
            texto &= "---------------------------------------------------" & vbCrLf
            If CBool(dtCOI.Rows(0)("Areceber")) = True Then
                texto &= "Contas à Receber" & vbCrLf
            End If
            If CBool(dtCOI.Rows(0)("Apagar")) = True Then
                texto &= "Contas à Pagar" & vbCrLf
            End If
            If CBool(dtCOI.Rows(0)("CXV")) = True Then
                texto &= "Movimento de Caixa" & vbCrLf
            End If
            If CBool(dtCOI.Rows(0)("Comis")) = True Then
                texto &= "Comissão" & vbCrLf
            End If
            If CBool(dtCOI.Rows(0)("Fisico")) = True Then

                ' Tipo "E" yields an "Entrada no" line; any other Tipo value yields "Saída de
                ' Estoque FÍSICO". The same rule applies to the FISCAL line below.
                texto += IIf(dtCOI.Rows(0)("Tipo").ToString = "E", "Entrada no ", "Saída de") & " Estoque FÍSICO" & vbCrLf

            End If
            If CBool(dtCOI.Rows(0)("Fiscal")) = True Then

                texto += IIf(dtCOI.Rows(0)("Tipo").ToString = "E", "Entrada no ", "Saída de") & " Estoque FISCAL" & vbCrLf
            End If

            ' When the order-type combo is at index 0, a warning is appended that this kind of
            ' order does not move financials.
            If cboTipoOS.SelectedIndex = 0 Then
                texto &= "---------------------------------------------------" & vbCrLf
                texto &= "ATENÇÃO !!!, Ordem de Serviço Aberta NÃO MOVIMENTA FINANCEIRO." & vbCrLf
            End If
            texto &= "---------------------------------------------------"
            ' The tooltip is rebuilt on every hover, so it follows the current dtCOI row and the
            ' current order type.
            ToolTip1.SetToolTip(picInfoCoi, texto)
        End If


    End Sub
    ''' <summary>
    ''' Billing-address icon. With no person loaded, the Tag is forced back to "p". Otherwise "p"
    ''' says the person's own address is used, "v" lists the EndCob to FoneCob columns of dtPessoa
    ''' row 0 and invites a click, and "a" shows the same columns as the address already chosen.
    ''' </summary>
    Private Sub picEnderecoCobranca_MouseHover(sender As Object, e As EventArgs) Handles picEnderecoCobranca.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            If picEnderecoCobranca.Tag = "p" Then
                Dim texto As String = "O Endereço de Cobrança para esta Fatura é o mesmo do Cadastro da Pessoa."

                ToolTip1.SetToolTip(picEnderecoCobranca, texto)
            End If
            If picEnderecoCobranca.Tag = "v" Then
                ' Hovering in state "v" switches to the blue image; picEnderecoCobranca_MouseLeave
                ' puts the green one back because the Tag is still "v".
                picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
                Dim texto As String = "Este Destinatário tem como endereço para correspondência.:" & vbCrLf
                texto &= vbCrLf
                texto &= dtPessoa.Rows(0)("EndCob").ToString & vbCrLf
                texto &= dtPessoa.Rows(0)("BairCob").ToString & vbCrLf
                texto &= dtPessoa.Rows(0)("CidCob").ToString & "-" & dtPessoa.Rows(0)("UFCob").ToString & vbCrLf
                texto &= dtPessoa.Rows(0)("CepCob").ToString & vbCrLf
                texto &= dtPessoa.Rows(0)("FoneCob").ToString & vbCrLf
                texto &= vbCrLf
                texto &= "Para que estes se tornem os dados que serão impressos em sua Fatura," & vbCrLf
                texto &= "Você precisa clicar AQUI !!!" & vbCrLf
                ToolTip1.SetToolTip(picEnderecoCobranca, texto)
            End If
            If picEnderecoCobranca.Tag = "a" Then
                picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
                Dim texto As String = "O seguinte endereço foi selecionado para ser o edereço de correspondência para esta Fatura:" & vbCrLf
                texto &= vbCrLf
                texto &= dtPessoa.Rows(0)("EndCob").ToString & vbCrLf
                texto &= dtPessoa.Rows(0)("BairCob").ToString & vbCrLf
                texto &= dtPessoa.Rows(0)("CidCob").ToString & "-" & dtPessoa.Rows(0)("UFCob").ToString & vbCrLf
                texto &= dtPessoa.Rows(0)("CepCob").ToString & vbCrLf
                texto &= dtPessoa.Rows(0)("FoneCob").ToString & vbCrLf
                texto &= vbCrLf
                texto &= "Se você NÃO DESEJA que estes sejam os dados que serão impressos em sua Fatura," & vbCrLf
                texto &= "Clique AQUI !!!" & vbCrLf
                ToolTip1.SetToolTip(picEnderecoCobranca, texto)
            End If
        Else
            picEnderecoCobranca.Tag = "p"
            Dim texto As String = "Ainda não foi selecionado NENHUM cadastro."

            ToolTip1.SetToolTip(picEnderecoCobranca, texto)
        End If


    End Sub
    ''' <summary>
    ''' A click toggles between "v" (alternative billing address available) and "a" (alternative
    ''' address in use), each time after a confirmation. Tag "p" ignores clicks.
    ''' </summary>
    Private Sub picEnderecoCobranca_Click(sender As Object, e As EventArgs) Handles picEnderecoCobranca.Click
        If picEnderecoCobranca.Tag = "v" Then

            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de Cobrança desta Fatura.?", 5, 0)

            Call frmModalGlobal.ShowDialog()
            ' Only a No answer returns early, after giving focus back to the form; Yes and any
            ' other dialog result continue to the toggle below.
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes

                Case Windows.Forms.DialogResult.No
                    Me.Select()
                    Exit Sub
            End Select
            picEnderecoCobranca.Tag = "a"
            picEnderecoCobranca.Image = My.Resources.Cobranca128Azul

        ElseIf picEnderecoCobranca.Tag = "a" Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de Cobrança desta Fatura.?", 5, 0)

            Call frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes

                Case Windows.Forms.DialogResult.No
                    Me.Select()
                    Exit Sub
            End Select
            picEnderecoCobranca.Tag = "v"
            picEnderecoCobranca.Image = My.Resources.cobranca128Verde


        End If

    End Sub
    ''' <summary>
    ''' Restores the picture that matches the Tag, undoing the blue image a hover may have set.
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
    ''' With Tag "v" the tooltip shows the Obs column of dtPessoa row 0, and with "p" it says there
    ''' are none. With no person loaded the handler returns and the previous tooltip stays.
    ''' </summary>
    Private Sub picObsdoCliente_MouseHover(sender As Object, e As EventArgs) Handles picObsdoCliente.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            If picObsdoCliente.Tag = "v" Then

                Dim texto As String = "Esta pessoa possui observações em seu cadastro." & vbCrLf
                texto &= dtPessoa.Rows(0)("Obs").ToString & vbCrLf
                texto &= vbCrLf

                ToolTip1.SetToolTip(picObsdoCliente, texto)
            End If
            If picObsdoCliente.Tag = "p" Then

                Dim texto As String = "Não Existem Observações para cadastro." & vbCrLf

                ToolTip1.SetToolTip(picObsdoCliente, texto)
            End If

        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for vehicles, but the row check uses dtVeiculos and the text depends only on
    ''' the Tag.
    ''' </summary>
    Private Sub picVeiculosClientes_MouseHover(sender As Object, e As EventArgs) Handles picVeiculosClientes.MouseHover
        If dtVeiculos.Rows.Count > 0 Then
            If picVeiculosClientes.Tag = "v" Then

                Dim texto As String = "Esta pessoa possui Veículos/Bens Vinculados à seu cadastro."
                texto &= vbCrLf

                ToolTip1.SetToolTip(picVeiculosClientes, texto)
            End If
            If picVeiculosClientes.Tag = "p" Then

                Dim texto As String = "Não Existem Veículos/Bens Vinculados para cadastro." & vbCrLf

                ToolTip1.SetToolTip(picVeiculosClientes, texto)
            End If

        Else
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' The active state here is "vv", not "v". The FatuAcimaDE threshold goes through CDbl and
    ''' FormatNumber with two decimals, so 1500 is shown with two decimals in the current culture's
    ''' format.
    ''' </summary>
    Private Sub picFaturarAcima_MouseHover(sender As Object, e As EventArgs) Handles picFaturarAcima.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            If picFaturarAcima.Tag = "vv" Then

                Dim texto As String = "Esta pessoa solicitou que fosse ALERTADA que deseja que seja feito fechamento para" & vbCrLf
                texto &= "este cadastro assim que o valor pendente à faturar estiver próximo do valor informado abaixo.:" & vbCrLf
                texto &= FormatNumber(CDbl(dtPessoa.Rows(0)("FatuAcimaDE").ToString), 2) & vbCrLf
                texto &= vbCrLf
                ToolTip1.SetToolTip(picFaturarAcima, texto)
            End If
            If picFaturarAcima.Tag = "p" Then

                Dim texto As String = "Não existem alertas de Faturamento pré-definido para o cadastro selecionado." & vbCrLf

                ToolTip1.SetToolTip(picFaturarAcima, texto)
            End If


        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Three states are recognised: "vv" blocked, "v" OK and "p" not defined. Any other Tag leaves
    ''' the earlier tooltip in place.
    ''' </summary>
    Private Sub picStatus_MouseHover(sender As Object, e As EventArgs) Handles picStatus.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            If picStatus.Tag = "vv" Then

                Dim texto As String = "Indicação da Situação do Cadastro desta Pessoa junto a esta Empresa." & vbCrLf
                texto &= "Este cadastro Encontra-se BLOQUEADO." & vbCrLf
                texto &= "Talves você encontre mais informações relativas ao cadastro passando o mouse sobre o ícone" & vbCrLf
                texto &= "que trata dados da Observação do Cadastro." & vbCrLf
                texto &= vbCrLf
                ToolTip1.SetToolTip(picStatus, texto)
            End If
            If picStatus.Tag = "p" Then

                Dim texto As String = "Não há indicação de Status definido." & vbCrLf

                ToolTip1.SetToolTip(picStatus, texto)
            End If

            If picStatus.Tag = "v" Then

                Dim texto As String = "Indicação da Situação do Cadastro desta Pessoa junto a esta Empresa." & vbCrLf
                texto &= "Este cadastro Encontra-se OK." & vbCrLf
                texto &= "ATENÇÃO : Atualize SEMPRE os cadastros de seus relacionamentos antes de Efetuar operações de VENDA.;" & vbCrLf
                texto &= "Esta é uma boa prática de Negócio." & vbCrLf
                texto &= vbCrLf
                ToolTip1.SetToolTip(picStatus, texto)
            End If
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Four concept states are recognised: "p" none, "v" good, "a" VIP and "vv" do not trade. Each
    ''' text is fixed per state and reads no dtPessoa columns.
    ''' </summary>
    Private Sub picVIp_MouseHover(sender As Object, e As EventArgs) Handles picVIp.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            If picVIp.Tag = "p" Then

                Dim texto As String = "Não foi definido um conceito para este cadastro."

                ToolTip1.SetToolTip(picVIp, texto)
            End If
            If picVIp.Tag = "v" Then

                Dim texto As String = "O Conceito definido para este Cadastro é: " & vbCrLf
                texto &= "BOM" & vbCrLf
                texto &= "Lembrando que BOM pode ser também considerado o conceiro BASE para um cadastro. então FIQUE ATENTO." & vbCrLf
                texto &= vbCrLf
                ToolTip1.SetToolTip(picVIp, texto)
            End If
            If picVIp.Tag = "a" Then

                Dim texto As String = "O Conceito definido para este Cadastro é: " & vbCrLf
                texto &= "CLIENTE VIP" & vbCrLf
                texto &= "Um cadastro é marcado como VIP quando a pessoa tem um ótimo relacionamento com a empresa." & vbCrLf
                texto &= vbCrLf
                ToolTip1.SetToolTip(picVIp, texto)
            End If
            If picVIp.Tag = "vv" Then

                Dim texto As String = "O Conceito definido para este Cadastro é: " & vbCrLf
                texto &= "NÃO FAÇA NEGÓCIOS COM ESTA PESSOA" & vbCrLf
                texto &= "Isto significa que você ou alguem de sua equipe, marcou essa pessoa como sendo uma pessoa com conceito abaixo do desejável" & vbCrLf
                texto &= "para negociações com esta empresa." & vbCrLf
                texto &= vbCrLf
                ToolTip1.SetToolTip(picVIp, texto)
            End If
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' The location/farm icon checks dtLocalCliente rather than dtPessoa, and an empty table resets
    ''' the Tag to "p". In state "a" the text comes from row 0, using CLocal, NLocal and the columns
    ''' prefixed "CLI_LOCAL.".
    ''' </summary>
    Private Sub picFazendaCliente_MouseHover(sender As Object, e As EventArgs) Handles picFazendaCliente.MouseHover

        If dtLocalCliente.Rows.Count > 0 Then
            If picFazendaCliente.Tag = "p" Then
                Dim texto As String = "O Endereço de Cobrança para esta Fatura é o mesmo do Cadastro da Pessoa."

                ToolTip1.SetToolTip(picFazendaCliente, texto)
            End If
            If picFazendaCliente.Tag = "v" Then

                picFazendaCliente.Image = My.Resources.FazendaCliente128Azul
                Dim texto As String = "Este Destinatário possui Locais / Fazendas" & vbCrLf
                texto &= "que podem ser utilizados nesta fatura." & vbCrLf
                texto &= vbCrLf
                texto &= "Para fazer uso destes dados," & vbCrLf
                texto &= "Você precisa clicar AQUI !!!" & vbCrLf
                ToolTip1.SetToolTip(picFazendaCliente, texto)
            End If
            If picFazendaCliente.Tag = "a" Then

                picFazendaCliente.Image = My.Resources.FazendaCliente128Azul

                Dim texto As String = "Você optou por utilizar o seguinte LOCAL / FAZENDA nesta Fatura.:" & vbCrLf
                texto &= vbCrLf
                ' Builds a line shaped "CLocal-NLocal -- IE", for example "3-SEDE -- 123",
                ' followed by address, district, city-UF, CEP and phone lines.
                texto &= dtLocalCliente.Rows(0)("CLocal").ToString & "-" & dtLocalCliente.Rows(0)("NLocal").ToString & " -- " & dtLocalCliente.Rows(0)("CLI_LOCAL.IE").ToString & vbCrLf
                texto &= dtLocalCliente.Rows(0)("CLI_LOCAL.End").ToString & vbCrLf
                texto &= dtLocalCliente.Rows(0)("CLI_LOCAL.Bair").ToString & vbCrLf
                texto &= dtLocalCliente.Rows(0)("CLI_LOCAL.Cid").ToString & "-" & dtLocalCliente.Rows(0)("CLI_LOCAL.UF").ToString & vbCrLf
                texto &= dtLocalCliente.Rows(0)("CLI_LOCAL.Cep").ToString & vbCrLf
                texto &= dtLocalCliente.Rows(0)("CLI_LOCAL.Fone1").ToString & vbCrLf
                texto &= vbCrLf
                texto &= "Se você NÃO DESEJA que estes sejam os dados que serão impressos em sua Fatura," & vbCrLf
                texto &= "Clique AQUI !!!" & vbCrLf
                ToolTip1.SetToolTip(picFazendaCliente, texto)
            End If
        Else
            picFazendaCliente.Tag = "p"
            Dim texto As String = "Ainda não foi selecionado NENHUM cadastro."

            ToolTip1.SetToolTip(picFazendaCliente, texto)
        End If

    End Sub


    ''' <summary>
    ''' In state "v", after confirmation, opens the location search for the customer code taken from
    ''' the first five characters of txtCClifor (for example "00034  NAME" gives 34); the Tag is not
    ''' changed here. In state "a", after confirmation, cLocal is set to 0 and the Tag returns to
    ''' "v", dropping the chosen location.
    ''' </summary>
    Private Sub picFazendaCliente_Click(sender As Object, e As EventArgs) Handles picFazendaCliente.Click

        If picFazendaCliente.Tag = "v" Then

            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de LOCAL/FAZENDA desta Fatura.?", 5, 0)

            Call frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes

                Case Windows.Forms.DialogResult.No
                    Me.Select()
                    Exit Sub
            End Select

            Call ChamaFormPesquisaLocal(Val(ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5)), True, 0)

        ElseIf picFazendaCliente.Tag = "a" Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de LOCAL/FAZENDA desta Fatura.?", 5, 0)
            Call frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes

                Case Windows.Forms.DialogResult.No
                    Me.Select()
                    Exit Sub
            End Select
            cLocal = 0
            picFazendaCliente.Tag = "v"
            picFazendaCliente.Image = My.Resources.FazendaCliente128Vende


        End If

    End Sub

    ''' <summary>
    ''' Shows the wait message while frmCOI is built, copies the session fields onto the new
    ''' instance under the same names, and opens it without blocking. The wait message closes as
    ''' soon as Show returns, not when the opened form closes.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim f As New frmCOI
        frmCOI.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

        f.dtConfigGeral = dtConfigGeral

        f._pathApp = _pathApp
        f.executavelUninfe = executavelUninfe
        f.permissaoUsuario = permissaoUsuario
        f.usuario = usuario
        f.DadosEmpresaLogada = DadosEmpresaLogada
        f.LinhaConexao = LinhaConexao
        f.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        f.ShowInTaskbar = True
        f.Show()

        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' Same sequence as the other footer button, opening frmPessoas with the same session fields.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape2.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim f As New frmPessoas
        frmPessoas.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

        f.dtConfigGeral = dtConfigGeral

        f._pathApp = _pathApp
        f.executavelUninfe = executavelUninfe
        f.permissaoUsuario = permissaoUsuario
        f.usuario = usuario
        f.DadosEmpresaLogada = DadosEmpresaLogada
        f.LinhaConexao = LinhaConexao
        f.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        f.ShowInTaskbar = True
        f.Show()

        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' Restores the picture for the current Tag; state "v" uses the FazendaCliente128Vende image,
    ''' the same one set when a chosen location is dropped.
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
    ''' While dtVendedor has no rows, leaving the box sends focus straight back, so the user stays
    ''' in it until a vendor has been loaded.
    ''' </summary>
    Private Sub txtCVend_Leave(sender As Object, e As EventArgs) Handles txtCVend.Leave
        If dtVendedor.Rows.Count = 0 Then

            txtCVend.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter in the vendor box reads the code the same way as the operation box. dtVendedor is
    ''' checked right after RelacaoVendedor: with a row, the text is rewritten as ZeroFill(CClifor,
    ''' 5), two spaces and NClifor, a layout whose first five characters parse back to the code;
    ''' with no rows, a message is shown and the box is emptied.
    ''' </summary>
    Private Sub txtCVend_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCVend.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim ClifForVend As Integer = 0
            If txtCVend.Text.Trim <> "" Then


                Try


                    If Val(ExtencaoSolar.Left(txtCVend.Text.Trim, 5)) > 0 Then

                        ClifForVend = Val(ExtencaoSolar.Left(txtCVend.Text.Trim(), 5))
                        RelacaoVendedor(ClifForVend)
                        If dtVendedor.Rows.Count > 0 Then
                            txtCVend.Text = ZeroFill(dtVendedor.Rows(0)("CClifor").ToString, 5) & "  " & dtVendedor.Rows(0)("NClifor").ToString
                        Else
                            frmModalGlobal = New MetroMessageBox("Este não é um VENDEDOR.", "Para fazer este procedimento você precisa selecionar um funcionário que tenha vínculos na empresa como vendedor." & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6, 0)
                            Call frmModalGlobal.ShowDialog()
                            txtCVend.Text = ""
                            txtCVend.Enabled = True
                        End If

                        ' tm2 is enabled after every lookup, whether or not a vendor was found.
                        tm2.Enabled = True

                    Else

                        If Val(ExtencaoSolar.Left(txtCVend.Text.Trim(), 5)) > 0 Then
                            Call ChamaFormPesquisaPessoa(TipoPessoa.Funcionario)
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes um Vendedor.", 6, 0)
                            Call frmModalGlobal.ShowDialog()
                        End If
                    End If

                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
                    Call frmModalGlobal.ShowDialog()

                End Try
            Else
                ' An empty box opens the person search restricted to TipoPessoa.Funcionario.
                Call ChamaFormPesquisaPessoa(TipoPessoa.Funcionario)
            End If
        End If
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Disables itself before moving focus, so each enabling of tm1 moves focus to btnNovo exactly
    ''' once.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        btnNovo.Focus()
    End Sub


End Class
