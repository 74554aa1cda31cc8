' Runs a bank-account registration screen: a list tab shows the stored accounts, and an edit tab,
' whose fields sit in pnCadastros, is used to insert, edit or delete one. The btnNovo, btnEditar,
' btnPesquisar and btnExcluir Tags hold "sim" or "nao" and act as mode flags. The first click on
' Novo or Editar enables the panel, and the second click calls GravarDados and reads the shared
' retorno field. Relaciona fills both lstResultado and the dtBancos field, which txtCBco_Leave
' later uses to choose a bank code. Load starts tm1, and its tick performs the first listing only
' after the form is shown.
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.Entidades
Imports Key.BLL
Imports Key.Entidades
Imports Solar.Core
Partial Public Class frmCadBancos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up one person by code and writes the code and the name into txtCCorrentista. It always
    ''' clears its BO and entity fields in Finally, so these fields hold nothing outside a call.
    ''' </summary>
    Public Sub DadosPessoa(ByVal CClifor As Integer)

        Try

            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor

            ' Only IdClifor is set on the Pessoa entity. The query gets its filter from the
            ' entities attached to the BO, not from the empty string passed to
            ' ObterRelacaoClientes.
            _Pessoa.IdClifor = CClifor

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("")

            If dtPessoa.Rows.Count > 0 Then
                ' Only the first row is used. The code goes through ZeroFill with width 5, and the
                ' name is appended after a hyphen.
                txtCCorrentista.Text = ExtencaoSolar.ZeroFill(dtPessoa.Rows(0)("CCLifor").ToString(), 5) & "-" & dtPessoa.Rows(0)("NClifor").ToString()
            Else
                ' This plain Exception is caught by the last Catch below, so an empty result shows
                ' an "Erro." box with this text.
                Throw New Exception("Problemas ao Coletar informações de Pessoas.")
            End If


        Catch ex As AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.", _
              "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", 2)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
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
    ''' Builds a new BO on each call and lets it fill the given control with the list of states.
    ''' Failures are shown in a box and are not rethrown.
    ''' </summary>
    Private Sub CarregaLIstadeEstados(ByVal controle As Control)

        Try
            ObterRelacaoCidades = New ObterRelacaoCidadesBo
            ObterRelacaoCidades.ObterRelacaoEstados(controle)
        Catch ex As ObterRelacaoCidadesExceptions

            frmModalGlobal = New MetroMessageBox("Erro.", "Problemas em Carregar Relação de Estados", 2)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception

            frmModalGlobal = New MetroMessageBox("Erro ao montar relação de Estados.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' When controleUF is given, its trimmed text is used to filter the cities. Without it, an
    ''' empty filter is passed. This method runs again on every entry into txtCid, so the city list
    ''' follows the state typed most recently.
    ''' </summary>
    Private Sub CarregaLIstadeCidades(ByVal controle As Control, Optional controleUF As Control = Nothing)

        Try
            ObterRelacaoCidades = New ObterRelacaoCidadesBo

            If controleUF IsNot Nothing Then
                ObterRelacaoCidades.ObterRelacaoCidades(controle, controleUF.Text.Trim)
            Else
                ObterRelacaoCidades.ObterRelacaoCidades(controle, "")
            End If


        Catch ex As ObterRelacaoCidadesExceptions

            frmModalGlobal = New MetroMessageBox("Erro.", "Problemas em Carregar Relação de Cidades", 2)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception

            frmModalGlobal = New MetroMessageBox("Erro ao montar relação de Cidades.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Blocks the UI thread while it fades the form in. i starts at 0 and grows by 0.5, so Opacity
    ''' is set to 0, then 0.5, then 1.0. The loop stops when i reaches 1.5, which gives three frames
    ''' with a 2 ms pause after each one.
    ''' </summary>
    Public Sub fade_in()
        Dim i As Double
        Do
            Opacity = i
            Refresh()
            Threading.Thread.Sleep(2)
            i += 0.5
        Loop Until i > 1.1
    End Sub
    ''' <summary>
    ''' Shows the "no records" label only while the list is empty. Relaciona calls this in Finally,
    ''' so it runs even when that method leaves early on zero rows.
    ''' </summary>
    Private Sub VerificaDados()

        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Resets the form to idle. When Limpar is True, it clears the text and check boxes that are
    ''' direct children of pnCadastros; controls nested inside other containers are not reached. In
    ''' every case it resets the captions and the mode Tags, disables Editar and Excluir, and
    ''' selects tab pagina.
    ''' </summary>
    Sub LimparControles(Optional ByVal Limpar As Boolean = False, Optional pagina As Integer = 0)

        If Limpar = True Then
            For Each controle As Control In pnCadastros.Controls
                If TypeOf (controle) Is SolarTextBox_ Then
                    Dim txt As SolarTextBox_ = CType(controle, SolarTextBox_)
                    If Limpar = True Then
                        txt.Text = ""
                    End If
                End If
            Next
            For Each controle As Control In pnCadastros.Controls
                If TypeOf (controle) Is CheckBox Then
                    Dim chk As CheckBox = CType(controle, CheckBox)
                    If Limpar = True Then
                        chk.Checked = False
                    End If
                End If
            Next
        End If

        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"
        btnNovo.Enabled = True
        btnEditar.Enabled = False
        btnPesquisar.Enabled = True
        btnExcluir.Enabled = False
        btnNovo.Tag = "nao"
        btnEditar.Tag = "nao"
        btnPesquisar.Tag = "nao"
        btnExcluir.Tag = "nao"
        ' pagina 0 is the list tab. btnNovo passes 1 so that a new record opens on the edit tab.
        tabBancos.SelectedIndex = pagina
    End Sub

    ''' <summary>
    ''' Reloads the list from the database. CBco 0 is passed with empty text filters and UF 0, and
    ''' the result is kept in dtBancos for txtCBco_Leave.
    ''' </summary>
    Public Sub Relaciona(Optional ByVal CBco As Integer = 0)
        lstResultado.Items.Clear()

        Try

            Dim CBco1 As String = ""
            Dim NBco As String = ""
            Dim Banco As String = ""
            Dim uf_ As String = "0"


            Dim CBanco As Integer = CBco


            _ObterRelacaobancos = New Financeiro.BLL.ObterRelacaobancosBo
            dtBancos = New DataTable
            dtBancos = _ObterRelacaobancos.ObterRelacaobancos(CBanco, CBco1, NBco, Banco, "", Nothing, Val(uf_))

            If dtBancos Is Nothing Then
                ' Only ObterRelacaoNCMExceptions is caught below. Any other exception, including
                ' this one, leaves the method after the Finally block has run.
                Throw New ObterRelacaoANPExceptions
            End If
            If dtBancos.Rows.Count = 0 Then
                Exit Sub
            End If

            For Each r As DataRow In dtBancos.Rows
                Dim ConteudoLst As String = ""
                ' Each line starts with the bank code from ZeroFill(..., 2).
                ' lstResultado_DoubleClick reads the first two characters back as the key, so this
                ' field must stay first and two characters wide.
                ConteudoLst = String.Format("{0}-{1} | {2}-{3} | {4}-{5} / {6} ", ZeroFill(r("CBco").ToString(), 2), _
                                            AlinT(r("NBco").ToString(), 15), _
                                            AlinT(r("Agencia").ToString(), 5), _
                                            r("digAg").ToString(), _
                                            AlinT(r("CCor").ToString(), 8), _
                                            r("digCC").ToString(), _
                                            r("Correntista").ToString())




                lstResultado.Items.Add(ConteudoLst)

            Next r


        Catch ex As ObterRelacaoNCMExceptions
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de Agências / Contas Bancárias", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally

            VerificaDados()
        End Try
    End Sub
    ''' <summary>
    ''' Fires once, because it disables itself. It loads the list through btnLimpar and puts the
    ''' focus on the first item once the Load handler has finished.
    ''' </summary>
    Private Sub tm1_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        btnLimpar.PerformClick()
        lstResultado.SelectedIndex = 0
        lstResultado.Focus()
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Returns to idle: it clears the fields, locks the panel, reloads the list and focuses Novo
    ''' for the next action.
    ''' </summary>
    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        LimparControles(True)
        pnCadastros.Enabled = False
        Relaciona()
        btnNovo.Focus()
    End Sub

    ''' <summary>
    ''' Checks permissions, fills the user and version labels, fades the form in, loads the state
    ''' and city sources, and then starts tm1.
    ''' </summary>
    Private Sub frmCadBancos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckForIllegalCrossThreadCalls = False
        ChecarPermissaoUsuarioModulo()

        lblUsuario.Text += usuario.NUsuario.ToString()

        Try
            Dim version As System.Version = My.Application.Info.Version
            ' If reading the company data fails, the Catch writes the version without the
            ' connection suffix.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version().ToString() & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version().ToString()

        End Try

        fade_in()

        txtUF.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtCid.AutoCompleteSource = AutoCompleteSource.CustomSource
        CarregaLIstadeEstados(txtUF)
        ' States are loaded before cities because the city filter reads txtUF.Text.
        CarregaLIstadeCidades(txtCid, txtUF)

        tm1.Enabled = True
    End Sub

    Private Sub txtCid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCid.TextChanged

    End Sub

    ''' <summary>
    ''' Enter moves the focus to whichever button is now acting as Salvar. Is compares references,
    ''' so this match relies on Tag having been set from the same "sim" literal.
    ''' </summary>
    Private Sub cboHomologado_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboHomologado.KeyDown
        If e.KeyCode = Keys.Enter Then

            If btnNovo.Tag Is "sim" Then
                btnNovo.Focus()
            Else
                btnEditar.Focus()

            End If
        End If
    End Sub

    Private Sub txtCid_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCid.Enter

        CarregaLIstadeCidades(txtCid, txtUF)
    End Sub

    ''' <summary>
    ''' Needs Permis04 or Permis11. The first click enters insert mode. The second click saves, and
    ''' only when retorno is True does it clear the form and lock the panel; otherwise the form
    ''' stays in insert mode with its data kept.
    ''' </summary>
    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click

        If Not CBool(permissaoUsuario.Rows(0)("Permis04")) AndAlso _
            Not CBool(permissaoUsuario.Rows(0)("Permis11")) Then

            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", _
                                               "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If


        If btnNovo.Tag = "nao" Then
            LimparControles(True, 1)


            btnNovo.Tag = "sim"
            pnCadastros.Enabled = True
            ' tm2 moves the focus to txtCBco after this click has finished, rather than during it.
            tm2.Enabled = True
            btnNovo.Text = "&Salvar"

        ElseIf btnNovo.Tag = "sim" Then

            ' GravarDados reports success through the shared retorno field, not through a return
            ' value.
            GravarDados()
            If retorno = True Then
                LimparControles(True)
                pnCadastros.Enabled = False
            End If

        End If
    End Sub

    Private Sub tm2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm2.Tick
        tm2.Enabled = False
        txtCBco.Focus()
    End Sub

    ''' <summary>
    ''' On Enter, reads a person code from the first two characters of the box. Val stops at the
    ''' first character that is not numeric, so "12-..." gives 12 and "1-..." gives 1. A positive
    ''' value fills in the person; a zero, or an empty box, opens the person search with 0.
    ''' </summary>
    Private Sub txtCCorrentista_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCCorrentista.KeyDown

        Try
            If e.KeyCode = Keys.Enter Then

                Dim CClifor As Integer = 0

                If txtCCorrentista.Text.Trim <> "" Then


                    Try



                        If Val(ExtencaoSolar.Left(txtCCorrentista.Text.Trim, 2)) > 0 Then
                            CClifor = Val(ExtencaoSolar.Left(txtCCorrentista.Text.Trim, 2))
                            DadosPessoa(CClifor)
                        Else
                            If Val(ExtencaoSolar.Left(txtCCorrentista.Text.Trim, 2)) <= 0 Then

                                ChamaFormPesquisaPessoa(0)
                                Exit Sub
                            Else
                                frmModalGlobal = New MetroMessageBox("Complete as informações.", _
                                                "Selecione antes uma Pessoa.", 6)
                                frmModalGlobal.ShowDialog()
                            End If
                        End If
                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                        frmModalGlobal.ShowDialog()
                    End Try

                Else

                    ChamaFormPesquisaPessoa(0)
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtCBco_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCBco.Enter

    End Sub
    ''' <summary>
    ''' Only in insert mode, this makes sure the bank code is not already in dtBancos, so Relaciona
    ''' must have run first. Example: with 3 rows loaded, typing 2 when 2 exists gives ZeroFill("4",
    ''' 2). A code that is empty or not positive also gives count + 1, or "00001" when no rows are
    ''' loaded.
    ''' </summary>
    Private Sub txtCBco_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCBco.Leave
        If btnNovo.Tag = "sim" Then
            If txtCBco.Text.Trim <> "" AndAlso Val(txtCBco.Text.Trim) > 0 Then

                Dim RowFilter As String = ""
                ' The raw trimmed text goes into the filter, while the check above was done with
                ' Val.
                RowFilter = "CBCo = " & txtCBco.Text.Trim

                Dim Bancos As DataView = New DataView(dtBancos)
                Bancos.RowFilter = RowFilter

                If Bancos.Count > 0 Then
                    txtCBco.Text = ZeroFill((dtBancos.Rows.Count + 1).ToString, 2)
                End If
            Else

                If dtBancos.Rows.Count > 0 Then
                    txtCBco.Text = ZeroFill((dtBancos.Rows.Count + 1).ToString, 2)
                Else
                    txtCBco.Text = "00001"
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes the two-character code prefix of the selected line and passes it to
    ''' ObterDadosLinhaSelecionada to load that record. A blank selection is ignored.
    ''' </summary>
    Private Sub lstResultado_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            Dim oconteudolst As String


            If lstResultado.Text.ToString = "" Then
                Exit Sub
            End If

            oconteudolst = ExtencaoSolar.Left(lstResultado.Text.ToString, 2)


            ObterDadosLinhaSelecionada(oconteudolst)
        End If
    End Sub

    ''' <summary>
    ''' Needs Permis07. It works as a toggle like Novo, but entering edit mode keeps the loaded
    ''' record in the fields instead of clearing them.
    ''' </summary>
    Private Sub btnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditar.Click
        If Not CBool(permissaoUsuario.Rows(0)("Permis07")) Then

            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                                                "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        If btnEditar.Tag = "nao" Then
            btnEditar.Tag = "sim"
            tm2.Enabled = True
            pnCadastros.Enabled = True
            btnEditar.Text = "&Salvar"
        ElseIf btnEditar.Tag = "sim" Then
            GravarDados()
            If retorno = True Then
                btnEditar.Text = "&Editar"
                LimparControles(True)
                pnCadastros.Enabled = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' Needs Permis03 and asks for confirmation. Only an explicit No cancels; any other dialog
    ''' result goes on to ExcluirRegistro.
    ''' </summary>
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If Not CBool(permissaoUsuario.Rows(0)("Permis03")) Then

            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                                                "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5)
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult

            Case DialogResult.No
                btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub

            Case Else

                btnExcluir.Tag = "sim"
                If btnExcluir.Tag = "sim" Then
                    ExcluirRegistro()
                    ' After a successful delete, the list is reloaded so the removed account
                    ' disappears. The view then returns to the list tab with the panel locked.
                    If retorno = True Then
                        LimparControles(True)
                        Relaciona()
                        tabBancos.SelectedIndex = 0
                        pnCadastros.Enabled = False
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Reloads the list through btnLimpar, then shows the list tab and focuses its first item.
    ''' </summary>
    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        btnLimpar.PerformClick()
        tabBancos.SelectedIndex = 0
        lstResultado.SelectedIndex = 0
        lstResultado.Focus()
    End Sub

    ''' <summary>
    ''' Opens the cheque-book form without blocking. It copies the session context (configuration,
    ''' paths, permissions, user, company and connection) onto the new form before showing it.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim obj As frmTaloes
        obj = New frmTaloes
        ' This value is set through the type names, while the other values go onto obj.
        frmTaloes.dt_uninfeEmpresaSelecionada = frmCadBancos.dt_uninfeEmpresaSelecionada
        obj.dtConfigGeral = Me.dtConfigGeral
        obj._pathApp = Me._pathApp
        obj.executavelUninfe = Me.executavelUninfe
        obj.permissaoUsuario = Me.permissaoUsuario
        obj.usuario = Me.usuario
        obj.DadosEmpresaLogada = Me.DadosEmpresaLogada
        obj.LinhaConexao = Me.LinhaConexao
        obj.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada
        obj.ShowInTaskbar = True
        obj.Show()
        ' The wait box covers only the building and showing of the form, because Show returns at
        ' once.
        Wait.BLL.Wait.Close()
    End Sub


    Private Sub lstResultado_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                ' Enter reuses the double-click logic. That handler does not use its sender or its
                ' arguments, so passing Nothing is acceptable.
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub txtCBco_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCBco.TextChanged

    End Sub

    ''' <summary>
    ''' The cheque-book button is shown only on the edit tab, because it is hidden whenever the list
    ''' tab (index 0) is selected.
    ''' </summary>
    Private Sub tabBancos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabBancos.SelectedIndexChanged
        If tabBancos.SelectedIndex = 0 Then
            Button2.Visible = False
        Else
            Button2.Visible = True
        End If
    End Sub
End Class
