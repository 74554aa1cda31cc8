' Lets the user get past a block on a document in one of two ways: an administrator types
' credentials on the spot, or a remote approval request is sent and the form waits for an answer.
' In release mode, leaving the user field checks that the user is an admin. Leaving the password
' field then authenticates and clears the Bloqueado flag that the save button requires. In request
' mode, the save button inserts a request, polls its status once a second for about a minute, and
' then marks it expired or applies the returned decision. Outcomes go through the shared LIBERADO
' flag, and each finished path hides the form rather than closing it.
Imports Loguin.BLL
Imports Solar.Core
Imports System.Windows
Imports Loguin.Entidades
Imports System.Reflection
Imports Key.Entidades
Imports System.Data.SqlClient
Imports System.Environment
Imports Key.EmpresaBLL
Imports Extencoes_Solar
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Wait.BLL

Public Class frmPedidoLiberacao

#Region "FORMS"
    ''' <summary>
    ''' One field is reused for every message dialog. Each use replaces it with a new
    ''' MetroMessageBox and shows it modally, so the handler pauses until the user dismisses it.
    ''' </summary>
    Dim frmModalGlobal As New Form
#End Region

#Region "BOOLEANS"
    Private _looOut As Boolean
    Private retorno As Boolean
    Private blUsouNumero As Boolean = False
    Public temDados As Boolean = False
#End Region

#Region "CLASSES"
    ''' <summary>
    ''' Starts True, and only txtSenha_Leave sets it False, after an admin authenticates with a
    ''' password. In release mode btnGravar refuses to continue while it is True. Leaving the
    ''' password field again with bad credentials sets it back to True.
    ''' </summary>
    Private Bloqueado As Boolean = True
    Private msgLog As String = String.Empty


    ''' <summary>
    ''' Request key built right after a request is inserted. Polling, the expiry update and the
    ''' approval update all look up the request by this same string.
    ''' </summary>
    Private _controle As String = String.Empty

    ''' <summary>
    ''' Counts the seconds spent polling. The wait loop runs while it is below 60, and the expiry
    ''' path sets it back to 0.
    ''' </summary>
    Private Tempo As Integer = 0
#End Region

#Region "OBJETOS"
    Private dtPessoa As New DataTable
    Private _loguinBo As LoguinBO

    Private _AlterarSolicitBo As Vendas.BLL.AlterarSolicitBo
    Private _AdicionarSolicit As Vendas.BLL.AdicionarSolicitBo
    Private _ObterStatusSolicit As Vendas.BLL.ObterStatusSolicitBo
#End Region

#Region "VARIAVEIS PUBLICAS"
    ''' <summary>
    ''' Only read here: Load copies it into txtMotivo, so it has to be set before the form is shown.
    ''' </summary>
    Public Shared MotivoBloqueio As String
    ''' <summary>
    ''' Document reference passed unchanged to every request inserted by btnGravar.
    ''' </summary>
    Public Shared _Doc As String

    ''' <summary>
    ''' Shared outcome flag written by the password check and by both save paths, so it can be read
    ''' after the form hides itself.
    ''' </summary>
    Public Shared LIBERADO As Boolean = False
    Public executavelUninfe As String

    Public _pathApp As String
    Public LinhaConexao As String

    ''' <summary>
    ''' Load appends NUsuario from this object to lblUsuario, so it must already be assigned before
    ''' the form loads. Both Leave handlers later replace it with the looked-up user.
    ''' </summary>
    Public usuario As Key_Usuario

    Public DadosEmpresaLogada As Key_Empresa

    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    '>>> DADOS DA EMPRESA SELECIONADA
    Public Shared deolhonoimposto As String
    Public Shared validadeSenha As ValidadeSenha
    Public Shared ObterDadosEmpresaLogada As ObtemDadosEmpresaLogadaBo

#End Region

#Region " CONTROLES "



#Region "PONTEIROS ROEDOR"
    ''' <summary>
    ''' Drag state shared by the picture, label and menu-bar mouse handlers, so a drag started on
    ''' one control moves the window as long as the button is held.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer
