' Handles the recipient, internal-operation and seller fields of the requisition form, plus the
' row of icons that describe the chosen recipient. Pressing Enter in a code field reads the first
' five characters as a numeric code. It then loads the record through RelacaoPessoa or RelacaoCOI,
' or opens the matching search form instead. Leave handlers send focus back while the backing
' DataTable (dtPessoa, dtCOI, dtVendedor) has no rows. Each icon keeps its state in Tag as "p",
' "v", "a" or "vv": TextChanged resets it to "p", hover handlers read it to build tooltips, and
' click handlers switch it after a confirmation. Two footer buttons open the operation and person
' registration forms, passing on this form's session context.
Imports View.Fiscal
Imports RPT.Vendas.Generic
Imports System.Net.Mail
Imports EmailUnidanfe.BLL
Imports Financeiro.BLL
Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports Key.EmpresaBLL
Imports StringDeConecao
Imports Solar.Core
Imports Cadastro.BLL
Imports Vendas.BLL
Imports View.Financeiro
Imports View.Fiscal.TransportadoraView
Imports Wait.BLL
Imports Solar.Form.Base

Partial Public Class FrmRequisicao
    Inherits System.Windows.Forms.Form

#Region " OPERAÇÕES INTERNAS : CODIGO "

#End Region

#Region " LOCAIS DO CLIENTE : CODIGO "


#End Region


#Region "DECLARAÇÃO DE DATATABLES"

#End Region
#Region "DECLARAÇÃO PARA PROCESSO DE LIBERAÇÃO"

