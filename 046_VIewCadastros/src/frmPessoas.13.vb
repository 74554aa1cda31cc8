' Event handlers for the person-registration form: toolbar buttons for search, new, edit and
' delete; tab changes that load a client's locations and vehicles into grids; input rules for the
' commission fields; and buttons that open related forms. New and Edit each use their button's Tag
' as a two-state switch. "nao" opens the panel for input, and "sim" validates and saves. Both,
' like Delete, read the form field retorno after GravarDados or ExcluirCliente to decide whether
' to clear the screen. New, Edit and Delete each first check a permission column in the first row
' of permissaoUsuario. Child forms get the session's connection, user, permissions and company
' data before they are shown modelessly.
Imports Cadastro.BLL
Imports Key.Entidades
Imports Solar.Core

Partial Public Class frmPessoas
    Inherits System.Windows.Forms.Form

#Region "BOTOES GRIDVIEW"


    ''' <summary>
    ''' Opens the client-vehicle form for the current person. It hands that form the session data it
    ''' needs to work on its own: configuration, application path, permissions, user, company,
    ''' connection string and the selected company's folders. Show is modeless, so the wait screen
    ''' closes as soon as the window appears, not when it is closed.
    ''' </summary>
    Private Sub MetroButton3_Click(sender As Object, e As EventArgs) Handles MetroButton3.Click

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim frmVeiculos As New frmVeiculoCliente

        ' This value and the two client fields below are assigned through the type name
        ' frmVeiculoCliente, not through the frmVeiculos instance. They are stored on the type (or
        ' its default instance) rather than only on this window.
        frmVeiculoCliente.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        frmVeiculos.dtConfigGeral = dtConfigGeral
        frmVeiculos._pathApp = _pathApp
        ' _NClifor gets the trimmed person name, and _CClifor gets the last five characters of
        ' lblCCLifor. For a label ending in 00123 the code passed is "00123", and a label shorter
        ' than five characters is passed whole.
        frmVeiculoCliente._NClifor = txtxNome.Text.Trim
        frmVeiculoCliente._CClifor = Strings.Right(lblCCLifor.Text.Trim, 5)
        frmVeiculos.executavelUninfe = executavelUninfe
        frmVeiculos.permissaoUsuario = permissaoUsuario
        frmVeiculos.usuario = usuario
        frmVeiculos.DadosEmpresaLogada = DadosEmpresaLogada
        frmVeiculos.LinhaConexao = LinhaConexao
        frmVeiculos.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frmVeiculos.ShowInTaskbar = True
        frmVeiculos.Show()

        Wait.BLL.Wait.Close()


    End Sub

