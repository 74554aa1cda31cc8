' Drives a form for registering a client's vehicle or asset, with fields such as plate, chassis,
' year and meter readings. The Novo and Editar buttons use their Tag values "nao"/"sim" as mode
' flags that the key handlers also read. Selecting a result line loads one record from the
' five-digit code at its start. Enter on the client and local fields looks up that code or opens a
' search form. On load, a preset idCVeic replays the search-and-open sequence, and the timers set
' focus once, after the form is shown.
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Core

Partial Public Class frmVeiculoCliente
    Inherits System.Windows.Forms.Form

#Region "DECLARAçÔES DE ATRIBUTOS GLOBAIS"


#End Region

#Region "BOTÕES DA MENU PRINCIPAL"
    ''' <summary>
    ''' Works in two phases driven by btnNovo.Tag: the first click clears the form, enables the
    ''' panel and turns the caption into "&amp;Salvar"; the next click saves. Access depends only on
    ''' the Permis02 column of the first row of permissaoUsuario.
    ''' </summary>
    Private Sub btnNovo_Click(sender As System.Object, e As System.EventArgs) Handles btnNovo.Click
        If Not CBool(permissaoUsuario.Rows(0)("Permis02")) = True Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", MetroMessageBox.MessageBoxButtons.OK, MetroMessageBox.MessageBoxIcons.Err, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Else
            ' Neither branch resets Tag or Text, so after a successful save the button stays in
            ' save mode with the panel disabled.
            If btnNovo.Tag = "nao" Then
                LimparControles(True, 1)
                btnNovo.Tag = "sim"
                txtPlaca.Focus()

                pnCadastros.Enabled = True
                btnNovo.Text = "&Salvar"

            ElseIf btnNovo.Tag = "sim" Then
                ' retorno is read right after GravarDados; when it is False, nothing is cleared
                ' and the panel stays enabled so the user can correct the data and click again.
                GravarDados()
                If retorno = True Then
                    LimparControles(True, 0)
                    pnCadastros.Enabled = False
                End If
            End If
        End If
    End Sub

#End Region
#Region "EVENTOS DE CARREGAMENTO FORMULÁRIO/TEXTBOX/LISTBOX"

    Private Sub frmVeiculoCliente_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        fade_in()

        ' Controls are cleared with mode 0 here and when a load fails, but with mode 1 just before
        ' entering or loading a record.
        LimparControles(True, 0)
        ' Both text boxes use a custom source, so suggestions come only from the state and city
        ' lists loaded just below.
        txtUF.AutoCompleteMode = AutoCompleteMode.SuggestAppend 'evento autocompletar
        txtUF.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtCidade.AutoCompleteMode = AutoCompleteMode.SuggestAppend 'evento autocompletar
        txtCidade.AutoCompleteSource = AutoCompleteSource.CustomSource
        CarregaLIstadeEstados(txtUF)
        CarregaLIstadeCidades(txtCidade)
        RelacaoVeiculosCliente()

        pnCadastros.Enabled = False

        'Checar permissõeS de usuário
        ChecarPermissaoUsuarioModulo()
        ' The client code is written zero-filled in front of the name with two spaces between
        ' them, because other handlers read the code back from the first five characters.
        If _CClifor > 0 Then
            txtCliente.Text = ZeroFill(_CClifor.ToString, 5) + "  " + _NClifor
        End If
        lblUsuario.Text &= usuario.NUsuario.ToString
        ' Reading the logged-in company data can fail, so the fallback shows only the assembly
        ' version.
        Try
            Dim info = My.Application.Info.Version
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString() + " - CONECTADO : " + DadosEmpresaLogada.CGC + "-" + DadosEmpresaLogada.Fant
            info = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()

        End Try

        ' A preset vehicle code replays a user search: select the code option, fill the parameter,
        ' run optCeic_Click to fill the list, select the first line and open it. The order
        ' matters, because SelectedIndex = 0 needs at least one item in the list.
        If Val(idCVeic) > 0 Then
            optCeic.Checked = True
            txtParametro.Text = idCVeic
            optCeic_Click(Nothing, Nothing)
            lstResultado.SelectedIndex = 0
            lstResultado.Focus()
            lstResultado_DoubleClick(Nothing, Nothing)
        End If

        ' Enabled last, so the one-shot tm1 tick runs after the form has finished loading.
        tm1.Enabled = True


    End Sub
    ''' <summary>
    ''' Enter opens the current line without checking the list; the double-click handler itself
    ''' reports an empty list.
    ''' </summary>
    Private Sub txtParametro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub lstResultado_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            ' Up arrow returns to the search box only from the first line, so it does not
            ' interfere with moving up through the rest of the list.
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected record. The buttons are switched to edit mode before the query and again
    ''' after it succeeds, and the panel is disabled until data arrives. An empty list shows a
    ''' message, while a blank selected text exits quietly.
    ''' </summary>
    Private Sub lstResultado_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then

            If lstResultado.Text.Trim = "" Then
                Exit Sub
            End If
            btnPesquisar.Tag = "sim"
            btnNovo.Enabled = False
            btnEditar.Enabled = True
            btnEditar.Tag = "sim"
            btnNovo.Tag = "nao"
            btnExcluir.Enabled = True
            pnCadastros.Enabled = True
            btnEditar.Text = "&Salvar"

            ' Assigning the first five characters to an Integer converts them, so a line such as
            ' "00017  ..." gives code 17. Text that is not numeric would fail this conversion,
            ' outside the Try.
            Dim idComanda As Integer = ExtencaoSolar.Left(lstResultado.Text.ToString, 5)
            pnCadastros.Enabled = False

            ' A code of zero passes this check but is skipped by the next one, which leaves the
            ' buttons in edit mode with nothing loaded.
            If Val(idComanda) < 0 Then
                Exit Sub
            End If
            Dim codigoVeiculo As Integer
            codigoVeiculo = idComanda


            If Val(codigoVeiculo) > 0 Then
                Try
                    LimparControles(True, 1)
                    ' Fresh entity objects are created each time, and only CVeic is filled as the
                    ' filter. Only the first returned row is used below.
                    Dim objVeiculo As New Cadastro.BLL.ObterVeiculosClienteBo
                    Dim dtProdutos As New DataTable
                    _Cli_Veic = New Key.Entidades.CLI_VEIC
                    _Pessoa = New Key.Entidades.Pessoa
                    _Cli_Local = New Key.Entidades.CLI_LOCAL
                    _Cli_Veic.CVeic = codigoVeiculo
                    objVeiculo._Cli_Veic = _Cli_Veic
                    objVeiculo._Pessoa = _Pessoa
                    objVeiculo._Cli_Local = _Cli_Local
                    dtProdutos = objVeiculo.ObterVeiculosCliente

                    If dtProdutos.Rows.Count > 0 Then
                        btnPesquisar.Tag = "sim"
                        btnNovo.Enabled = False
                        btnEditar.Enabled = True
                        btnEditar.Tag = "sim"
                        btnNovo.Tag = "nao"
                        btnExcluir.Enabled = True
                        pnCadastros.Enabled = True
                        btnEditar.Text = "&Salvar"
                        lblCVeic.Text = "Veículo/Bem do Cliente Código :" + dtProdutos.Rows(0)("CVeic").ToString.Trim.PadLeft(5, "0"c)
                        txtPlaca.Text = dtProdutos.Rows(0)("Placa").ToString.Trim
                        txtNVeic.Text = dtProdutos.Rows(0)("NVeic").ToString.Trim
                        txtAno.Text = dtProdutos.Rows(0)("Ano").ToString.Trim
                        txtChassi.Text = dtProdutos.Rows(0)("Chassis").ToString.Trim
                        txtUF.Text = dtProdutos.Rows(0)("UF").ToString.Trim
                        txtCidade.Text = dtProdutos.Rows(0)("Cid").ToString.Trim
                        txtBairro.Text = dtProdutos.Rows(0)("Bair").ToString.Trim
                        txtEndereco.Text = dtProdutos.Rows(0)("End").ToString.Trim
                        txtSerie.Text = dtProdutos.Rows(0)("Serie").ToString.Trim
                        ' The situation field is taken from the Obs text using the "Situação:"
                        ' marker, while txtObs further down receives the whole Obs text.
                        txtSit.Text = PegarParteDeUmaString(dtProdutos.Rows(0)("Obs").ToString.Trim, "Situação:")
                        txtCor.Text = dtProdutos.Rows(0)("Cor").ToString.Trim
                        txtMarca.Text = dtProdutos.Rows(0)("Marca").ToString.Trim
                        txtModelo.Text = dtProdutos.Rows(0)("Modelo").ToString.Trim
                        txtNUmero.Text = dtProdutos.Rows(0)("Numero").ToString.Trim
                        txtHM.Text = dtProdutos.Rows(0)("HM").ToString.Trim
                        txtKM.Text = dtProdutos.Rows(0)("KM").ToString.Trim
                        txtEnergia.Text = dtProdutos.Rows(0)("Energia").ToString.Trim
                        txtTipo.Text = dtProdutos.Rows(0)("Tipo").ToString.Trim
                        txtCliente.Text = ZeroFill(dtProdutos.Rows(0)("CClifor").ToString.Trim, 5) + "  " + dtProdutos.Rows(0)("NClifor").ToString.Trim
                        ' A zero client code is blanked: CClifor 0 gives "00000  " followed by the
                        ' name, and Val of "00000" is 0.
                        If Val(ExtencaoSolar.Left(txtCliente.Text.Trim, 5)) = 0 Then
                            txtCliente.Text = ""
                        End If

                        ' A nonzero local code starts a second query filtered by the record's
                        ' client code and that local code. When it returns a row, the local's name
                        ' is appended after two spaces, the same layout as the client field.
                        txtLocal.Text = ZeroFill(dtProdutos.Rows(0)("CLocal").ToString.Trim, 5)
                        If Val(ExtencaoSolar.Left(txtLocal.Text.Trim, 5)) = 0 Then
                            txtLocal.Text = ""
                        Else
                            Dim listaLocais As New Cadastro.BLL.ObterLocalClienteBo
                            Dim dtLocais As New DataTable
                            dtLocais = listaLocais.ObterLocaisCliente(CInt(Val(dtProdutos.Rows(0)("CClifor").ToString)), "", CInt(Val(txtLocal.Text.Trim)), "", "", "")
                            If dtLocais.Rows.Count > 0 Then
                                txtLocal.Text &= "  " & dtLocais.Rows(0)("NLocal").ToString
                            End If
                            dtLocais = Nothing
                            listaLocais = Nothing
                            GC.Collect()
                        End If
                        txtObs.Text = dtProdutos.Rows(0)("Obs").ToString.Trim
                        ' Only an exact "S" maps to SIM; any other value, including an empty one,
                        ' shows NÃO.
                        If dtProdutos.Rows(0)("Ativo").ToString = "S" Then
                            cboAtivo.Text = "SIM"
                        Else
                            cboAtivo.Text = "NÃO"
                        End If
                        ' The panel was enabled just above in this branch, so focus always moves
                        ' to the plate field.
                        If pnCadastros.Enabled = True Then 'verifica se consultou produto
                            txtPlaca.Focus()
                        End If
                        ' Switches to the second tab to show the loaded record.
                        tabVeiculos.SelectedIndex = 1

                    Else
                        LimparControles(True, 0)
                        pnCadastros.Enabled = False
                        ' This exception is caught by the Catch just below, so the user sees the
                        ' generic query-error message, not this text.
                        Throw New Cadastro.BLL.ObterRelacaoVeiculosClienteExceptions("Não encontramos dados para sua solicitação !!!")
                    End If
                Catch ex As Exception
                    LimparControles(True, 0)
                    pnCadastros.Enabled = False
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações do cadastro selecionado.", MetroMessageBox.MessageBoxButtons.OKCancel, MetroMessageBox.MessageBoxIcons.Err, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                End Try
            End If
        Else
            LimparControles(True, 0)
            pnCadastros.Enabled = False
            frmModalGlobal = New Solar.Core.MetroMessageBox("Pelo menos um registro deve ser selecionado.", "Não existem registros selecionado para sua busca.", MetroMessageBox.MessageBoxButtons.OK, MetroMessageBox.MessageBoxIcons.Err, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End If
    End Sub
    ''' <summary>
    ''' Enter moves along the data-entry order, from the active flag to the client field.
    ''' </summary>
    Private Sub cboAtivo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cboAtivo.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtCliente.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter sends focus to whichever button is currently in save mode.
    ''' </summary>
    Private Sub txtObs_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtObs.KeyDown
        If e.KeyCode = Keys.Enter Then
            If btnNovo.Tag = "sim" Then
                btnNovo.Focus()
            ElseIf btnEditar.Tag = "sim" Then
                btnEditar.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter checks whether the first five characters form a positive number: "00042  X" loads
    ''' client 42, while text such as "ABC" gives Val 0 and opens the people search. Lookup errors
    ''' are shown using the exception's own message.
    ''' </summary>
    Private Sub txtCliente_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCliente.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim iCliFor As Integer = 0
            If Not txtCliente.Text.Trim = "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCliente.Text.Trim, 5)) > 0 Then
                        iCliFor = Val(ExtencaoSolar.Left(txtCliente.Text.Trim, 5))
                        DadosDoCliente(iCliFor)
                    Else
                        ChamaFormPesquisaPessoas()
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, MetroMessageBox.MessageBoxButtons.OKCancel, MetroMessageBox.MessageBoxIcons.Err, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                End Try
            Else
                ChamaFormPesquisaPessoas()
            End If
        End If
    End Sub

    ''' <summary>
    ''' One-shot timer: it disables itself and then selects the whole plate text, so typing replaces
    ''' it.
    ''' </summary>
    Private Sub tm2_Tick(sender As Object, e As System.EventArgs) Handles tm2.Tick

        tm2.Enabled = False
        txtPlaca.Focus()
        txtPlaca.SelectAll()
    End Sub
    ''' <summary>
    ''' Same pattern as the client field, but iCliFor holds the local code here. Searching locals
    ''' requires a positive client code in txtCliente first; otherwise a message asks for a client.
    ''' </summary>
    Private Sub txtLocal_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtLocal.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim iCliFor As Integer = 0
            If Not txtLocal.Text.Trim = "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtLocal.Text.Trim, 5)) > 0 Then
                        iCliFor = Val(ExtencaoSolar.Left(txtLocal.Text.Trim, 5))
                        DadosDoLocal(iCliFor)

                    Else
                        If Val(ExtencaoSolar.Left(txtCliente.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaLocais()
                        Else
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Selecione antes um Cliente.", "Complete as informações.", MetroMessageBox.MessageBoxButtons.OK, MetroMessageBox.MessageBoxIcons.Err, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()

                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, MetroMessageBox.MessageBoxButtons.OKCancel, MetroMessageBox.MessageBoxIcons.Err, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                End Try
            Else
                If Val(ExtencaoSolar.Left(txtCliente.Text.Trim, 5)) > 0 Then
                    ChamaFormPesquisaLocais()

                Else


                    frmModalGlobal = New Solar.Core.MetroMessageBox("Selecione antes um Cliente.", "Complete as informações.", MetroMessageBox.MessageBoxButtons.OK, MetroMessageBox.MessageBoxIcons.Err, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                End If
            End If
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Minimizes the window.
    ''' </summary>
    Private Sub NsControlButton2_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub optMarca_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optMarca.CheckedChanged

    End Sub

    ''' <summary>
    ''' One-shot: it focuses the search box only if the first tab is still active, so a record
    ''' opened during load, which switches to tab 1, keeps its focus.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        If tabVeiculos.SelectedIndex = 0 Then
            txtParametro.Focus()
            txtParametro.SelectAll()
        End If
    End Sub
End Class