#End Region

#End Region

#Region "PONTEIROS DO FORM SOLARPICTUREBOX1"

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Keeps the grab offset constant while dragging. With an offset of 200 and the cursor moving
    ''' to X=520, Left becomes 320, so the window follows the cursor without jumping.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Stores the cursor's distance from the window's top-left corner. For example, a cursor at
        ' X=500 over a window with Left=300 gives mousex=200.
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

#End Region

#Region "PONTEIROS DO FORM LABEL 1"

    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

#End Region

#Region "PONTEIROS DO FORM LABEL 2"

    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

#End Region

    '----------------------------------------------
    ' Rotinas Normais
    '----------------------------------------------

#Region "APARENCIA"
    ''' <summary>
    ''' Raises the opacity in steps of 0.5 with a 2 ms pause each: 0, 0.5, then 1.0. The next value,
    ''' 1.5, exceeds 1.1 and ends the loop. Refresh forces each step to paint, because the loop
    ''' blocks the UI thread.
    ''' </summary>
    Public Sub fade_in()
        Dim opac As Double = 0
        Do While opac <= 1.1
            Me.Opacity = opac
            Me.Refresh()
            Threading.Thread.Sleep(2)
            opac += 0.5
        Loop
    End Sub
#End Region

#Region "PONTEIROS TECLADO"

#Region "Txt MotivoK"
    ''' <summary>
    ''' When Enter is pressed in the reason box, PassaFoco points at the user field in release mode
    ''' and at the save button in request mode. In request mode no credentials are typed.
    ''' </summary>
    Private Sub txtMotivo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMotivo.KeyDown
        If e.KeyCode = Keys.Enter Then

            If optLiberar.Checked Then
                txtMotivo.PassaFoco = txtUsuario
            Else
                txtMotivo.PassaFoco = btnGravar
            End If
        End If
    End Sub

#End Region

#End Region


#Region "TIMERS"
    ''' <summary>
    ''' One-shot timer enabled at the end of Load. It disables itself and moves focus to the user
    ''' field after the form has appeared.
    ''' </summary>
    Private Sub tm1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        Me.txtUsuario.Focus()
    End Sub