#End Region

    ''' <summary>
    ''' Same pattern as the vehicle button. It opens the client-location form for the current person
    ''' with the session data it needs, then closes the wait screen right after the modeless Show.
    ''' </summary>
    Private Sub btnNovoLocal_Click(sender As Object, e As EventArgs) Handles btnNovoLocal.Click

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim frmlocal As New frmLocalCliente


        ' As with the vehicle form, the company data and the client name and code go on the type
        ' name frmLocalCliente, while the rest go on the frmlocal instance.
        frmLocalCliente.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        frmlocal.dtConfigGeral = dtConfigGeral
        frmlocal._pathApp = _pathApp
        frmLocalCliente._NClifor = txtxNome.Text.Trim
        frmLocalCliente._CClifor = Strings.Right(lblCCLifor.Text.Trim, 5)
        frmlocal.executavelUninfe = executavelUninfe
        frmlocal.permissaoUsuario = permissaoUsuario
        frmlocal.LinhaConexao = LinhaConexao
        frmlocal.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frmlocal.usuario = usuario
        frmlocal.DadosEmpresaLogada = DadosEmpresaLogada
        frmlocal.ShowInTaskbar = True
        frmlocal.Show()

        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' Reacts to the tab just selected in tabOutrasCli. Tabs 2 and 3 query the business layer on
    ''' every visit, but only when the client code is above zero, so their grids are reloaded each
    ''' time they are entered.
    ''' </summary>
    Private Sub tabOutrasCli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabOutrasCli.SelectedIndexChanged

        Dim cClifor As Integer

        ' The client code is the last five characters of the label, stored as an Integer. A code
        ' of zero skips the queries for tabs 2 and 3 below.
        cClifor = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5)

        Select Case tabOutrasCli.SelectedIndex
            Case 0

                ' Tab 0 only starts the timer tmAT; its work happens on the timer's ticks.
                tmAT.Enabled = True

            Case 1

                txtNAval.Focus()
                txtNAval.SelectAll()

            Case 2
                'locais de cliente
                If Val(cClifor) > 0 Then

                    ' Two nested Try blocks. The inner one handles the no-result case quietly by
                    ' showing lblMensagemLocal, and its Finally still runs
                    ' VerificaDadosDataGridLocal. Any other exception passes through that Finally
                    ' first and is then reported by the outer block in a critical-error dialog.
                    Try

                        Try

                            lblMensagemLocal.Visible = False

                            Dim objLocalClienteListar As New ObterLocalClienteBo()

                            Dim retornoListaLocalCliente As New DataTable

                            ' Only the client code is supplied; the other filter arguments go as
                            ' empty strings and zero. A Nothing result is turned into
                            ' ObterLocalClienteExceptions, so it takes the path that shows the
                            ' message label.
                            retornoListaLocalCliente = objLocalClienteListar.ObterLocaisCliente(cClifor, "", 0, "", "", "")

                            If retornoListaLocalCliente Is Nothing Then
                                objLocalClienteListar = Nothing

                                Throw New ObterLocalClienteExceptions()

                            End If

                            ' Grid formatting runs before the DataTable is bound, so the column
                            ' setup is in place when the rows are attached.
                            PFormataGridViewLocal()

                            gridLocal.DataSource = retornoListaLocalCliente

                            objLocalClienteListar = Nothing


                        Catch ex1 As ObterLocalClienteExceptions

                            lblMensagemLocal.Visible = True

                        Finally

                            System.GC.Collect()

                            VerificaDadosDataGridLocal()

                        End Try

                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro na Consulta de Locais de Cliente", ex.Message, MsgType.ErroCritico, MsgButtons.OK)

                        frmModalGlobal.ShowDialog()
                    End Try

                End If

                ' Focus moves to txtEndCob on every entry to tab 2, whether or not a client code
                ' was present or the query succeeded.
                txtEndCob.Focus()
                txtEndCob.SelectAll()


            Case 3
                'Veiculo Cli_Clifor
                If Val(cClifor) > 0 Then

                    Try

                        Try

                            lblMensagemVeiculosCLiente.Visible = False

                            Dim objVeiculoCliente As New ObterVeiculosClienteBo()

                            ' Fresh Pessoa, CLI_LOCAL and CLI_VEIC objects replace the form fields
                            ' _Pessoa, _Local and _Veiculo on each visit to tab 3. Only IdClifor
                            ' is filled. All three are handed to the business object before
                            ' ObterVeiculosCliente, which takes no arguments, so they must be set
                            ' before the call.
                            _Pessoa = New Pessoa
                            _Pessoa.IdClifor = cClifor
                            _Local = New CLI_LOCAL
                            _Veiculo = New CLI_VEIC

                            objVeiculoCliente._Pessoa = _Pessoa
                            objVeiculoCliente._Cli_Local = _Local
                            objVeiculoCliente._Cli_Veic = _Veiculo


                            Dim retornoVeiculoCliente As New DataTable

                            retornoVeiculoCliente = objVeiculoCliente.ObterVeiculosCliente()

                            If retornoVeiculoCliente Is Nothing Then
                                objVeiculoCliente = Nothing

                                ' A Nothing result becomes ObterVeiculosClienteExceptios, which is
                                ' caught just below to show lblMensagemVeiculosCLiente.
                                ' VerificaDadosDataGridVeiculo runs in Finally on every outcome.
                                Throw New ObterVeiculosClienteExceptios()

                            End If

                            PFormataGridViewVeiculosCliente()

                            gridVeiculosCliente.DataSource = retornoVeiculoCliente

                            objVeiculoCliente = Nothing


                        Catch ex1 As ObterVeiculosClienteExceptios

                            lblMensagemVeiculosCLiente.Visible = True

                        Finally

                            System.GC.Collect()

                            VerificaDadosDataGridVeiculo()

                        End Try

                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro na Consulta de Veículos de Cliente", ex.Message, MsgType.ErroCritico, MsgButtons.OK)

                        frmModalGlobal.ShowDialog()
                    End Try

                End If


        End Select

    End Sub

    ''' <summary>
    ''' Clears the form with LimparControles(True, 0), reloads the list through Relaciona, and
    ''' returns to the first tab with the search text selected. btnPesquisar.Tag is left as "sim"
    ''' after a run. Any exception is swallowed after closing the wait screen, and Finally closes it
    ''' again on every path.
    ''' </summary>
    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click

        Try
            Wait.BLL.Wait.Show("Aguarde preparando pesquisa...!")

            LimparControles(True, 0)
            Relaciona()
            btnPesquisar.Tag = "sim"
            tabControl1.SelectedIndex = 0
            txtParametro.SelectAll()
            tabControl1.Focus()
        Catch ex As Exception
            Wait.BLL.Wait.Close()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Deleting requires Permis04 to be True in the first row of permissaoUsuario; without it, only
    ''' a warning is shown.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click

        If permissaoUsuario.Rows(0).Item("Permis04") = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                        "Usuário sem níveis de permissões para completar a autenticação !!!", MsgType.Atencao, MsgButtons.OK)
            frmModalGlobal.ShowDialog()
        Else
            frmModalGlobal = New MetroMessageBox("Tem Certeza?",
                                "Deseja REALMENTE Excluir este Registro ?", MsgType.Alerta, MsgButtons.OK)
            frmModalGlobal.ShowDialog()


            ' Only a No result cancels: it sets btnExcluir.Tag to "nao", returns focus to the form
            ' and leaves. Every other dialog result goes on to the delete.
            Select Case frmModalGlobal.DialogResult

                Case DialogResult.No

                    btnExcluir.Tag = "nao"
                    Me.Select()


                    Exit Sub

            End Select

            btnExcluir.Tag = "sim"

            If btnExcluir.Tag = "sim" Then


                ' ExcluirCliente reports its outcome through the form field retorno. On True, the
                ' screen is cleared with mode 1, the search text and all three tab controls are
                ' reset, the list is reloaded with Relaciona and the edit panel is disabled. On
                ' False, nothing else changes.
                ExcluirCliente()

                If retorno = True Then

                    LimparControles(True, 1)

                    txtParametro.Text = ""
                    tabControlCad.SelectedIndex = 0
                    tabDados.SelectedIndex = 0
                    tabControl1.SelectedIndex = 0
                    Relaciona()
                    pnCadastros.Enabled = False
                Else
                    Exit Sub
                End If


            End If
        End If

    End Sub

