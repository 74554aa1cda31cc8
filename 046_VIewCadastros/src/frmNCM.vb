' A borderless Windows Forms screen that searches, creates, edits and deletes NCM records, each
' holding a code, a description, a unit and PIS and COFINS codes, through business-layer objects.
' Search runs through Relaciona, which binds the results to lstResultado. Selecting an item calls
' ObterDadosLinhaSelecionada, which either previews the code or loads the record into the edit
' tab. The Tag strings "sim" and "nao" on btnNovo and btnEditar hold the current mode, and
' GravarDados reads them to choose between insert and update. Load must run
' ChecarPermissaoUsuarioModulo first, because the action buttons read row 0 of permissaoUsuario.
Imports System.Threading
Imports Solar.Core
Imports Cadastro.BLL
Imports Key.BLL
Imports Loguin.Entidades
Imports Loguin.BLL
Imports Key.Entidades
Imports Solar.Fiscal
Imports Key.LOG
Imports EmailUnidanfe.BLL
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Xml
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Wait.BLL
Public Class frmNCM
    Public Shared _looOut As Boolean
    ''' <summary>
    ''' A single slot reused for every message box; btnExcluir_Click reads its DialogResult after
    ''' ShowDialog returns.
    ''' </summary>
    Dim frmModalGlobal As Form = New Form
    Dim msgLog As String = String.Empty
    Dim _log As KeyLog
    Dim _DadosChave As ObterValorChaveConfigBo
    ''' <summary>
    ''' Shared success flag that GravarDados and ExcluirRegistro set. The button handlers read this
    ''' field after the call rather than the function's return value.
    ''' </summary>
    Dim retorno As Boolean
    Dim _ObterRelacaoNCM As ObterRelacaoNCMBo
    Dim _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Dim _IncluirNCM As AdicionarNCMbo
    Dim _AlterarNCM As AlterarNCMBo
    Dim _ExcluirNCM As ExcluirNCMBo
    ''' <summary>
    ''' Configuration table filtered with "CHAVE = 61" in txtParametro_TextChanged. Its Dados column
    ''' gives the minimum number of typed characters needed before a search runs.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    ''' <summary>
    ''' Row 0 of this table decides access: column Permis02 gates new records, Permis03 gates
    ''' editing and Permis04 gates deletion.
    ''' </summary>
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    ''' <summary>
    ''' State for dragging the borderless form. The picture box, the label and the menu bar all
    ''' share these fields.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag = True Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner so MouseMove can keep it. For
    ''' example, with the cursor at X 500 and the form's Left at 400, mousex is 100; when the cursor
    ''' moves to 530, Left becomes 430.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag = True Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag = True Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Returns the form to its idle state. Limpar also empties every SolarTextBox_ and unchecks
    ''' every CheckBox directly inside pnCadastros. The pagina argument picks the tab to show: 0 is
    ''' the search list and 1 is the edit panel.
    ''' </summary>
    Public Sub LimparControles(Optional ByVal Limpar As Boolean = False, Optional ByVal pagina As Integer = 0)
        If Limpar = True Then
            For Each caixa As Control In pnCadastros.Controls
                If TypeOf caixa Is SolarTextBox_ Then
                    Dim card As SolarTextBox_
                    card = caixa
                    If Limpar = True Then card.Text = ""
                End If
            Next
            For Each caixa As Control In pnCadastros.Controls
                If TypeOf caixa Is CheckBox Then
                    Dim card As CheckBox
                    card = caixa
                    If Limpar = True Then card.Checked = False
                End If
            Next
        End If
        ' Sets both the search filter combos and the edit combos back to their second entry.
        cboCofins_.SelectedIndex = 1
        cboPIS_.SelectedIndex = 1
        cboCOFINS.SelectedIndex = 1
        cboPIS.SelectedIndex = 1
        cboUN.Text = "UN"
        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"
        btnNovo.Enabled = True
        btnEditar.Enabled = False
        btnPesquisar.Enabled = True
        btnExcluir.Enabled = False
        optNNCM.Checked = True
        ' Setting every Tag to "nao" means neither create nor edit mode is active. GravarDados
        ' then takes neither branch.
        btnNovo.Tag = "nao"
        btnEditar.Tag = "nao"
        btnPesquisar.Tag = "nao"
        btnExcluir.Tag = "nao"
        tabNCM.SelectedIndex = pagina

    End Sub

    ''' <summary>
    ''' Loads the user's permissions for the "PRODUTOS" module into permissaoUsuario and returns
    ''' them. On any failure it shows a message and returns Nothing, with permissaoUsuario left as
    ''' Nothing.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            Try
                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "PRODUTOS", 0)
            Catch ex As ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", MsgIcons.Erro, MsgButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MsgIcons.Critico, MsgButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario


    End Function

    ''' <summary>
    ''' linha is the selected list value, which is the NCM code bound as ValueMember. A negative Val
    ''' exits silently. Val of 0, for example from "0" or non-numeric text, shows the "no record
    ''' selected" message instead of querying.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As String, Optional ByVal saltar As Boolean = True)
        If lstResultado.Items.Count > 0 Then
            If Val(linha) < 0 Then
                Exit Sub
            End If
            Dim up As String
            up = linha
            If Val(up) > 0 Then
                Try
                    _ObterRelacaoNCM = New ObterRelacaoNCMBo()
                    Dim dtEmpresas As New DataTable
                    dtEmpresas = _ObterRelacaoNCM.ObterRelacaoNCM(up, "", "", "")
                    If dtEmpresas.Rows.Count > 0 Then
                        txtNCM_.Text = ""
                        ' In preview mode (saltar False) only the search tab's txtNCM_ is filled,
                        ' and the method returns before any button or tab state changes.
                        If saltar = False Then
                            txtNCM_.Text = dtEmpresas.Rows(0)("NCM").ToString.Trim

                            Exit Sub
                        End If
                        ' In full-load mode, btnEditar.Tag "sim" together with btnNovo.Tag "nao"
                        ' puts GravarDados on its update branch, and the edit button becomes Save.
                        btnPesquisar.Tag = "sim"
                        btnNovo.Enabled = False
                        btnEditar.Enabled = True
                        btnEditar.Tag = "sim"
                        btnNovo.Tag = "nao"
                        btnExcluir.Enabled = True
                        pnCadastros.Enabled = True
                        btnEditar.Text = "&Salvar"
                        txtNCM.Text = dtEmpresas.Rows(0)("NCM").ToString.Trim
                        txtNNCM.Text = dtEmpresas.Rows(0)("NNCM").ToString.Trim
                        cboUN.Text = dtEmpresas.Rows(0)("UN").ToString.Trim
                        ' FindString returns -1 when no item starts with the stored code, so the
                        ' combo ends with no selection.
                        Dim i As Integer = cboPIS.FindString(dtEmpresas.Rows(0)("CPis").ToString.Trim)
                        cboPIS.SelectedIndex = i
                        i = cboCOFINS.FindString(dtEmpresas.Rows(0)("CCofins").ToString.Trim)
                        cboCOFINS.SelectedIndex = i
                        ' tm2 moves focus to txtNCM on its next tick, after the tab switch below
                        ' has happened.
                        If pnCadastros.Enabled Then tm2.Enabled = True

                        tabNCM.SelectedIndex = 1
                    Else
                        ' An empty result is raised into the catch just below so the user sees the
                        ' lookup-failure message.
                        Throw New ObterRelacaoNCMExceptions("Não encontramos dados para sua solicitação !!!")
                    End If
                Catch ex As ObterRelacaoNCMExceptions
                    frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do NCM selecionad.", MsgIcons.Critico, MsgButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", MsgIcons.Erro, MsgButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the NCM search from the current filters, binds the rows to lstResultado and updates the
    ''' result labels. It is called from typing, from both filter combos losing focus, from Search
    ''' and after a delete.
    ''' </summary>
    Public Sub Relaciona()
        lstResultado.DataSource = Nothing
        lblResult.Visible = True
        lblResult.Text = "Aguarde Carregando !!!"
        lblResult.Refresh()
        ' Lets the form paint the "loading" label before the blocking query starts.
        Application.DoEvents()
        Application.DoEvents()
        Application.DoEvents()
        Try
            Try
                Dim up As String = ""
                Dim un As String = ""
                Dim pi As String = ""
                Dim co As String = ""

                ' The option buttons send the typed text either as the code filter or as the
                ' description filter. The other filter stays empty.
                If optNCM.Checked Then up = txtParametro.Text.Trim
                If optNNCM.Checked Then un = txtParametro.Text.Trim
                ' Only the value returned by Left(2) on the combo text is sent as the PIS or
                ' COFINS filter.
                If cboCofins_.Text.Trim <> "" Then co = cboCofins_.Text.Trim.Left(2)
                If cboPIS_.Text.Trim <> "" Then pi = cboPIS_.Text.Trim.Left(2)

                _ObterRelacaoNCM = New ObterRelacaoNCMBo()
                Dim dtEmpresas As New DataTable
                dtEmpresas = _ObterRelacaoNCM.ObterRelacaoNCM(up, un, pi, co)
                ' A Nothing result is raised so the catch runs. VerificaDados then runs in both
                ' the catch and the Finally, so it runs twice on that path.
                If dtEmpresas Is Nothing Then
                    Throw New ObterRelacaoNCMExceptions
                End If

                ' DisplayMember and ValueMember are set before DataSource. The list shows
                ' descriptions, and SelectedValue yields the NCM code.
                lstResultado.DisplayMember = "NNCM"
                lstResultado.ValueMember = "NCM"
                lstResultado.DataSource = dtEmpresas
            Catch ex As ObterRelacaoNCMExceptions
                VerificaDados()
            Finally
                VerificaDados()
            End Try
        Catch ex As Exception
            lblResult.Visible = False
            lblResult.Text = "Aguarde Carregando !!!"
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de NCM's", ex.Message, MsgIcons.Critico, MsgButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Validates the edit panel and then inserts or updates. The mode comes from the button tags:
    ''' btnNovo "sim" with btnEditar "nao" inserts, and the reverse updates. Any other combination
    ''' writes nothing, raises nothing and returns False. Success also writes a line to the log
    ''' under _pathApp\LOG\.
    ''' </summary>
    Public Function GravarDados()
        retorno = False
        Try
            Try
                ' Every SolarTextBox_ flagged MEUObrigatorio must be non-blank. The exception type
                ' raised here is not one of the inner catches, so it reaches the outer catch and
                ' shows under the "Erro." title.
                For Each caixa As Control In pnCadastros.Controls
                    If TypeOf caixa Is SolarTextBox_ Then
                        Dim card As SolarTextBox_
                        card = caixa

                        If card.MEUObrigatorio = True Then
                            If card.Text.Trim = "" Then
                                Throw New AdicionarCentroDeCustoExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                            End If
                        End If
                    End If
                Next
                ' A non-empty code shorter than 8 characters is rejected. For example, "8471301"
                ' (7 characters) fails and "84713012" passes. This exception also reaches the
                ' outer catch.
                If txtNCM.Text.Trim <> "" Then
                    If txtNCM.Text.Trim.Length < 8 Then
                        Throw New AdicionarMonofasicosExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                    End If
                End If
                Dim _up As String = ""

                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                    _IncluirNCM = New AdicionarNCMbo
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then

                    _AlterarNCM = New AlterarNCMBo
                    _up = txtNCM.Text.Trim
                    ' Val("") and non-numeric text give 0, so an update needs a loaded, numeric
                    ' code.
                    If Val(_up) = 0 Then
                        Throw New AlterarNCMExceptions("Você precisa selecionar antes um NCM CADASTRADO para prosserguir !!!.")
                    End If
                End If
                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                    retorno = _IncluirNCM.AdicionarNCM(txtNCM.Text.Trim,
                                                              txtNNCM.Text.Trim,
                                                              cboUN.Text.Trim,
                                                              cboPIS.Text.Trim.Left(2),
                                                              cboCOFINS.Text.Trim.Left(2))
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                    retorno = _AlterarNCM.AlterarNCM(txtNCM.Text.Trim,
                                                              txtNNCM.Text.Trim,
                                                              cboUN.Text.Trim,
                                                              cboPIS.Text.Trim.Left(2),
                                                              cboCOFINS.Text.Trim.Left(2))
                End If
                ' A False result from the business call becomes the matching exception, so the
                ' user gets a message. No log line is written in that case.
                If retorno = False Then
                    If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                        Throw New AdicionarNCMExceptions("Não conseguimos completar a operação !!!.")
                    ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                        Throw New AlterarNCMExceptions("Não conseguimos completar a operação !!!.")
                    End If

                Else
                    If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                        _log = New Key.LOG.KeyLog
                        ' The third argument to Log is built from the user code, the user name and
                        ' the short date passed through PreparaStringNFe.
                        Dim _cmd = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True, True)
                        msgLog = "Incluiu novo NCM " & txtNCM.Text.Trim & "--" & txtNNCM.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        _log.Log(_pathApp & "\LOG\", msgLog, _cmd)
                        _log = Nothing
                        GC.Collect()

                    ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                        _log = New Key.LOG.KeyLog
                        Dim _cmd = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True, True)
                        ' _up holds the code captured before the update call, so the log names the
                        ' record that was changed.
                        msgLog = "Alterou NCM " & _up & "-" & txtNNCM.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        _log.Log(_pathApp & "\LOG\", msgLog, _cmd)
                        _log = Nothing
                        GC.Collect()
                    End If
                End If
            Catch ex As AdicionarNCMExceptions
                frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, MsgIcons.Erro, MsgButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Catch ex As AlterarNCMExceptions
                frmModalGlobal = New MetroMessageBox("Tem que ter iniciado antes uma pesquisa.", ex.Message, MsgIcons.Erro, MsgButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MsgIcons.Critico, MsgButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Releases only the business object that the current mode created. The tags have not
            ' changed since the method started.
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                _IncluirNCM = Nothing
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                _AlterarNCM = Nothing
            End If
            GC.Collect()
        End Try
        Return retorno

    End Function

    ''' <summary>
    ''' Deletes the record whose code is in txtNCM and logs the deletion. The result is left in
    ''' retorno for btnExcluir_Click. A blank or zero code is refused before the business layer is
    ''' called.
    ''' </summary>
    Public Function ExcluirRegistro()
        retorno = False
        Try
            Try
                Dim _up As String = ""
                _up = txtNCM.Text.Trim
                If Val(_up) = 0 Then
                    Throw New ExcluirNCMExceptions("Você precisa selecionar antes um NCM CADASTRADO para prosserguir !!!.")
                End If
                _ExcluirNCM = New ExcluirNCMBo()
                retorno = _ExcluirNCM.ExcluirNCM(_up)
                If retorno = False Then
                    Throw New ExcluirNCMExceptions("Não conseguimos completar a operação !!!.")
                Else
                    _log = New Key.LOG.KeyLog
                    Dim _cmd = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True, True)
                    msgLog = "Excluiu NCM " & _up & "-" & txtNNCM.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, _cmd)
                    _log = Nothing
                    GC.Collect()
                End If
            Catch ex As ExcluirNCMExceptions
                frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, MsgIcons.Erro, MsgButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MsgIcons.Critico, MsgButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Chooses the label to show: lblMensagem when the list is empty, or a count of the results
    ''' otherwise.
    ''' </summary>
    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
            lblResult.Visible = False
            lblResult.Text = "Aguarde Carregando !!!"
        Else
            lblResult.Visible = True
            lblResult.Text = "Foram Encontrados " & lstResultado.Items.Count & " ,registro(s)."
            lblMensagem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The Down arrow moves from the search box into the results. Enter opens the selected item
    ''' just as a double-click does.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
            Exit Sub
        End If
        If e.KeyCode = Keys.Enter Then lstResultado_DoubleClick(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' A double-click loads the record fully (saltar defaults to True) and switches to the edit
    ''' tab.
    ''' </summary>
    Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim = "" Then
                Exit Sub
            End If
            Dim i As String = lstResultado.SelectedValue
            ObterDadosLinhaSelecionada(i)
        End If
    End Sub

    Private Sub lstResultado_Click(sender As Object, e As EventArgs) Handles lstResultado.Click
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim = "" Then
                Exit Sub
            End If
            ' A single click only previews the code on the search tab (saltar False).
            Dim i As Integer = lstResultado.SelectedValue
            ObterDadosLinhaSelecionada(i, False)
        End If
    End Sub

    ''' <summary>
    ''' Runs on key release so that browsing with the arrow keys keeps the preview in step with the
    ''' selection.
    ''' </summary>
    Private Sub lstResultado_KeyUp(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyUp
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim = "" Then
                Exit Sub
            End If
            Dim i As Integer = lstResultado.SelectedValue
            ObterDadosLinhaSelecionada(i, False)
        End If
    End Sub

    Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then lstResultado_DoubleClick(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Up Then
            ' Pressing Up on the first item returns focus to the search box with its text selected
            ' for retyping.
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If
    End Sub

    Private Sub frmNCM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Turns off the WinForms cross-thread access check for every control in the process.
        Control.CheckForIllegalCrossThreadCalls = False
        LimparControles(True, 0)
        ' usuario and DadosEmpresaLogada must be assigned before the form is shown. If the company
        ' data is missing, the catch falls back to showing only the version.
        lblUsuario.Text &= usuario.NUsuario.ToString
        Try
            Dim v As Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            v = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try
        ' Must run before any action button is clicked, because those handlers index row 0 of
        ' permissaoUsuario.
        ChecarPermissaoUsuarioModulo()
        tabNCM.SelectedIndex = 0
        fade_in()
        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' A one-shot timer: it disables itself and then focuses the search box, but only while the
    ''' search tab is active.
    ''' </summary>
    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        If tabNCM.SelectedIndex = 0 Then
            txtParametro.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' A one-shot timer that focuses the code field after edit mode is entered.
    ''' </summary>
    Private Sub tm2_Tick(sender As Object, e As EventArgs) Handles tm2.Tick
        tm2.Enabled = False
        txtNCM.Focus()
    End Sub

    ''' <summary>
    ''' Opacity takes the values 0, 0.5 and 1.0; the next step reaches 1.5, which exceeds 1.1 and
    ''' ends the loop, so the form finishes fully opaque.
    ''' </summary>
    Public Sub fade_in()
        '* Esta Cria o efeito do formulário ficar aparecendo aos poucos
        Dim d As Double = 0.0

        Do
            Me.Opacity = d
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            d = d + 0.5

        Loop While d <= 1.1

    End Sub

    ''' <summary>
    ''' Searches as the user types once the text reaches the configured minimum length. For example,
    ''' with Dados "3", typing "84" does not search but "847" does. Clearing the box also searches,
    ''' with an empty filter. If the key is absent, the minimum stays 0 and every change searches.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            Dim i As Integer = 0
            Dim s As String = "CHAVE = 61"
            Dim _dataView As New DataView(dtConfigGeral)
            _dataView.RowFilter = s
            If _dataView.Count > 0 Then
                ' The Dados text is implicitly converted to Integer here.
                i = _dataView.Item(0).Row("Dados").ToString
            End If
            If txtParametro.Text.Trim.Length >= i OrElse txtParametro.Text.Trim.Length = 0 Then Relaciona()
            ' Preselects the first result so keyboard navigation starts from a valid item.
            If lstResultado.Items.Count > 0 Then lstResultado.SetSelected(0, True)
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros",
                                            "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine &
                                            txtParametro.Text.Trim & vbNewLine &
                                            "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", MsgIcons.Erro, MsgButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub cboPIS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPIS_.SelectedIndexChanged
        ' Changing a filter combo or an option button sends focus back to the search box with its
        ' text selected.
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub cboCofins__SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCofins_.SelectedIndexChanged
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optNCM_Click(sender As Object, e As EventArgs) Handles optNCM.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optNNCM_Click(sender As Object, e As EventArgs) Handles optNNCM.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    ''' <summary>
    ''' Resets the form, locks the edit panel and reruns the search. The wait window is closed in
    ''' both the catch and the Finally, so it is closed even when a step throws.
    ''' </summary>
    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click
        Try
            Wait.BLL.Wait.Show("Aguarde preparando pesquisa...!")
            LimparControles(True, 0)
            pnCadastros.Enabled = False
            Relaciona()
            btnPesquisar.Tag = "sim"
            tabNCM.SelectedIndex = 0
            tm1.Enabled = True
            txtParametro.SelectAll()
            optNCM.Checked = True
        Catch ex As Exception
            Wait.BLL.Wait.Close()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        ' Deletion requires Permis04 to be true.
        If Not CBool(permissaoUsuario.Rows(0)("Permis04")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", MsgIcons.Erro, MsgButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", MsgIcons.Aviso, MsgButtons.OK, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        ' Only a DialogResult of No cancels; any other result goes on to delete.
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.No
                btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub
        End Select
        btnExcluir.Tag = "sim"
        If btnExcluir.Tag = "sim" Then
            ExcluirRegistro()
            ' After a successful delete the form is reset and the search rerun, so the removed
            ' record leaves the list.
            If retorno = True Then
                LimparControles(True, 0)
                Relaciona()
                txtParametro.Text = ""
                tabNCM.SelectedIndex = 0
                pnCadastros.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' A two-step button. The first click, with the Tag "nao", only unlocks the panel and relabels
    ''' the button Save. The second click saves through GravarDados, which uses the update branch
    ''' because btnNovo.Tag is still "nao".
    ''' </summary>
    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        If Not CBool(permissaoUsuario.Rows(0)("Permis03")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", MsgIcons.Erro, MsgButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        If btnEditar.Tag = "nao" Then
            btnEditar.Tag = "sim"
            tm2.Enabled = True
            pnCadastros.Enabled = True
            btnEditar.Text = "&Salvar"
            Exit Sub
        ElseIf btnEditar.Tag = "sim" Then
            GravarDados()
            If retorno = True Then
                btnEditar.Text = "&Editar"
                LimparControles(True, 0)
                pnCadastros.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        ' Creating a record requires Permis02. The first click clears the panel, opens the edit
        ' tab and sets the Tag that makes GravarDados insert. The second click saves.
        If Not CBool(permissaoUsuario.Rows(0)("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", MsgIcons.Erro, MsgButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If btnNovo.Tag = "nao" Then
            LimparControles(True, 1)
            btnNovo.Tag = "sim"
            pnCadastros.Enabled = True
            tm2.Enabled = True
            btnNovo.Text = "&Salvar"
            Exit Sub
        ElseIf btnNovo.Tag = "sim" Then
            GravarDados()
            If retorno = True Then
                ' On success, LimparControles resets the tags and the button captions, which ends
                ' create mode.
                LimparControles(True, 0)
                pnCadastros.Enabled = False
            End If
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Enter on the COFINS combo, the last edit field, moves focus to whichever button is in save
    ''' mode.
    ''' </summary>
    Private Sub cboCOFINS_KeyDown(sender As Object, e As KeyEventArgs) Handles cboCOFINS.KeyDown
        If e.KeyCode = Keys.Enter Then
            If btnNovo.Tag = "sim" Then
                btnNovo.Focus()
            ElseIf btnEditar.Tag = "sim" Then
                btnEditar.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Cancels any pending create or edit by resetting the tags and locking the panel.
    ''' </summary>
    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click
        LimparControles(True, 0)
        pnCadastros.Enabled = False
        btnNovo.Focus()
    End Sub


    ''' <summary>
    ''' Leaving either search filter combo reruns the search with the new PIS or COFINS filter.
    ''' </summary>
    Private Sub cboCofins__Leave(sender As Object, e As EventArgs) Handles cboCofins_.Leave
        Relaciona()
    End Sub

    ''' <summary>
    ''' These custom title-bar buttons replace the window frame: the first closes the form and the
    ''' second minimizes it.
    ''' </summary>
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub cboPIS__Leave(sender As Object, e As EventArgs) Handles cboPIS_.Leave
        Relaciona()
    End Sub

End Class
