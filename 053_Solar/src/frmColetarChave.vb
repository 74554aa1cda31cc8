' Lets the user obtain or enter a license key for the logged-in company and record it in the
' license database, either locally or through a remote service. On load the form fades in, then
' Timer2 starts a background worker that pings a host and stores the result in
' temconexaositesolar. The completion handler uses that flag to enable either the
' remote-collection button or the local-registration button. Each successful path enables Timer1,
' whose tick ends the application so the user logs in again with the new key. The _return field
' carries registrar_solar's outcome to its caller, and drag, mousex and mousey let the picture
' box, label and menu bar move the form.
Imports System.IO
Imports System.Reflection
Imports System.ComponentModel
Imports Key.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.Funcoes
Imports System.Threading

Public Class frmColetarChave

    ''' <summary>
    ''' drag, mousex and mousey are shared by the three MouseDown/Move/Up handler pairs below, so
    ''' pressing on the picture box, the label or the menu bar moves the form the same way.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer
    Private IncluiChaveRegistro As IncluiChaveRegistroBo
    ''' <summary>
    ''' Holds the outcome of the last registrar_solar call; btnRegistrarDesco_Click reads this field
    ''' rather than the function's return value.
    ''' </summary>
    Dim _return As Boolean = False
    ''' <summary>
    ''' Its strChave value is written back into the key text box when saving a key fails.
    ''' </summary>
    Dim Funcao As New AdicionarEmpresa_SiteBo
    ''' <summary>
    ''' Holds the logged company's CGC after PreparaStringNFe and is refreshed at the start of
    ''' registrar_solar and btnColetarChave_Click.
    ''' </summary>
    Dim oCGC As String = ""
    ''' <summary>
    ''' ToAbertoPorra is cleared when the close button shuts the form.
    ''' </summary>
    Public ToAbertoPorra As Boolean = False
    ''' <summary>
    ''' Written by the background worker's DoWork and read on the UI thread by RunWorkerCompleted
    ''' and btnColetarChave_Click; it stays False until the ping result arrives.
    ''' </summary>
    Dim temconexaositesolar As Boolean = False

    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object,
                                    ByVal e As System.Windows.Forms.MouseEventArgs
                                    ) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object,
                                      ByVal e As System.Windows.Forms.MouseEventArgs
                                      ) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object,
                                      ByVal e As System.Windows.Forms.MouseEventArgs
                                      ) Handles PictureBox1.MouseDown
        drag = True
        ' Stores the cursor's offset from the form's corner. For example, cursor X 500 with form
        ' Left 400 gives mousex 100; moving the cursor to 650 then sets Left to 550, so the
        ' grabbed point stays under the cursor.
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
    Private Sub NsLabel1_MouseUp(ByVal sender As System.Object,
                                 ByVal e As System.Windows.Forms.MouseEventArgs
                                 ) Handles lblRotulo.MouseUp
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(ByVal sender As System.Object,
                                   ByVal e As System.Windows.Forms.MouseEventArgs
                                   ) Handles lblRotulo.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(ByVal sender As System.Object,
                             ByVal e As System.Windows.Forms.MouseEventArgs
                             ) Handles lblRotulo.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
    Private Sub SolarPanel1_MouseUp(ByVal sender As System.Object,
                                    ByVal e As System.Windows.Forms.MouseEventArgs
                                    ) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(ByVal sender As System.Object,
                                      ByVal e As System.Windows.Forms.MouseEventArgs
                                      ) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(ByVal sender As System.Object,
                                      ByVal e As System.Windows.Forms.MouseEventArgs
                                      ) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Splits the typed key into three blocks and encrypts them along with a status marker and a
    ''' company-derived password, then saves them through IncluiChaveRegistroBo. Returns True only
    ''' when that save reports success; any exception leaves False, with the error details in
    ''' lblAviso.
    ''' </summary>
    Public Function registrar_solar() As Boolean
        'Esta função inclui a linha de chave de registro no banco de dados reservado as chaves de registro (Sublicencias).
        oCGC = PreparaStringNFe(frmMenu.DadosEmpresaLogada.CGC.Trim, True)
        _return = False
        Try
            Dim AppPath As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location.Trim.ToUpper())

            Dim Versao As String = ""
            _return = False

            'Criptografei a palavra WIN32 utilizando a criptografia de string circular de  Extencoes.ExtencaoSolar(5) e SamplepassWord como chave.
            Dim KEY1 As String = EncryptINI("Win32", "SamplepassWord")
            Dim tronco_vencimento As String = ""

            Dim ATIVO As String = "ATIVO"

            'Criptografei a palavra ATIVO utilizando a criptografia de string circular de  Extencoes.ExtencaoSolar(5) e SamplepassWord como chave.
            ATIVO = EncryptINI(ATIVO, "SamplePassword")
            Dim DataDaBane As String = FormatDateTime(Date.Now, DateFormat.ShortDate)
            Dim DataDaBaneCript As String = EncryptINI(DataDaBane, "SamplePassword")

            ' Only the first 38 characters are used; the caller requires more than 40, so when
            ' called from btnRegistrarDesco_Click the slice is always full length.
            Dim serial As String = Microsoft.VisualBasic.Left(txtNovaChave.Text.Trim, 38)

            ' Reassembles two-character pairs into a 24-character string. With P(n) meaning the
            ' two characters starting at key position n, the result is P3, space, P11 / P19 / P7
            ' P16, space, P24 / P37 / P34 P29.
            serial = Mid(serial, 3, 2) + " " + Mid(serial, 11, 2) + "/" + Mid(serial, 19, 2) + _
              "/" + Mid(serial, 7, 2) + Mid(serial, 16, 2) + " " + Mid(serial, 24, 2) + _
              "/" + Microsoft.VisualBasic.Right(serial, 2) + "/" + Mid(serial, 34, 2) + Mid(serial, 29, 2)
            Dim chaveLicenca As String = serial
            tronco_vencimento = oCGC

            IncluiChaveRegistro = New IncluiChaveRegistroBo

            Dim DiasRestantes As Integer = 0


            ' Block 1 is P3. Block 2 (characters 4 to 13) is P11/P19/P7P16, and block 4
            ' (characters 14 to 24, trimmed) is P24/P37/P34P29, each in a two/two/four layout.
            Dim Tronco_BLOCO1 As String = Microsoft.VisualBasic.Left(chaveLicenca, 2)
            Dim Tronco_BLOCO2 As String = Microsoft.VisualBasic.Trim(Microsoft.VisualBasic.Mid(chaveLicenca, 4, 10))
            Dim Tronco_BLOCO4 As String = Microsoft.VisualBasic.Trim(Microsoft.VisualBasic.Mid(chaveLicenca, 14, 21))
            ' Counts the days from today to the block 2 date. If block 2 does not parse as a date
            ' this throws, and the Catch reports it with _return still False.
            DiasRestantes = DateDiff("d", FormatDateTime(Date.Now, DateFormat.ShortDate), Tronco_BLOCO2)

            ' The password passed with the key is derived from the company CGC, not from the typed
            ' key.
            Dim Senha_SOLAR As String = CriptSenha(tronco_vencimento)

            Dim BLOCO1_dataencrypt As String = EncryptINI(Microsoft.VisualBasic.Trim(Tronco_BLOCO1), "SamplePassword")
            Dim BLOCO2_dataencrypt As String = EncryptINI(Microsoft.VisualBasic.Trim(Tronco_BLOCO2), "SamplePassword")

            Dim BLOCO4_dataencrypt As String = EncryptINI(Microsoft.VisualBasic.Trim(Tronco_BLOCO4), "SamplePassword")

            ' The full trimmed key is stored alongside the encrypted blocks, and the Bo's Boolean
            ' result alone decides success.
            _return = IncluiChaveRegistro.IncluirChaveDeRegistroBo(ATIVO,
                                                            txtNovaChave.Text.Trim,
                                                            BLOCO1_dataencrypt,
                                                            BLOCO2_dataencrypt,
                                                            BLOCO4_dataencrypt,
                                                            Trim(Senha_SOLAR))

            If Not _return Then
                lblAviso.Text = "Não foi possível concluir sua operação e a sua chave não foi adicionada ao sistema." + Chr(13) + Chr(10) +
                                "Contacte o Suporte. 65-5555-0100 / 65-95555-0102"
                _return = False
            Else
                _return = True
            End If
        Catch ex As Exception

            ' Any failure, including an unparseable block 2, is shown with its message, target
            ' method and stack trace; _return stays False because it was reset before the Try.
            lblAviso.Text = ex.Message & Chr(13) & Chr(10) &
                        ex.TargetSite.ToString() &
                        Chr(13) &
                        Chr(10) &
                        ex.StackTrace
        End Try
        Return _return
    End Function
    Private Sub btnRegistrarDesco_Click(sender As Object, e As EventArgs) Handles btnRegistrarDesco.Click
        ' Keys of 40 characters or fewer are ignored without any message.
        If Len(txtNovaChave.Text.Trim) > 40 Then
            registrar_solar()
            If Not _return Then   'Se retornou falso então ele NÃO salvou a chave. Vamos restaurá-la..
                txtNovaChave.Text = Funcao.strChave
                lblAviso.Text = "Não foi possível incluir a chave de registro em seu novo banco de dados." + Chr(13) + Chr(10) +
                                "Contacte o suporte e informe o problema."
                Exit Sub
            Else
                lblAviso.Text = "1- Retorne ao menu inicial do sistema." + Chr(13) + Chr(10) +
                    "2- Volte ao módulo de LOGUIN..." + Chr(13) + Chr(10) +
                    "3- Entre novamente com seu usuário e senha para que a nova chave se torne efetiva." + Chr(13) + Chr(10) + Chr(13) + Chr(10) +
                    "CHAVE ACEITA COM SUCESSO !!!."

                ' Timer1's tick ends the application, forcing the fresh login the message asks
                ' for.
                Timer1.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Remote path: checks the connectivity flag, that the company exists and is not blocked, and
    ''' that no overdue unpaid instalment exists. It then asks the remote API to issue a key and
    ''' finally stores that key locally. Each refusal writes an explanation to lblAviso and a short
    ''' status to txtNovaChave.
    ''' </summary>
    Private Sub btnColetarChave_Click(sender As Object, e As EventArgs) Handles btnColetarChave.Click
        Try
            'Check se ao menos o acesso ao site SOLAR está disponível:
            oCGC = PreparaStringNFe(frmMenu.DadosEmpresaLogada.CGC.Trim, True)

            lblAviso.Text = "Aguarde... tentando estabelecer conexão com o servidor de licenças..."
            lblAviso.Refresh()
            ' Uses the ping result from the background worker instead of pinging again, so a click
            ' before the worker finishes sees False.
            If Not temconexaositesolar Then
                lblAviso.Text = "Não foi possível estabelecer uma conexão com o servidor " & Chr(13) &
                    "de licenças ou existem dados inválidos em sua solicitação."
                lblAviso.Refresh()
                txtNovaChave.Text = lblAviso.Text
                Exit Sub
            End If

            Dim Verificacao As New VerificaCliente

            If Verificacao.VerificaEmpresa(oCGC) = False Then
                lblAviso.Text = "Por favor. Entre em contato com o departamento comercial " & Chr(13) &
                    "da empresa Exemplo Tecnologia. Para efetuar o cadastro " & Chr(13) &
                    "de sua empresa junto a eles. Forneça seus dados como CNPJ " & Chr(13) &
                    ",Razão Social etc. pelo fone 065 - 5555-0100 para que seu " & Chr(13) &
                    "cadastro seja feito e então sua chave de liberação de uso " & Chr(13) &
                    "será fornecida a você."
                lblAviso.Refresh()
                txtNovaChave.Text = "VOCÊ NÃO ESTÁ CADASTRADO NA BASE DE DADOS REMOTA"
                Exit Sub
            End If

            ' The RePact label lets the overdue-payment check below reuse this blocked-account
            ' message.
            If Verificacao.bloqueado = 1 Then
RePact:
                lblAviso.Text = "Percebemos que há irregularidades financeiras em nome " & Chr(13) &
"de sua empresa junto a Exemplo Tecnologia.Se existem " & Chr(13) &
"parcela(s) vencida(s) por favor efetue a quitação delas" & Chr(13) &
"e então entre em contato pelo número 065-5555-0100 " & Chr(13) &
"solicitando liberação do cadastro com restrição." & Chr(13) &
"Agradecemos sua compreenção desde ja."
                lblAviso.Refresh()
                txtNovaChave.Text = "IRREGULARIDADE NO CADASTRO - PENDÊNCIAS"
                Exit Sub
            Else
                'Verificar Conexão com a Internet
                If Verificar_conexion_a_internet("", Nothing, Nothing) Then
                    Verificacao.VerificaRegistro(oCGC)
                    If Not Verificacao.chavesdelicenca Is Nothing Then
                        Dim Vencimento As String = ""
                        Dim pago As Integer = 0

                        ' Scans the license rows; the loop stops at the first row whose due date
                        ' is before today and whose pago is 0.
                        For Each linha In Verificacao.chavesdelicenca
                            Vencimento = FormatDateTime(
                                                  CDate(linha("vencimento")),
                                                  DateFormat.ShortDate
                                              )
                            pago = CInt(linha("pago"))
                            ' Both sides are reduced to short dates so the time of day does not
                            ' count: a row due today is not overdue.
                            If (
                                        DateValue(Vencimento) < CDate(
                                            FormatDateTime(
                                                Now,
                                                DateFormat.ShortDate
                                            )
                                        )
                                    ) = True Then
                                If pago = 0 Then
                                    Exit For
                                End If
                            End If
                        Next
                        ' After the loop, pago holds the value from the row that stopped it, or
                        ' from the last row if none did; a row list that is empty leaves it at 0.
                        ' Any 0 jumps to the blocked message.
                        If pago = 0 Then
                            GoTo RePact
                        End If
                    End If
                    Dim DiasRestantes As String = ""
                    Dim atual As String = ""
                    ' Capturar a data de vencimento de longo prazo da licença:
                    atual = FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    DiasRestantes = FormatDateTime(DateAdd("d", Verificacao.diaspvence, Now), DateFormat.ShortDate)

                    Dim dias As String = CStr(Verificacao.diaspvence)
                    Dim apiChave As New API

                    ' Success is recognised only by the response text containing OK. Otherwise the
                    ' messages are set, and the thrown exception is caught below, which replaces
                    ' lblAviso with its own message.
                    If Not apiChave.AdicionaChavedeRegistro(0, oCGC, frmMenu.DadosEmpresaLogada.NEmpr, CDate(atual), CDate(DiasRestantes), frmMenu.DadosEmpresaLogada.Fant, 0, "incluirchaveregistro.php").Trim.Contains("OK") Then
                        lblAviso.Text = "Não consegui incluir uma chave de licença para esta solicitação." & Chr(13) &
                                        "Entre em contato pelo número 065-5555-0100 " & Chr(13) &
                                    "solicitando liberação do cadastro com restrição." & Chr(13) &
                                    "Agradecemos sua compreenção desde ja."
                        lblAviso.Refresh()
                        txtNovaChave.Text = "Não consegui incluir uma chave de licença para esta solicitação."
                        txtNovaChave.Refresh()

                        Throw New Exception("Não consegui incluir uma chave de licença para esta solicitação.")
                    End If
                    txtNovaChave.Text = "NOVA CHAVE REGISTRADA E VALIDADA REMOTAMENTE."
                    txtNovaChave.Refresh()
                    ' Also writes the key to the local database through frmMenu's connection line,
                    ' valid for the same diaspvence days counted from atual.
                    Dim IncluirChaveLocal As New VerificaCliente
                    'Inclusão e autorização local
                    If Not IncluirChaveLocal.IncluirChavedeRegistroLocal(
                           oCGC,
                           Verificacao.diaspvence,
                           CDate(atual),
                           frmMenu.LinhaConexao.Trim
                           ) Then

                        lblAviso.Text = "Não foi possível incluir a chave de registro " & Chr(13) &
                        "em seu novo banco de dados." & Chr(13) & Chr(10) & _
                        "Contacte o suporte e informe o problema."
                        lblAviso.Refresh()
                        txtNovaChave.Text = Funcao.strChave
                    Else
                        lblAviso.Text = "1- Retorne ao menu inicial do sistema." & Chr(13) & Chr(10) &
                        "2- Volte ao módulo de LOGUIN..." & Chr(13) & Chr(10) &
                        "3- Entre novamente com seu usuário e senha para " & Chr(13) &
                        "que a nova chave se torne efetiva." & Chr(13) & Chr(10) &
                        "CHAVE ACEITA COM SUCESSO !!!."
                        lblAviso.Refresh()
                        Timer1.Enabled = True
                    End If
                End If
            End If
         Catch ex As Exception
            ' Any exception, including the API refusal thrown above, ends here with only its
            ' message shown.
            lblAviso.Text = ex.Message
            lblAviso.Refresh()
        End Try
    End Sub
    ''' <summary>
    ''' Steps the opacity through 0, 0.5 and 1.0 with a 2 ms pause each; the next value, 1.5,
    ''' exceeds 1.1 and ends the loop. It runs on the UI thread inside Load.
    ''' </summary>
    Sub fade_in()
        Dim i As Double = 0
        Do
            Me.Opacity = i
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            i += 0.5
        Loop While i <= 1.1
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        ToAbertoPorra = False
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Disabled first so the tick runs once; End then terminates the whole application, not
        ' just this form.
        Timer1.Enabled = False
        End
    End Sub

    ''' <summary>
    ''' Runs on a worker thread: it receives the funcoes instance passed by Timer2_Tick and stores
    ''' the ping result in the shared flag, which RunWorkerCompleted reads afterwards.
    ''' </summary>
    Private Sub bkgInternetSOLAR_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bkgInternetSOLAR.DoWork
        Cursor = Cursors.Arrow
        Dim w As BackgroundWorker = CType(sender, BackgroundWorker)
        'Recieves the argument
        Dim oThread As funcoes = CType(e.Argument, funcoes)
        temconexaositesolar = oThread.Verificar_conexion_a_internet_Ping_2("www.fornecedor.example", w, e)
    End Sub

    ''' <summary>
    ''' Offline path: writes a local key valid for one day from today without contacting the remote
    ''' service. It then always calls btnRegistrarDesco_Click, which acts only if the text box now
    ''' holds more than 40 characters.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click
        ' A local oCGC, separate from the field of the same name.
        Dim oCGC As String = PreparaStringNFe(frmMenu.DadosEmpresaLogada.CGC.Trim, True)
        Dim IncluirChaveLocal As New VerificaCliente
        'Inclusão e autorização local
        If Not IncluirChaveLocal.IncluirChavedeRegistroLocal(
               oCGC,
               1,
               CDate(FormatDateTime(Date.Now, DateFormat.ShortDate)),
               frmMenu.LinhaConexao.Trim
               ) Then

            lblAviso.Text = "Não foi possível incluir a chave de registro " & Chr(13) & _
                            "em seu novo banco de dados." & Chr(13) & Chr(10) & _
                            "Contacte o suporte e informe o problema."
            lblAviso.Refresh()
            txtNovaChave.Text = "Não foi possível incluir a chave de registro"
            txtNovaChave.Refresh()
        Else
            txtNovaChave.Text = "NOVA CHAVE REGISTRADA E VALIDADA LOCALMENTE."
            lblAviso.Text = "1- Retorne ao menu inicial do sistema." & Chr(13) & Chr(10) & _
                            "2- Volte ao módulo de LOGUIN..." & Chr(13) & Chr(10) & _
                            "3- Entre novamente com seu usuário e senha para " & Chr(13) & _
                            "que a nova chave se torne efetiva." & Chr(13) & Chr(10) & _
                            "CHAVE ACEITA COM SUCESSO !!!."
            lblAviso.Refresh()
            txtNovaChave.Refresh()
            Timer1.Enabled = True
        End If
        btnRegistrarDesco_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Timer2 defers the connectivity check until after the form has loaded and faded in.
    ''' </summary>
    Private Sub frmColetarChave_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        fade_in()
        Timer2.Enabled = True
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Disabled before starting the worker so RunWorkerAsync is called only once; calling it
        ' again while the worker is busy would throw.
        Timer2.Enabled = False
        Dim oThread As New funcoes
        bkgInternetSOLAR.RunWorkerAsync(oThread)
    End Sub

    Private Sub bkgInternetSOLAR_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bkgInternetSOLAR.RunWorkerCompleted
        ' Without a connection only the local registration button is usable; with one, only the
        ' remote collection button is.
        If Not temconexaositesolar Then
            SolarUIButtonRodape1.Enabled = True
            btnColetarChave.Enabled = False
        Else
            SolarUIButtonRodape1.Enabled = False
            btnColetarChave.Enabled = True
        End If
    End Sub
End Class
