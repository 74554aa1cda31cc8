' Runs a borderless dialog that either releases a blocked operation with an administrator's
' credentials or files a release request and waits for another user to answer it. In release mode,
' leaving the user and password boxes looks the user up, checks the Admin flag and clears
' Bloqueado. btnGravar_Click then records the release through AdicionarSolicitBo. In request mode
' it records a request, builds a control code from the new record number and polls
' ObterStatusSolicitBo once a second for up to 60 seconds. It then marks the request as expired or
' released through AlterarSolicitBo. The caller reads LIBERADO after the form hides itself.
Imports Loguin.Entidades
Imports Loguin.BLL

Imports Key.Entidades
Imports Key.BLL
Imports Key.EmpresaBLL
Imports Cadastro.BLL
Imports VIew.Cadastros
Imports Extencoes_Solar.Solar.Extencao
Imports Key.LOG
Imports Vendas.BLL
Imports Solar.Core

Public Class frmPedidoLiberacao
#Region "Move Janela"

    ''' <summary>
    ''' Drag state shared by the picture box, label and menu bar handlers; mousex and mousey hold
    ''' the cursor's offset from the form's top-left corner, taken when the button is pressed.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = (MousePosition.X - mousex)
            Me.Top = (MousePosition.Y - mousey)
        End If
    End Sub

    ''' <summary>
    ''' Example: with the form at Left 100 and the cursor at X 250, the offset is 150; moving the
    ''' cursor to X 300 then puts the form at Left 150, so the grab point stays under the cursor.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag logic as the picture box, so the label can also be used to move the window.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = (MousePosition.X - mousex)
            Me.Top = (MousePosition.Y - mousey)
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    ''' <summary>
    ''' The menu bar uses the same shared drag state as the picture box and label.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = (MousePosition.X - mousex)
            Me.Top = (MousePosition.Y - mousey)
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub
#End Region

