' Drives a vehicle records screen: on load it styles the grid, sets the period to the current
' month and fills the listing through Relaciona, which reruns whenever the search mode, end date
' or search text changes. Lookup dialogs for vehicles and persons hand a chosen code back to
' DadosVeiculo or DadosPessoa, which leave their results in dtVeiculo and dtPessoa for the calling
' handler to read. New/save mode is a small state machine kept in the buttons' Tag strings, "nao"
' for idle and "sim" for active, which LimparControles resets. btnNovo_Click reads
' permissaoUsuario, so ChecarPermissaoUsuarioModulo must have filled it with at least one row
' beforehand.
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro.BLL

Partial Public Class frmMeuVeic
    Inherits System.Windows.Forms.Form

#Region "Variáveis Globais"

#End Region
#Region "Variavéis Publicas"

    ''' <summary>
    ''' Shared across all instances; SolarUIButton2_Click copies it into frmCad_MeuVeic's shared
    ''' field of the same name before opening that form.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As DataTable
#End Region

    ''' <summary>
    ''' Opens the vehicle lookup modally with the current config, user and company, then loads the
    ''' chosen vehicle into dtVeiculo through DadosVeiculo.
    ''' </summary>
    Public Sub ChamaFormPesquisaVeiculo()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPesquisaveiculoEmpresa = New frmconsultaMeu_VEIC
            oFormPesquisaveiculoEmpresa.dtConfigGeral = dtConfigGeral
            oFormPesquisaveiculoEmpresa.usuario = usuario
            oFormPesquisaveiculoEmpresa.DadosEmpresaLogada = DadosEmpresaLogada

            ' The wait indicator is closed before ShowDialog so it does not stay over the modal
            ' lookup; the Finally closes it again in case setup threw first.
            Wait.BLL.Wait.Close()
            oFormPesquisaveiculoEmpresa.ShowDialog()

            ' Val gives 0 for an empty or non-numeric id, so a lookup closed without a choice
            ' loads nothing; "00012" gives 12 and is loaded.
            If Val(oFormPesquisaveiculoEmpresa.idCVeic) > 0 Then
                DadosVeiculo(CStr(oFormPesquisaveiculoEmpresa.idCVeic))
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the vehicle lookup, but the chosen person is loaded into dtPessoa by
    ''' DadosPessoa.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa(Optional bytOp As Byte = 0)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada

            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()

            If Val(oFormPessoa.CClifor) > 0 Then
                ' CClifor is converted to Integer and then implicitly back to String for
                ' DadosPessoa, so "00042" arrives as "42".
                DadosPessoa(CInt(oFormPessoa.CClifor))
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Steps opacity through 0, 0.5 and 1.0; the next value, 1.5, ends the loop, so the fade is
    ''' three frames about 2 ms apart.
    ''' </summary>
    Public Sub fade_in()
        Dim i As Double = 0

        Do
            Me.Opacity = i
            ' Refresh repaints each step because the loop blocks the message pump until it
            ' finishes.
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            i += 0.5
        Loop Until i > 1.1
    End Sub
    ''' <summary>
    ''' Shows the empty-list label only when the grid has no rows.
    ''' </summary>
    Private Sub VerificaDados()
        If dgGestao.Rows.Count = 0 Then
            lblMensagem1.Visible = True
        Else
            lblMensagem1.Visible = False
        End If
    End Sub
    Private Sub PFormataGridView()
        With dgGestao
            ' With auto-generation off, binding a DataTable fills only the columns defined on the
            ' grid.
            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

            ' Silver is assigned further down, so Silver is the grid colour that shows.
            .GridColor = Color.Blue

            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black

            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption


            .GridColor = Color.Silver

            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub
    ''' <summary>
    ''' Loads the user's permission rows for the "VEICULOS" module into permissaoUsuario and also
    ''' returns them.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        ' Reset first so that a failed query leaves and returns Nothing instead of an earlier
        ' result.
        permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New Key.BLL.ObterPermissaoUsuarioAoModuloBo
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "VEICULOS", 0)


        Catch ex As Key.BLL.ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            'Codigo que deve pegar todos os erros.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function
    ''' <summary>
    ''' Loads the person whose numeric code is CClifor into dtPessoa; callers read dtPessoa
    ''' afterwards.
    ''' </summary>
    Public Sub DadosPessoa(CClifor As String, Optional mostrarmensagemErro As Boolean = True)

        Try
            ' A zero, negative or non-numeric code returns at once and leaves dtPessoa as the
            ' previous call left it.
            If Val(CClifor) <= 0 Then Exit Sub

            _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo
            _Pessoa = New Key.Entidades.Pessoa
            _Cliente = New Key.Entidades.Cliente
            _Funcionario = New Key.Entidades.Funcionario
            _Fornecedor = New Key.Entidades.Fornecedor

            ' Only IdClifor is set; the client, employee and supplier entities go to the query
            ' empty.
            _Pessoa.IdClifor = CInt(Val(CClifor))
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
            ' When rows come back they stay in dtPessoa; only an empty result is treated as an
            ' error.
            If dtPessoa.Rows.Count > 0 Then
            Else

                If mostrarmensagemErro Then
                    ' This generic exception is caught by the final handler below, which shows its
                    ' text; with mostrarmensagemErro False an empty table is returned silently.
                    Throw New Exception("Problemas ao Coletar informações de Pessoas.")
                End If
            End If

        Catch ex As AlterarClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            'Codigo que deve pegar todos os erros.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the vehicle with code cVeic into dtVeiculo; a code of 0 or less returns early and
    ''' leaves dtVeiculo unchanged.
    ''' </summary>
    Public Sub DadosVeiculo(cVeic As String)

        Try
            If Val(cVeic) <= 0 Then Exit Sub
            _obterRelacaoMeuVeic = New Cadastro.BLL.ObterRelacaoMeu_VeicBo
            ' Val accepts "12abc" as 12, but CInt then throws on that text, and the general
            ' handler shows the error.
            dtVeiculo = _obterRelacaoMeuVeic.ObterRelacaoMeu_Veic(CInt(cVeic), "", "")


        Catch ex As Exception
            'Codigo que deve pegar todos os erros.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Resets the edit panel: with Limpar True it empties the SolarTextBox_ controls placed
    ''' directly in pnCadastros (not nested ones), then always restores combos, dates, the code
    ''' label, button captions and states, and the Tag mode flags.
    ''' </summary>
    Public Sub LimparControles(Optional Limpar As Boolean = False, Optional pagina As Integer = 0)
        If Limpar Then
            For Each ctl As Control In pnCadastros.Controls
                If TypeOf (ctl) Is Solar.Core.SolarTextBox_ Then
                    Dim txt As Solar.Core.SolarTextBox_ = ctl
                    If Limpar Then
                        txt.Text = ""
                    End If
                End If
            Next
        End If

        cboUN.SelectedIndex = 0
        dtDMov.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
        lblCVeic.Text = "Código :" & "00000"
        cboTipo.SelectedIndex = 0
        ' A single-space CustomFormat makes the warranty picker show blank; txtDGarantia_Enter
        ' restores a visible date format.
        txtDGarantia.CustomFormat = " "

        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"

        btnNovo.Enabled = True
        btnEditar.Enabled = False
        btnPesquisar.Enabled = True
        btnExcluir.Enabled = False

        optPlaca.Checked = True

        ' Setting every Tag to "nao" returns the form to idle, the state btnNovo_Click and
        ' txtObs_KeyDown test.
        btnNovo.Tag = "nao"
        btnEditar.Tag = "nao"
        btnPesquisar.Tag = "nao"
        btnExcluir.Tag = "nao"

        tabVeiculos.SelectedIndex = pagina

    End Sub

    Private Sub frmMeuVeic_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Turns off WinForms' cross-thread access check for the whole application.
        Control.CheckForIllegalCrossThreadCalls = False
        tabVeiculos.SelectedIndex = 0
        cbomovimento.SelectedIndex = 0
        cboTipoLanc.SelectedIndex = 0


        lblUsuario.Text &= usuario.NUsuario.ToString
        Try
            Dim v As Global.System.Version = My.Application.Info.Version

            ' If company data cannot be read, the catch falls back to a label with the version
            ' only.
            lblVersao.Text = "Versão:  " &
                             System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString() &
                             " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            lblVersao.Text = "Versão:  " &
                             System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Try
        fade_in()
        ' Grid styling is applied before the first Relaciona call fills the grid.
        PFormataGridView()

        ' Defaults the period to the current month, for example the 1st to the 31st when today is
        ' in March.
        dtInicio.Value = FormatDateTime(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PrimeiroDiaMes(Date.Now), DateFormat.ShortDate)

        dtFim.Value = FormatDateTime(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.UltimoDiaMes(dtInicio.Value), DateFormat.ShortDate)

        Relaciona(0)


        ' tm1 fires once after load to put focus in the search box.
        tm1.Enabled = True

    End Sub
    ''' <summary>
    ''' One handler for all seven search-mode options; choosing any of them reruns the listing for
    ''' that mode.
    ''' </summary>
    Private Sub optNVeic_Click(sender As Object, e As EventArgs) Handles optNVeic.Click, optPlaca.Click, optAnomodelo.Click, optValor.Click, optProdutoOuServico.Click, optDoc.Click, optnFunc.Click
        txtParametro.Focus()
        Relaciona(0)
    End Sub

    Private Sub bboTipoLanc_KeyDown(sender As Object, e As KeyEventArgs) Handles cboTipoLanc.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtParametro.Focus()

        End If
    End Sub
    Private Sub dtFim_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            Relaciona(0)
            txtParametro.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Reruns the listing only once the trimmed text reaches the minimum length stored in config
    ''' key 61, or when the box is cleared.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            Dim intChave As Integer = 0
            Dim rowFilter As String
            Dim NewView As DataView
            rowFilter = "CHAVE = 61"
            NewView = New DataView(dtConfigGeral)
            NewView.RowFilter = rowFilter
            If NewView.Count > 0 Then
                ' Dados is a string assigned to an Integer by implicit conversion; with no key-61
                ' row intChave stays 0 and every change reruns.
                intChave = NewView.Item(0).Row.Item("Dados").ToString
            End If

            ' With Dados "3", typing "AB" does nothing, "ABC" reruns the listing, and clearing to
            ' "" reruns it to show the unfiltered list.
            If txtParametro.Text.Trim.Length >= intChave OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona(0)
            End If

            If dgGestao.Rows.Count > 0 Then
                ' Scrolls back to the first row after each refresh.
                dgGestao.FirstDisplayedScrollingRowIndex = 0
            End If

        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine &
                                        txtParametro.Text.Trim & vbNewLine &
                                        "Se o problema persistir." & vbNewLine &
                                        "Informe ao Suporte.", 6)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub dtInicio_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then

            ' Moves the end date to the last day of the start date's month, so a start of 15/03
            ' gives an end of 31/03.
            dtFim.Value = FormatDateTime(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.UltimoDiaMes(dtInicio.Value), DateFormat.ShortDate)
            dtFim.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Opens the registration form non-modally, passing along this form's connection, user,
    ''' permission and company context.
    ''' </summary>
    Private Sub SolarUIButton2_Click(sender As Object, e As EventArgs) Handles SolarUIButton2.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm As New frmCad_MeuVeic
        frmCad_MeuVeic.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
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

    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Enter Then
            dgGestao.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Blocks the warranty date while a new record is being created, because warranty applies only
    ''' to existing records.
    ''' </summary>
    Private Sub txtDGarantia_Enter(sender As Object, e As EventArgs) Handles txtDGarantia.Enter
        txtDGarantia.Enabled = True
        ' Is compares references; it matches because Tag is assigned the same interned literal
        ' "sim" in btnNovo_Click.
        If btnNovo.Tag Is "sim" Then
            txtDGarantia.Enabled = False
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Você só pode movimentar este campo se estiver ALTERANDO um registro existente, pois se quer lançar garantia, presume-se que um serviço ou produto tenha já sido utilizado no veículo. !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        Else
            txtDGarantia.CustomFormat = "dd/MM/yyyy"
        End If

        ' A picker that has no date text yet starts at today.
        If IsDate(txtDGarantia.Text) = False Then
            txtDGarantia.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
            Return
        End If
    End Sub

    ''' <summary>
    ''' Two-step button: the first click enters new-record mode, the second saves through
    ''' GravarDados.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        ' The Permis02 column of the first permission row gates creating records.
        If Not CBool(permissaoUsuario.Rows(0)("Permis02")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If btnNovo.Tag = "nao" Then
            ' Clears the panel and switches to tab 1, the edit page.
            LimparControles(True, 1)
            btnNovo.Tag = "sim"
            txtPlaca.Focus()
            pnCadastros.Enabled = True
            btnNovo.Text = "&Salvar"

            ' Focus is moved later by tm2, after this click handler has finished.
            tm2.Enabled = True
        ElseIf btnNovo.Tag = "sim" Then


            GravarDados()
            ' On a failed save the form stays in save mode with its data, so the user can correct
            ' and click again; on success it returns to idle on tab 0 and the list reloads.
            If retorno Then

                LimparControles(True)
                pnCadastros.Enabled = False
                Relaciona(0)
            End If
        End If
    End Sub

    Private Sub tm2_Tick(sender As Object, e As EventArgs) Handles tm2.Tick
        'Garante Tempo para poder trabalhar nos Eventos corretos.
        tm2.Enabled = False 'Acertar tempo para executar só 1 vez o codigo e roubar o foco ao entrar no FormCadastro   
        ' This runs after btnNovo_Click, so txtCVeic ends up focused even though that handler
        ' focused txtPlaca.
        txtCVeic.Focus()
        txtCVeic.SelectAll()
    End Sub

    Private Sub txtDGarantia_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDGarantia.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Only blanks the display; the picker's Value keeps its date.
            txtDGarantia.CustomFormat = " "
        End If
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        ' Disabled first so the focus move runs once.
        tm1.Enabled = False
        If tabVeiculos.SelectedIndex = 0 Then
            txtParametro.Focus()
            txtParametro.SelectAll()
        End If


    End Sub
    ''' <summary>
    ''' Enter in the product box moves to whichever button is in active mode, so another Enter
    ''' saves.
    ''' </summary>
    Private Sub txtObs_KeyDown(sender As Object, e As KeyEventArgs) Handles txtProduto.KeyDown
        If e.KeyCode = Keys.Enter Then
            If btnNovo.Tag = "sim" Then
                btnNovo.Focus()
            ElseIf btnEditar.Tag = "sim" Then
                btnEditar.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Enter resolves the typed person: the first five characters are read as a code, and a missing
    ''' or non-numeric code opens the lookup dialog instead.
    ''' </summary>
    Private Sub txtCFUnc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCFUnc.KeyDown
        If e.KeyCode = Keys.Enter Then

            Dim intCPessoa As Integer = 0

            If txtCFUnc.Text.Trim <> "" Then
                Try
                    ' For "00042-MARIA", Left gives "00042", Val gives 42 and that person is
                    ' reloaded.
                    If Val(ExtencaoSolar.Left(txtCFUnc.Text.Trim, 5)) > 0 Then
                        intCPessoa = Val(ExtencaoSolar.Left(txtCFUnc.Text.Trim, 5))

                        DadosPessoa(intCPessoa)

                        ' The text is rebuilt as the ZeroFill of CClifor to width 5, a hyphen and
                        ' NClifor.
                        If dtPessoa IsNot Nothing AndAlso dtPessoa.Rows.Count > 0 Then
                            txtCFUnc.Text = ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString.Trim,
                                                     5) & "-" & dtPessoa.Rows(0).Item("NClifor").ToString.Trim
                        End If
                    Else

                        ChamaFormPesquisaPessoa()
                        ' If the lookup is closed without a choice, dtPessoa still holds the
                        ' previous lookup's row, and that row is what gets written here.
                        If dtPessoa IsNot Nothing AndAlso dtPessoa.Rows.Count > 0 Then
                            txtCFUnc.Text = ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString.Trim,
                                                     5) & "-" & dtPessoa.Rows(0).Item("NClifor").ToString.Trim
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaPessoa()
                If dtPessoa IsNot Nothing AndAlso dtPessoa.Rows.Count > 0 Then
                    txtCFUnc.Text = ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString.Trim,
                                             5) & "-" & dtPessoa.Rows(0).Item("NClifor").ToString.Trim
                End If
            End If
            ' Focus moves on to the document field on every path.
            txtDoc.Focus()
        End If
    End Sub


End Class
