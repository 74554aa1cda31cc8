' Lets the user email the month's authorized XML files to the accountant and edit the email
' settings this needs. Settings come from a key/value configuration table (CHAVE, Dados) and are
' shown in text boxes. Each box writes its key back on Leave, reloads the table and appends a log
' line. On send, the month folder under the company's PastaXmlEnviado path is zipped with
' ExecuteBackupAsZip and, only if that succeeds, attached to a message sent over SMTP. Load
' enables a timer whose first tick fills the fields, so the form appears before the configuration
' is read.
Imports System.IO
Imports EmailUnidanfe.BLL
Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports System.Net.Mail
Imports Cadastro.BLL
Imports Solar.Core
Imports System.Reflection
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao

Public Class frmXMLCOntador
    ''' <summary>
    ''' Reused for every dialog the form shows; each use replaces it with a new MetroMessageBox just
    ''' before ShowDialog.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Dim emailUD As emailExt ''' Instancia Layer de classe email'
    Dim _Pessoa As Key.Entidades.Pessoa, _Funcionario As Key.Entidades.Funcionario, _Fornecedor As Key.Entidades.Fornecedor, _Cliente As Key.Entidades.Cliente, _Produto As Key.Entidades.PRODUTO
    Private msgLog As String = String.Empty
    Private arquivoCompactado As String = ""
    ''' <summary>
    ''' Shared by all instances of the form. EnviarEmail reads only Rows(0)("PastaXmlEnviado"), so
    ''' the table needs at least one row before sending; otherwise the index error ends in the outer
    ''' Catch of EnviarEmail.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable ''' pasta uninfe da empresa selecionada no loguin.
    Public temAniversariantes As Boolean = False
    Private _Log As KeyLog
    Dim _DadosChave As ObterValorChaveConfigBo
    Dim _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Private _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Dim dtPessoa As New DataTable
    ''' <summary>
    ''' Single view reused by Relaciona, Button1_Click and EnviarEmail. Each sets RowFilter before
    ''' reading, and the view keeps the table it was built over until Button1_Click builds it again,
    ''' even after dtConfigGeral is replaced.
    ''' </summary>
    Dim dv As New DataView
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    ''' <summary>
    ''' Configuration rows looked up by CHAVE, with the value in the Dados column; every Leave
    ''' handler and a successful send replace it with a fresh copy from ObterDadosChave.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public deolhonoimposto As String

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        ' Moves the form only between a mouse down and a mouse up; without the flag, plain
        ' hovering would drag the window.
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Cursor offset from the form's top-left corner, captured on mouse down and shared by the
    ''' picture box, the label and the menu bar, so any of them can move the window.
    ''' </summary>
    Dim mousex, mousey As Integer
    Dim drag As Boolean = False

    ''' <summary>
    ''' Example: with form Left 100 and cursor X 130, mousex becomes 30; when the cursor reaches
    ''' 200, the move handler sets Left to 170, keeping the grabbed point under the cursor.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Same drag capture as the picture box, wired to the label.
    ''' </summary>
    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub


    'dragger do formulario 
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Same drag capture again, wired to the menu bar.
    ''' </summary>
    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Zips the folder of the month chosen in dtMov, then emails the zip to the address in
    ''' txtEmailContador. The email is attempted only after the zip was written, and each failure
    ''' ends in a dialog that shows where the zip is.
    ''' </summary>
    Sub EnviarEmail()
        ' This local hides the class field of the same name, so the path built below is not stored
        ' on the form.
        Dim arquivoCompactado As String = ""
        Dim msgEnviado As Boolean = False
        Try

            Dim EmailRemetente As String = ""
            EmailRemetente = txtEmail.Text.Trim

            ''SE O REMETENTE TIVER EM BRANCO USAR O PROPRIO SISTEMA.
            If EmailRemetente.Trim = "" Then
                ''O ENVIO PRECISA OBRIGATORIAMENTE DE UM EMAIL ENTAO USA O DO DESENVOLVEDOR,
                ''CASO O USUARIO NÃO CONFIGURE CORRETAMENTE.
                txtEmail.Text = "arquivos.contabeis@fornecedor-erp.example"
            End If

            Dim nomeRemetente As String = ""
            ' Key 54 supplies the sender name; when it has no row or a blank value, the company
            ' name from DadosEmpresaLogada is used instead.
            Dim filtro As String = "CHAVE = 54"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                nomeRemetente = dv(0).Row("Dados").ToString
            End If

            If nomeRemetente.Trim = "" Then
                nomeRemetente = Me.DadosEmpresaLogada.NEmpr
            End If

            emailUD = New emailExt
            emailUD.DadosEmpresaLogada = Me.DadosEmpresaLogada
            emailUD.executavelUninfe = Me.executavelUninfe

            emailUD.EmailRemetente = EmailRemetente
            emailUD.NomeRemetente = nomeRemetente

            ' The recipient goes in as the single item of a combo box, the type assigned to
            ' emailExt.Destinatarios.
            Dim cx As New ToolStripComboBox
            cx.Items.Add(txtEmailContador.Text.Trim)

            emailUD.Destinatarios = cx

            ' The month is not padded here: month 7 appears as "7/" followed by the year.
            emailUD.Assunto = "ARQUIVOS XML'S REFERENTE O MÊS " & Month(Me.dtMov.Value) & "/" & Year(Me.dtMov.Value) & " Empresa : " & DadosEmpresaLogada.NEmpr & "- CNPJ : " & DadosEmpresaLogada.CGC

            Dim Corpo As String = ""
            Corpo = "Este email foi enviado com conteúdo em anexo." & vbNewLine
            Corpo = Corpo & "Favor Conferir o(s) anexo(s) e confirmar o recebimento deste email para que o mesmo sirva de protocolo para esta conversa."

            Corpo = Corpo & vbNewLine & emailUD.Assunto

            Dim tempfileName As String = System.IO.Path.GetTempPath()

            Dim ts As New ToolStripComboBox

            Dim mesAno As String = ""
            ' Example: a dtMov in month 7 goes through ZeroFill with widths 2 and 4 and yields
            ' "07" followed by the four-digit year, a string that names both the source folder and
            ' the zip.
            mesAno = FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate)
            mesAno = ExtencaoSolar.ZeroFill(Month(CDate(mesAno)).ToString, 2) & ExtencaoSolar.ZeroFill(Year(CDate(mesAno)).ToString, 4)
            Dim enviou As Boolean = False
            ' If the month folder does not exist, enviou stays False and the user gets the
            ' compression error below rather than a missing-folder message.
            If Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString + "\Autorizados\" + mesAno) Then
                ' The zip is written in Autorizados, beside the month folder rather than inside
                ' it, so AddDirectory never picks up the archive itself.
                arquivoCompactado = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString + "\Autorizados\" + "XML_" & mesAno & "_" & DadosEmpresaLogada.CGC & ".zip"
                ''ELIMINANDO O ARQUIVO ZIP , CASO JÁ EXISTA PARA NÃO TER CONFLITO
                If File.Exists(arquivoCompactado) Then File.Delete(arquivoCompactado)

                ''COMPACTANDO.
                msgEnviado = ExecuteBackupAsZip(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString + "\Autorizados\" + mesAno, arquivoCompactado)
                ' Here enviou means only that the zip was saved; nothing has been emailed yet.
                If msgEnviado Then enviou = True
            End If
            ''EXCUTAR O ENVIO APENAS SE CONSEGUIR COMPACTAR O ARQUIVO
            msgEnviado = False
            If enviou Then

                frmModalGlobal = New MetroMessageBox("Arquivo Compactado Com Sucesso !!!.", "Seu Arquivo está em  : " & vbNewLine + arquivoCompactado, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                ' The path goes on the clipboard before sending, so the user can paste it when
                ' attaching the file by hand if the send fails.
                Clipboard.SetText(arquivoCompactado)

                ' ServicePointManager settings apply to the whole process, so later connections
                ' made anywhere in the application also use TLS 1.2.
                System.Net.ServicePointManager.Expect100Continue = True
                System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

                Dim client As New Net.Mail.SmtpClient
                Dim msg As New Net.Mail.MailMessage

                client.UseDefaultCredentials = False

                'Servidor que ira ENVIAR O EMAIL
                Dim Email As String = "nfe@fornecedor-erp.example"
                Dim Senha As String = "SENHA_SMTP_AQUI"
                client.Credentials = New System.Net.NetworkCredential(Email, Senha)
                ' Host, port and credentials are fixed in this method; the values saved from
                ' txtSMTP, txtPorta, txtEmail and txtSenha are not read here. Port 587 with
                ' EnableSsl makes SmtpClient upgrade the connection with STARTTLS.
                client.Port = 587
                client.EnableSsl = True
                client.Host = "smtp.hostinger.com.br"

                Dim mail AS New System.Net.MAil.MailMessage()
                ' The From address is the authenticating account, not the address typed in
                ' txtEmail.
                mail.From = New Net.Mail.MailAddress(Email)
                mail.To.Add(txtEmailContador.Text.Trim)

                mail.Subject = "ARQUIVOS XML'S REFERENTE O MÊS " & Month(Me.dtMov.Value) & "/" & Year(Me.dtMov.Value) & " Empresa : " & DadosEmpresaLogada.NEmpr & "- CNPJ : " & DadosEmpresaLogada.CGC
                mail.IsBodyHtml = False
                mail.Body = Corpo

                'Anexar arquivos ao e-mail.

                Dim att As New System.Net.Mail.Attachment(arquivoCompactado, System.Net.Mime.MediaTypeNames.Application.Octet)
                Dim disposition = att.ContentDisposition
                disposition.CreationDate = IO.File.GetCreationTime(arquivoCompactado)
                disposition.ModificationDate = IO.File.GetLastWriteTime(arquivoCompactado)
                disposition.ReadDate = IO.File.GetLastAccessTime(arquivoCompactado)
                mail.Attachments.Add(att)

                Try
                    ' Send blocks the UI thread until the server accepts or rejects the message;
                    ' any exception lands in the inner Catch, whose dialog still shows the zip
                    ' path.
                    client.Send(mail)

                    frmModalGlobal = New MetroMessageBox("Tudo parece estar OK.", "Seu email parece ter sido enviado com Sucesso." & vbNewLine & "Caso o destinátário não tenha recebido o arquivo, peça que verifique a caixa de SPAN, pode ser que esteja lá.", 0, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                    ' Stamps key 652 with the current month and year, not the month in dtMov:
                    ' month 7 gives "07" followed by the year. The configuration table is then
                    ' reloaded.
                    Dim mesAnoGravar As String = ExtencaoSolar.ZeroFill(Month(Date.Now).ToString, 2) + CStr(Year(Date.Now))

                    Dim _alterarValor As New AlterarValorKey_SysBo
                    ' A failed write throws into the inner Catch, so the error dialog appears even
                    ' though the message was already sent.
                    If Not _alterarValor.AlterarValorKey_Sys(mesAnoGravar, CStr(652)) Then
                        Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                    End If
                    Dim _DadosChave As New ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    dtConfigGeral = _DadosChave.ObterDadosChave("", "")
                    _DadosChave = Nothing
                    GC.Collect()

                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro ao processar o email.", ex.Message & vbNewLine & "Não conseguimos ENVIAR por EMAIL seu arquivo de NF-e mais o mesmo encontra-se em : " & vbNewLine + arquivoCompactado & vbNewLine & "Você poderá estar enviando manualmente para o contador." + vbNewLine + "Ah !!! " + vbNewLine + "Copiamos o Caminho no CTRL + C do computador para que você apenas ao redigir seu email pressione as teclas CTRL + V ao procurar o ANEXO.", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try

            Else
                frmModalGlobal = New MetroMessageBox("Erro ao Compactar arquivos para Contabilidade.", "Infelizmente não conseguimos compactar o arquivo para Contabilidade.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        Catch ex As Exception

            frmModalGlobal = New MetroMessageBox("Erro ao processar o email.", ex.Message & vbNewLine & "Não conseguimos ENVIAR por EMAIL seu arquivo de NF-e mais o mesmo encontra-se em : " & vbNewLine + arquivoCompactado & vbNewLine & "Você poderá estar enviando manualmente para o contador." + vbNewLine + "Ah !!! " + vbNewLine + "Copiamos o Caminho no CTRL + C do computador para que você apenas ao redigir seu email pressione as teclas CTRL + V ao procurar o ANEXO.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' Copied only when the path was built, which happens only if the month folder existed;
            ' failures before that point leave the string empty.
            If arquivoCompactado <> "" Then Clipboard.SetText(arquivoCompactado)

        Finally

            If msgEnviado Then
                frmModalGlobal = New MetroMessageBox("Tudo parece estar OK.", "Seu email parece ter sido enviado com Sucesso.", 0, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Adds the whole SourcePath directory to a new archive and saves it at DestinationPath.
    ''' Returns True only when both steps finish; otherwise it shows the error in a dialog and
    ''' returns False. The Using block disposes the ZipFile on both paths.
    ''' </summary>
    Public Function ExecuteBackupAsZip(SourcePath As String, DestinationPath As String) As Boolean
        Dim frm As New Form
        Dim msgEnviado As Boolean = False

        Using zipFile As New Ionic.Zip.ZipFile
            Try
                ' // Criar um zip file (Ou seja : Nosso BACKUP)..
                With zipFile

                    ' // Adicionar a pasta origem...
                    .AddDirectory(SourcePath)

                    ' // Salvar o zip file no local de destino...
                    .Save(DestinationPath)

                    msgEnviado = True

                End With

            Catch err As Exception
                Dim frmModal As New MetroMessageBox("Erro ao processar o email.", err.Message, 2, 0, "", "", False, False, "")
                frmModal.ShowDialog()
            End Try

        End Using

        Return msgEnviado
    End Function

    ''' <summary>
    ''' Opacity takes the values 0, 0.5 and 1.0 with a 2 ms pause each; the next value, 1.5, exceeds
    ''' 1.1 and ends the loop with the form fully opaque. Refresh repaints at each step because the
    ''' loop holds the UI thread.
    ''' </summary>
    Sub fade_in()
        Dim opacidade As Double = 0
        While (opacidade <= 1.1)
            Me.Opacity = opacidade
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            opacidade += 0.5
        End While
    End Sub

    ''' <summary>
    ''' Centers on the primary screen's full bounds: a 1080-pixel-high screen and a 400-pixel form
    ''' give Top 340. The Double from the division is rounded on assignment.
    ''' </summary>
    Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub

    ''' <summary>
    ''' Sizes the form to the working area of the screen under its location, which excludes the
    ''' taskbar, then moves it to the coordinate origin.
    ''' </summary>
    Private Sub Maximizar()
        Dim tela = Screen.FromPoint(Me.Location)
        Me.Size = tela.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub

    ''' <summary>
    ''' Reads key 247 into the accountant field through the current dv, then Button1_Click rebuilds
    ''' dv over dtConfigGeral and refills all the email fields, including key 247 again.
    ''' </summary>
    Sub Relaciona()

        Dim filtro As String = "CHAVE = 247"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            txtEmailContador.Text = dv(0).Row("Dados").ToString.Trim
        End If

        Button1_Click(Nothing, Nothing)

    End Sub

    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub tm1_Tick(sender As System.Object, e As System.EventArgs) Handles tm1.Tick
        ' Disabling the timer first makes it fire only once, so the configuration is loaded a
        ' single time after the form has appeared.
        tm1.Enabled = False
        Relaciona()
    End Sub

    Private Sub frmXMLContador_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This switches off the WinForms cross-thread check for the whole application, not just
        ' this form.
        Control.CheckForIllegalCrossThreadCalls = False
        fade_in()

        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim appVersion As Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try
        txtSMTP.Text = "smtp.live.com"
        ' The month to send defaults to one month before today, passed through PrimeiroDiaMes.
        dtMov.Value = PrimeiroDiaMes(DateAdd("m", -1, Date.Now))

        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' Saves key 49, reloads the table and logs the change. If the write reports failure, the
    ''' exception leaves the handler before the reload and the log.
    ''' </summary>
    Private Sub txtEmail_Leave(sender As System.Object, e As System.EventArgs) Handles txtEmail.Leave

        Dim _alterarValor As New AlterarValorKey_SysBo
        If Not _alterarValor.AlterarValorKey_Sys(txtEmail.Text.Trim, "49") Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If
        Dim _DadosChave As New ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = _DadosChave.ObterDadosChave("", "")
        _DadosChave = Nothing
        GC.Collect()

        _Log = New KeyLog
        ' The log ID joins user code, user name and today's short date passed through
        ' PreparaStringNFe, so one user's entries on one day share an ID.
        Dim _ID As String = CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

        msgLog = "Alterou Email " & txtEmail.Text & "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
        _Log.Log(_pathApp + "\LOG\", msgLog, _ID)
        _Log = Nothing

        ' A provider name in the address picks the SMTP host. txtSMTP_Leave is called directly
        ' because setting Text does not raise Leave, so the new host is also saved and logged. An
        ' address matching both checks ends with the second host.
        If txtEmail.Text.Trim.ToLower.Contains("gmail") Then
            txtSMTP.Text = "smtp.gmail.com"

            txtSMTP_Leave(Nothing, Nothing)
        End If
        If txtEmail.Text.Trim.ToLower.Contains("hotmail") OrElse txtEmail.Text.Trim.ToLower.Contains("outlook") Then
            txtSMTP.Text = "smtp.live.com"
            txtSMTP_Leave(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Same write, reload and log sequence for key 50; the log line masks the value with asterisks
    ''' instead of recording the password.
    ''' </summary>
    Private Sub txtSenha_Leave(sender As System.Object, e As System.EventArgs) Handles txtSenha.Leave
        Dim _alterarValor As New AlterarValorKey_SysBo
        If Not _alterarValor.AlterarValorKey_Sys(txtSenha.Text.Trim, "50") Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If
        Dim _DadosChave As New ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = _DadosChave.ObterDadosChave("", "")
        _DadosChave = Nothing
        GC.Collect()

        _Log = New KeyLog
        Dim _ID As String = CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

        msgLog = "Alterou Senha Email " & "********" & "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
        _Log.Log(_pathApp + "\LOG\", msgLog, _ID)
        _Log = Nothing
    End Sub

    ''' <summary>
    ''' Same sequence for key 247, the address EnviarEmail sends to.
    ''' </summary>
    Private Sub txtEmailContador_Leave(sender As System.Object, e As System.EventArgs) Handles txtEmailContador.Leave
        Dim _alterarValor As New AlterarValorKey_SysBo
        If Not _alterarValor.AlterarValorKey_Sys(txtEmailContador.Text.Trim, "247") Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If
        Dim _DadosChave As New ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = _DadosChave.ObterDadosChave("", "")
        _DadosChave = Nothing
        GC.Collect()
        _Log = New KeyLog
        Dim _ID As String = CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

        msgLog = "Alterou Email Contador " & txtEmailContador.Text & "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
        _Log.Log(_pathApp + "\LOG\", msgLog, _ID)
        _Log = Nothing
    End Sub

    ''' <summary>
    ''' Same sequence for key 51; also reached from txtEmail_Leave with sender Nothing.
    ''' </summary>
    Private Sub txtSMTP_Leave(sender As System.Object, e As System.EventArgs) Handles txtSMTP.Leave
        Dim _alterarValor As New AlterarValorKey_SysBo
        If Not _alterarValor.AlterarValorKey_Sys(txtSMTP.Text.Trim, "51") Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If
        Dim _DadosChave As New ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = _DadosChave.ObterDadosChave("", "")
        _DadosChave = Nothing
        GC.Collect()

        _Log = New KeyLog
        Dim _ID As String = CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

        msgLog = "Alterou Servidor SMTP Email " & txtSMTP.Text & "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
        _Log.Log(_pathApp + "\LOG\", msgLog, _ID)
        _Log = Nothing
    End Sub
    ''' <summary>
    ''' Tag tracks the mask state: "e" means masked and "v" means shown, and ChrW(0) removes the
    ''' mask. A Tag holding anything else leaves the box unchanged.
    ''' </summary>
    Private Sub btnEscolhaCheque_Click(sender As Object, e As EventArgs) Handles btnEscolhaCheque.Click

        If txtSenha.Tag Is "e" Then
            txtSenha.PasswordChar = ChrW(0)
            txtSenha.Tag = "v"
        ElseIf txtSenha.Tag Is "v" Then
            txtSenha.PasswordChar = "*"c
            txtSenha.Tag = "e"
        End If

    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        EnviarEmail()
    End Sub

    ''' <summary>
    ''' Rebuilds dv over the current dtConfigGeral and copies keys 49, 50, 51, 53 and 247 into their
    ''' fields; a key with no row leaves its field as it was. Afterwards dv stays filtered on key
    ''' 247 until the next caller resets RowFilter.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        dv = New DataView(dtConfigGeral)

        Dim filtro As String = "CHAVE = 49"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            txtEmail.Text = dv(0).Row("Dados").ToString.Trim
        End If

        filtro = "CHAVE = 50"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            txtSenha.Text = dv(0).Row("Dados").ToString.Trim
        End If

        filtro = "CHAVE = 51"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            txtSMTP.Text = dv(0).Row("Dados").ToString.Trim
        End If

        filtro = "CHAVE = 53"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            txtPorta.Text = dv(0).Row("Dados").ToString.Trim
        End If

        filtro = "CHAVE = 247"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            txtEmailContador.Text = dv(0).Row("Dados").ToString.Trim
        End If


    End Sub

    ''' <summary>
    ''' Same sequence for key 53; the port is stored as typed, with no numeric check.
    ''' </summary>
    Private Sub txtPorta_Leave(sender As System.Object, e As System.EventArgs) Handles txtPorta.Leave
        Dim _alterarValor As New AlterarValorKey_SysBo
        If Not _alterarValor.AlterarValorKey_Sys(txtPorta.Text.Trim, "53") Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If
        Dim _DadosChave As New ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = _DadosChave.ObterDadosChave("", "")
        _DadosChave = Nothing
        GC.Collect()

        _Log = New KeyLog
        Dim _ID As String = CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

        msgLog = "Alterou Porta Email " & txtPorta.Text & "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
        _Log.Log(_pathApp + "\LOG\", msgLog, _ID)
        _Log = Nothing
    End Sub
End Class
