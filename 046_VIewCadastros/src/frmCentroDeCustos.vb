' Manages cost-center records in a Windows Forms screen: it lists them, opens a picked row for
' editing, creates, updates and deletes records through business-object classes, and writes each
' successful change to a text log. The search tab fills a list with fixed-width lines, and a
' double-click parses a line back into the edit panel. The Tag strings "sim" and "nao" on the Novo
' and Editar buttons are the mode flags, and GravarDados reads them to choose between insert and
' update. The shared field retorno carries the result of a save or delete back to the click
' handler that called it. Permissions must be loaded on Load before any button handler runs.
Imports Solar.Core
Imports Loguin.Entidades
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports GENERIC.BLL
Imports Wait.BLL
Imports Extencoes_Solar.Solar.Extencao

Public Class frmCentroDeCustos

    Dim frmModalGlobal As New Form
    Dim msgLog As String = String.Empty
    Dim _looOut As Boolean
    Dim _log As KeyLog
    ''' <summary>
    ''' Result of the last GravarDados or ExcluirCentroDeCustos call; the button handlers read it
    ''' right after the call to decide whether to reset the screen.
    ''' </summary>
    Dim retorno As Boolean
    Dim ObterRelacaoCentroDecustos As ObterRelacaoCentroDeCustosBo
    Dim _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Dim _IncluirCentroDeCustos As AdicionarCentroDeCustosBo
    Dim _AlterarCentroDeCustos As AlterarCentroDeCustosBo
    Dim _ExcluirCentroDeCustos As ExcluirCentroDeCustosBo
    ''' <summary>
    ''' Last table loaded by RelacaoCentroDecustos; while it is Nothing, switching to the search tab
    ''' triggers a first load.
    ''' </summary>
    Dim dtCentroDecustos As DataTable
    Dim _CX_CUSTO As CX_CUSTO
    Public LinhaConexao, pastaUninfedaEmpresaSelecionada As String
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    ''' <summary>
    ''' Must be set before the form loads, because Load reads NUsuario and every log line and
    ''' permission query uses its fields.
    ''' </summary>
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String

    ''' <summary>
    ''' Loads the permission row for the module named "CENTRO DE CUSTOS"; on either kind of failure
    ''' it shows a message and returns Nothing, and the Novo, Editar and Excluir handlers then fail
    ''' when they read row 0.
    ''' </summary>
    Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            Try
                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "CENTRO DE CUSTOS", 0)
            Catch ex As ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New MetroMessageBox("Falha na consulta!", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro!", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function

    ''' <summary>
    ''' Puts the screen back into neutral mode, with all four button Tags set to "nao". Only
    ''' SolarTextBox_ controls directly inside pnCadastros are emptied, and pagina chooses the tab
    ''' that is shown.
    ''' </summary>
    Sub LimparControles(Optional Limpar As Boolean = False, Optional pagina As Integer = 0)

        If Limpar Then
            For Each controle As Control In pnCadastros.Controls
                If TypeOf controle Is SolarTextBox_ Then
                    If Limpar Then CType(controle, SolarTextBox_).Text = ""
                End If
            Next
        End If

        ' The trailing "00000" is what the save and delete paths read as "no record selected".
        lblCCusto.Text = "Centro de Custos Código :00000"
        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"
        btnNovo.Enabled = True
        btnEditar.Enabled = False
        btnPesquisar.Enabled = True
        btnExcluir.Enabled = False
        optNCuto.Checked = True
        btnNovo.Tag = "nao"
        btnEditar.Tag = "nao"
        btnPesquisar.Tag = "nao"
        btnExcluir.Tag = "nao"
        tabCCustos.SelectedIndex = pagina
    End Sub

    Function ExcluirCentroDeCustos()
        retorno = False
        Try
            Try
                Dim _CCusto As Integer = 0
                ' The code is the last five characters of the label, e.g. "Centro de Custos Código
                ' :00042" gives "00042", which converts to 42. After LimparControles it gives 0,
                ' which triggers the exception below.
                _CCusto = Microsoft.VisualBasic.Right(lblCCusto.Text.Trim, 5)
                If Val(_CCusto) = 0 Then Throw New ExcluirCentroDeCustosExceptions("Você precisa selecionar antes um Centro de Custos CADASTRADO para prosserguir !!!.")
                _ExcluirCentroDeCustos = New ExcluirCentroDeCustosBo
                _CX_CUSTO = New CX_CUSTO
                _CX_CUSTO.CCusto = _CCusto
                _ExcluirCentroDeCustos._CX_CUSTO = _CX_CUSTO
                retorno = _ExcluirCentroDeCustos.ExcluirCentroDeCustos
                If retorno = False Then
                    Throw New ExcluirCentroDeCustosExceptions("Não conseguimos completar a operação !!!.")
                Else
                    _log = New KeyLog
                    ' The log prefix is built from the user code, the user name and the short
                    ' date, and it is passed to KeyLog together with the LOG folder under
                    ' _pathApp.
                    Dim _Prefixo As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
                    msgLog = "Excluiu Centro de Custos " & _CCusto & "-" & _CX_CUSTO.NCusto & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, _Prefixo)
                    _log = Nothing
                    GC.Collect()
                End If
            Catch exEx As ExcluirCentroDeCustosExceptions
                ' Validation and "operation failed" messages come through this typed exception.
                ' Any other error falls to the outer handler, and in both cases retorno stays
                ' False.
                frmModalGlobal = New MetroMessageBox("Falta Informações!", exEx.Message, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro!", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Saves the edit panel as a new or an updated record, depending on the Tag pair. If neither
    ''' pair matches, no business object is created, nothing is saved, no message is shown, and the
    ''' function returns False.
    ''' </summary>
    Function GravarDados()
        retorno = False
        Dim _CCusto As Integer = 0
        Try
            Try
                ' The empty-name check runs only when the text box's MEUObrigatorio property is
                ' False.
                If txtNCusto.MEUObrigatorio = False Then
                    If txtNCusto.Text.Trim = "" Then Throw New AdicionarCentroDeCustoExceptions("Você precisa informar um valor para o campo Nome do Centro de Custos !!!.")
                End If
                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                    _IncluirCentroDeCustos = New AdicionarCentroDeCustosBo
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                    _AlterarCentroDeCustos = New AlterarCentroDeCustosBo
                    ' In update mode the record key is read back from the label that the
                    ' double-click handler filled.
                    _CCusto = Microsoft.VisualBasic.Right(lblCCusto.Text.Trim, 5)
                    If Val(_CCusto) = 0 Then Throw New AlterarCentroDeCustosExceptions("Você precisa selecionar antes um Centro de Custos CADASTRADO para prosserguir !!!.")
                End If
                _CX_CUSTO = New Key.Entidades.CX_CUSTO
                _CX_CUSTO.CC = False
                ' Status is stored as "A" when Ativo is checked and "N" otherwise. The list later
                ' shows any value other than "A" as Inativo.
                _CX_CUSTO.Status = IIf(optAtivo.Checked, "A", "N")
                _CX_CUSTO.NCusto = txtNCusto.Text.Trim.PreparaStringNFe(True, False)
                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                    _IncluirCentroDeCustos._CX_Custo = _CX_CUSTO
                    retorno = _IncluirCentroDeCustos.AdicionarCentroDeCustos
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                    _CX_CUSTO.CCusto = _CCusto
                    _AlterarCentroDeCustos._CX_CUSTO = _CX_CUSTO
                    retorno = _AlterarCentroDeCustos.AlterarCentroDeCustos
                End If
                ' A False result is turned into the exception type of the current mode, so that
                ' mode's caption is shown.
                If retorno = False Then
                    If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                        Throw New AdicionarCentroDeCustoExceptions("Não conseguimos completar a operação !!!.")
                    ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                        Throw New AlterarCentroDeCustosExceptions("Não conseguimos completar a operação !!!.")
                    End If
                Else
                    If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                        _log = New KeyLog
                        Dim _Prefixo As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
                        msgLog = "Incluiu novo Centro de Custos " & _CX_CUSTO.NCusto & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        _log.Log(_pathApp & "\LOG\", msgLog, _Prefixo)
                        _log = Nothing
                        GC.Collect()
                    ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                        _log = New KeyLog
                        Dim _Prefixo As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
                        msgLog = "Alterou Centro de Custos " & _CX_CUSTO.CCusto & "-" & _CX_CUSTO.NCusto & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        _log.Log(_pathApp & "\LOG\", msgLog, _Prefixo)
                        _log = Nothing
                        GC.Collect()
                    End If
                End If
            Catch exEx As AdicionarCentroDeCustoExceptions
                frmModalGlobal = New MetroMessageBox("Faltam Informações!", exEx.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Catch exEx As AlterarCentroDeCustosExceptions
                frmModalGlobal = New MetroMessageBox("Tem que ter iniciado antes uma pesquisa.", exEx.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro!", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Releases only the business object of the mode still shown by the Tags, and those
            ' Tags are unchanged at this point because resetting them happens in the caller.
            _CX_CUSTO = Nothing
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                _IncluirCentroDeCustos = Nothing
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                _AlterarCentroDeCustos = Nothing
            End If
            GC.Collect()
        End Try
        Return retorno
    End Function

    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reloads the list through the business object. Every caller in this form uses the defaults 0
    ''' and empty string, so the text in txtParametro is not passed on.
    ''' </summary>
    Sub RelacaoCentroDecustos(Optional ccusto As Integer = 0, Optional ncusto As String = "")
        lstResultado.Items.Clear()
        Try
            ObterRelacaoCentroDecustos = New ObterRelacaoCentroDeCustosBo
            dtCentroDecustos = ObterRelacaoCentroDecustos.ObterRelacaoCentroDeCustos(ccusto, ncusto)
            ' A Nothing table counts as "no data" and only refreshes the empty-list label. Finally
            ' refreshes that label on every path.
            If dtCentroDecustos Is Nothing Then Throw New ObterRelacaoVeiculosClienteExceptions
            With dtCentroDecustos
                For Each row As DataRow In .Rows
                    ' The double-click handler reads the code from the first five characters and
                    ' the name from position 8 for 60 characters (5 for the code plus " - "), so
                    ' this layout must stay in step with that parsing. Each line ends in "Ativo "
                    ' or "Inativo ".
                    Dim msg As String = String.Format("{0} - {1} {2} ", ZeroFill(row("CCusto").ToString, 5), AlinT(row("NCusto").ToString, 60), IIf(row("Status").ToString = "A", "Ativo", "Inativo"))
                    lstResultado.Items.Add(msg)
                Next
            End With
        Catch noEx As ObterRelacaoVeiculosClienteExceptions
            VerificaDados()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro!", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            VerificaDados()
            ObterRelacaoCentroDecustos = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' X takes the values 0, 0.5 and 1.0 (the next step, 1.5, passes 1.1), so the form appears in
    ''' three opacity steps with 2 ms between them.
    ''' </summary>
    Public Sub fade_in()
        Dim X As Double

        For X = 0 To 1.1 Step 0.5
            Me.Opacity = X
            Me.Refresh()
            Threading.Thread.Sleep(2)
        Next
    End Sub

    ''' <summary>
    ''' The wait window is closed in Finally whether or not the reload throws, and the exception
    ''' itself is not shown.
    ''' </summary>
    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click
        Try
            Wait.BLL.Wait.Show("Aguarde preparando pesquisa...!")
            LimparControles(True, 0)

            pnCadastros.Enabled = False
            RelacaoCentroDecustos()
            btnPesquisar.Tag = "sim"
            tabCCustos.SelectedIndex = 0
            ' tm1 moves focus to the search box once the click has finished.
            tm1.Enabled = True
            txtParametro.SelectAll()
            optNCuto.Checked = True
        Catch ex As Exception
            Wait.BLL.Wait.Close()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Needs Permis02 in row 0 of the permission table. The first click enters insert mode and the
    ''' second saves; if the save fails, the button stays in save mode so the user can retry.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        If Not CBool(permissaoUsuario.Rows(0)("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If btnNovo.Tag = "nao" Then
            LimparControles(True, 1)
            btnNovo.Tag = "sim"
            txtNCusto.Focus()
            pnCadastros.Enabled = True
            btnNovo.Text = "&Salvar"
            tm1.Enabled = True
        ElseIf btnNovo.Tag = "sim" Then
            GravarDados()
            ' retorno is the field that GravarDados just set.
            If retorno Then
                LimparControles(True, 0)
                pnCadastros.Enabled = False
            End If
        End If
    End Sub

    Private Sub tabCCustos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabCCustos.SelectedIndexChanged
        Select Case tabCCustos.SelectedIndex
            Case 0
                ' The first visit to the search tab with no loaded table reloads through
                ' optNCuto_Click, whose own tab-0 check passes here.
                If dtCentroDecustos Is Nothing Then optNCuto_Click(Nothing, Nothing)
                txtParametro.Focus()
            Case 1
                If pnCadastros.Enabled Then txtNCusto.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Needs Permis03. A double-clicked row has already set the Editar Tag to "sim", so the next
    ''' click here saves at once. A click without a picked row enters edit mode, and saving then
    ''' stops because the label code is 0.
    ''' </summary>
    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        If Not CBool(permissaoUsuario.Rows(0)("Permis03")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If btnEditar.Tag = "nao" Then
            btnEditar.Tag = "sim"
            txtNCusto.Focus()
            pnCadastros.Enabled = True
            btnEditar.Text = "&Salvar"
            tm1.Enabled = True
        ElseIf btnEditar.Tag = "sim" Then
            GravarDados()
            If retorno Then
                btnEditar.Text = "&Editar"
                LimparControles(True, 0)
                pnCadastros.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        If Not CBool(permissaoUsuario.Rows(0)("Permis04")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        ' Only a No result cancels. Any other dialog result goes on to delete.
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Dim resultado As DialogResult = frmModalGlobal.DialogResult
        If resultado = DialogResult.No Then
            MyBase.Select()
            btnExcluir.Tag = "nao"
            Exit Sub
        End If
        btnExcluir.Tag = "sim"
        If btnExcluir.Tag = "sim" Then
            ExcluirCentroDeCustos()
            ' After a successful delete the screen is reset and the list reloaded so the removed
            ' row disappears.
            If retorno Then
                LimparControles(True, 0)
                RelacaoCentroDecustos()
                pnCadastros.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click
        LimparControles(True)
        pnCadastros.Enabled = False
        btnNovo.Focus()
    End Sub

    ''' <summary>
    ''' Order matters: controls are reset and the list filled before permissions are fetched. No
    ''' button can be clicked until Load ends, so permissions are in place in time.
    ''' </summary>
    Private Sub frmCentroDeCustos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LimparControles(True)
        lblUsuario.Text = "Usuário Logado : " & usuario.NUsuario.ToString
        RelacaoCentroDecustos()
        pnCadastros.Enabled = False
        ChecarPermissaoUsuarioModulo()
        Dim _Version As Version
        Try
            _Version = My.Application.Info.Version
            ' If DadosEmpresaLogada is Nothing or a field access fails, the catch shows only the
            ' assembly version.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            _Version = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString
        End Try
        tm1.Enabled = True
        fade_in()
    End Sub

    ''' <summary>
    ''' Both option handlers reload the list only while the search tab is active.
    ''' </summary>
    Private Sub optCCusto_Click(sender As Object, e As EventArgs) Handles optCCusto.Click
        If tabCCustos.SelectedIndex = 0 Then
            txtParametro.SelectAll()
            txtParametro.Focus()
            RelacaoCentroDecustos()
        End If
    End Sub

    Private Sub optNCuto_Click(sender As Object, e As EventArgs) Handles optNCuto.Click
        If tabCCustos.SelectedIndex = 0 Then
            txtParametro.SelectAll()
            txtParametro.Focus()
            RelacaoCentroDecustos()
        End If
    End Sub

    ''' <summary>
    ''' The minimum search length comes from the "Dados" column of the dtConfigGeral row whose CHAVE
    ''' is 61. With Dados "3", typing "ab" skips the reload while "abc" or an empty box reloads;
    ''' with no such row, _qtd stays 0 and every change reloads.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            Dim _qtd As Integer = 0
            Dim _filtro As String = "CHAVE = " & 61
            Dim _dv As DataView = New DataView(dtConfigGeral)
            _dv.RowFilter = _filtro
            If _dv.Count > 0 Then
                _qtd = _dv.Item(0).Row.Item("Dados").ToString
            End If

            If txtParametro.Text.Trim.Length >= _qtd OrElse txtParametro.Text.Trim.Length = 0 Then
                RelacaoCentroDecustos()
            End If
            ' Selecting the first line lets Enter open it straight away.
            If lstResultado.Items.Count > 0 Then lstResultado.SetSelected(0, True)
        Catch clEx As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Down moves into the list, and Enter opens the selected line as if it had been
    ''' double-clicked.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then lstResultado_DoubleClick(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Up Then
            ' Up on the first line returns to the search box, so the keyboard can move back and
            ' forth between the two.
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' One-shot focus timer: it disables itself, then focuses the search box or the name box
    ''' depending on the active tab.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        If tabCCustos.SelectedIndex = 0 Then
            txtParametro.Focus()
        Else
            txtNCusto.Focus()
        End If
    End Sub

    Private Sub lstResultado_Click(sender As Object, e As EventArgs) Handles lstResultado.Click

    End Sub

    ''' <summary>
    ''' Opens the selected line in edit mode without querying the database: code, name and status
    ''' are all parsed from the list text. Insert is disabled and delete enabled.
    ''' </summary>
    Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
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
            ' "00042 - ..." gives Left 5 = "00042", which becomes 42 and is padded back to "00042"
            ' in the label that the save and delete paths read.
            Dim _codigo As Integer = ExtencaoSolar.Left(lstResultado.Text.ToString, 5)
            lblCCusto.Text = "Centro de Custos Código :" & _codigo.ToString.Trim.PadLeft(5, "0").Trim
            txtNCusto.Text = lstResultado.Text.ToString.Substring(8, 60).Trim
            ' The last seven characters of " Ativo " trim to "Ativo". For "Inativo " they are
            ' "nativo ", which does not match, so Inativo is checked.
            If ExtencaoSolar.Right(lstResultado.Text.ToString, 7).Trim = "Ativo" Then
                optAtivo.Checked = True
            Else
                optInativo.Checked = True
            End If
            If pnCadastros.Enabled Then txtNCusto.Focus()

            tabCCustos.SelectedIndex = 1
        End If
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        WindowState = FormWindowState.Minimized
    End Sub
End Class