#Region "txtUsuario"
    ''' <summary>
    ''' Checks only that the typed user exists and is an admin. Password authentication and clearing
    ''' Bloqueado happen later in txtSenha_Leave. An empty field is ignored, so tabbing through
    ''' without typing shows no error.
    ''' </summary>
    Private Sub txtUsuario_Leave(sender As Object, e As EventArgs) Handles txtUsuario.Leave
        If txtUsuario.Text.Trim = "" Then
            Exit Sub
        End If

        validadeSenha = New ValidadeSenha
        usuario = New Key_Usuario
        Try
            _loguinBo = New LoguinBO
            DadosEmpresaLogada = New Key_Empresa

            Dim Cusuario As String
            Cusuario = txtUsuario.Text.Trim

            Try

                ' The lookup gets an empty password and 0 here, so only the user record is fetched
                ' for the admin check.
                usuario = _loguinBo.ObterUsuarioParaLogar(Cusuario, "", 0)

                ' If the lookup returns Nothing, the admin check is skipped and the code falls
                ' through to unlocking the fields.
                If Not IsNothing(usuario) Then
                    If Not usuario.Admin Then
                        frmModalGlobal = New MetroMessageBox("Usuário não autorizado.!", "O Usuário : " & txtUsuario.Text.Trim & ", não tem permissões suficientes para seguir com a liberação.", MetroMessageBoxIcon.Error,
                                                           MetroMessageBoxButtons.OK, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()

                        txtUsuario.Focus()
                        txtUsuario.SelectAll()
                        Exit Sub
                    End If
                End If
                ' Both credential fields are unlocked once the user passes, so the password can be
                ' typed next.
                txtUsuario.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Desbloqueado
                txtSenha.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Desbloqueado

            Catch ex As UsuarioNaoCadastradoException
                frmModalGlobal = New MetroMessageBox("Erro de Autenticação.!", "Usuário não encontrado !!!", MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtUsuario.Focus()
                txtUsuario.SelectAll()

            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro de Autenticação.!", "Ocorreu um erro inesperado, favor consultar o administrador do sistema !!!", MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()


            End Try

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro .!", ex.Message, MetroMessageBoxIcon.Warning, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try
    End Sub

#End Region


#Region "Gravar"

    ''' <summary>
    ''' Saves the request in one of two modes. Release mode records a self-release by the
    ''' authenticated admin and hides the form. Request mode inserts a pending request, waits for a
    ''' remote decision and applies it. A reason is always required first.
    ''' </summary>
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click

        If txtMotivo.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Preste Mais Atenção !!!", "Precisa mesmo ter um MOTIVO para pedir uma Liberação !!!", MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtMotivo.Focus()
            Exit Sub
        Else
            Dim dtPermissao As New DataTable

            'Se foi digitada uma senha ou autorização a frente do Usuário, Vamos avaliar
            If optLiberar.Checked Then
                ' Bloqueado is cleared only by a successful admin password check, so typing a user
                ' name alone is not enough to release.
                If Bloqueado Then
                    frmModalGlobal = New MetroMessageBox("Não será possível PROSSEGUIR !!!", "Usuário sem níveis de permissões para completar o processo !!!", MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Exit Sub
                Else

                    'Tenho que adicionar o Vendedor Bloqueado
                    Try
                        _AdicionarSolicit = New Vendas.BLL.AdicionarSolicitBo
                        ' Records the release with the authenticated admin's code, name and Senha,
                        ' a fixed note saying the admin released it personally, the document, True
                        ' as the flag, and the Windows user name.
                        LIBERADO = _AdicionarSolicit.AdicionarSolicit(usuario.CUsuario, usuario.NUsuario, usuario.Senha, "&Liberar", txtMotivo.Text.Trim, "EU MESMO LIBEREI ESTE BLOQUEIO COM MINHA SENHA", _Doc, True, Environment.UserName)
                        If Not LIBERADO Then
                            Throw New Vendas.BLL.AdicionarSolicitExceptions
                        End If
                    Catch ex As Exception
                        Throw New Vendas.BLL.AdicionarSolicitExceptions
                    End Try

                    ' The form is hidden rather than closed, so the shared LIBERADO value stays
                    ' readable after the dialog returns.
                    LIBERADO = True
                    Me.Hide()
                End If
            Else
                If optPedir.Checked Then


                    'Tenho que adicionar o Vendedor Bloqueado
                    Try
                        Try

                            _AdicionarSolicit = New Vendas.BLL.AdicionarSolicitBo
                            ' The request is inserted with no approver data (0 and empty strings)
                            ' and False as the flag, unlike the self-release call above.
                            LIBERADO = _AdicionarSolicit.AdicionarSolicit(0, "", "", "&PEDIR LIBERAÇÃO", txtMotivo.Text.Trim,
                                                                          "", _Doc, False, Environment.UserName)

                            ' The key is built from the last control number the insert object
                            ' reports, prefixed with CO and passed through ZeroFill with width 6.
                            ' The loop below polls with this key.
                            _controle = "CO" & ExtencaoSolar.ZeroFill(_AdicionarSolicit._UltimoControle.ToString, 6)

                            If Not LIBERADO Then
                                Throw New Vendas.BLL.AdicionarSolicitExceptions
                            Else
                                ' A successful insert only means the request exists, not that it
                                ' was approved. LIBERADO is reset so only the polling result can
                                ' make it True.
                                LIBERADO = False
                            End If

                        Catch Ex As Vendas.BLL.AdicionarSolicitExceptions
                            frmModalGlobal = New MetroMessageBox("Erro Inesperado!!!.", Ex.Message, MetroMessageBoxIcon.Warning, MetroMessageBoxButtons.OK, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End Try
                    Finally
                        ' The insert object is dropped whether or not the insert failed, and the
                        ' code always continues into the wait loop.
                        _AdicionarSolicit = Nothing
                        GC.Collect()
                    End Try

                    '*******************************************************************************************
                    'Tenho que atrasar o processo e não permitir que o Usuário erre caso o Administrador Demore

                    Wait.BLL.Wait.Show("Aguarde !!!Um pedido de liberação foi solicitado e o sistema ficatá aguardando um retorno por 1 minuto até este pedido EXPIRAR." & vbNewLine &
                              "Deverá existir UM USUÁRIO com permissões LOGADO para fazer esta LIBERAÇÃO.")

                    _ObterStatusSolicit = New Vendas.BLL.ObterStatusSolicitBo

                    ' Each pass queries the request status and then sleeps for one second. About
                    ' 60 passes give the one-minute window announced in the wait message.
                    While Tempo < 60
                        ' DoEvents keeps the form and the wait message painting while the loop
                        ' runs on the UI thread.
                        Application.DoEvents()
                        If Tempo >= 60 Then

                            _ObterStatusSolicit = Nothing
                            GC.Collect()

                            LIBERADO = False
                            Exit While
                        End If

                        Dim _temDados As Boolean = False
                        ' Polls the request by its key. A Nothing result or an empty table counts
                        ' as no answer yet, and waiting continues.
                        dtPermissao = _ObterStatusSolicit.ObterStatusSolicit(_controle)

                        If dtPermissao Is Nothing Then
                            _temDados = False
                        Else
                            If dtPermissao.Rows.Count > 0 Then
                                ' Only the first row's Status column decides the outcome. A value
                                ' that converts to True ends the wait and sends the code to the
                                ' decision branch.
                                _temDados = CBool(dtPermissao.Rows(0).Item("Status"))
                            End If
                        End If

                        LIBERADO = _temDados

                        If LIBERADO Then

                            _ObterStatusSolicit = Nothing
                            GC.Collect()

                            Exit While
                        End If

                        Application.DoEvents()
                        ' Sleeping blocks the UI thread, which is why DoEvents is called both
                        ' before and after it.
                        Threading.Thread.Sleep(1000)

                        Tempo += 1
                    End While

                    '*******************************************************************************************
                    If LIBERADO = False Then

                        ' Expiry path: the request is marked expired so it is no longer pending,
                        ' and any failure shows its own dialog first.
                        Try
                            Try

                                _AlterarSolicitBo = New Vendas.BLL.AlterarSolicitBo
                                ' Records the expiry with a fixed note and empty approver fields,
                                ' because no one answered within the time limit.
                                Dim retorno As Boolean = _AlterarSolicitBo.AlterarSolicit(_controle, "&EXPIRADO", True, "O TEMPO LIMITE FOI ATINGIDO E A SOLICITAÇÃO EXPIROU.", "", "", "")

                                If Not retorno Then
                                    Throw New Vendas.BLL.AlterarSolicitExceptions
                                End If

                            Catch Ex As Vendas.BLL.AlterarSolicitExceptions
                                Me.Hide()

                                Wait.BLL.Wait.Close()

                                retorno = False

                                frmModalGlobal = New MetroMessageBox("Não conseguimos concluir a operação.", "Por algum motivo o sistema não foi capaz de alterar o STATUS do Controle : " & _controle, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            Catch ex As Exception
                                Me.Hide()

                                Wait.BLL.Wait.Close()

                                retorno = False

                                frmModalGlobal = New MetroMessageBox("Erro Inesperado!!!.", ex.Message, MetroMessageBoxIcon.Warning, MetroMessageBoxButtons.OK, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End Try
                        Finally
                            ' This Finally runs after success or either error, so the expired
                            ' message always appears last. Tempo returns to 0, so the next request
                            ' gets a full minute.
                            _ObterStatusSolicit = Nothing
                            _AlterarSolicitBo = Nothing
                            GC.Collect()
                            Me.Hide()
                            Wait.BLL.Wait.Close()

                            retorno = False
                            Tempo = 0
                            frmModalGlobal = New MetroMessageBox("Não será possível PROSSEGUIR !!!", "Este pedido de Liberação EXPIROU !!!" & vbNewLine & "Tente novamente.", MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End Try
                    Else

                        'SE CHEGOU ATÉ AQUI É PORQUE ACHOU ALGUEM DISPOSTO A LIBERAR O USUÁRIO

                        Try
                            Try
                                'VAMOS VERIFICAR O QUE FOI RETORNADO PELO SERVIDOR

                                Dim TipoRecado = dtPermissao.Rows(0)("TipoRecado").ToString.Trim
                                ' A true Status means an administrator has answered. TipoRecado,
                                ' read just above, says whether the request was released or
                                ' refused.
                                _AlterarSolicitBo = New Vendas.BLL.AlterarSolicitBo
                                Dim retorno As Boolean = False

                                ' Released: the answer is recorded on the request using the
                                ' approver's CUsuario, NUsuario and Senha taken from the returned
                                ' row.
                                If TipoRecado = "&LIBERADO" Then
                                    Me.Hide()
                                    Wait.BLL.Wait.Close()
                                    retorno = False
                                    LIBERADO = retorno
                                    retorno = _AlterarSolicitBo.AlterarSolicit(_controle, "&LIBERADO", True, "OPERAÇÃO LIBERADA PELO DEPARTAMENTO ADMINISTRATIVO.", dtPermissao.Rows(0)("CUsuario").ToString.Trim, dtPermissao.Rows(0)("NUsuario").ToString.Trim, dtPermissao.Rows(0)("Senha").ToString.Trim)

                                Else
                                    Me.Hide()
                                    Wait.BLL.Wait.Close()
                                    retorno = False
                                    LIBERADO = retorno

                                    ' Any other answer is treated as a refusal, and the
                                    ' administrator's Obs text becomes the message shown to the
                                    ' user.
                                    TipoRecado = dtPermissao.Rows(0)("Obs").ToString.Trim

                                    If TipoRecado.Trim = "" Then
                                        TipoRecado = "O ADMINISTRADOR NÃO OPTOU POR DEIXAR JUSTIFICATIVA."
                                    End If

                                End If

                                ' A refusal always leaves retorno False, so it is raised as an
                                ' exception carrying the reason. The catch below shows it. For
                                ' example, a refusal with empty Obs shows the default text that no
                                ' justification was left.
                                If Not retorno Then
                                    LIBERADO = retorno
                                    Throw New Vendas.BLL.AlterarSolicitExceptions(TipoRecado)
                                End If

                            Catch ex As Exception
                                LIBERADO = False
                                frmModalGlobal = New MetroMessageBox("Retorno Inesperado!!!.", ex.Message, MetroMessageBoxIcon.Warning, MetroMessageBoxButtons.OK, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End Try
                        Finally
                            ' The wait message is closed and the form hidden on every outcome of
                            ' the decision branch.
                            Wait.BLL.Wait.Close()
                            Me.Hide()
                        End Try
                    End If

                End If
            End If
        End If
    End Sub
#End Region
#End Region

#Region "LOAD"
    ''' <summary>
    ''' Setup before the user acts. It fades the form in, shows the user and company in the labels,
    ''' copies the shared reason, selects release mode and starts the focus timer.
    ''' </summary>
    Private Sub frmPedidoLiberacao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CheckForIllegalCrossThreadCalls = False
        fade_in()
        ' Fails if usuario was not assigned before the form was shown.
        Me.lblUsuario.Text += usuario.NUsuario.ToString

        Try
            Dim Versao As Version = My.Application.Info.Version
            ' If company data is missing and this line throws, the catch below still shows the
            ' version alone.
            Me.lblVersao.Text = "Versão:  " & Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant

            Versao = Nothing

        Catch ex As Exception
            Me.lblVersao.Text = "Versão:  " & Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try
        Me.txtMotivo.Text = MotivoBloqueio
        ' Release mode is the default, so the credential fields start usable and Enter in the
        ' reason box leads to the user field.
        Me.optLiberar.Checked = True
        ' Focus is moved by the timer rather than here, letting the form finish showing first.
        tm1.Enabled = True
    End Sub
#End Region

#Region "NSCONTROLBUTTONS"

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs)
        LIBERADO = False
    End Sub

    ''' <summary>
    ''' Closes the form and leaves LIBERADO as the last handler set it.
    ''' </summary>
    Private Sub NsControlButton1_Click_1(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
#End Region


    Private Sub optPedir_CheckedChanged(sender As Object, e As EventArgs) Handles optPedir.CheckedChanged

    End Sub

    ''' <summary>
    ''' In request mode nobody types credentials, so both fields are locked against typing.
    ''' Otherwise they are unlocked.
    ''' </summary>
    Private Sub optPedir_Click(sender As Object, e As EventArgs) Handles optPedir.Click
        If optPedir.Checked Then
            txtUsuario.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Bloqueado
            txtSenha.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Else
            txtUsuario.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Desbloqueado
            txtSenha.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        End If
    End Sub

    ''' <summary>
    ''' Choosing release mode always unlocks both credential fields and sends focus to the user
    ''' field.
    ''' </summary>
    Private Sub optLiberar_Click(sender As Object, e As EventArgs) Handles optLiberar.Click
        txtUsuario.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        txtSenha.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Desbloqueado
        txtUsuario.Focus()
    End Sub

    ''' <summary>
    ''' Authenticates the typed user and password. Only an existing admin clears Bloqueado and sets
    ''' LIBERADO True. An empty password field is ignored.
    ''' </summary>
    Private Sub txtSenha_Leave(sender As Object, e As EventArgs) Handles txtSenha.Leave

        If txtSenha.Text.Trim = "" Then Exit Sub

        usuario = New Key_Usuario
        permissaoUsuario = New DataTable
        ' usuario and Bloqueado are reset before checking, so a failed attempt withdraws any
        ' earlier success.
        Bloqueado = True
        Dim dt As New DataTable

        Try
            _loguinBo = New LoguinBO


            Dim Cusuario As String
            Dim CSenha As String

            Cusuario = txtUsuario.Text.Trim
            ' The typed password is encrypted with EncryptINI and a fixed key before the lookup,
            ' so the login lookup receives the encrypted text, not the typed one.
            CSenha = ExtencaoSolar.EncryptINI(txtSenha.Text.ToString, "SamplepassWord")

            Try

                usuario = _loguinBo.ObterUsuarioParaLogar(Cusuario, CSenha, 0)
                ' A user code of 0 or a non-admin user is refused. The exception raised here is
                ' caught immediately below to show the message.
                If usuario.CUsuario = 0 OrElse Not usuario.Admin Then 'Sem Permissão para o Sistema
                    LIBERADO = False
                    txtSenha.Focus()
                    txtSenha.SelectAll()
                    Throw New SemPermissoesParaOUsuarioNaoCadastradoException
                Else
                    ' These are the only lines in the form that clear Bloqueado, which is what
                    ' btnGravar checks in release mode.
                    LIBERADO = True
                    Bloqueado = False
                End If

            Catch ex As SemPermissoesParaOUsuarioNaoCadastradoException

                ' Insufficient permission: the password is reselected so another admin's password
                ' can be tried.
                frmModalGlobal = New MetroMessageBox("Erro de Autenticação.!", "Usuário sem níveis de permissões para completar a autenticação !!!", MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtSenha.Focus()
                txtSenha.SelectAll()
            Catch ex As UsuarioNaoCadastradoException
                ' Unknown user or wrong password: focus returns to the user field, since either
                ' value may be the wrong one.
                frmModalGlobal = New MetroMessageBox("Erro de Autenticação.!", "Usuário ou Senha incorretos !!!", MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtUsuario.Focus()
                txtUsuario.SelectAll()
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro de Autenticação..!", "Ocorreu um erro inesperado, favor consultar o administrador do sistema !!!", MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtSenha.Focus()

            End Try

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.!", ex.Message, MetroMessageBoxIcon.Warning, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try
    End Sub
End Class
