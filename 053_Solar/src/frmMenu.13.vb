' Part of the main menu form: a timer handler that zips the previous month's authorized fiscal XML
' files and e-mails them to an accountant's address, and Financeiro submenu button handlers that
' open child forms. The timer path reads configuration keys 652 (the last month stored as sent)
' and 247 (the accountant's address) from the shared dtConfigGeral table. It asks for a missing or
' different address, builds the zip, sends it over SMTP and then writes the new month back to key
' 652. Each time a key is written, dtConfigGeral is reloaded so later lookups see the stored
' value. Each button handler runs the same steps in order: block check, wait screen, reading the
' selected company's UniNfe configuration, copying the menu's session state onto the new form,
' Show, then closing the wait screen and collapsing the submenu panels.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.ComponentModel
Imports Entities = Key.Entidades
Imports Classes = NFe.Classes
Imports System.Threading
Imports System.Reflection
Imports System.IO
Imports Solar.Core
Imports Ionic.Zip
Imports Solar.Fiscal.UniNFe
Imports System.Xml
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.Funcoes.funcoes

Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form


    'Exigido pelo Windows Form Designer

#Region "Abrir Formulários"

#Region "SubMenu Financeiro"


    ''' <summary>
    ''' Runs the monthly XML delivery for the previous month; every step shows its messages as modal
    ''' dialogs.
    ''' </summary>
    Private Sub tmXMLContador_Tick(sender As Object, e As EventArgs) Handles tmXMLContador.Tick
        Try
            ' The timer is switched off before any dialog opens, and nothing in this handler
            ' switches it back on, so another tick cannot start a second pass while this one waits
            ' on the user.
            tmXMLContador.Enabled = False

            Dim iNtCheck As String = ""
            Dim dw As DataView
            dw = New DataView(dtConfigGeral)
            Dim enviado As String = ""
            Dim mesNumber As String
            ' mesNumber is the previous month as two digits followed by the current year's four
            ' digits; in month 5 the month part is "04". It is compared with key 652 to decide
            ' whether this month's delivery already happened.
            mesNumber = ZeroFill(Month(DateAdd("m", -1, Date.Now)).ToString, 2) & Year(Date.Now)
            iNtCheck = "CHAVE = 652"
            ' The DataView filters the configuration table on its CHAVE column; when key 652 is
            ' absent, enviado stays empty.
            dw.RowFilter = iNtCheck
            If dw.Count > 0 Then
                enviado = dw(0).Row("Dados").ToString.Trim
            End If
            ' An empty value means key 652 is missing or blank, so it is created with "0" and the
            ' table reloaded. enviado stays empty, so the later comparison with mesNumber still
            ' differs and delivery goes ahead on this pass.
            If enviado = "" Then

                Try
                    ' A False result only warns the user to create the key by hand; the table is
                    ' reloaded and the handler continues either way.
                    If Not New Key.BLL.IncluirKey_SysBo().IncluirKey_SysBo(652, "XML's FISCAIS ENVIADOS AO CONTADOR", "0", False) Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 652", "XML's FISCAIS ENVIADOS AO CONTADOR" & vbCrLf &
                                                             "INCLUA MANUALMENTE.",
                                              MsgIcon.Atencao, MsgButtons.OK, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If
                    Dim dt As New Key.BLL.ObterValorChaveConfigBo
                    ' dtConfigGeral now points to a freshly loaded table, but dw was built on the
                    ' previous one, so the key 247 lookup below still reads the table as it was
                    ' before this refresh.
                    dtConfigGeral = New DataTable
                    dtConfigGeral = dt.ObterDadosChave()
                    dt = Nothing
                    GC.Collect()
                Catch exKey As Key.BLL.IncluirKey_SysExceptions
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", exKey.Message, MsgIcon.Erro, MsgButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Finally
                    GC.Collect()
                End Try
            End If
            ' The running assembly's directory is upper-cased before the test, so the match
            ' against "SOLAR.SISTEMAS\SOLAR.MENU" ignores case; when it matches, the whole
            ' delivery is skipped.
            If Not IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper).ToString.Contains("SOLAR.SISTEMAS\SOLAR.MENU") Then

                Dim APPDev As Boolean = False
                iNtCheck = "CHAVE = 647"
                dw.RowFilter = iNtCheck
                Dim emailContador As String = ""

                ' Key 247 holds the accountant's e-mail address; an empty value leads to the
                ' prompt below.
                iNtCheck = "CHAVE = 247"
                dw.RowFilter = iNtCheck
                If dw.Count > 0 Then
                    emailContador = dw(0).Row("Dados").ToString.Trim
                End If

                ' Delivery happens only when the stored month differs from mesNumber; after a
                ' successful send key 652 gets that same value, so any later pass within the month
                ' stops here.
                If mesNumber <> enviado Then

                    If emailContador.Trim = "" Then
                        Dim i As Integer = 0
                        Dim frmEmail As Form
                        ' Up to 10 prompts. A blank entry, or one that ValidaEmail rejects, counts
                        ' as one attempt and waits one second before asking again; a valid entry
                        ' leaves the loop with i below 10. The entered address is read back from
                        ' the input form's Text.
                        While i < 10
                            frmEmail = New Form
                            frmEmail = New MetroImputBox("E-mail do SEU CONTADOR.  ", " Informe o e-mail de SEU CONTADOR." & vbCrLf &
                                                               "Caso não tenha, TELEFONE para ele e pegue o e-mail" & vbCrLf &
                                                               "Caso não queira, coloque o SEU e-mail e as notas do mês serão mandados para seu e-mail de lá encaminhe para seu contador no começo de cada mês.", "", "")
                            frmEmail.ShowDialog()
                            If frmEmail.Text.Trim = "" Then
                                i += 1
                                Threading.Thread.Sleep(1000)
                            Else
                                If frmEmail.Text.Trim.ValidaEmail Then
                                    Exit While
                                Else
                                    i += 1
                                    Threading.Thread.Sleep(1000)
                                End If
                            End If
                        End While
                        ' Reaching 10 means no valid address was given; the handler ends without
                        ' touching key 652, so the month still counts as unsent.
                        If i >= 10 Then
                            frmModalGlobal = New MetroMessageBox("UAUUUUUU  !!!", "Te pedimos 10 vezes o e-mail de seu contador ou seu e-mail e você não informou vamos deixar pra lá né. ", MsgIcon.Erro, MsgButtons.OK, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        End If
                        emailContador = frmEmail.Text.Trim
                        ' The new address is stored in key 247 and the table reloaded; a failed
                        ' save throws, and the outer Catch turns that into an exit with no
                        ' message.
                        If Not New Key.BLL.AlterarValorKey_SysBo().AlterarValorKey_Sys(frmEmail.Text.Trim, 247) Then
                            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                        Else
                            Dim dt As New Key.BLL.ObterValorChaveConfigBo
                            dtConfigGeral = New DataTable
                            dtConfigGeral = dt.ObterDadosChave()
                            dt = Nothing
                            GC.Collect()
                        End If

                    End If
                    Dim dt1 As String = ""
                    ' dt1 becomes the previous month as "MMYYYY" using that month's own year,
                    ' going through the short-date string and back; a previous month of 4 gives
                    ' "04" followed by its four-digit year. It names both the source folder and
                    ' the zip.
                    dt1 = FormatDateTime(DateAdd("m", -1, Date.Now), DateFormat.ShortDate)


                    Dim Mes As String = ""
                    Mes = ZeroFill(Month(CDate(dt1)).ToString, 2)

                    Dim Ano As String = ""
                    Ano = ZeroFill(Year(CDate(dt1)).ToString, 4)

                    dt1 = Mes & Ano

                    Dim pathOrigem As String = ""

                    Dim corpoEmail = "Este email foi enviado com conteúdo em anexo." & vbCrLf &
            "Favor Conferir o(s) anexo(s) e confirmar o recebimento deste email para que o mesmo sirva de protocolo para esta conversa."

                    ' The subject text is also appended to the body, so the message itself
                    ' identifies the month, the company and its CNPJ.
                    Dim ASSUNTO As String = "ARQUIVOS XML'S REFERENTE O MÊS " & (Month(DateAdd("m", -1, Date.Now))) & "/" & (Year(DateAdd("m", -1, Date.Now))) & " Empresa : " & DadosEmpresaLogada.NEmpr & "- CNPJ : " & DadosEmpresaLogada.CGC
                    corpoEmail = corpoEmail & vbCrLf & ASSUNTO

                    Dim pathZip As String = System.IO.Path.GetTempPath
                    Dim isExists As Boolean = False
                    ' The source folder is <PastaXmlEnviado>\Autorizados\<MMYYYY>, with the base
                    ' path taken from the first row of dt_uninfeEmpresaSelecionada. When the
                    ' folder does not exist, isExists stays False, nothing is zipped or sent, and
                    ' key 652 is left unchanged.
                    If IO.Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & dt1) Then
                        ' The zip goes beside the monthly folder, named "XML_" + MMYYYY + "_" +
                        ' the company's CGC + ".zip".
                        pathOrigem = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & "XML_" & dt1 & "_" & DadosEmpresaLogada.CGC & ".zip"
                        ' The path is put on the clipboard before any sending, so the failure
                        ' message can tell the user to paste it when attaching the file by hand.
                        Clipboard.SetText(pathOrigem)
                        ' The zip is built only when it does not exist yet. An existing zip ends
                        ' the handler without sending, and so does a False result from
                        ' ExecuteBackupAsZip; only a newly created zip sets isExists.
                        If Not System.IO.File.Exists(pathOrigem) Then
                            retorno = Me.ExecuteBackupAsZip(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & dt1, pathOrigem, False)
                            If retorno Then
                                isExists = True
                            Else
                                Exit Sub
                            End If
                        Else
                            Exit Sub
                        End If

                    End If

                    retorno = False
                    Dim cont = 1
                    If isExists Then
                        ' Confirmation loop. When the message box returns Yes, an input box opens
                        ' prefilled with the current address. A blank entry keeps that address and
                        ' goes on to send, an entry that ValidaEmail2 accepts replaces it, and an
                        ' invalid one adds 1 to cont. Any other result keeps the current address.
                        ' The cont check comes before validation: cont starts at 1, so after four
                        ' invalid entries it is 5 and the next entry ends the handler without
                        ' sending.
                        While True
                            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Vamos enviar os XML's do Mês para seu contador.." & vbCrLf &
                    "O e-mail informado para envio é este : " & emailContador & vbCrLf & "É para este e-mail mesmo que gostaria de enviar ?", MsgIcon.Interroga, MsgButtons.OK, "Sim, este mesmo", "Não, para outro", False, False, "")
                            frmModalGlobal.ShowDialog()
                            Dim enviarparaOutro As DialogResult = frmModalGlobal.DialogResult
                            Select Case enviarparaOutro
                                Case DialogResult.Yes
                                    Dim frmTexto As New Form
                                    frmTexto = New MetroImputBox("Informe o E-mail ", " para o qual quer enviar.", "", emailContador)
                                    frmTexto.ShowDialog()
                                    If frmTexto.Text.Trim = "" Then
                                        Exit While
                                    End If
                                    If cont >= 5 Then
                                        Exit Sub
                                    End If
                                    If frmTexto.Text.Trim.ValidaEmail2 Then
                                        emailContador = frmTexto.Text.Trim
                                        Exit While
                                    Else
                                        cont = cont + 1
                                    End If
                                Case Else
                                    Exit While
                            End Select
                        End While

                        ' ServicePointManager settings apply to the whole process, so TLS 1.2 is
                        ' set for later connections made through it, not only for this SMTP
                        ' session.
                        System.Net.ServicePointManager.Expect100Continue = True
                        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

                        Dim client As System.Net.Mail.SmtpClient = New System.Net.Mail.SmtpClient()
                        Dim mensagem As System.Net.Mail.MailMessage = New System.Net.Mail.MailMessage

                        client.UseDefaultCredentials = False
                        client.Credentials = New System.Net.NetworkCredential("nfe@empresa.example", "SMTP_PASSWORD")
                        ' Port 587 with EnableSsl makes SmtpClient upgrade the plain connection
                        ' with STARTTLS before it authenticates with the explicit credentials set
                        ' above.
                        client.Port = 587
                        client.EnableSsl = True
                        client.Host = "smtp.hostinger.com.br"

                        mensagem = New System.Net.Mail.MailMessage()
                        mensagem.From = New System.Net.Mail.MailAddress("nfe@empresa.example")

                        ' The message has a single recipient: the address confirmed in the loop
                        ' above.
                        mensagem.To.Add(LTrim(RTrim(emailContador.Trim)))
                        mensagem.Subject = "ARQUIVOS XML'S REFERENTE O MÊS " & (Month(DateAdd("m", -1, Date.Now))) & "/" & (Year(DateAdd("m", -1, Date.Now))) & " Empresa : " & DadosEmpresaLogada.NEmpr & "- CNPJ : " & DadosEmpresaLogada.CGC
                        mensagem.IsBodyHtml = False

                        mensagem.Body = corpoEmail

                        ' The zip is attached as a generic octet stream, and the attachment's
                        ' disposition dates are copied from the file's own creation, write and
                        ' access times.
                        Dim anexo As Net.Mail.Attachment = New Net.Mail.Attachment(pathOrigem, Net.Mime.MediaTypeNames.Application.Octet)

                        Dim disposition As Net.Mime.ContentDisposition
                        disposition = anexo.ContentDisposition
                        disposition.CreationDate = System.IO.File.GetCreationTime(pathOrigem)
                        disposition.ModificationDate = System.IO.File.GetLastWriteTime(pathOrigem)
                        disposition.ReadDate = System.IO.File.GetLastAccessTime(pathOrigem)

                        mensagem.Attachments.Add(anexo)

                        Try

                            ' Send is synchronous, so the menu stays blocked until the server
                            ' accepts or rejects the message.
                            client.Send(mensagem)
                            frmModalGlobal = New MetroMessageBox("Arquivos de XML : " & (Month(DateAdd("m", -1, Date.Now))) & "/" & (Year(DateAdd("m", -1, Date.Now))), "Os arquivos de XML do mês foram enviados para o e-mail cadastrado , e-mail : " & emailContador & vbCrLf &
                            "Caso o destinátário não tenha recebido o arquivo," & vbCrLf &
                            "                                                                      peça que verifique a caixa de SPAN, pode ser que esteja lá.", MsgIcon.Info, MsgButtons.OK, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()

                            ' This uses the same formula as mesNumber, so once stored in key 652
                            ' the month check above matches for the rest of this month.
                            enviado = ZeroFill(Month(DateAdd("m", -1, Date.Now)).ToString, 2) & Year(Date.Now)

                            ' A failed store throws into the Catch below; a successful one reloads
                            ' dtConfigGeral so it matches the stored key.
                            If Not New Key.BLL.AlterarValorKey_SysBo().AlterarValorKey_Sys(enviado, 652) Then
                                Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                            Else
                                Dim dt As New Key.BLL.ObterValorChaveConfigBo
                                dtConfigGeral = New DataTable
                                dtConfigGeral = dt.ObterDadosChave()
                                dt = Nothing
                                GC.Collect()
                            End If
                        Catch ex As Exception

                            ' Any failure before key 652 is stored leaves the key as it was, so
                            ' the month still counts as unsent, and the message shows the zip path
                            ' that was copied to the clipboard.
                            frmModalGlobal = New MetroMessageBox("Erro ao processar o email.", ex.Message & vbCrLf & "Não conseguimos ENVIAR por EMAIL seu arquivo de XML's mais o mesmo encontra-se em : " & vbCrLf &
                                                                 pathOrigem & vbCrLf &
                                                                 "Você poderá estar enviando manualmente para o contador." & vbCrLf &
                                                                 "Ah !!! " & vbCrLf &
                                                                 "Copiamos o Caminho no CTRL + C do computador para que você apenas ao redigir seu email pressione as teclas CTRL + V ao procurar o ANEXO.", MsgIcon.Erro, MsgButtons.OK, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End Try
                    End If

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the frmParametro1 report form. The handlers below repeat the same steps with a
    ''' different target form.
    ''' </summary>
    Private Sub Button46_Click(sender As Object, e As EventArgs) Handles Button46.Click

        ' A blocked client is stopped before the wait screen appears, so no form is created.
        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", MsgIcon.Atencao, MsgButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' The wait screen covers building the form and reading the UniNfe configuration; it is
        ' closed only after Show.
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm As New RPT.Financeiro.Movimento_1.frmParametro1

        ' complementoPastaUninfe is form-level state: once set to "\nfse" it stays set for later
        ' clicks, because nothing here puts it back when serviconouninfe changes.
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        ' With the "\nfse" complement, the configuration is read from
        ' <pasta>\<CGC>\nfse\UniNfeConfig.xml; otherwise the path uses whatever the complement
        ' already holds.
        Dim arquivoConfiguracoesUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim arquivoExecutavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        ' The configuration is loaded only when VerificaPastaUninfe accepts the folder and the XML
        ' file exists. In both other cases the target's table is set to Nothing, so the opened
        ' form must cope with a missing UniNfe setup.
        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then

            If System.IO.File.Exists(arquivoConfiguracoesUninfe) Then

                Dim DtsUninfe As New DataSet
                Dim dtEmpresa_Uninfe As New DataTable

                DtsUninfe.ReadXml(arquivoConfiguracoesUninfe)
                ' Tables("Empresa") gives Nothing when the XML has no Empresa table, and that
                ' Nothing is then handed to the target form.
                dtEmpresa_Uninfe = DtsUninfe.Tables("Empresa")

                frm.executavelUninfe = arquivoExecutavelUninfe
                ' The table is assigned through the form type, not through frm, while
                ' executavelUninfe is set on the instance and only when the configuration file was
                ' found.
                RPT.Financeiro.Movimento_1.frmParametro1.dt_uninfeEmpresaSelecionada = New DataTable
                RPT.Financeiro.Movimento_1.frmParametro1.dt_uninfeEmpresaSelecionada = dtEmpresa_Uninfe

            Else
                RPT.Financeiro.Movimento_1.frmParametro1.dt_uninfeEmpresaSelecionada = Nothing
            End If

        Else
            RPT.Financeiro.Movimento_1.frmParametro1.dt_uninfeEmpresaSelecionada = Nothing
        End If


        ' The new form receives the menu's configuration table, path, permissions, user, company
        ' data and connection as they are at the moment of the click.
        frm.dtConfigGeral = Me.dtConfigGeral

        frm._pathApp = Me._pathApp
        frm.permissaoUsuario = Me.permissaoUsuario
        frm.usuario = Me.usuario
        frm.DadosEmpresaLogada = Me.DadosEmpresaLogada

        frm.LinhaConexao = Me.LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        ' Show is not modal, so the wait screen closes and the submenu panels collapse as soon as
        ' the form appears, while the form stays open.
        frm.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)

    End Sub

    ''' <summary>
    ''' Same steps as the previous handler, opening frmOrdemDePagamento.
    ''' </summary>
    Private Sub Button47_Click(sender As Object, e As EventArgs) Handles Button47.Click

        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", MsgIcon.Atencao, MsgButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm As New View.Financeiro.frmOrdemDePagamento

        ' Same complement rule: a "02" service sets "\nfse", and it stays set for every later
        ' click.
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim arquivoConfiguracoesUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim arquivoExecutavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        ' Without an accepted folder or the configuration file, frmOrdemDePagamento's table is set
        ' to Nothing and executavelUninfe is left unset.
        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then

            If System.IO.File.Exists(arquivoConfiguracoesUninfe) Then

                Dim DtsUninfe As New DataSet
                Dim dtEmpresa_Uninfe As New DataTable

                DtsUninfe.ReadXml(arquivoConfiguracoesUninfe)
                dtEmpresa_Uninfe = DtsUninfe.Tables("Empresa")

                frm.executavelUninfe = arquivoExecutavelUninfe
                View.Financeiro.frmOrdemDePagamento.dt_uninfeEmpresaSelecionada = New DataTable
                View.Financeiro.frmOrdemDePagamento.dt_uninfeEmpresaSelecionada = dtEmpresa_Uninfe

            Else
                View.Financeiro.frmOrdemDePagamento.dt_uninfeEmpresaSelecionada = Nothing
            End If

        Else
            View.Financeiro.frmOrdemDePagamento.dt_uninfeEmpresaSelecionada = Nothing
        End If

        frm.dtConfigGeral = Me.dtConfigGeral

        frm._pathApp = Me._pathApp
        frm.permissaoUsuario = Me.permissaoUsuario
        frm.usuario = Me.usuario
        frm.DadosEmpresaLogada = Me.DadosEmpresaLogada

        frm.LinhaConexao = Me.LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

        frm.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)

    End Sub

    ''' <summary>
    ''' Same steps, opening frmDespesasTalhao; this handler also copies the UniNfe-open flag before
    ''' showing the form.
    ''' </summary>
    Private Sub Button48_Click(sender As Object, e As EventArgs) Handles Button48.Click

        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", MsgIcon.Atencao, MsgButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm As New View.NaoFiscal.frmDespesasTalhao

        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim arquivoConfiguracoesUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim arquivoExecutavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        ' The configuration lookup and the Nothing fallback work as in the handlers above, here
        ' applied to frmDespesasTalhao.
        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then

            If System.IO.File.Exists(arquivoConfiguracoesUninfe) Then

                Dim DtsUninfe As New DataSet
                Dim dtEmpresa_Uninfe As New DataTable

                DtsUninfe.ReadXml(arquivoConfiguracoesUninfe)
                dtEmpresa_Uninfe = DtsUninfe.Tables("Empresa")

                frm.executavelUninfe = arquivoExecutavelUninfe
                View.NaoFiscal.frmDespesasTalhao.dt_uninfeEmpresaSelecionada = New DataTable
                View.NaoFiscal.frmDespesasTalhao.dt_uninfeEmpresaSelecionada = dtEmpresa_Uninfe

            Else
                View.NaoFiscal.frmDespesasTalhao.dt_uninfeEmpresaSelecionada = Nothing
            End If

        Else
            View.NaoFiscal.frmDespesasTalhao.dt_uninfeEmpresaSelecionada = Nothing
        End If

        ' The form-level flag is set only when FuncoesLocal.uninfeJaAberto is True; a False result
        ' leaves any earlier True in place.
        If FuncoesLocal.uninfeJaAberto Then
            uninfeJaAberto = True
        End If

        frm.dtConfigGeral = Me.dtConfigGeral

        frm._pathApp = Me._pathApp
        frm.permissaoUsuario = Me.permissaoUsuario
        frm.usuario = Me.usuario
        frm.DadosEmpresaLogada = Me.DadosEmpresaLogada

        frm.LinhaConexao = Me.LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frm.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)

    End Sub

    ''' <summary>
    ''' Same steps, opening frmReportCustom.
    ''' </summary>
    Private Sub Button49_Click(sender As Object, e As EventArgs) Handles Button49.Click

        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", MsgIcon.Atencao, MsgButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm As New frmReportCustom

        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim arquivoConfiguracoesUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim arquivoExecutavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        ' When the folder or the XML file is missing, frmReportCustom's table is set to Nothing
        ' before the form is shown.
        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then

            If System.IO.File.Exists(arquivoConfiguracoesUninfe) Then

                Dim DtsUninfe As New DataSet
                Dim dtEmpresa_Uninfe As New DataTable

                DtsUninfe.ReadXml(arquivoConfiguracoesUninfe)
                dtEmpresa_Uninfe = DtsUninfe.Tables("Empresa")

                frm.executavelUninfe = arquivoExecutavelUninfe
                frmReportCustom.dt_uninfeEmpresaSelecionada = New DataTable
                frmReportCustom.dt_uninfeEmpresaSelecionada = dtEmpresa_Uninfe

            Else
                frmReportCustom.dt_uninfeEmpresaSelecionada = Nothing
            End If

        Else
            frmReportCustom.dt_uninfeEmpresaSelecionada = Nothing
        End If


        frm.dtConfigGeral = Me.dtConfigGeral

        frm._pathApp = Me._pathApp
        frm.permissaoUsuario = Me.permissaoUsuario
        frm.usuario = Me.usuario
        frm.DadosEmpresaLogada = Me.DadosEmpresaLogada
        frm.LinhaConexao = Me.LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frm.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)

    End Sub

    ''' <summary>
    ''' Same steps, opening frmPedidoDeCompras.
    ''' </summary>
    Private Sub Button50_Click(sender As Object, e As EventArgs) Handles Button50.Click

        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", MsgIcon.Atencao, MsgButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm As New View.NaoFiscal.frmPedidoDeCompras

        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim arquivoConfiguracoesUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim arquivoExecutavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        ' The company table comes from the same UniNfeConfig.xml path and falls back to Nothing
        ' under the same conditions.
        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then

            If System.IO.File.Exists(arquivoConfiguracoesUninfe) Then

                Dim DtsUninfe As New DataSet
                Dim dtEmpresa_Uninfe As New DataTable

                DtsUninfe.ReadXml(arquivoConfiguracoesUninfe)
                dtEmpresa_Uninfe = DtsUninfe.Tables("Empresa")

                frm.executavelUninfe = arquivoExecutavelUninfe
                View.NaoFiscal.frmPedidoDeCompras.dt_uninfeEmpresaSelecionada = New DataTable
                View.NaoFiscal.frmPedidoDeCompras.dt_uninfeEmpresaSelecionada = dtEmpresa_Uninfe

            Else
                View.NaoFiscal.frmPedidoDeCompras.dt_uninfeEmpresaSelecionada = Nothing
            End If

        Else
            View.NaoFiscal.frmPedidoDeCompras.dt_uninfeEmpresaSelecionada = Nothing
        End If

        frm.dtConfigGeral = Me.dtConfigGeral

        frm._pathApp = Me._pathApp
        frm.permissaoUsuario = Me.permissaoUsuario
        frm.usuario = Me.usuario
        frm.DadosEmpresaLogada = Me.DadosEmpresaLogada

        frm.LinhaConexao = Me.LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frm.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)

    End Sub

    ''' <summary>
    ''' Same steps, opening frmCustosdeProducao.
    ''' </summary>
    Private Sub btnCustoProducao_Click(sender As Object, e As EventArgs) Handles btnCustoProducao.Click

        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", MsgIcon.Atencao, MsgButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm As New View.Financeiro.frmCustosdeProducao

        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim arquivoConfiguracoesUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim arquivoExecutavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        ' The configuration lookup follows the shared steps: accepted folder and existing file
        ' load the Empresa table, otherwise Nothing.
        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then

            If System.IO.File.Exists(arquivoConfiguracoesUninfe) Then

                Dim DtsUninfe As New DataSet
                Dim dtEmpresa_Uninfe As New DataTable

                DtsUninfe.ReadXml(arquivoConfiguracoesUninfe)
                dtEmpresa_Uninfe = DtsUninfe.Tables("Empresa")

                frm.executavelUninfe = arquivoExecutavelUninfe
                View.Financeiro.frmCustosdeProducao.dt_uninfeEmpresaSelecionada = New DataTable
                View.Financeiro.frmCustosdeProducao.dt_uninfeEmpresaSelecionada = dtEmpresa_Uninfe

            Else
                View.Financeiro.frmCustosdeProducao.dt_uninfeEmpresaSelecionada = Nothing
            End If

        Else
            View.Financeiro.frmCustosdeProducao.dt_uninfeEmpresaSelecionada = Nothing
        End If

        frm.dtConfigGeral = Me.dtConfigGeral

        frm._pathApp = Me._pathApp
        frm.permissaoUsuario = Me.permissaoUsuario
        frm.usuario = Me.usuario
        frm.DadosEmpresaLogada = Me.DadosEmpresaLogada

        frm.LinhaConexao = Me.LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frm.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)

    End Sub

    ''' <summary>
    ''' Same steps, opening FrmRequisicao.
    ''' </summary>
    Private Sub btnRequisicao_Click(sender As Object, e As EventArgs) Handles btnRequisicao.Click


        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", MsgIcon.Atencao, MsgButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm As New View.NaoFiscal.FrmRequisicao

        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim arquivoConfiguracoesUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim arquivoExecutavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        ' The same UniNfe lookup feeds FrmRequisicao's table, or sets it to Nothing when the
        ' folder or file is unavailable.
        If VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then

            If System.IO.File.Exists(arquivoConfiguracoesUninfe) Then

                Dim DtsUninfe As New DataSet
                Dim dtEmpresa_Uninfe As New DataTable

                DtsUninfe.ReadXml(arquivoConfiguracoesUninfe)
                dtEmpresa_Uninfe = DtsUninfe.Tables("Empresa")

                frm.executavelUninfe = arquivoExecutavelUninfe
                View.NaoFiscal.FrmRequisicao.dt_uninfeEmpresaSelecionada = New DataTable
                View.NaoFiscal.FrmRequisicao.dt_uninfeEmpresaSelecionada = dtEmpresa_Uninfe

            Else
                View.NaoFiscal.FrmRequisicao.dt_uninfeEmpresaSelecionada = Nothing
            End If

        Else
            View.NaoFiscal.FrmRequisicao.dt_uninfeEmpresaSelecionada = Nothing
        End If

        frm.dtConfigGeral = Me.dtConfigGeral

        frm._pathApp = Me._pathApp
        frm.permissaoUsuario = Me.permissaoUsuario
        frm.usuario = Me.usuario
        frm.DadosEmpresaLogada = Me.DadosEmpresaLogada


        frm.LinhaConexao = Me.LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frm.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)


    End Sub


#End Region

#End Region


    Private Sub bntTrocar_BackColorChanged(sender As Object, e As EventArgs) Handles bntTrocar.BackColorChanged

    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer's components are disposed only when disposing is True, so a finalizer call
        ' never touches them, and the Finally makes sure the base Dispose runs even if that
        ' disposal throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