#End Region

    ''' <summary>
    ''' Enter in the recipient field either confirms an already loaded recipient, loads one from the
    ''' numeric code typed at the start of the text, or opens the person search when the field is
    ''' empty.
    ''' </summary>
    Private Sub txtCClifor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCClifor.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim ECF As Integer = 0
            If txtCClifor.Text.Trim <> "" Then
                ' Is compares object identity rather than text, so this branch runs when Tag holds
                ' the same "s" string instance; it then only re-enables tm2 and skips reloading
                ' the recipient.
                If txtCClifor.Tag Is "s" Then
                    tm2.Enabled = True
                    Return
                End If
            End If
            If txtCClifor.Text.Trim <> "" Then
                Try
                    ' The code is the numeric value of the first five characters, e.g. "00123 ..."
                    ' gives Left = "00123" and Val = 123, while text starting with letters gives
                    ' 0.
                    If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                        ECF = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                        ' The record is loaded before tm2 is enabled, so whatever tm2 does runs
                        ' with the recipient already fetched.
                        RelacaoPessoa(ECF, "")
                        tm2.Enabled = True
                    Else
                        ' This repeats the test just failed with the same text, so a non-numeric
                        ' prefix ends at the "select a recipient" message below.
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa(TipoPessoa.Todos)
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes um Destinatário.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            Return
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaPessoa(TipoPessoa.Todos)

            End If

        End If
    End Sub

    ''' <summary>
    ''' Keeps focus on the operation field until dtCOI holds a loaded operation, so the user cannot
    ''' leave it without a valid choice.
    ''' </summary>
    Private Sub cboCOi_Leave(sender As Object, e As System.EventArgs) Handles cboCOi.Leave
        If dtCOI.Rows.Count = 0 Then
            cboCOi.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Keeps focus on the recipient field until dtPessoa has rows, unless Tag marks the recipient
    ''' as already handled.
    ''' </summary>
    Private Sub txtCClifor_Leave(sender As Object, e As System.EventArgs) Handles txtCClifor.Leave
        ' dtPessoa is created here if absent so the Rows check below cannot hit a null table.
        If dtPessoa Is Nothing Then
            dtPessoa = New DataTable
        End If
        If txtCClifor.Tag Is "s" Then

            Return
        End If
        If dtPessoa.Rows.Count = 0 Then
            txtCClifor.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the recipient text discards the loaded recipient and puts every indicator icon back
    ''' to its neutral black image with Tag "p", which the hover handlers read as "nothing defined".
    ''' </summary>
    Private Sub txtCClifor_TextChanged(sender As Object, e As System.EventArgs) Handles txtCClifor.TextChanged
        '-- gestão de cobrança --
        If txtCClifor.Text.Trim = "" Then
            ' After this reset, the Leave handler sees zero rows and holds focus, and hover
            ' handlers show their "no data" tooltips.
            dtPessoa = Nothing
            dtPessoa = New DataTable

            picEnderecoCobranca.Image = My.Resources.cobranca128Preto
            picEnderecoCobranca.Tag = "p"
            picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
            picFazendaCliente.Tag = "p"
            picObsdoCliente.Image = My.Resources.detalhes128Preto
            picObsdoCliente.Tag = "p"
            picVIp.Image = My.Resources.vip128Preto
            picVIp.Tag = "p"
            picFaturarAcima.Image = My.Resources.faturarAcimade128preto
            picFaturarAcima.Tag = "p"
            picStatus.Image = My.Resources.StatusNaoDefinido128
            picStatus.Tag = "p"
        End If
        ' ------------------------
    End Sub


    ''' <summary>
    ''' Enter in the operation field loads the internal operation whose code is the numeric value of
    ''' the first five characters, or opens the operation search when the field is empty.
    ''' </summary>
    Private Sub cboCOi_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cboCOi.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim ECF As Integer = 0
            If cboCOi.Text.Trim <> "" Then
                Try
                    If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboCOi.Text.Trim, 5)) > 0 Then
                        ECF = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboCOi.Text.Trim, 5))
                        ' idCoiPadrao is set before RelacaoCOI runs, so it already holds the typed
                        ' code, e.g. 12 for "00012 ...", when the operation is being loaded.
                        idCoiPadrao = ECF
                        RelacaoCOI(ECF)
                    Else
                        ' As in the recipient handler, this repeats the failed test, so text
                        ' without a positive numeric prefix ends at the message below.
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboCOi.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaCOI(False)
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Operação Interna.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            Return
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaCOI(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Emptying the operation field hides the info icon and clears dtCOI, which makes cboCOi_Leave
    ''' hold focus again.
    ''' </summary>
    Private Sub cboCOi_TextChanged(sender As Object, e As System.EventArgs) Handles cboCOi.TextChanged
        If cboCOi.Text.Trim = "" Then
            Me.picInfoCoi.Visible = False
            dtCOI = Nothing
            dtCOI = New DataTable
        End If
    End Sub

    ''' <summary>
    ''' Builds the operation tooltip from the first dtCOI row: one line for each movement flag that
    ''' is set, then the stock lines.
    ''' </summary>
    Private Sub picInfoCoi_MouseHover(sender As Object, e As System.EventArgs) Handles picInfoCoi.MouseHover
        If dtCOI.Rows.Count > 0 Then
            Dim msg As String = ""
            msg = "A operação interna " & cboCOi.Text & vbCrLf
            msg += "Está previamente configurada para movimentar." & vbCrLf
            msg += "---------------------------------------------------" & vbCrLf
            ' The flag columns are used directly as conditions, so each must convert to a Boolean.
            If dtCOI.Rows(0).Item("Areceber") Then
                msg += "Contas à Receber" & vbCrLf
            End If
            If dtCOI.Rows(0).Item("Apagar") Then
                msg += "Contas à Pagar" & vbCrLf
            End If
            If dtCOI.Rows(0).Item("CXV") Then
                msg += "Movimento de Caixa" & vbCrLf
            End If
            If dtCOI.Rows(0).Item("Comis") Then
                msg += "Comissão" & vbCrLf
            End If
            If dtCOI.Rows(0).Item("Fisico") Then
                ' A Tipo of exactly "E" reads as a stock entry; any other value, including empty,
                ' is worded as a stock exit.
                msg += IIf(dtCOI.Rows(0).Item("Tipo").ToString = "E", "Entrada no ", "Saída de") & " Estoque FÍSICO" & vbCrLf
            End If
            If dtCOI.Rows(0).Item("Fiscal") Then
                msg += IIf(dtCOI.Rows(0).Item("Tipo").ToString = "E", "Entrada no ", "Saída de") & " Estoque FISCAL" & vbCrLf
            End If
            msg += "---------------------------------------------------"
            ToolTip1.SetToolTip(picInfoCoi, msg)
        End If

    End Sub

    ''' <summary>
    ''' The billing-address icon has three states kept in Tag: "p" means the registration address is
    ''' used, "v" means a separate billing address exists but is not chosen, and "a" means that
    ''' billing address is chosen for this invoice.
    ''' </summary>
    Private Sub picEnderecoCobranca_MouseHover(sender As Object, e As System.EventArgs) Handles picEnderecoCobranca.MouseHover

        ' With no recipient loaded, the icon is forced back to "p" in the Else branch so a later
        ' click does nothing.
        If dtPessoa.Rows.Count > 0 Then
            If (picEnderecoCobranca.Tag = "p") Then
                Dim msg As String
                msg = "O Endereço de Cobrança para esta Fatura é o mesmo do Cadastro da Pessoa."
                ToolTip1.SetToolTip(picEnderecoCobranca, msg)
            End If
            If (picEnderecoCobranca.Tag = "v") Then
                ' Hovering in states "v" and "a" switches the image to blue as a highlight;
                ' MouseLeave restores the image that matches the Tag.
                picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
                Dim msg As String
                msg = "Este Destinatário tem como endereço para correspondência.:" & vbCrLf
                msg += vbCrLf
                ' The address lines come from the Cob columns of the first dtPessoa row, in the
                ' order street, district, city-state, postcode, phone.
                msg += dtPessoa.Rows(0).Item("EndCob").ToString & vbCrLf
                msg += dtPessoa.Rows(0).Item("BairCob").ToString & vbCrLf
                msg += dtPessoa.Rows(0).Item("CidCob").ToString & "-" & dtPessoa.Rows(0).Item("UFCob").ToString & vbCrLf
                msg += dtPessoa.Rows(0).Item("CepCob").ToString & vbCrLf
                msg += dtPessoa.Rows(0).Item("FoneCob").ToString & vbCrLf
                msg += vbCrLf
                msg += "Para que estes se tornem os dados que serão impressos em sua Fatura," & vbCrLf
                msg += "Você precisa clicar AQUI !!!" & vbCrLf
                ToolTip1.SetToolTip(picEnderecoCobranca, msg)
            End If
            If (picEnderecoCobranca.Tag = "a") Then
                picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
                Dim msg As String
                msg = "O seguinte endereço foi selecionado para ser o edereço de correspondência para esta Fatura:" & vbCrLf
                msg += vbCrLf
                msg += dtPessoa.Rows(0).Item("EndCob").ToString & vbCrLf
                msg += dtPessoa.Rows(0).Item("BairCob").ToString & vbCrLf
                msg += dtPessoa.Rows(0).Item("CidCob").ToString & "-" & dtPessoa.Rows(0).Item("UFCob").ToString & vbCrLf
                msg += dtPessoa.Rows(0).Item("CepCob").ToString & vbCrLf
                msg += dtPessoa.Rows(0).Item("FoneCob").ToString & vbCrLf
                msg += vbCrLf
                msg += "Se você NÃO DESEJA que estes sejam os dados que serão impressos em sua Fatura," & vbCrLf
                msg += "Clique AQUI !!!" & vbCrLf
                ToolTip1.SetToolTip(picEnderecoCobranca, msg)
            End If
        Else
            picEnderecoCobranca.Tag = "p"
            Dim msg As String
            msg = "Ainda não foi selecionado NENHUM cadastro."
            ToolTip1.SetToolTip(picEnderecoCobranca, msg)
        End If

    End Sub

    ''' <summary>
    ''' A click switches the billing address between "v" (available) and "a" (chosen), each time
    ''' after a yes/no confirmation; a "p" icon ignores clicks.
    ''' </summary>
    Private Sub picEnderecoCobranca_Click(sender As Object, e As System.EventArgs) Handles picEnderecoCobranca.Click
        If (picEnderecoCobranca.Tag = "v") Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de Cobrança desta Fatura.?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' Answering No leaves Tag and image unchanged and moves focus back to the form.
            If frmModalGlobal.DialogResult = System.Windows.Forms.DialogResult.No Then
                Me.Select()
                Return
            End If
            picEnderecoCobranca.Tag = "a"
            picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
            ' Exit Sub is needed here: without it the "a" test below would match the Tag just set
            ' and immediately ask to switch it back.
            Exit Sub
        End If
        If (picEnderecoCobranca.Tag = "a") Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de Cobrança desta Fatura.?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            If frmModalGlobal.DialogResult = System.Windows.Forms.DialogResult.No Then
                Me.Select()
                Return
            End If
            picEnderecoCobranca.Tag = "v"
            picEnderecoCobranca.Image = My.Resources.cobranca128Verde
        End If
    End Sub

    ''' <summary>
    ''' Restores the resting image for each Tag state after a hover may have turned it blue: green
    ''' for "v", blue for "a", black for "p".
    ''' </summary>
    Private Sub picEnderecoCobranca_MouseLeave(sender As Object, e As System.EventArgs) Handles picEnderecoCobranca.MouseLeave
        If (picEnderecoCobranca.Tag = "v") Then
            picEnderecoCobranca.Image = My.Resources.cobranca128Verde
        End If
        If (picEnderecoCobranca.Tag = "a") Then
            picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
        End If
        If (picEnderecoCobranca.Tag = "p") Then
            picEnderecoCobranca.Image = My.Resources.cobranca128Preto
        End If
    End Sub

    ''' <summary>
    ''' The observation tooltip shows the Obs column of the first dtPessoa row when Tag is "v", and
    ''' a no-observations text when Tag is "p".
    ''' </summary>
    Private Sub picObsdoCliente_MouseHover(sender As Object, e As System.EventArgs) Handles picObsdoCliente.MouseHover

        If dtPessoa.Rows.Count > 0 Then
            If (picObsdoCliente.Tag = "v") Then
                Dim msg As String
                msg = "Esta pessoa possui observações em seu cadastro." & vbCrLf
                msg += dtPessoa.Rows(0).Item("Obs").ToString & vbCrLf
                msg += vbCrLf
                ToolTip1.SetToolTip(picObsdoCliente, msg)
            End If
            If (picObsdoCliente.Tag = "p") Then
                Dim msg As String
                msg = "Não Existem Observações para cadastro." & vbCrLf
                ToolTip1.SetToolTip(picObsdoCliente, msg)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tag "vv" means the recipient asked for an alert when the pending amount nears the
    ''' FatuAcimaDE limit; "p" means no alert is set.
    ''' </summary>
    Private Sub picFaturarAcima_MouseHover(sender As Object, e As System.EventArgs) Handles picFaturarAcima.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            If (picFaturarAcima.Tag = "vv") Then
                Dim msg As String
                msg = "Esta pessoa solicitou que fosse ALERTADA que deseja que seja feito fechamento para" & vbCrLf
                msg += "este cadastro assim que o valor pendente à faturar estiver próximo do valor informado abaixo.:" & vbCrLf
                ' The limit is turned into a Double and shown with two decimals in the current
                ' culture, e.g. 1500 shows as "1.500,00" under a Brazilian culture.
                msg += FormatNumber(CDbl(dtPessoa.Rows(0).Item("FatuAcimaDE").ToString), 2) & vbCrLf
                msg += vbCrLf
                ToolTip1.SetToolTip(picFaturarAcima, msg)
            End If
            If (picFaturarAcima.Tag = "p") Then
                Dim msg As String
                msg = "Não existem alertas de Faturamento pré-definido para o cadastro selecionado." & vbCrLf
                ToolTip1.SetToolTip(picFaturarAcima, msg)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Status tooltip by Tag: "vv" shows the record as blocked, "v" shows it as in good standing,
    ''' "p" shows no status; other values leave the tooltip unchanged.
    ''' </summary>
    Private Sub picStatus_MouseHover(sender As Object, e As System.EventArgs) Handles picStatus.MouseHover

        If dtPessoa.Rows.Count > 0 Then
            If (picStatus.Tag = "vv") Then
                Dim msg As String
                msg = "Indicação da Situação do Cadastro desta Pessoa junto a esta Empresa." & vbCrLf
                msg += "Este cadastro Encontra-se BLOQUEADO." & vbCrLf
                msg += "Talves você encontre mais informações relativas ao cadastro passando o mouse sobre o ícone" & vbCrLf
                msg += "que trata dados da Observação do Cadastro." & vbCrLf
                msg += vbCrLf
                ToolTip1.SetToolTip(picStatus, msg)
            End If
            If (picStatus.Tag = "p") Then
                Dim msg As String
                msg = "Não há indicação de Status definido." & vbCrLf
                ToolTip1.SetToolTip(picStatus, msg)
            End If
            If (picStatus.Tag = "v") Then
                Dim msg As String
                msg = "Indicação da Situação do Cadastro desta Pessoa junto a esta Empresa." & vbCrLf
                msg += "Este cadastro Encontra-se OK." & vbCrLf
                msg += "ATENÇÃO : Atualize SEMPRE os cadastros de seus relacionamentos antes de Efetuar operações de VENDA.;" & vbCrLf
                msg += "Esta é uma boa prática de Negócio." & vbCrLf
                msg += vbCrLf
                ToolTip1.SetToolTip(picStatus, msg)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rating tooltip by Tag: "p" has no rating, "v" is rated good, "a" is VIP, and "vv" is marked
    ''' as someone not to do business with.
    ''' </summary>
    Private Sub picVIp_MouseHover(sender As Object, e As System.EventArgs) Handles picVIp.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            If (picVIp.Tag = "p") Then
                Dim msg As String
                msg = "Não foi definido um conceito para este cadastro."
                ToolTip1.SetToolTip(picVIp, msg)
            End If
            If (picVIp.Tag = "v") Then

                Dim msg As String
                msg = "O Conceito definido para este Cadastro é: " & vbCrLf
                msg += "BOM" & vbCrLf
                msg += "Lembrando que BOM pode ser também considerado o conceiro BASE para um cadastro. então FIQUE ATENTO." & vbCrLf
                msg += vbCrLf
                ToolTip1.SetToolTip(picVIp, msg)
            End If
            If (picVIp.Tag = "a") Then
                Dim msg As String
                msg = "O Conceito definido para este Cadastro é: " & vbCrLf
                msg += "CLIENTE VIP" & vbCrLf
                msg += "Um cadastro é marcado como VIP quando a pessoa tem um ótimo relacionamento com a empresa." & vbCrLf
                msg += vbCrLf
                ToolTip1.SetToolTip(picVIp, msg)
            End If
            If (picVIp.Tag = "vv") Then
                Dim msg As String
                msg = "O Conceito definido para este Cadastro é: " & vbCrLf
                msg += "NÃO FAÇA NEGÓCIOS COM ESTA PESSOA" & vbCrLf
                msg += "Isto significa que você ou alguem de sua equipe, marcou essa pessoa como sendo uma pessoa com conceito abaixo do desejável" & vbCrLf
                msg += "para negociações com esta empresa." & vbCrLf
                msg += vbCrLf
                ToolTip1.SetToolTip(picVIp, msg)
            End If


        End If

    End Sub

    ''' <summary>
    ''' The farm/location icon is driven by dtLocalCliente rather than dtPessoa. "v" means the
    ''' recipient has locations that could be used, and "a" means one of them is chosen for this
    ''' invoice.
    ''' </summary>
    Private Sub picFazendaCliente_MouseHover(sender As Object, e As System.EventArgs) Handles picFazendaCliente.MouseHover
        If dtLocalCliente.Rows.Count > 0 Then
            If (picFazendaCliente.Tag = "p") Then
                Dim msg As String
                msg = "O Endereço de Cobrança para esta Fatura é o mesmo do Cadastro da Pessoa."
                ToolTip1.SetToolTip(picFazendaCliente, msg)
            End If
            If (picFazendaCliente.Tag = "v") Then
                picFazendaCliente.Image = My.Resources.FazendaCliente128Azul
                Dim msg As String
                msg = "Este Destinatário possui Locais / Fazendas" & vbCrLf
                msg += "que podem ser utilizados nesta fatura." & vbCrLf
                msg += vbCrLf
                msg += "Para fazer uso destes dados," & vbCrLf
                msg += "Você precisa clicar AQUI !!!" & vbCrLf
                ToolTip1.SetToolTip(picFazendaCliente, msg)
            End If
            If (picFazendaCliente.Tag = "a") Then
                picFazendaCliente.Image = My.Resources.FazendaCliente128Azul
                Dim msg As String
                msg = "Você optou por utilizar o seguinte LOCAL / FAZENDA nesta Fatura.:" & vbCrLf
                msg += vbCrLf
                ' The chosen location is read from the first dtLocalCliente row, whose columns
                ' carry the CLI_LOCAL prefix in their names, so any renamed column breaks this
                ' tooltip at run time.
                msg += dtLocalCliente.Rows(0).Item("CLocal").ToString & "-" & dtLocalCliente.Rows(0).Item("NLocal").ToString & " -- " & dtLocalCliente.Rows(0).Item("CLI_LOCAL.IE").ToString & vbCrLf
                msg += dtLocalCliente.Rows(0).Item("CLI_LOCAL.End").ToString & vbCrLf
                msg += dtLocalCliente.Rows(0).Item("CLI_LOCAL.Bair").ToString & vbCrLf
                msg += dtLocalCliente.Rows(0).Item("CLI_LOCAL.Cid").ToString & "-" & dtLocalCliente.Rows(0).Item("CLI_LOCAL.UF").ToString & vbCrLf
                msg += dtLocalCliente.Rows(0).Item("CLI_LOCAL.Cep").ToString & vbCrLf
                msg += dtLocalCliente.Rows(0).Item("CLI_LOCAL.Fone1").ToString & vbCrLf
                msg += vbCrLf
                msg += "Se você NÃO DESEJA que estes sejam os dados que serão impressos em sua Fatura," & vbCrLf
                msg += "Clique AQUI !!!" & vbCrLf
                ToolTip1.SetToolTip(picFazendaCliente, msg)
            End If
        Else
            ' With no location rows, the Tag is forced to "p", which also makes clicks on the icon
            ' do nothing.
            picFazendaCliente.Tag = "p"
            Dim msg As String
            msg = "Ainda não foi selecionado NENHUM cadastro."
            ToolTip1.SetToolTip(picFazendaCliente, msg)
            Return
        End If

    End Sub

    ''' <summary>
    ''' In state "v" a confirmed click opens the location search for the recipient code in
    ''' txtCClifor. In state "a" a confirmed click drops the chosen location by setting cLocal to 0
    ''' and returning to "v".
    ''' </summary>
    Private Sub picFazendaCliente_Click(sender As Object, e As System.EventArgs) Handles picFazendaCliente.Click
        If (picFazendaCliente.Tag = "v") Then

            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de LOCAL/FAZENDA desta Fatura.?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            If frmModalGlobal.DialogResult = System.Windows.Forms.DialogResult.No Then
                Me.Select()
                Return
            End If
            ' The recipient code passed here uses the same five-character Val rule as
            ' txtCClifor_KeyDown, so it is 0 if the field does not start with digits.
            ChamaFormPesquisaLocal(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)), True, 0)
            Exit Sub
        End If
        If (picFazendaCliente.Tag = "a") Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de LOCAL/FAZENDA desta Fatura.?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            If frmModalGlobal.DialogResult = System.Windows.Forms.DialogResult.No Then
                Me.Select()
                Return
            End If
            ' cLocal = 0 is what marks the invoice as having no chosen location; the Tag and image
            ' changes only update the icon.
            cLocal = 0
            picFazendaCliente.Tag = "v"
            picFazendaCliente.Image = My.Resources.FazendaCliente128Vende

            Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' Opens the internal-operation registration form non-modally, with a wait message shown while
    ''' it is built.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As System.EventArgs) Handles SolarUIButtonRodape1.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim form As New VIew.Cadastros.frmCOI

        ' dt_uninfeEmpresaSelecionada is set through the type name, not the instance, so it is a
        ' shared member and the value applies to every frmCOI instance.
        VIew.Cadastros.frmCOI.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        ' The new form gets this form's configuration, paths, user, permissions, company data and
        ' connection string, so it works in the same session context.
        form.dtConfigGeral = dtConfigGeral
        form._pathApp = _pathApp
        form.executavelUninfe = executavelUninfe
        form.permissaoUsuario = permissaoUsuario
        form.usuario = usuario
        form.DadosEmpresaLogada = DadosEmpresaLogada
        form.LinhaConexao = LinhaConexao
        form.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        form.ShowInTaskbar = True
        ' Show returns right away, so the wait message closes once the form is displayed, not when
        ' the user closes it.
        form.Show()
        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' Opens the person registration form the same way as the operation form above, with the same
    ''' session context copied across.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As System.EventArgs) Handles SolarUIButtonRodape2.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim form As New VIew.Cadastros.frmPessoas

        ' Like the frmCOI case, this assignment goes through the type name, so every frmPessoas
        ' instance shares the value.
        VIew.Cadastros.frmPessoas.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        form.dtConfigGeral = dtConfigGeral
        form._pathApp = _pathApp
        form.executavelUninfe = executavelUninfe
        form.permissaoUsuario = permissaoUsuario
        form.usuario = usuario
        form.DadosEmpresaLogada = DadosEmpresaLogada
        form.LinhaConexao = LinhaConexao
        form.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        form.ShowInTaskbar = True
        form.Show()
        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' Puts back the resting farm icon for the current Tag after a hover highlight; "v" uses the
    ''' FazendaCliente128Vende resource, not the green image used by the billing icon.
    ''' </summary>
    Private Sub picFazendaCliente_MouseLeave(sender As Object, e As System.EventArgs) Handles picFazendaCliente.MouseLeave
        If (picFazendaCliente.Tag = "v") Then
            picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
        End If
        If (picFazendaCliente.Tag = "a") Then
            picFazendaCliente.Image = My.Resources.FazendaCliente128Azul
        End If
        If (picFazendaCliente.Tag = "p") Then
            picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
        End If
    End Sub


#Region "VENDEDOR"



    ''' <summary>
    ''' Keeps focus on the seller field until dtVendedor has at least one row, in the same way as
    ''' the recipient and operation fields.
    ''' </summary>
    Private Sub txtCVend_Leave(sender As Object, e As System.EventArgs) Handles txtCVend.Leave
        If dtVendedor.Rows.Count = 0 Then
            txtCVend.Focus()
        End If
    End Sub


#End Region

End Class
