' Event handlers of the NFSe form that drive the customer indicator icons, the document fields,
' list filtering and start-up. The hover handlers build tooltip text from each icon's Tag code
' ("p", "v", "a", "vv"), which other handlers set, and from the first row of dtPessoa,
' dtLocalCliente or dtCOI. Typing or pressing Enter in the client code box loads a person or opens
' a search, and clearing it resets every icon. The parameter box, the date pickers and some option
' buttons call Relaciona to reload the list, with a minimum search length taken from the
' dtConfigGeral row whose CHAVE is 61. Load prepares the dates, permissions and grids, and the
' one-shot timers tm1 and Tm2 later move focus between tabs.
#Region "Imports"

Imports System.ComponentModel

Imports Wait.BLL
Imports Vendas.DFe.Classes
Imports Vendas.NFe.Classes

Imports Solar.Fiscal
Imports Key.Entidades

Imports System.Data.SqlClient
Imports View.Cadastros.FuncoesLocal
Imports Loguin.BLL
Imports ImportarNFe.BLL

Imports DFe.Classes
Imports Key.BLL

Imports Financeiro.BLL
Imports Compras.BLL

Imports Extencoes_Solar.Solar.Extencao

Imports System.Security.Cryptography
Imports System.Web


#End Region


Partial Public Class frmNFSe
    Inherits System.Windows.Forms.Form


    Private Sub picFaturarAcima_MouseHover(sender As Object, e As System.EventArgs) Handles picFaturarAcima.MouseHover
        ' Tooltips are rebuilt only while a person is loaded; with no rows, or a Tag other than
        ' "vv" or "p", the previous tooltip text stays as it was.
        If dtPessoa.Rows.Count > 0 Then
            If picFaturarAcima.Tag = "vv" Then
                Dim messagem As String
                messagem = "Esta pessoa solicitou que fosse ALERTADA que deseja que seja feito fechamento para" & vbNewLine
                messagem = messagem & "este cadastro assim que o valor pendente à faturar estiver próximo do valor informado abaixo.:" & vbNewLine
                ' The threshold comes from the first row only and is shown with two decimals in
                ' the current culture, e.g. 1500 becomes "1.500,00" under a pt-BR culture.
                messagem = messagem & FormatNumber(isNumero(dtPessoa.Rows(0).Item("FatuAcimaDE").ToString), 2) & vbNewLine
                messagem = messagem & "" & vbNewLine
                Me.ToolTip1.SetToolTip(Me.picFaturarAcima, messagem)
            End If

            If picFaturarAcima.Tag = "p" Then
                Dim messagem As String
                messagem = "Não existem alertas de Faturamento pré-definido para o cadastro selecionado." & vbNewLine
                Me.ToolTip1.SetToolTip(Me.picFaturarAcima, messagem)
            End If


        End If
    End Sub

    Private Sub picStatus_MouseHover(sender As Object, e As System.EventArgs) Handles picStatus.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            ' "vv" marks a blocked record, "p" an undefined status and "v" an OK record; each code
            ' writes its own text, and any other Tag leaves the tooltip untouched.
            If picStatus.Tag = "vv" Then
                Dim messagem As String
                messagem = "Indicação da Situação do Cadastro desta Pessoa junto a esta Empresa." & vbNewLine
                messagem = messagem & "Este cadastro Encontra-se BLOQUEADO." & vbNewLine
                messagem = messagem & "Talves você encontre mais informações relativas ao cadastro passando o mouse sobre o ícone" & vbNewLine
                messagem = messagem & "que trata dados da Observação do Cadastro." & vbNewLine
                messagem = messagem & "" & vbNewLine
                Me.ToolTip1.SetToolTip(Me.picStatus, messagem)
            End If

            If picStatus.Tag = "p" Then
                Dim messagem As String
                messagem = "Não há indicação de Status definido." & vbNewLine
                Me.ToolTip1.SetToolTip(Me.picStatus, messagem)
            End If

            If picStatus.Tag = "v" Then
                Dim messagem As String
                messagem = "Indicação da Situação do Cadastro desta Pessoa junto a esta Empresa." & vbNewLine
                messagem = messagem & "Este cadastro Encontra-se OK." & vbNewLine
                messagem = messagem & "ATENÇÃO : Atualize SEMPRE os cadastros de seus relacionamentos antes de Efetuar operações de VENDA.;" & vbNewLine
                messagem = messagem & "Esta é uma boa prática de Negócio." & vbNewLine
                messagem = messagem & "" & vbNewLine
                Me.ToolTip1.SetToolTip(Me.picStatus, messagem)
            End If

        End If
    End Sub

    Private Sub picVIp_MouseHover(sender As Object, e As System.EventArgs) Handles picVIp.MouseHover
        If dtPessoa.Rows.Count > 0 Then
            ' Tag codes for the rating icon: "p" none, "v" good, "a" VIP and "vv" do not deal.
            If picVIp.Tag = "p" Then
                Dim messagem As String
                messagem = "Não foi definido um conceito para este cadastro."
                Me.ToolTip1.SetToolTip(Me.picVIp, messagem)
            End If

            If picVIp.Tag = "v" Then
                Dim messagem As String
                messagem = "O Conceito definido para este Cadastro é: " & vbNewLine
                messagem = messagem & "BOM" & vbNewLine
                messagem = messagem & "Lembrando que BOM pode ser também considerado o conceiro BASE para um cadastro. então FIQUE ATENTO." & vbNewLine
                messagem = messagem & "" & vbNewLine

                Me.ToolTip1.SetToolTip(Me.picVIp, messagem)
            End If

            If picVIp.Tag = "a" Then
                Dim messagem As String
                messagem = "O Conceito definido para este Cadastro é: " & vbNewLine
                messagem = messagem & "CLIENTE VIP" & vbNewLine
                messagem = messagem & "Um cadastro é marcado como VIP quando a pessoa tem um ótimo relacionamento com a empresa." & vbNewLine
                messagem = messagem & "" & vbNewLine
                Me.ToolTip1.SetToolTip(Me.picVIp, messagem)
            End If

            If picVIp.Tag = "vv" Then
                Dim messagem As String
                messagem = "O Conceito definido para este Cadastro é: " & vbNewLine
                messagem = messagem & "NÃO FAÇA NEGÓCIOS COM ESTA PESSOA" & vbNewLine
                messagem = messagem & "Isto significa que você ou alguem de sua equipe, marcou essa pessoa como sendo uma pessoa com conceito abaixo do desejável" & vbNewLine
                messagem = messagem & "para negociações com esta empresa." & vbNewLine
                messagem = messagem & "" & vbNewLine
                Me.ToolTip1.SetToolTip(Me.picVIp, messagem)
            End If
        End If


    End Sub

    Private Sub picFazendaCliente_MouseHover(sender As Object, e As System.EventArgs) Handles picFazendaCliente.MouseHover
        ' The local/farm icon depends on dtLocalCliente rather than dtPessoa, so it has its own
        ' empty case that sets the Tag back to "p".
        If dtLocalCliente.Rows.Count > 0 Then
            If picFazendaCliente.Tag = "p" Then
                Dim messagem As String
                messagem = "O Endereço de Cobrança para esta Fatura é o mesmo do Cadastro da Pessoa."
                Me.ToolTip1.SetToolTip(Me.picFazendaCliente, messagem)
            End If

            If picFazendaCliente.Tag = "v" Then
                ' The hover swaps "v" to the blue image as a highlight, and MouseLeave puts the
                ' "Vende" image back for that Tag.
                picFazendaCliente.Image = My.Resources.FazendaCliente128Azul
                Dim messagem As String
                messagem = "Este Destinatário possui Locais / Fazendas" & vbNewLine
                messagem = messagem & "que podem ser utilizados nesta fatura." & vbNewLine
                messagem = messagem & "" & vbNewLine
                messagem = messagem & "Para fazer uso destes dados," & vbNewLine
                messagem = messagem & "Você precisa clicar AQUI !!!" & vbNewLine
                Me.ToolTip1.SetToolTip(Me.picFazendaCliente, messagem)
            End If

            If picFazendaCliente.Tag = "a" Then
                picFazendaCliente.Image = My.Resources.FazendaCliente128Azul

                Dim messagem As String
                messagem = "Você optou por utilizar o seguinte LOCAL / FAZENDA nesta Fatura.:" & vbNewLine
                messagem = messagem & "" & vbNewLine
                ' "a" means a local has been chosen. Its first row is listed, and the column names
                ' keep the "CLI_LOCAL." prefix as the query returns them.
                messagem = messagem & dtLocalCliente.Rows(0).Item("CLocal").ToString & "-" & dtLocalCliente.Rows(0).Item("NLocal").ToString & " -- " & dtLocalCliente.Rows(0).Item("CLI_LOCAL.IE").ToString & vbNewLine
                messagem = messagem & dtLocalCliente.Rows(0).Item("CLI_LOCAL.End").ToString & vbNewLine
                messagem = messagem & dtLocalCliente.Rows(0).Item("CLI_LOCAL.Bair").ToString & vbNewLine
                messagem = messagem & dtLocalCliente.Rows(0).Item("CLI_LOCAL.Cid").ToString & "-" & dtLocalCliente.Rows(0).Item("CLI_LOCAL.UF").ToString & vbNewLine
                messagem = messagem & dtLocalCliente.Rows(0).Item("CLI_LOCAL.Cep").ToString & vbNewLine
                messagem = messagem & dtLocalCliente.Rows(0).Item("CLI_LOCAL.Fone1").ToString & vbNewLine
                messagem = messagem & "" & vbNewLine
                messagem = messagem & "Se você NÃO DESEJA que estes sejam os dados que serão impressos em sua Fatura," & vbNewLine
                messagem = messagem & "Clique AQUI !!!" & vbNewLine
                Me.ToolTip1.SetToolTip(Me.picFazendaCliente, messagem)
            End If
        Else
            ' With no local rows the Tag is forced to "p", so a following Click does nothing and
            ' MouseLeave shows the black image.
            picFazendaCliente.Tag = "p"
            Dim messagem As String
            messagem = "Ainda não foi selecionado NENHUM cadastro."
            Me.ToolTip1.SetToolTip(Me.picFazendaCliente, messagem)
        End If
    End Sub

    Private Sub picFazendaCliente_Click(sender As Object, e As System.EventArgs) Handles picFazendaCliente.Click
        ' Only a No answer cancels; Yes and any other dialog result fall through to the action
        ' below.
        If picFazendaCliente.Tag = "v" Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de LOCAL/FAZENDA desta Fatura.?", 5)
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes
                Case Windows.Forms.DialogResult.No
                    Me.Select()
                    Exit Sub
            End Select
            ' The client code is the numeric value of the first five characters, e.g. "00123 -
            ' JOAO" gives Left "00123" and Val 123.
            ChamaFormPesquisaLocal(Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)), True, 0)

        ElseIf picFazendaCliente.Tag = "a" Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de LOCAL/FAZENDA desta Fatura.?", 5)
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes
                Case Windows.Forms.DialogResult.No
                    Me.Select()
                    Exit Sub
            End Select

            'Ajustar local
            cLocal = 0
            ' Clearing cLocal and returning the Tag to "v" drops the chosen local, so the next
            ' click offers the local search again.
            picFazendaCliente.Tag = "v"
            picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
        End If
    End Sub

    Private Sub picInfoCoi_MouseHover(sender As Object, e As System.EventArgs) Handles picInfoCoi.MouseHover
        ' Each true flag in the internal operation's first row adds one line naming what the
        ' operation moves.
        If dtCOI.Rows.Count > 0 Then
            Dim messagem As String
            messagem = "A operação interna " & cboCOi.Text & vbNewLine
            messagem = messagem & "Está previamente configurada para movimentar." & vbNewLine
            messagem = messagem & "---------------------------------------------------" & vbNewLine

            If dtCOI.Rows(0).Item("Areceber") Then messagem = messagem & "Contas à Receber" & vbNewLine

            If dtCOI.Rows(0).Item("Apagar") Then messagem = messagem & "Contas à Pagar" & vbNewLine

            If dtCOI.Rows(0).Item("CXV") Then messagem = messagem & "Movimento de Caixa" & vbNewLine

            If dtCOI.Rows(0).Item("Comis") Then messagem = messagem & "Comissão" & vbNewLine

            If dtCOI.Rows(0).Item("Fisico") Then messagem += IIf(dtCOI.Rows(0).Item("Tipo").ToString = "E", "Entrada no ", "Saída de") & " Estoque FÍSICO" & vbNewLine

            If dtCOI.Rows(0).Item("Fiscal") Then messagem += IIf(dtCOI.Rows(0).Item("Tipo").ToString = "E", "Entrada no ", "Saída de") & " Estoque FISCAL" & vbNewLine
            messagem = messagem & "---------------------------------------------------"

            Me.ToolTip1.SetToolTip(Me.picInfoCoi, messagem)
        End If

    End Sub

    '#Disparador
    Private Sub txtCClifor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCClifor.KeyDown
        ' Only Enter acts. A positive code from the first five characters loads that person
        ' through RelacaoPessoa, and an empty box opens the search form.
        If e.KeyCode = Keys.Enter Then
            Dim aCC As Integer = 0
            If txtCClifor.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                        aCC = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                        RelacaoPessoa(aCC, "")
                    Else

                        If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa(TipoPessoa.Todos)
                        Else
                            ' Shown when the leading five characters give zero, e.g. "ABC" or
                            ' "00000".
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes um Destinatário.", 6)
                            frmModalGlobal.ShowDialog()

                        End If
                    End If

                Catch ex As Exception
                    ' Any exception raised while loading the person is shown as a message instead
                    ' of leaving the handler.
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End Try

            Else
                ChamaFormPesquisaPessoa(TipoPessoa.Todos)
            End If
        End If
    End Sub
    '#Disparador

    Private Sub txtCClifor_Leave(sender As Object, e As System.EventArgs) Handles txtCClifor.Leave
        ' Focus is kept in the code box until a person is loaded. The table is created first so
        ' that Rows.Count cannot fail on Nothing.
        If dtPessoa Is Nothing Then dtPessoa = New DataTable
        If dtPessoa.Rows.Count = 0 Then
            txtCClifor.Focus()
        End If
    End Sub

    Private Sub txtCClifor_TextChanged(sender As Object, e As System.EventArgs) Handles txtCClifor.TextChanged
        ' Clearing the box drops the loaded person and sets every indicator back to its black
        ' image and Tag "p", so MouseLeave and Click no longer act on the previous person's state.
        If txtCClifor.Text.Trim = "" Then
            dtPessoa = Nothing
            dtPessoa = New DataTable

            Me.picEnderecoCobranca.Image = My.Resources.cobranca128Preto
            Me.picEnderecoCobranca.Tag = "p"

            picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
            picFazendaCliente.Tag = "p"

            Me.picObsdoCliente.Image = My.Resources.detalhes128Preto
            Me.picObsdoCliente.Tag = "p"

            Me.picVIp.Image = My.Resources.vip128Preto
            Me.picVIp.Tag = "p"

            Me.picFaturarAcima.Image = My.Resources.faturarAcimade128preto
            Me.picFaturarAcima.Tag = "p"

            Me.picStatus.Image = My.Resources.StatusNaoDefinido128
            Me.picStatus.Tag = "p"
        End If
    End Sub

    Private Sub picFazendaCliente_MouseLeave(sender As Object, e As System.EventArgs) Handles picFazendaCliente.MouseLeave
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

    Private Sub txtSerie_Leave(sender As Object, e As System.EventArgs) Handles txtSerie.Leave
        If txtSerie.Text.Trim = "" Then
            ' A blank series defaults to "001", and otherwise the text goes through ZeroFill with
            ' width 3.
            txtSerie.Text = "001"
        Else
            txtSerie.Text = ZeroFill(txtSerie.Text.Trim, 3)
        End If
    End Sub

    Private Sub txtDoc_Leave(sender As Object, e As System.EventArgs) Handles txtDOC.Leave
        ' A document number may only be typed after an internal operation has been loaded into
        ' dtCOI; otherwise the field is cleared.
        If dtCOI.Rows.Count = 0 Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não iniciou um documento.!!!", "Sem iniciar um documento não há como fazer modificações neste campo.", 6)
            frmModalGlobal.ShowDialog()
            txtDOC.Text = ""
        Else
            ' Val of text that already starts with "NS" is 0, so leaving the field again does not
            ' add the prefix a second time.
            If Val(txtDOC.Text) > 0 Then
                txtDOC.Text = "NS" & ZeroFill(txtDOC.Text.Trim, 7)
            End If
        End If
    End Sub


    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As System.EventArgs) Handles SolarUIButtonRodape1.Click
        ' Opens the internal operation form without blocking this one and hands on the connection,
        ' user, permissions, company and UniNFe paths. dt_uninfeEmpresaSelecionada is set on the
        ' class rather than on the instance.
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm = New VIew.Cadastros.frmCOI
        VIew.Cadastros.frmCOI.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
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

    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As System.EventArgs) Handles SolarUIButtonRodape2.Click
        ' Same hand-over as the previous button, but for the people form.
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm = New VIew.Cadastros.frmPessoas
        VIew.Cadastros.frmPessoas.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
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


    Private Sub txtParametro_TextChanged(sender As Object, e As System.EventArgs) Handles txtParametro.TextChanged
        Try
            Dim Minimo As Integer = 0
            Dim Criterio As String
            Criterio = "CHAVE = 61"
            Dim DV As DataView = New DataView(dtConfigGeral)
            DV.RowFilter = Criterio
            ' Key 61 holds the minimum search length, and it stays 0 when the row is missing. Only
            ' ObterOperacoesInternasExceptions is caught here; a non-numeric Dados value raises a
            ' different exception.
            If DV.Count > 0 Then Minimo = (DV(0).Row.Item("Dados").ToString)
            ' The search runs once the text reaches the minimum or is emptied, e.g. with a minimum
            ' of 3, "AB" waits while "ABC" and "" both reload.
            If txtParametro.Text.Trim.Length >= Minimo OrElse txtParametro.Text.Trim.Length = 0 Then Relaciona()
        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Faturas", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub txtParametro_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown
        ' The Down arrow moves from the parameter box into the grid's first cell.
        If e.KeyCode = Keys.Down Then
            dgNFProcessos.CurrentCell = dgNFProcessos.Rows(0).Cells(0)
            dgNFProcessos.Focus()
        End If

    End Sub

    Private Sub dtFim_Leave(sender As Object, e As System.EventArgs) Handles dtFim.Leave
        ' Leaving either date picker reloads the list for the new period.
        Relaciona()
    End Sub

    Private Sub dtInicio_Leave(sender As Object, e As System.EventArgs) Handles dtInicio.Leave
        Relaciona()
    End Sub

    Private Sub optDoc_Click(sender As Object, e As System.EventArgs) Handles optDoc.Click
        ' The option buttons send focus back to the parameter box only on the first tab. This one
        ' and optRps/optCCli select the text so that typing replaces it, while optNCli does not.
        If tabNF.SelectedIndex = 0 Then
            Me.txtParametro.Focus()
            Me.txtParametro.SelectAll()
        End If

    End Sub

    Private Sub optNCli_Click(sender As Object, e As System.EventArgs) Handles optNCli.Click
        If tabNF.SelectedIndex = 0 Then
            Me.txtParametro.Focus()
        End If

    End Sub

    Private Sub optRps_Click(sender As Object, e As System.EventArgs) Handles optRps.Click
        If tabNF.SelectedIndex = 0 Then
            Me.txtParametro.Focus()
            Me.txtParametro.SelectAll()
        End If
    End Sub

    Private Sub optCCli_Click(sender As Object, e As System.EventArgs) Handles optCCli.Click
        If tabNF.SelectedIndex = 0 Then
            Me.txtParametro.Focus()
            Me.txtParametro.SelectAll()
        End If
    End Sub

    Private Sub tm1_Tick_1(sender As Object, e As System.EventArgs) Handles tm1.Tick
        ' The timer disables itself first so it fires only once after Load enables it. By then the
        ' form is shown and focus can go to the start date.
        tm1.Enabled = False
        Me.tabNF.SelectedIndex = 0
        dtInicio.Focus()

    End Sub

    Private Sub frmNFSe_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Turning off the cross-thread check lets worker-thread code such as bkgInternet_DoWork
        ' set properties on the form.
        Control.CheckForIllegalCrossThreadCalls = False
        ' The default period runs from the first day of the current year to the last day of the
        ' current month.
        dtInicio.Value = FormatDateTime(PrimeiroDiaAno(Date.Now), DateFormat.ShortDate)
        dtFim.Value = FormatDateTime(UltimoDiaMes(Now), DateFormat.ShortDate)
        LimparControles(True)
        fade_in()
        Maximizar()
        lblUsuario.Text += usuario.NUsuario.ToString

        Try


            Dim versao As Version = My.Application.Info.Version
            ' If reading the logged company's CGC or Fant throws, the catch writes the label with
            ' the version only.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            versao = Nothing

        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try

        ' Permissions are checked before the grids are formatted and the first Relaciona load
        ' runs.
        ChecarPermissaoUsuarioModulo()

        tm1.Enabled = True
        PFormataGridView()

        PFormataGridViewProdutos()
        Relaciona()


        txtCNAE.Text = DadosEmpresaLogada.CNAE
        ' The CNAE icon is shown only when the company's Obs text contains "CNAE".
        If DadosEmpresaLogada.Obs.Trim.Contains("CNAE") = True Then picCnae.Visible = True

        Me.StartThread_Uninfe()
        ' The registration panel stays disabled until Tm2 enables it.
        pnCadastros.Enabled = False

    End Sub


    Private Sub bkgInternet_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' This handler has no Handles clause and runs on a BackgroundWorker thread. It pings a
        ' public host and stores the result in temConexaocomInternet.
        Me.Cursor = Cursors.Arrow

        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        Dim objFuncoes As Extencoes_Solar.Solar.Extencao.Funcoes.funcoes = CType(e.Argument, Extencoes_Solar.Solar.Extencao.Funcoes.funcoes)

        temConexaocomInternet = objFuncoes.Verificar_conexion_a_internet_Ping_2("www.g1.globo.com", worker, e)
    End Sub
    Private Sub BagkUninfe_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        Dim Funcoes As VIew.Cadastros.FuncoesLocal = CType(e.Argument, VIew.Cadastros.FuncoesLocal)

        ' The check is delegated to the shared VerificaUninfeRodando with the configured
        ' executable path, passing the worker and event args through.
        VIew.Cadastros.FuncoesLocal.VerificaUninfeRodando(executavelUninfe, worker, e)
    End Sub

    Private Sub chkProcessar_Click(sender As Object, e As System.EventArgs) Handles chkProcessar.Click
        ' The caption and the Tag change together, and the Tag holds a code word ("processar" or
        ' "aguardar") for the chosen mode.
        If chkProcessar.Checked = True Then
            chkProcessar.Text = "Processar Imediatamente"
            chkProcessar.Tag = "processar"
        Else
            chkProcessar.Text = "Aguardar para Processar"
            chkProcessar.Tag = "aguardar"

        End If
    End Sub

    Private Sub txtResultado_TextChanged(sender As Object, e As System.EventArgs) Handles txtResultado.TextChanged
        Try
            Dim Minimo As Integer = 0
            Dim Criterio As String
            Criterio = "CHAVE = 61"
            Dim DV As DataView = New DataView(dtConfigGeral)
            DV.RowFilter = Criterio
            If DV.Count > 0 Then Minimo = (DV(0).Row.Item("Dados").ToString)
            ' The handler is on txtResultado but compares against SolarTextBox1's text, using the
            ' same key 61 minimum.
            If SolarTextBox1.Text.Trim.Length >= Minimo Then
                dgNFProcessos.ClearSelection()
                ' The grid is formatted again before the scan. Only the first row whose Doc or
                ' Origem contains the text, ignoring case, is selected, scrolled to and painted
                ' orange, because Exit For stops the loop.
                PFormataGridView()
                For i = 0 To dgNFProcessos.Rows.Count - 1
                    ' Rows whose first cell is Nothing are skipped. An empty search text matches
                    ' any row, since Contains("") is true.
                    If Not dgNFProcessos.Rows(i).Cells(0).Value Is Nothing Then
                        If dgNFProcessos.Rows(i).Cells("Doc").Value.ToString.ToUpper.Contains(SolarTextBox1.Text.Trim.ToUpper) OrElse dgNFProcessos.Rows(i).Cells("Origem").Value.ToString.ToUpper.Contains(SolarTextBox1.Text.Trim.ToUpper) Then
                            dgNFProcessos.Rows(i).Selected = True
                            dgNFProcessos.FirstDisplayedScrollingRowIndex = i
                            dgNFProcessos.Rows(i).Cells("Origem").Style.BackColor = Color.Orange
                            dgNFProcessos.Rows(i).Cells("Origem").Style.ForeColor = Color.White
                            dgNFProcessos.Rows(i).Cells("Doc").Style.BackColor = Color.Orange
                            dgNFProcessos.Rows(i).Cells("Doc").Style.ForeColor = Color.White
                            Exit For
                        End If

                    End If
                Next
            End If


        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions

            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas a Receber", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & SolarTextBox1.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6)
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    Private Sub chkCancel_Click(sender As Object, e As System.EventArgs)
        ' No Handles clause; when attached, it reloads the list.
        Relaciona()
    End Sub

    Private Sub Tm2_Tick(sender As Object, e As System.EventArgs) Handles Tm2.Tick
        ' One-shot like tm1: it switches to the second tab, unlocks the registration panel that
        ' Load disabled and focuses the internal operation combo.
        Me.Tm2.Enabled = False
        Me.tabNF.SelectedIndex = 1
        Me.pnCadastros.Enabled = True
        Me.cboCOi.Focus()

    End Sub

End Class
