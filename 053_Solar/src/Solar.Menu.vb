' Runs the login screen of the menu form and everything that must happen right after a successful
' login. btnEntrar_Click checks the three inputs, encrypts the password and fetches the user, the
' user's details and permissions through the business objects. Its Finally block then does the
' post-login setup, driven by configuration keys loaded once into dtConfigGeral: it creates
' missing keys, may launch a helper process, starts background workers and timers, writes the
' weather request file, creates the versions XML and slides the charts into view. The handlers
' share form-level state such as usuario, permissaoUsuario, dtConfigGeral, iniciaraoLoguin,
' _pathApp and verificarTudo. picAtualizar arms the one-shot Timer1, which loads the connection
' list, and btnSair closes the session before ending the program.
Imports System.IO
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports Loguin.BLL
Imports Loguin.Entidades
Imports Solar.Core

Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the logged-in company's logo, loaded from a bitmap named after the company CGC. It is
    ''' cleared when a login attempt starts and when the program exits.
    ''' </summary>
    Public WithEvents picLogoEmpresa As PictureBox

    ''' <summary>
    ''' The post-login setup sits in the Finally block, so it runs after success, after a caught
    ''' error and after an early Exit Sub. It is gated by usuario and permissaoUsuario being
    ''' non-Nothing and by CUsuario being greater than zero, so a lookup that leaves the user code
    ''' at zero skips it.
    ''' </summary>
    Private Sub btnEntrar_Click(sender As Object, e As EventArgs) Handles btnEntrar.Click
        picLogoEmpresa.ImageLocation = Nothing
        ' verificarTudo is set back to True only at the end of a complete post-login setup.
        verificarTudo = False
        pnMenu.Visible = False

        ' The three input checks run in order: user name, then password, then company connection.
        ' Each failure shows a modal, moves focus to the empty field and leaves before any login
        ' state is reset.
        If String.IsNullOrEmpty(txtNomeUsuario.Text) Then
            frmModalGlobal = New MetroMessageBox("Atenção.!", "Por Favor digite um nome para o usuário.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtNomeUsuario.Focus()
            Exit Sub
        End If

        If String.IsNullOrEmpty(txtSenha.Text) Then
            frmModalGlobal = New MetroMessageBox("Atenção.!", "Por Favor digite uma senha para o usuário.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtSenha.Focus()
            Exit Sub
        End If

        If String.IsNullOrEmpty(cboConexoes.Text) Then
            frmModalGlobal = New MetroMessageBox("Atenção.!", "Você precisa escolher uma empresa antes de iniciar..", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            cboConexoes.Focus()
            Exit Sub
        End If

        ' These are recreated on every attempt so nothing from a previous login carries over.
        ' Because they are assigned here, the Nothing checks in the Finally block and in the
        ' trailing If pass unless the calls below replace them with Nothing.
        usuario = New Key_Usuario
        permissaoUsuario = New DataTable
        informacoesUsuario = New DataTable
        ' 99 is a marker meaning key 594 has not been read yet. If it is still 99 after the key
        ' lookup, the key is created and the value is forced to 0.
        iniciaraoLoguin = 99
        Try
            _loguinBo = New LoguinBO()
            Dim user As String = txtNomeUsuario.Text.Trim()
            ' The typed password is encrypted before the lookup, so the business object receives
            ' the encrypted form, never the plain text. senhaXXX keeps that encrypted value for
            ' other code in the form.
            Dim senha As String = ExtencaoSolar.EncryptINI(txtSenha.Text.ToString(), "SamplepassWord")

            senhaXXX = senha

            Try
                usuario = _loguinBo.ObterUsuarioParaLogar(user, senha, 0)

                ' Details and permissions are loaded only for a positive user code. Any other
                ' result falls through with no message from this block.
                If usuario.CUsuario > 0 Then
                    _InformacoesUsuario = New InformacoesUsuarioLogadoBo
                    informacoesUsuario = _InformacoesUsuario.ObterInformacoesUsuarioLogado(usuario.CUsuario)

                    _PermisssoesBo = New PermissoesBo()
                    permissaoUsuario = _PermisssoesBo.ObterPermissoesUsuario(usuario.CUsuario)

                    ' This exception is caught by the generic Catch of this inner Try. There it
                    ' shows the unexpected-error message and disables btnEntrar.
                    If permissaoUsuario Is Nothing Then
                        Throw New InvalidOperationException("Usuário sem níveis de permissões para completar a autenticação !!!")
                    End If
                    ' Marks the user's session as active. btnSair_Click calls the same method with
                    ' False.
                    AlterarStatusSecaoUsuario(True)

                End If

                btnEntrar.Enabled = True

            Catch ex As SemPermissoesParaOUsuarioNaoCadastradoException

                ' Every Catch closes the wait window before showing its modal, and the Finally
                ' closes it again.
                Wait.BLL.Wait.Close()

                frmModalGlobal = New MetroMessageBox("Erro de Autenticação.!", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

                txtNomeUsuario.Focus()
                txtNomeUsuario.SelectAll()

            Catch ex As UsuarioNaoCadastradoException

                Wait.BLL.Wait.Close()

                ' A message containing "COM" produces no modal and no focus change. Any other
                ' not-registered error reports a wrong user name or password.
                If Not ex.Message.ToString.Contains("COM") Then
                    frmModalGlobal = New MetroMessageBox("Erro de Autenticação.!", "Usuário ou Senha incorretos !!!", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                    txtNomeUsuario.Focus()
                    txtNomeUsuario.SelectAll()
                End If

            Catch ex As Exception

                Wait.BLL.Wait.Close()

                frmModalGlobal = New MetroMessageBox("Erro de Autenticação..!", "Ocorreu um erro inesperado, favor consultar o administrador Do sistema !!!", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

                cboConexoes.Focus()
                ' After an unexpected error the button stays disabled. Only the success path of
                ' this handler sets it back to enabled.
                btnEntrar.Enabled = False

            End Try

            ' This folder check runs after authentication. Exit Sub still runs the Finally block,
            ' so the post-login setup happens even when the folder is missing.
            If Not System.IO.Directory.Exists(pastaUninfedaEmpresaSelecionada) Then
                frmModalGlobal = New MetroMessageBox("Erro de configuração.!", "Você precisa reconfigurar seu sistema.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If

        Catch ex As Exception
            ' Catches errors outside the inner Try, such as a failure in the password encryption
            ' or the folder check, and shows the raw exception message.
            Wait.BLL.Wait.Close()

            frmModalGlobal = New MetroMessageBox("Erro.!", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally

            Wait.BLL.Wait.Close()

            If Not usuario Is Nothing AndAlso Not permissaoUsuario Is Nothing Then

                If usuario.CUsuario > 0 Then

                    ' The user object is cast to IntCClifor. Person data is loaded only when Val
                    ' of its CCLifor code is positive.
                    If Val(CType(usuario, IntCClifor).CCLifor) > 0 Then DadosPessoaFuncionario(CType(usuario, IntCClifor).CCLifor)

                    _DadosChave = New Key.BLL.ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    ' All configuration keys are read once here. Each later check narrows dvChaves
                    ' with RowFilter "CHAVE = n". Keys inserted later are not in this table, so
                    ' their defaults apply only from the next login.
                    dtConfigGeral = _DadosChave.ObterDadosChave("", "")
                    _DadosChave = Nothing : GC.Collect()

                    Dim _incluirChave As New IncluirKey_SysBo
                    Dim dvChaves As New DataView(dtConfigGeral)
                    Dim filtro As String = ""
                    ' vaiVerificarOnline gates the online user check, the remote key check, the
                    ' key thread and the commands timer further down.
                    vaiVerificarOnline = True
                    filtro = "CHAVE = 639"
                    dvChaves.RowFilter = filtro
                    If dvChaves.Count > 0 Then
                        If Val(dvChaves(0).Row("Dados").ToString) = "1" Then
                        End If

                    Else
                        Try
                            ' A missing key 639 is created with the value "0". A False result asks
                            ' the operator to add it by hand, and an IncluirKey_SysExceptions is
                            ' logged to a file and shown.
                            If Not New IncluirKey_SysBo().IncluirKey_SysBo(639, "CLIENTE COM PROBLEMAS DE INTERNET", "0", False) Then
                                frmModalGlobal = New MetroMessageBox _
                                    ("Erro na Tentativa de Incluir a Chave de Configuração 639",
                                     "CLIENTE COM PROBLEMAS DE INTERNET" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If

                        Catch ex As IncluirKey_SysExceptions

                            _log = New KeyLog

                            Dim operador As String = "Erros View.Solar.Menu"

                            ' The log entry joins the message and stack trace, then the user code
                            ' and name, the Windows user name and the current date-time, separated
                            ' by "|". It is written under _pathApp\LOG\, using the _pathApp value
                            ' from before it is recomputed below.
                            msgLog = "Erro Origem btnEntrar_Click" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace _
                                & "|" & usuario.CUsuario & "-" & usuario.NUsuario _
                                & "|" & Environment.UserName _
                                & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                            _log.Log(_pathApp & "\LOG\", msgLog, operador)

                            _log = Nothing
                            GC.Collect()

                            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()

                        Finally
                            GC.Collect()

                        End Try
                    End If

                    DadosUsuarioLogado()
                    DadosChaveLocal2020()

                    pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada.Trim.ToUpper()
                    aliasConexao = cboConexoes.Text.Trim().ToUpper()
                    ' _pathApp is rebuilt from the connection string. The code removes the Jet
                    ' provider prefix and every "DADOS" substring, hands the rest to
                    ' PegarPastadeumArquivo_PATH, and keeps the parent directory of what that
                    ' returns.
                    _pathApp = Path.GetDirectoryName(ExtencaoSolar.PegarPastadeumArquivo_PATH(LinhaConexao.Replace("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=", "").Replace("DADOS", "")))

                    '/ VERIFICO SE NECESSITO INICIAR a configuração de Iniciar o DF-e no Pc do Operador junto a bandeija do sistema.

                    LinhaConexao = LinhaConexao
                    usuario = usuario
                    DadosEmpresaLogada = DadosEmpresaLogada
                    permissaoUsuario = permissaoUsuario
                    filtro = "CHAVE = 594"
                    dvChaves.RowFilter = filtro
                    If dvChaves.Count > 0 Then
                        ' Key 594's Dados text replaces the 99 marker. A present key with any
                        ' value therefore skips the insertion below.
                        iniciaraoLoguin = dvChaves(0).Row("Dados").ToString
                    End If

                    If iniciaraoLoguin = 99 Then

                        Try
                            If Not New IncluirKey_SysBo().IncluirKey_SysBo(594, "INICIAR O DF-e AO EFETUAR O LOGUIN DO USUÁRIO NA BANDEIJA DO WINDOWS", "0", False) Then
                                frmModalGlobal = New MetroMessageBox _
                                    ("Erro na Tentativa de Incluir a Chave de Configuração 594",
                                     "INICIAR O DF-e AO EFETUAR O LOGUIN DO USUÁRIO NA BANDEIJA DO WINDOWS" _
                                     & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            Else
                                ' The new key is created with "0", and this assignment mirrors
                                ' that default for the current login because dtConfigGeral does
                                ' not contain the new row.
                                iniciaraoLoguin = 0
                            End If
                        Catch ex As IncluirKey_SysExceptions
                            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        Finally
                            GC.Collect()
                        End Try
                    End If


                    ' A key 594 value of 1 starts the tray mode through Button3_Click, but only
                    ' for users holding the stock-graphics permission.
                    If iniciaraoLoguin = 1 Then
                        If Me.permissaoGraficosEstoque Then
                            Me.iniciarnoTray = True
                            Button3_Click(Nothing, Nothing)
                        End If
                    End If

                    frmAniversariantesDIA.Relaciona("kkkk")
                    ' The birthday button switches to the red icon when the birthday form reports
                    ' people with a birthday.
                    If frmAniversariantesDIA.temAniversariantes Then
                        btnAnversariantes.Image = My.Resources.aniversario32Vermelho
                    End If

                    chkAtualizar.Checked = False : chkAtualizar.Refresh()

                    filtro = "CHAVE = 628"
                    dvChaves.RowFilter = filtro
                    ' A missing key 628 is created with "0", and any exception from that insertion
                    ' is ignored. When the key holds 1, the code checks for a running helper
                    ' process before starting one.
                    If dvChaves.Count = 0 Then
                        Try
                            If Not New IncluirKey_SysBo().IncluirKey_SysBo(628, "CLIENTE USA APP FOOD OU SALLES", "0", False) Then
                                frmModalGlobal = New MetroMessageBox _
                                    ("Erro na Tentativa de Incluir a Chave de Configuração 628",
                                     "CLIENTE USA APP FOOD OU SALLES" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If


                        Catch ex As Exception

                        End Try
                    Else
                        If Val(dvChaves(0).Row("Dados").ToString) = 1 Then

                            Dim aberto As Boolean = False

                            ' The helper counts as running when any process has its name in the
                            ' main window title or in the process name. The first match stops the
                            ' scan.
                            For Each pro As Process In Process.GetProcesses
                                If pro.MainWindowTitle.ToString.Contains("SincApp") Then
                                    aberto = True
                                    Exit For
                                Else
                                    If pro.ProcessName.ToString.Contains("SincApp") Then
                                        aberto = True
                                        Exit For
                                    End If
                                End If
                            Next

                            If aberto = False Then

                                ' The helper is started only when its executable sits in the same
                                ' folder as this assembly.
                                If File.Exists(Path.GetDirectoryName(System.Reflection.
                                                                    Assembly.GetExecutingAssembly.
                                                                    Location.Trim.ToUpper) & "\SincApp.exe") Then


                                    Dim _executar As String

                                    ' The helper's command line has four space-separated
                                    ' arguments: the database path with the provider prefix
                                    ' removed, the company CGC, the user code and the company
                                    ' folder.
                                    _executar = Path.GetDirectoryName(System.Reflection.
                                                                    Assembly.GetExecutingAssembly.
                                                                    Location.Trim.ToUpper) & "\SincApp.exe" & " " & LinhaConexao.Replace("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=", "") & " " & CGC & " " & usuario.CUsuario & " " & pastaUninfedaEmpresaSelecionada & ""
                                    Clipboard.SetText(_executar)
                                    ' The helper runs hidden and without waiting, so the login
                                    ' flow continues at once.
                                    Shell(_executar, AppWinStyle.Hide, False)

                                End If
                            End If
                        End If
                    End If


                    filtro = "CHAVE = 629"
                    dvChaves.RowFilter = filtro
                    If dvChaves.Count = 0 Then
                        Try
                            ' A missing key 629 is created with "0", and any exception from that
                            ' insertion is ignored.
                            If Not New IncluirKey_SysBo().IncluirKey_SysBo(629, "COI PADRÃO PARA FORCA DE VENDAS", "0", False) Then
                                frmModalGlobal = New MetroMessageBox _
                                    ("Erro na Tentativa de Incluir a Chave de Configuração 629",
                                     "COI PADRÃO PARA FORCA DE VENDAS" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If

                        Catch ex As Exception

                        End Try
                    End If

                    StartThread_VerAtualizador()

                    ' Slides the login panel to Left = -1000 over 500 ms with acceleration.
                    Transitions.Transition.run(pnLoguin, "Left", -1000, New Transitions.TransitionType_Acceleration(500))

                    pnAtalhos.Visible = True
                    Me.verificarTudo = True
                    ' These online tasks run only when an internet connection was detected. Each
                    ' background worker is cancelled before its thread is restarted, and each task
                    ' starts only when its result is still empty or flagged "N".
                    If temConexaocomInternet Then

                        If _Dolar.Trim = "" Then

                            bkgDolar.CancelAsync()
                            StartThread_CotacaoDolar()
                        End If

                        If retornoChecou = "" OrElse picCheckUser.Tag = "N" Then

                            If Me.vaiVerificarOnline Then
                                picCheckUser_Click(Nothing, Nothing)
                            End If

                        End If

                        If pcChaveRemota.Tag = "N" AndAlso Me.vaiVerificarOnline Then
                            pcChaveRemota_Click(Nothing, Nothing)
                        End If

                        If expira.Trim = "" Then

                            BackVencimento.CancelAsync()
                            StartThread_Vencimentos()
                        End If

                        If th_chaveRemota Is Nothing Then

                            If Me.vaiVerificarOnline Then
                                BkgChaves.CancelAsync()
                                StartThreadChaves()
                            End If

                        End If
                    End If

                    ' The weather request and response files sit next to the executing assembly.
                    ' Both are deleted first, so afterwards only the current company's request
                    ' exists.
                    Dim arquivoTempo = "\previsaotempo.txt"
                    Dim retornoTempo = "\previsaotempoRet.txt"
                    Dim pathArquivoTempo As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim().ToUpper) + arquivoTempo
                    Dim pathArquivoTempoRet As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim().ToUpper) + retornoTempo

                    If System.IO.File.Exists(pathArquivoTempo) Then
                        System.IO.File.Delete(pathArquivoTempo)
                    End If

                    If System.IO.File.Exists(pathArquivoTempoRet) Then
                        System.IO.File.Delete(pathArquivoTempoRet)
                    End If
                    ' The request holds two lines: the company's city, then its state, both
                    ' trimmed.
                    Dim _leitor As New StreamWriter(pathArquivoTempo)

                    _leitor.WriteLine(DadosEmpresaLogada.Cid.Trim())
                    _leitor.WriteLine(DadosEmpresaLogada.UF.Trim())
                    _leitor.Dispose()

                    GC.Collect()

                    If Me.vaiVerificarOnline Then
                        ' The commands timer starts only when the online checks are enabled.
                        tmComandos.Start()
                    End If

                    PrevisaoDoTempo1.Visible = True

                    pnMenu.Visible = True

                    ChecaCertificadoCNPJ()

                    If System.IO.Directory.Exists(pastaUninfedaEmpresaSelecionada) Then

                        ' The versions XML is written only when it does not already exist, so
                        ' existing values are never overwritten. It has a Versoes root with seven
                        ' fixed VersaoP1 to VersaoP7 entries, indented by two spaces.
                        If Not System.IO.File.Exists(pastaUninfedaEmpresaSelecionada & ArquivoVersoesServicosUninfe) Then

                            Dim escritorXml As New System.Xml.XmlTextWriter(pastaUninfedaEmpresaSelecionada & ArquivoVersoesServicosUninfe, System.Text.Encoding.UTF8)
                            escritorXml.Formatting = System.Xml.Formatting.Indented
                            escritorXml.Indentation = 2
                            escritorXml.WriteStartDocument()

                            escritorXml.WriteStartElement("Versoes")

                            escritorXml.WriteElementString("VersaoP1", "3.10")
                            escritorXml.WriteElementString("VersaoP2", "2.00")
                            escritorXml.WriteElementString("VersaoP3", "2.10")
                            escritorXml.WriteElementString("VersaoP4", "4.00")
                            escritorXml.WriteElementString("VersaoP5", "1.00")
                            escritorXml.WriteElementString("VersaoP6", "1.01")
                            escritorXml.WriteElementString("VersaoP7", "3.00")

                            escritorXml.WriteEndElement()
                            escritorXml.Close()
                        End If
                    End If

                    ' Users with update permission trigger the update routine as part of login.
                    If Me.permissaoAtualizar Then
                        btnAtualizar_Click(Nothing, Nothing)
                    End If

                    txtBusca.Visible = True
                    picBusca.Visible = True
                    picBusca.BringToFront()

                    txtBusca.Focus()
                    txtBusca.SelectAll()
                    Try
                        ' Each chart slides to a position left of MetroPanel5 when its display
                        ' flag is set, or otherwise to an offset from txtBusca. Any animation
                        ' exception is swallowed so the rest of the login still completes.
                        If Me.mostrarGrafivoV1 Then
                            Transitions.Transition.run(Chart1, "Left", MetroPanel5.Left - MetroPanel5.Width - Chart1.Width + 220, New Transitions.TransitionType_CriticalDamping(500))
                        Else
                            Transitions.Transition.run(Chart1, "Left", txtBusca.Left - txtBusca.Width + 1000, New Transitions.TransitionType_CriticalDamping(500))
                        End If

                        If Me.mostrarGraficoF1 Then
                            Transitions.Transition.run(Chart2, "Left", MetroPanel5.Left - MetroPanel5.Width - 100, New Transitions.TransitionType_CriticalDamping(700))
                        Else
                            Transitions.Transition.run(Chart2, "Left", txtBusca.Left - txtBusca.Width + 100, New Transitions.TransitionType_CriticalDamping(1000))
                        End If
                        If Me.mostrarGraficoF2 Then
                            Transitions.Transition.run(Chart3, "Left", MetroPanel5.Left - MetroPanel5.Width - 100, New Transitions.TransitionType_CriticalDamping(700))
                        Else
                            Transitions.Transition.run(Chart3, "Left", txtBusca.Left - txtBusca.Width + 1000, New Transitions.TransitionType_CriticalDamping(900))
                        End If

                        If Me.mostrarGraficoF3 Then
                            Transitions.Transition.run(Chart4, "Left", MetroPanel5.Left - MetroPanel5.Width - Chart4.Width + 240, New Transitions.TransitionType_CriticalDamping(400))
                            ' When it is shown, Chart4 is placed 20 pixels below the bottom of
                            ' Chart3.
                            Chart4.Top = Chart3.Top + Chart3.Height + 20
                        Else
                            Transitions.Transition.run(Chart4, "Left", txtBusca.Left - txtBusca.Width + 1000, New Transitions.TransitionType_CriticalDamping(500))
                        End If
                    Catch ex As Exception

                    End Try


                    Chart1.Visible = True
                    Chart2.Visible = True
                    Chart3.Visible = True
                    Chart4.Visible = True
                    ' The screen height string is converted back to a number for the comparison. A
                    ' 900-pixel-high screen hides Chart4, and a 1080-pixel screen keeps it.
                    If My.Computer.Screen.Bounds.Height.ToString < 1000 Then
                        Chart4.Visible = False
                    End If


                Else
                    ' No valid user code means the setup did not run, so background checks keyed
                    ' on verificarTudo stay off.
                    Me.verificarTudo = False
                End If
            Else
                Me.verificarTudo = False
            End If
        End Try

        ' This block depends only on usuario being non-Nothing, not on the CUsuario check inside
        ' the Finally block.
        If Not usuario Is Nothing Then
            tmXMLContador.Enabled = True
            ' Only administrators evaluate key 631. A stored value of exactly "1" sets
            ' TaModuloPedido; any other value clears it.
            If usuario.Admin Then

                Dim TaModuloPedido As Boolean = False
                Dim dvChaves As New DataView(dtConfigGeral)
                Dim filtro As String = ""
                filtro = "CHAVE = 631"
                dvChaves.RowFilter = filtro
                If dvChaves.Count > 0 Then
                    If dvChaves(0).Row("Dados").ToString = "1" Then
                        TaModuloPedido = True
                    Else
                        TaModuloPedido = False
                    End If
                Else
                    Try
                        ' A missing key 631 is created with "1", yet TaModuloPedido is forced to
                        ' False for this login. The first admin login on such a database therefore
                        ' still starts the user worker, and later logins read "1" and skip it.
                        If Not New IncluirKey_SysBo().IncluirKey_SysBo(631, "NÃO USAR TELA DE PEDIDO DE LIBERAÇÃO DE VENDAS", "1", False) Then
                            frmModalGlobal = New MetroMessageBox _
                                ("Erro na Tentativa de Incluir a Chave de Configuração 631",
                                 "NÃO USAR TELA DE PEDIDO DE LIBERAÇÃO DE VENDAS" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If


                    Catch ex As IncluirKey_SysExceptions
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()

                    Finally
                        GC.Collect()

                    End Try
                    TaModuloPedido = False
                End If
                Dim caminho As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper)

                ' The path is upper-cased, so the folder test matches whatever casing the install
                ' folder has. IsBusy prevents calling RunWorkerAsync on a worker that is still
                ' running, which would throw.
                If TaModuloPedido = False AndAlso Not caminho.ToString.Contains("SOLAR.SISTEMAS\SOLAR.MENU") Then
                    If Not BackSaberUsuario.IsBusy Then BackSaberUsuario.RunWorkerAsync()
                End If
            End If



            Try
                ' The logo is read from _pathApp\Debug\Imagens\<CGC>.bmp. When the file is missing
                ' the image is cleared, and any error is ignored.
                Dim arquivoImgemnaPastaXX = _pathApp & "\Debug\Imagens\" & DadosEmpresaLogada.CGC & ".bmp"
                If IO.File.Exists(arquivoImgemnaPastaXX) Then
                    picLogoEmpresa.ImageLocation = arquivoImgemnaPastaXX
                Else
                    picLogoEmpresa.Image = Nothing
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' The window title shows a wait text while the connection dialog is open and is restored when
    ''' it closes. The Refresh calls repaint the title immediately.
    ''' </summary>
    Private Sub picAdicionarConexao_Click(sender As Object, e As EventArgs) Handles picAdicionarConexao.Click
        Text = "Aguarde..."
        Refresh()

        Dim frmConexao As New frmConexao
        frmConexao.ShowDialog()

        Text = "Acesso ao Sistema"
        Refresh()

        cboConexoes.Focus()
    End Sub

    Private Sub picAtualizar_Click(sender As Object, e As EventArgs) Handles picAtualizar.Click
        lblTextoSuperior.Text = ""
        Dim Dados As Version = My.Application.Info.Version

        lblTextoSuperior.Text = "Versão " & Dados.Major & "." & Dados.Minor & " (Compilação " & Dados.Build & "." & Dados.Revision & ")      "

        Dados = Nothing

        ' Timer1 works as a one-shot: its tick disables it before loading the connections.
        Timer1.Enabled = True

    End Sub

    Private Sub Timer1_Tick_1(sender As Object, e As EventArgs) Handles Timer1.Tick

        Timer1.Enabled = False

        CarregarConexoes()

        ' Focus goes to the connection list when no company is selected, otherwise to the user
        ' name field.
        If String.IsNullOrEmpty(cboConexoes.Text) Then

            cboConexoes.Focus()

        Else
            txtNomeUsuario.Focus()
        End If

    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        ' The session is marked inactive before EncerraSistema ends the program. loops and _looOut
        ' are reset for code that watches them.
        picLogoEmpresa.Image = Nothing
        loops = 0
        _looOut = True
        AlterarStatusSecaoUsuario(False)
        EncerraSistema()
    End Sub

    Private Sub txtNomeUsuario_GotFocus(sender As Object, e As EventArgs) Handles txtNomeUsuario.GotFocus
        ' Selecting all text on focus lets typed input replace the previous value. The password
        ' field does the same.
        txtNomeUsuario.SelectAll()
    End Sub
    Private Sub txtSenha_GotFocus(sender As Object, e As EventArgs) Handles txtSenha.GotFocus
        txtSenha.SelectAll()
    End Sub

    Private Sub cboConexoes_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cboConexoes.LostFocus
    End Sub

    Private Sub bntTrocar_Click(sender As Object, e As EventArgs) Handles bntTrocar.Click

        ' usuario is assigned at every login attempt that passes input validation. So after any
        ' such attempt this check passes, even when authentication failed.
        If usuario Is Nothing Then

            frmModalGlobal = New MetroMessageBox("Erro.!", "Você precisa selecionar um usuário antes de prosseguir", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtNomeUsuario.Focus()

        Else

            Dim frmTS As New frmTrocarSenha

            frmTS.ShowDialog()

            txtNomeUsuario.SelectAll()
            txtNomeUsuario.Focus()

        End If

    End Sub
    Private Sub txtNomeUsuario_Click(sender As Object, e As EventArgs) Handles txtNomeUsuario.Click

    End Sub
End Class