#Region "PUxar Dados na edição"
    ''' <summary>
    ''' Edit toggles on btnEditar.Tag after checking Permis03. With "nao" it unlocks pnCadastros,
    ''' starts tm2, relabels the button as Save and records the current name in nomeOld, so the
    ''' value from before the edit stays available. With "sim" it validates and saves.
    ''' </summary>
    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click

        If permissaoUsuario.Rows(0).Item("Permis03") = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                        "Usuário sem níveis de permissões para completar a autenticação !!!", MsgType.Atencao, MsgButtons.OK)
            frmModalGlobal.ShowDialog()
        Else

            If btnEditar.Tag = "nao" Then

                btnEditar.Tag = "sim"
                tm2.Enabled = True

                pnCadastros.Enabled = True

                btnEditar.Text = "&Salvar"

                nomeOld = txtxNome.Text.Trim

            ElseIf btnEditar.Tag = "sim" Then

                ' Address fields are required only when a CPF/CNPJ is filled in. They are checked
                ' in order: address, district, UF, city, IBGE code, CEP. The first empty one shows
                ' a message, takes focus and stops the save, so the user fixes one field per
                ' attempt.
                If txtCPF_CNPJ.Text.Trim <> "" Then

                    If txtxEnder.Text.Trim = "" Then
                        frmModalGlobal = New MetroMessageBox("Dados necessários.",
                            "O Campo Endereço deve ser preenchido neste caso. !!!", MsgType.Atencao, MsgButtons.OK)

                        frmModalGlobal.ShowDialog()
                        txtxEnder.Focus()
                        Exit Sub

                    End If


                    If txtxBairro.Text.Trim = "" Then
                        frmModalGlobal = New MetroMessageBox("Dados necessários.",
                            "O Campo Bairro deve ser preenchido neste caso. !!!", MsgType.Atencao, MsgButtons.OK)

                        frmModalGlobal.ShowDialog()
                        txtxBairro.Focus()
                        Exit Sub


                    End If

                    If txtUF2.Text.Trim = "" Then
                        frmModalGlobal = New MetroMessageBox("Dados necessários.",
                            "O Campo UF deve ser preenchido neste caso. !!!", MsgType.Atencao, MsgButtons.OK)

                        frmModalGlobal.ShowDialog()
                        txtUF2.Focus()
                        Exit Sub

                    End If

                    If txtxMun.Text.Trim = "" Then
                        frmModalGlobal = New MetroMessageBox("Dados necessários.",
                            "O Campo Cidade/Município deve ser preenchido neste caso. !!!", MsgType.Atencao, MsgButtons.OK)

                        frmModalGlobal.ShowDialog()
                        txtxMun.Focus()
                        Exit Sub

                    End If

                    ' Focus goes to txtxMun rather than txtIBGE, matching the message's
                    ' instruction to pick UF and city and press Enter in the city field.
                    If txtIBGE.Text.Trim = "" Then
                        frmModalGlobal = New MetroMessageBox("Dados necessários.",
                            "O Campo Código do IBGE deve ser preenchido neste caso. !!!" & _
                            vbNewLine & "Escolha o ESTADO (UF) e a CIDADE e pressione ENTER no campo CIDADE.", MsgType.Atencao, MsgButtons.OK)

                        frmModalGlobal.ShowDialog()
                        txtxMun.Focus()
                        Exit Sub

                    End If

                    If txtCEP.Text.Trim = "" Then
                        frmModalGlobal = New MetroMessageBox("Dados necessários.",
                            "O Campo CEP deve ser preenchido neste caso. !!!", MsgType.Atencao, MsgButtons.OK)

                        frmModalGlobal.ShowDialog()
                        txtCEP.Focus()
                        Exit Sub

                    End If

                    ' An empty trade name is filled with the person's name, but the handler then
                    ' exits without saving, so a second Save press is needed to reach GravarDados.
                    If txtxFant.Text.Trim = "" Then

                        txtxFant.Text = txtxNome.Text.Trim
                        Exit Sub

                    End If

                End If


                ' GravarDados leaves its outcome in retorno. Only on True does the button return
                ' to Edit, the controls clear with mode 0 and the panel lock again.
                GravarDados()

                If retorno = True Then

                    btnEditar.Text = "&Editar"

                    LimparControles(True, 0)

                    pnCadastros.Enabled = False

                End If 'retorno = true

            End If

        End If
    End Sub

#End Region

    Private Sub dtDEnt_ValueChanged(sender As Object, e As EventArgs)

    End Sub

#Region "Registrar dados na edição"
    ''' <summary>
    ''' New follows the same two-state Tag switch as Edit, after checking Permis02. Entering input
    ''' mode clears everything with mode 1 and forces btnEditar back to "nao" and Edit, so only one
    ''' button is in save mode. It also unlocks the panel, starts tm2 and clears txtFone.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click

        If permissaoUsuario.Rows(0).Item("Permis02") = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                            "Usuário sem níveis de permissões para completar a autenticação !!!", MsgType.Atencao, MsgButtons.OK)
            frmModalGlobal.ShowDialog()
        Else

            If btnNovo.Tag = "nao" Then

                LimparControles(True, 1)

                btnNovo.Tag = "sim"
                btnEditar.Tag = "nao"
                btnEditar.Text = "&Editar"

                pnCadastros.Enabled = True

                tm2.Enabled = True

                btnNovo.Text = "&Salvar"

                txtFone.Text = ""

            ElseIf btnNovo.Tag = "sim" Then

                ' Same validation sequence as Edit: the address fields are required only when
                ' CPF/CNPJ is present, and the first missing one stops the save.
                If txtCPF_CNPJ.Text.Trim <> "" Then

                    If txtxEnder.Text.Trim = "" Then
                        frmModalGlobal = New MetroMessageBox("Dados necessários.",
                            "O Campo Endereço deve ser preenchido neste caso. !!!", MsgType.Atencao, MsgButtons.OK)

                        frmModalGlobal.ShowDialog()
                        txtxEnder.Focus()
                        Exit Sub

                    End If


                    If txtxBairro.Text.Trim = "" Then
                        frmModalGlobal = New MetroMessageBox("Dados necessários.",
                            "O Campo Bairro deve ser preenchido neste caso. !!!", MsgType.Atencao, MsgButtons.OK)

                        frmModalGlobal.ShowDialog()
                        txtxBairro.Focus()
                        Exit Sub


                    End If

                    If txtUF2.Text.Trim = "" Then
                        frmModalGlobal = New MetroMessageBox("Dados necessários.",
                            "O Campo UF deve ser preenchido neste caso. !!!", MsgType.Atencao, MsgButtons.OK)

                        frmModalGlobal.ShowDialog()
                        txtUF2.Focus()
                        Exit Sub

                    End If

                    If txtxMun.Text.Trim = "" Then
                        frmModalGlobal = New MetroMessageBox("Dados necessários.",
                            "O Campo Cidade/Município deve ser preenchido neste caso. !!!", MsgType.Atencao, MsgButtons.OK)

                        frmModalGlobal.ShowDialog()
                        txtxMun.Focus()
                        Exit Sub

                    End If

                    If txtIBGE.Text.Trim = "" Then
                        frmModalGlobal = New MetroMessageBox("Dados necessários.",
                            "O Campo Código do IBGE deve ser preenchido neste caso. !!!" & _
                            vbNewLine & "Escolha o ESTADO (UF) e a CIDADE e pressione ENTER no campo CIDADE.", MsgType.Atencao, MsgButtons.OK)

                        frmModalGlobal.ShowDialog()
                        txtxMun.Focus()
                        Exit Sub

                    End If

                    If txtCEP.Text.Trim = "" Then
                        frmModalGlobal = New MetroMessageBox("Dados necessários.",
                            "O Campo CEP deve ser preenchido neste caso. !!!", MsgType.Atencao, MsgButtons.OK)

                        frmModalGlobal.ShowDialog()
                        txtCEP.Focus()
                        Exit Sub

                    End If

                    ' As in Edit, filling the trade name from the name ends this click without
                    ' saving.
                    If txtxFant.Text.Trim = "" Then

                        txtxFant.Text = txtxNome.Text.Trim
                        Exit Sub

                    End If

                End If


                GravarDados()

                ' On success the controls clear with mode 0 and the panel locks; on failure the
                ' form stays open for correction.
                If retorno = True Then

                    LimparControles(True, 0)

                    pnCadastros.Enabled = False


                End If 'retorno = true

            End If

        End If
    End Sub

#End Region

    Private Sub dtDEnt_KeyDown(sender As Object, e As KeyEventArgs)

        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
    End Sub

#Region "Campos DATETIMEPICKERS COM Teclas Seguidas ao ENTER"

    ''' <summary>
    ''' Enter sends a Tab keystroke, so pressing Enter in these date fields moves focus to the next
    ''' control, as Tab does.
    ''' </summary>
    Private Sub dtDSai_KeyDown(sender As Object, e As KeyEventArgs) Handles dtDSai.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
    End Sub

    Private Sub dtDFer_KeyDown(sender As Object, e As KeyEventArgs) Handles dtDFer.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
    End Sub

    Private Sub txtDUfer_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDUfer.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
    End Sub

#End Region

    ''' <summary>
    ''' Normalises the advance commission on leave, according to salary type. Monthly and daily
    ''' workers always get "0,00". For COMISSAO, a non-empty entry is passed through isNumero and
    ''' then formatted to two decimals, while an empty field is left empty. Any other salary type
    ''' leaves the text as typed.
    ''' </summary>
    Private Sub txtAComisAP_Leave(sender As Object, e As EventArgs) Handles txtAComisAP.Leave

        Select Case cboTSal.Text

            Case "MENSALISTA"
                txtAComisAP.Text = "0,00"
            Case "DIARISTA"
                txtAComisAP.Text = "0,00"
            Case "COMISSAO"
                If txtAComisAP.Text.Trim = "" Then Exit Sub

                txtAComisAP.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtAComisAP.Text.Trim)

                txtAComisAP.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataMaisDecimaisNaoRevertDecimal(txtAComisAP.Text.ToString.Trim, 2)

        End Select


    End Sub

    ''' <summary>
    ''' SoNumerosEDecimais filters the key first. The two checks after it then block every key,
    ''' editing keys included, unless the salary type is COMISSAO and a commission type other than
    ''' NENHUMA is chosen.
    ''' </summary>
    Private Sub txtAComisAP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAComisAP.KeyPress
        Extencoes_Solar.Solar.Extencao.ExtencaoSolar.SoNumerosEDecimais(e)
        If cboTSal.Text.Trim <> "COMISSAO" Then e.Handled = True
        If cboTComis.Text.Trim = "NENHUMA" OrElse cboTComis.Text.Trim = "" Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Same rules as txtAComisAP_Leave, applied to txtAComisAV.
    ''' </summary>
    Private Sub txtAComisAV_Leave(sender As Object, e As EventArgs) Handles txtAComisAV.Leave

        Select Case cboTSal.Text

            Case "MENSALISTA"
                txtAComisAV.Text = "0,00"
            Case "DIARISTA"
                txtAComisAV.Text = "0,00"
            Case "COMISSAO"
                If txtAComisAV.Text.Trim = "" Then Exit Sub

                txtAComisAV.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtAComisAV.Text.Trim)

                txtAComisAV.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataMaisDecimaisNaoRevertDecimal(txtAComisAV.Text.ToString.Trim, 2)

        End Select

    End Sub

    ''' <summary>
    ''' Monthly and daily salary types force the commission type to NENHUMA. All three commission
    ''' fields are then re-formatted to two decimals for any salary type, so switching type also
    ''' normalises values typed earlier.
    ''' </summary>
    Private Sub cboTSal_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboTSal.SelectedValueChanged

        Select Case cboTSal.Text

            Case "MENSALISTA"

                cboTComis.Text = "NENHUMA"

            Case "DIARISTA"

                cboTComis.Text = "NENHUMA"


        End Select

        txtAComisAP.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtAComisAP.Text.Trim), 2)
        txtAComisAV.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtAComisAV.Text.Trim), 2)

        txtAComisG.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtAComisG.Text.Trim), 2)

    End Sub

    ''' <summary>
    ''' Enter in this field acts as the active Save button, checking Edit mode first and then New.
    ''' The handlers are called with Nothing for sender and e, which neither of them uses.
    ''' </summary>
    Private Sub txtSalRegF_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSalRegF.KeyDown

        If e.KeyCode = Keys.Enter Then

            If btnEditar.Tag = "sim" Then
                btnEditar_Click(Nothing, Nothing)

            ElseIf btnNovo.Tag = "sim" Then

                btnNovo_Click(Nothing, Nothing)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Reverts any commission-type change back to NENHUMA while the salary type is monthly or
    ''' daily, keeping the rule set in cboTSal_SelectedValueChanged.
    ''' </summary>
    Private Sub cboTComis_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboTComis.SelectedValueChanged
        Select Case cboTSal.Text

            Case "MENSALISTA"

                cboTComis.Text = "NENHUMA"

            Case "DIARISTA"

                cboTComis.Text = "NENHUMA"


        End Select

    End Sub

    ''' <summary>
    ''' Same key rules as txtAComisAP_KeyPress, for the second commission field.
    ''' </summary>
    Private Sub txtAComisAV_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAComisAV.KeyPress
        Extencoes_Solar.Solar.Extencao.ExtencaoSolar.SoNumerosEDecimais(e)
        If cboTSal.Text.Trim <> "COMISSAO" Then e.Handled = True
        If cboTComis.Text.Trim = "NENHUMA" OrElse cboTComis.Text.Trim = "" Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Opens the installment-forms window with the same session data. The company selection data is
    ''' set through the type name frmFormasDeParcelamento and the rest on the instance; no client
    ''' name or code is passed.
    ''' </summary>
    Private Sub MetroButton6_Click(sender As Object, e As EventArgs) Handles MetroButton6.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim frmParc As New frmFormasDeParcelamento


        frmFormasDeParcelamento.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        frmParc.dtConfigGeral = dtConfigGeral
        frmParc._pathApp = _pathApp
        frmParc.executavelUninfe = executavelUninfe
        frmParc.permissaoUsuario = permissaoUsuario
        frmParc.usuario = usuario
        frmParc.DadosEmpresaLogada = DadosEmpresaLogada
        frmParc.LinhaConexao = LinhaConexao
        frmParc.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frmParc.ShowInTaskbar = True
        frmParc.Show()

        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' Same launch pattern for frmCOI: the company selection data goes on the type name, the
    ''' session data on the instance, and the wait screen closes right after the modeless Show.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim frmParc As New frmCOI


        frmCOI.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        frmParc.dtConfigGeral = dtConfigGeral
        frmParc._pathApp = _pathApp
        frmParc.executavelUninfe = executavelUninfe
        frmParc.permissaoUsuario = permissaoUsuario
        frmParc.usuario = usuario
        frmParc.DadosEmpresaLogada = DadosEmpresaLogada
        frmParc.LinhaConexao = LinhaConexao
        frmParc.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frmParc.ShowInTaskbar = True
        frmParc.Show()

        Wait.BLL.Wait.Close()
    End Sub

End Class