#Region "vars"

    ''' <summary>
    ''' Each message box is created into this one field and shown modally, so only the most recent
    ''' dialog is referenced.
    ''' </summary>
    Private frmModalGlobal As Form = New Form
    Private _looOut As Boolean
    Private retorno As Boolean
    Private blUsouNumero As Boolean = False
    Public temDados As Boolean = False 'VARIAVEL VERIFICA SE JA TEM DADOS.. 
    ''' <summary>
    ''' Starts True and is cleared only in txtSenha_Leave after a matching admin login;
    ''' btnGravar_Click refuses a direct release while it is still True.
    ''' </summary>
    Private Bloqueado As Boolean = True
    Private usarSaldoHistoricodeCaixa As Boolean
    Private filtro As String
    Private msgLog As String = String.Empty
    ''' <summary>
    ''' Control code of the request filed in request mode; the same string is used to poll its
    ''' status and later to mark it expired or released.
    ''' </summary>
    Private _controle As String = String.Empty

    ''' <summary>
    ''' Seconds already spent polling; it is reset to 0 only after a request expires.
    ''' </summary>
    Private Tempo As Integer = 0

    Private dtPessoa As New DataTable
    Private dv As New DataView
    Private oFormPessoa As frmConsultaPessoas
    Private _loguinBo As LoguinBO
    Private _log As KeyLog
    Private _DadosChave As ObterValorChaveConfigBo
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Private _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Private _AlterarSolicitBo As AlterarSolicitBo
    Private _AdicionarSolicit As AdicionarSolicitBo
    Private _ObterStatusSolicit As ObterStatusSolicitBo

    ''' <summary>
    ''' Shared values the caller sets before showing the form: MotivoBloqueio pre-fills the reason
    ''' box and _Doc is sent with every request that is recorded.
    ''' </summary>
    Public Shared MotivoBloqueio As String
    Public Shared _Doc As String

#End Region

#Region "Propriedades Publicas"

    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

    Public Shared deolhonoimposto As String
    Public Shared validadeSenha As Loguin.Entidades.ValidadeSenha
    Public Shared ObterDadosEmpresaLogada As Key.EmpresaBLL.ObtemDadosEmpresaLogadaBo

    ''' <summary>
    ''' Result read by the caller once the form hides: True only after a recorded direct release, or
    ''' after a request that was answered as released.
    ''' </summary>
    Public LIBERADO As Boolean = False
#End Region

    ''' <summary>
    ''' Opacity steps through 0, 0.5, 1.0 and 1.5 with about 2 ms between steps; the loop ends once
    ''' the counter passes 1.1, which takes four passes.
    ''' </summary>
    Public Sub fade_in()
        Dim iCalmo As Double = 0.0
        Do
            Me.Opacity = iCalmo
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            iCalmo += 0.5
        Loop Until iCalmo > 1.1
    End Sub

    ''' <summary>
    ''' Enter moves focus to the user box when releasing directly, because credentials come next; in
    ''' request mode it goes straight to the save button.
    ''' </summary>
    Private Sub txtMotivo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMotivo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If optLiberar.Checked Then
                Me.txtMotivo.PassaFoco = Me.txtUsuario
            Else
                Me.txtMotivo.PassaFoco = Me.btnGravar
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the typing-block option on the user and password boxes to Nao while the request option
    ''' is checked, and to Sim otherwise.
    ''' </summary>
    Private Sub optPedir_click(sender As Object, e As EventArgs) Handles optPedir.Click
        If Me.optPedir.Checked Then
            Me.txtUsuario.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
            Me.txtSenha.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Else
            Me.txtUsuario.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
            Me.txtSenha.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        End If

    End Sub

    ''' <summary>
    ''' Sets the typing-block option on both credential boxes to Sim and sends focus back to the
    ''' user box.
    ''' </summary>
    Private Sub optLiberar_click(sender As Object, e As EventArgs) Handles optLiberar.Click
        Me.txtUsuario.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtSenha.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim

        Me.txtUsuario.Focus()

    End Sub

    ''' <summary>
    ''' One-shot timer started at the end of Load; it switches itself off and focuses the user box
    ''' once the form is up.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        Me.txtUsuario.Focus()


    End Sub

    ''' <summary>
    ''' First credential step: looks up the typed user name to reject non-admin users early, before
    ''' any password is typed.
    ''' </summary>
    Private Sub txtUsuario_Leave(sender As Object, e As EventArgs) Handles txtUsuario.Leave
        If Me.txtUsuario.Text.Trim <> "" Then
            validadeSenha = New Loguin.Entidades.ValidadeSenha
            usuario = New Loguin.Entidades.Key_Usuario
            Try
                _loguinBo = New LoguinBO
                DadosEmpresaLogada = New Key.Entidades.Key_Empresa
                Dim _valor As String = Me.txtUsuario.Text.Trim
                Try
                    ' An empty password and 0 are passed, so this call only finds the user; the
                    ' password is checked later in txtSenha_Leave.
                    usuario = _loguinBo.ObterUsuarioParaLogar(_valor, "", 0)

                    If usuario Is Nothing = False Then
                        If usuario.Admin = False Then
                            frmModalGlobal = New MetroMessageBox("Usuário não autorizado.!", "O Usuário : " & Me.txtUsuario.Text.Trim & ", não tem permissões suficientes para seguir com a liberação.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        End If
                    End If

                    ' Reached for a found admin user, and also when the lookup returns Nothing;
                    ' both boxes get the typing-block option Sim.
                    Me.txtUsuario.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
                    Me.txtSenha.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
                Catch ex As UsuarioNaoCadastradoException
                    frmModalGlobal = New MetroMessageBox("Erro de Autenticação.!", "Usuário não encontrado !!!", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Exit Sub
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro de Autenticação.!", "Ocorreu um erro inesperado, favor consultar o administrador do sistema !!!", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro .!", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' A reason is required in both modes. After that the handler either records a direct release
    ''' or runs the request-and-wait cycle.
    ''' </summary>
    Private Sub btnGravar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGravar.Click

        If Me.txtMotivo.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Preste Mais Atenção !!!", "Precisa mesmo ter um MOTIVO para pedir uma Liberação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Me.txtMotivo.Focus()
            Exit Sub
        End If

        Dim dtStatusSolicit As New DataTable

        ' A direct release needs a loaded admin user and Bloqueado cleared by a successful
        ' password check.
        If Me.optLiberar.Checked Then
            'LIBERANDO A OPERAÇÃO

            If usuario Is Nothing OrElse usuario.Admin = False Then
                frmModalGlobal = New MetroMessageBox("Usuário não autorizado.!", "O Usuário : " & Me.txtUsuario.Text.Trim & ", não tem permissões suficientes para seguir com a liberação.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If

            If Bloqueado = True Then
                frmModalGlobal = New MetroMessageBox("Não será possível PROSSEGUIR !!!", "Usuário sem níveis de permissões para completar o processo !!!", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            Else
                Try
                    _AdicionarSolicit = New AdicionarSolicitBo
                    ' Records the release under the admin's own code, name and password with the
                    ' "&Liberar" type. A False result or any error leaves the handler as
                    ' AdicionarSolicitExceptions, so the form stays open.
                    LIBERADO = _AdicionarSolicit.AdicionarSolicit(usuario.CUsuario, usuario.NUsuario, usuario.Senha, "&Liberar", Me.txtMotivo.Text.Trim, "EU MESMO LIBEREI ESTE BLOQUEIO COM MINHA SENHA", _Doc, True, Environment.UserName)
                    If LIBERADO Then
                        LIBERADO = True
                    Else
                        Throw New AdicionarSolicitExceptions

                    End If
                Catch ex As Exception
                    Throw New AdicionarSolicitExceptions
                End Try
                LIBERADO = True
                Me.Hide()
            End If

        Else
            ' Request mode: no credentials are sent (code 0, empty name and password), and the
            ' request is stored with the type "&PEDIR LIBERAÇÃO".
            If Me.optPedir.Checked Then
                'Pedindo LIBERAÇÃO ... 
                Try
                    _AdicionarSolicit = New AdicionarSolicitBo
                    LIBERADO = _AdicionarSolicit.AdicionarSolicit(0, "", "", "&PEDIR LIBERAÇÃO", Me.txtMotivo.Text.Trim, "", _Doc, False, Environment.UserName)
                    ' _UltimoControle is read here, before the Finally block clears
                    ' _AdicionarSolicit, and turned into "CO" plus the number passed through
                    ' ZeroFill with width 6.
                    _controle = "CO" & ZeroFill(_AdicionarSolicit._UltimoControle.ToString, 6)
                    If LIBERADO Then
                        ' A True result only means the request was stored, so LIBERADO goes back
                        ' to False until someone answers it.
                        LIBERADO = False

                    Else
                        Throw New AdicionarSolicitExceptions

                    End If
                Catch ex As AdicionarSolicitExceptions
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado!!!.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Exit Sub
                Finally
                    ' Runs on both success and failure; on failure the Exit Sub in the Catch still
                    ' passes through here before leaving.
                    _AdicionarSolicit = Nothing
                    GC.Collect()
                End Try
                'Procurando se há um alguém para LIBERAR .. 
                Wait.BLL.Wait.Show("Aguarde !!!Um pedido de liberação foi solicitado e o sistema ficatá aguardando um retorno por 1 minuto até este pedido EXPIRAR." & vbNewLine & "Deverá existir UM USUÁRIO com permissões LOGADO para fazer esta LIBERAÇÃO.")


                _ObterStatusSolicit = New ObterStatusSolicitBo

                ' Each pass checks the status once, keeps the UI responsive with DoEvents and
                ' sleeps 1000 ms, so 60 passes give the one-minute window shown in the wait
                ' message.
                Do Until Tempo >= 60
                    Application.DoEvents()
                    If Tempo >= 60 Then
                        _ObterStatusSolicit = Nothing
                        GC.Collect()
                        LIBERADO = False
                        Exit Do
                    End If
                    Dim bLiberardo As Boolean = False
                    Try
                        ' A query error, a Nothing table or an empty table all count as "not
                        ' released yet" for this pass, and polling continues.
                        dtStatusSolicit = _ObterStatusSolicit.ObterStatusSolicit(_controle)
                        If dtStatusSolicit Is Nothing Then
                            bLiberardo = False
                        Else

                            If dtStatusSolicit.Rows.Count > 0 Then
                                ' Only the first row's Status column decides the outcome; CBool
                                ' turns it into the released flag.
                                bLiberardo = CBool(dtStatusSolicit.Rows(0)("Status"))
                            End If
                        End If
                    Catch ex As Exception
                    End Try

                    LIBERADO = bLiberardo

                    If LIBERADO Then
                        _ObterStatusSolicit = Nothing
                        GC.Collect()
                        Exit Do
                    End If

                    Application.DoEvents()
                    System.Threading.Thread.Sleep(1000)
                    Tempo += 1
                Loop

                ' Time ran out: the stored request is switched to "&EXPIRADO" so it can no longer
                ' be answered.
                If LIBERADO = False Then
                    'Encerrei o tempo e não LIBEROU .. 
                    Try

                        _AlterarSolicitBo = New AlterarSolicitBo

                        ' A False result is turned into AlterarSolicitExceptions so that it gets
                        ' the same error message as a failed call.
                        Dim FoiAlterada As Boolean = _AlterarSolicitBo.AlterarSolicit(_controle, "&EXPIRADO", True, "O TEMPO LIMITE FOI ATINGIDO E A SOLICITAÇÃO EXPIROU.", "", "", "")
                        If FoiAlterada = True Then

                        Else

                            Throw New AlterarSolicitExceptions
                        End If
                    Catch ex As AlterarSolicitExceptions
                        Me.Hide()
                        Wait.BLL.Wait.Close()
                        retorno = False

                        frmModalGlobal = New MetroMessageBox("Não conseguimos concluir a operação.", "Por algum motivo o sistema não foi capaz de alterar o STATUS do Controle : " & _controle, 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    Catch ex As Exception
                        Me.Hide()
                        Wait.BLL.Wait.Close()

                        retorno = False
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado!!!.", ex.Message, 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    Finally
                        _ObterStatusSolicit = Nothing
                        _AlterarSolicitBo = Nothing
                        GC.Collect()
                        Me.Hide()
                        Wait.BLL.Wait.Close()
                        retorno = False
                        ' Tempo goes back to 0 so the next request gets a full 60 seconds. The
                        ' expired message is shown after any error message, whatever happened
                        ' above.
                        Tempo = 0
                        frmModalGlobal = New MetroMessageBox("Não será possível PROSSEGUIR !!!", "Este pedido de Liberação EXPIROU !!!" & vbNewLine & "Tente novamente.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try

                Else
                    'Consegui Liberação Aproveito e Limpo os dados se conferirem .. 
                    Try
                        ' The answer's TipoRecado decides the branch. "&LIBERADO" confirms the
                        ' release; any other value is treated as a refusal.
                        Dim tiporecado As String
                        tiporecado = dtStatusSolicit.Rows(0)("TipoRecado").ToString.Trim
                        _AlterarSolicitBo = New AlterarSolicitBo
                        Dim resultadoALT As Boolean = False
                        If tiporecado = "&LIBERADO" Then
                            Me.Hide()

                            Wait.BLL.Wait.Close()

                            'VAI ALTERAR O STATUS PARA LIBERADO .. 
                            resultadoALT = False
                            LIBERADO = resultadoALT

                            ' Stores the release using the approver's code, name and password
                            ' taken from the status row; the call's result becomes LIBERADO below.
                            resultadoALT = _AlterarSolicitBo.AlterarSolicit(_controle, "&LIBERADO", True, "OPERAÇÃO LIBERADA PELO DEPARTAMENTO ADMINISTRATIVO.", dtStatusSolicit.Rows(0)("CUsuario").ToString.Trim, dtStatusSolicit.Rows(0)("NUsuario").ToString.Trim, dtStatusSolicit.Rows(0)("Senha").ToString.Trim)
                        Else
                            Me.Hide()

                            Wait.BLL.Wait.Close()

                            'APROVAÇÃO NEGADA
                            resultadoALT = False
                            LIBERADO = resultadoALT
                            ' For a refusal, tiporecado is reused to hold the approver's Obs text,
                            ' which becomes the message shown to the user.
                            tiporecado = dtStatusSolicit.Rows(0)("Obs").ToString.Trim

                            If tiporecado.Trim = "" Then
                                tiporecado = "O ADMINISTRADOR NÃO OPTOU POR DEIXAR JUSTIFICATIVA."
                            End If

                        End If

                        ' A refusal always arrives here with False, so its justification reaches
                        ' the user through the exception message. A failed "&LIBERADO" update also
                        ' lands here.
                        If resultadoALT = False Then
                            LIBERADO = resultadoALT
                            Throw New AlterarSolicitExceptions(tiporecado)
                        Else
                            LIBERADO = resultadoALT
                        End If
                    Catch ex As Exception
                        ' Any error on the answer path leaves LIBERADO False before the message is
                        ' shown.
                        LIBERADO = False
                        frmModalGlobal = New MetroMessageBox("Retorno Inesperado!!!.", ex.Message, 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    Finally
                        Wait.BLL.Wait.Close()
                        Me.Hide()
                    End Try

                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' The caller must set usuario, dtConfigGeral and the shared fields before showing the form:
    ''' usuario.NUsuario and the DataView over dtConfigGeral are used without a null check.
    ''' </summary>
    Private Sub frmPedidoLiberacao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CheckForIllegalCrossThreadCalls = False

        fade_in()
        lblUsuario.Text += usuario.NUsuario.ToString

        Try
            Dim versaoApp As Version = My.Application.Info.Version
            ' Shows the running assembly's version with the company's CGC and Fant. If
            ' DadosEmpresaLogada is missing, the Catch shows the version alone.
            Me.lblVersao.Text = "Versão:  " & _
                                System.Reflection.Assembly.GetExecutingAssembly().
                                                           GetName().Version.ToString() & " - " & _
                                "CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            versaoApp = Nothing
        Catch ex As Exception
            Me.lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Try
        ' The form opens in direct-release mode with the caller's reason already filled in.
        Me.txtMotivo.Text = MotivoBloqueio
        Me.optLiberar.Checked = True

        dv = New DataView(dtConfigGeral)

        CheckBox1.Checked = True
        ' Looks up configuration key 631 in the cached dtConfigGeral; a Dados value of exactly "1"
        ' turns usarSaldoHistoricodeCaixa on.
        filtro = "CHAVE = " & 631
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If dv.Item(0).Row("Dados").ToString = "1" Then
                usarSaldoHistoricodeCaixa = True
                CheckBox1.Checked = True
            Else
                usarSaldoHistoricodeCaixa = False
            End If
        Else
            Try
                Dim lINCLUI As New IncluirKey_SysBo
                ' If key 631 is absent, it is inserted with the value "1". A False result only
                ' shows a message asking for manual inclusion.
                Dim retornoBL As Boolean = lINCLUI.IncluirKey_SysBo(631, "NÃO USAR TELA DE PEDIDO DE LIBERAÇÃO DE VENDAS", "1", False)


                If retornoBL = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 631", "NÃO USAR TELA DE PEDIDO DE LIBERAÇÃO DE VENDAS" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
                lINCLUI = Nothing
            Catch exp As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", exp.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                GC.Collect()
            End Try

            ' After an insert the flag stays False for this session, even though the stored value
            ' is "1".
            usarSaldoHistoricodeCaixa = False

        End If
        ' Focus is handed to tm1 so that it is set on a later tick, not while Load is still
        ' running.
        tm1.Enabled = True

    End Sub

    Private Sub txtMotivo_TextChanged(sender As Object, e As EventArgs) Handles txtMotivo.TextChanged

    End Sub

    Private Sub txtUsuario_TextChanged(sender As Object, e As EventArgs) Handles txtUsuario.TextChanged

    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs)
        LIBERADO = False
    End Sub

    Private Sub NsControlButton1_Click_1(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Writes the checkbox state to key 631 as "1" or "0", then reloads dtConfigGeral so the cached
    ''' table matches the stored value.
    ''' </summary>
    Private Sub CheckBox1_Click(sender As Object, e As EventArgs) Handles CheckBox1.Click

        Dim lAtualizaChave As New AlterarValorKey_SysBo
        ' A failed update throws from the click handler, before the cache reload and before the
        ' flag change.
        Dim retornoAtualiza As Boolean = lAtualizaChave.AlterarValorKey_Sys(CStr(If(CheckBox1.Checked, 1, 0)), "631")
        If retornoAtualiza = False Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If

        ' Both filters are empty strings, and the whole result replaces dtConfigGeral.
        Dim obj As New ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = obj.ObterDadosChave("", "")
        obj = Nothing
        lAtualizaChave = Nothing
        GC.Collect()

        If CheckBox1.Checked = True Then
            usarSaldoHistoricodeCaixa = True
        Else
            usarSaldoHistoricodeCaixa = False
        End If
    End Sub

    ''' <summary>
    ''' Second credential step: checks user name and password together; only a matching admin clears
    ''' Bloqueado, which allows a direct release.
    ''' </summary>
    Private Sub txtSenha_Leave(sender As Object, e As EventArgs) Handles txtSenha.Leave

        If Me.txtSenha.Text.Trim <> "" Then
            usuario = New Loguin.Entidades.Key_Usuario
            permissaoUsuario = New DataTable
            Dim dtLicenca As New DataTable
            Try
                _loguinBo = New LoguinBO
                Dim Usuariov As String = Me.txtUsuario.Text.Trim
                ' The typed password is passed through EncryptINI before the lookup, so the
                ' comparison uses that encoded form.
                Dim Senhav As String = EncryptINI(Me.txtSenha.Text.ToString, "SamplepassWord")

                Try

                    usuario = _loguinBo.ObterUsuarioParaLogar(Usuariov, Senhav, 0)
                    ' Nothing or a user code of 0 means no match; the inner Catch below turns this
                    ' into an authentication message and selects the password text.
                    If usuario Is Nothing OrElse usuario.CUsuario = 0 Then
                        'LANÇA O ERRO

                        LIBERADO = False
                        Me.txtSenha.Focus()
                        txtSenha.SelectAll()
                        Throw New SemPermissoesParaOUsuarioNaoCadastradoException

                    End If
                    If usuario Is Nothing = False Then
                        ' A correct password for a non-admin user shows a refusal and exits,
                        ' leaving Bloqueado unchanged.
                        If usuario.Admin = False Then
                            frmModalGlobal = New MetroMessageBox("Usuário não autorizado.!", "O Usuário : " & Me.txtUsuario.Text.Trim & ", não tem permissões suficientes para seguir com a liberação.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        End If
                    End If

                    ' LIBERADO is set here already; btnGravar_Click still requires Bloqueado to be
                    ' False before it records the release.
                    LIBERADO = True
                    Bloqueado = False
                Catch ex As SemPermissoesParaOUsuarioNaoCadastradoException
                    frmModalGlobal = New MetroMessageBox("Erro de Autenticação.!", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Me.txtSenha.Focus()
                    txtSenha.SelectAll()
                Catch ex As UsuarioNaoCadastradoException
                    frmModalGlobal = New MetroMessageBox("Erro de Autenticação.!", "Usuário ou Senha incorretos !!!", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Me.txtUsuario.Focus()
                    Me.txtUsuario.SelectAll()
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro de Autenticação..!", "Ocorreu um erro inesperado, favor consultar o administrador do sistema !!!", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Me.txtSenha.Focus()
                End Try




            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro.!", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try

        End If

    End Sub

End Class
