' Windows form that gets a license key for the logged-in company, stores it in the registration
' database, and then ends the application so the next login uses it. The key comes from one of two
' places: the license server through AdicionarEmpresa_SiteBo.Gerar, or a one-day key built locally
' when the startup connection check fails. Both paths put the key in txtNovaChave and call
' registrar_calrato. That method parses the first 38 characters, encrypts the pieces and passes
' them to IncluiChaveRegistroBo. The shared _return field carries the outcome back to the button
' handlers, and Timer1 ends the process after a success. At startup, Load fades the form in,
' Timer2 starts the background connection check, and its completion decides whether the offline
' button is enabled.
Imports Solar
Imports Key.BLL
Imports System.Reflection
Imports Extencoes_Calrato.Calrato.Extencao

Namespace Global.Calrato
Public Class frmColetarChaveCopia
#Region "Declarações"

    ''' <summary>
    ''' drag, mousex and mousey are shared by the picture box, label and menu bar handlers, so
    ''' pressing any of them starts the same window drag.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer

    Private IncluiChaveRegistro As IncluiChaveRegistroBo
    ''' <summary>
    ''' Holds the outcome of the last registrar_calrato run; the button handlers read this field,
    ''' not the function's return value.
    ''' </summary>
    Dim _return As Boolean = False

    ''' <summary>
    ''' Funcao.strChave keeps the last server reply, and failure paths copy it back into
    ''' txtNovaChave.
    ''' </summary>
    Dim Funcao As New Key.BLL.AdicionarEmpresa_SiteBo
    Dim oCGC As String = ""
    Public ToAbertoPorra As Boolean = False

    ''' <summary>
    ''' Set on the background worker thread and read only after the worker completes.
    ''' </summary>
    Dim temconexaositesolar As Boolean = False
#End Region

#Region "Movimentação do Form"

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag = True Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Records the cursor's offset from the form's corner. With cursor X 500 and Left 300, mousex
    ''' is 200; moving the cursor to 550 then sets Left to 350, so the form keeps its position under
    ''' the pointer.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag logic as the picture box, for the title label.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseMove
        If drag = True Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag logic again, for the menu bar.
    ''' </summary>
    Private Sub CalratoPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CalratoBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub CalratoPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CalratoBarraMenu.MouseMove
        If drag = True Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub CalratoPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CalratoBarraMenu.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

#End Region

#Region "Funções"

    Function registrar_calrato() As Boolean
        ' The company's CGC, normalised by PreparaStringNFe, is hashed further down; it is not
        ' taken from the key.
        oCGC = ExtencaoCalrato.PreparaStringNFe(frmMenu.DadosEmpresaLogada.CGC.Trim, True)

        ' Starts at False so an exception caught below makes callers report failure.
        _return = False

        Try
            Dim caminho_completo As String
            caminho_completo = System.IO.Path.GetDirectoryName([Assembly].GetExecutingAssembly().Location.Trim.ToUpper)

            _return = False

            Dim ssenha As String = ""

            ' eRegistro ends up as the encrypted text "ATIVO"; the first assignment is
            ' overwritten.
            Dim eRegistro As String = ExtencaoCalrato.EncryptINI("Win32", "SamplepassWord")
            eRegistro = "ATIVO"
            eRegistro = ExtencaoCalrato.EncryptINI(eRegistro, "SamplePassword")

            Dim eData As String = ExtencaoCalrato.EncryptINI(FormatDateTime(Date.Now, DateFormat.ShortDate), "SamplePassword")

            ' Only the first 38 characters are parsed. Fixed positions are joined into "EE D1 D2":
            ' positions 3-4, then the expiry date from positions 11-12, 19-20, 7-8 and 16-17, then
            ' the issue date from positions 24-25, 37-38, 34-35 and 29-30. The offline generator
            ' writes exactly these positions.
            Dim sChave As String = Strings.Left(txtNovaChave.Text.Trim, 38)
            sChave = Mid(sChave, 3, 2) & " " & Mid(sChave, 11, 2) & "/" & Mid(sChave, 19, 2) & "/" & Mid(sChave, 7, 2) & Mid(sChave, 16, 2) & " " & Mid(sChave, 24, 2) & "/" & Strings.Right(sChave, 2) & "/" & Mid(sChave, 34, 2) & Mid(sChave, 29, 2)

            ssenha = sChave

            Dim sCNPJ As String = ""
            sCNPJ = oCGC

            IncluiChaveRegistro = New Key.BLL.IncluiChaveRegistroBo

            ' Splits the rebuilt string: characters 1-2 become oempresa, 4-13 the expiry date, and
            ' the rest (the issue date, despite the name oCNPJ).
            Dim oempresa As String = Strings.Left(ssenha, 2)
            Dim odtvalidade As String = Trim(Mid(ssenha, 4, 10))
            Dim oCNPJ As String = Trim(Mid(ssenha, 14, 21))

            Dim qtdiassub As Integer = (DateDiff("d", FormatDateTime(Date.Now, DateFormat.ShortDate), odtvalidade))

            ' This value comes from the logged-in company's identifier, not from the key.
            Dim essa As String = ExtencaoCalrato.CriptSenha(sCNPJ)

            Dim eEmpresa = ExtencaoCalrato.EncryptINI(Trim(oempresa), "SamplePassword")
            Dim eDtValidade = ExtencaoCalrato.EncryptINI(Trim(odtvalidade), "SamplePassword")
            Dim eCNPJ = ExtencaoCalrato.EncryptINI(Trim(oCNPJ), "SamplePassword")

            ' Stores the full key text along with the encrypted pieces; the business object's
            ' Boolean result decides success.
            _return = IncluiChaveRegistro.IncluirChaveDeRegistroBo(eRegistro, txtNovaChave.Text.Trim, eEmpresa, eDtValidade, eCNPJ, Trim(essa))
            If _return = False Then
                lblAviso.Text = "Não foi possível concluir sua operação e a sua chave não foi adicionada ao sistema." & vbCrLf & "Contacte o Suporte. 99-3000-0001 / 99-99000-0003"
                _return = False
            Else
                _return = True
            End If
        Catch ex As Exception
            ' The message shown here is usually replaced by the caller's own failure text, which
            ' is written after this returns.
            lblAviso.Text = ex.Message & vbCrLf & ex.TargetSite.ToString & vbCrLf & ex.StackTrace
        End Try

        Return _return
    End Function

#End Region

#Region "Botões"

    Private Sub btnRegistrarDesco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegistrarDesco.Click
        ' Keys of 40 characters or fewer are ignored without any message.
        If Len(txtNovaChave.Text.Trim) > 40 Then
            registrar_calrato()

            If _return = False Then
                ' Restores the text box to the last server reply, which is empty if the server was
                ' never reached.
                txtNovaChave.Text = Funcao.strChave
                lblAviso.Text = "Não foi possível incluir a chave de registro em seu novo banco de dados." & vbCrLf & "Contacte o suporte e informe o problema."
                Exit Sub
            Else
                lblAviso.Text = "1- Retorne ao menu inicial do sistema." & vbCrLf & "2- Volte ao módulo de LOGUIN..." & vbCrLf & "3- Entre novamente com seu usuário e senha para que a nova chave se torne efetiva." & vbCrLf & vbCrLf & "CHAVE ACEITA COM SUCESSO !!!."
                ' Timer1 ends the application on its first tick, after the success message has
                ' been shown.
                Me.Timer1.Enabled = True
                Exit Sub
            End If
        End If
    End Sub

    Private Sub btnColetarChave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColetarChave.Click

        Try
            lblAviso.Text = "Aguarde... tentando estabelecer conexão com o servidor de licenças..."
            ' Refresh is needed because the server call below blocks the UI thread, so the label
            ' would not repaint otherwise.
            Me.lblAviso.Refresh()

            oCGC = ExtencaoCalrato.PreparaStringNFe(frmMenu.DadosEmpresaLogada.CGC.Trim, True)

            ' Only the company identifier is sent; every other argument is empty.
            Dim strRetorno As String = Funcao.Gerar(oCGC, "", True, "", "", "", "", "", "")
            Funcao.strChave = strRetorno

            ' Only a 59-character reply counts as a key. The words CADASTRO and VENCIDA select
            ' specific messages instead.
            If Len(Funcao.strChave) = 59 Then 'EVENTUALMENTE OK

                txtNovaChave.Text = Funcao.strChave
                _return = True

            ElseIf Trim(Funcao.strChave) = "CADASTRO" OrElse strRetorno = "CADASTRO" Then
                lblAviso.Text = "Por favor. Entre em contato com o departamento comercial " & Chr(13) & "da emoresa.Fornecedora Exemplo. Para efetuar o cadastro " & Chr(13) & "de sua empresa junto a eles. Forneça seus dados como CNPJ " & Chr(13) & ",Razão Social etc. pelo fone 099 - 3000-0001 para que seu " & Chr(13) & "cadastro seja feito e então sua chave de liberação de uso " & Chr(13) & "será fornecida a você."
                Me.lblAviso.Refresh()
            ElseIf Trim(Funcao.strChave) = "VENCIDA" OrElse strRetorno = "VENCIDA" Then
                lblAviso.Text = "Percebemos que há irregularidades financeiras em nome " & Chr(13) & "de sua empresa junto a Fornecedora Exemplo.Se existem " & Chr(13) & "parcela(s) vencida(s) por favor efetue a quitação delas" & Chr(13) & "e então entre em contato pelo número 099-3000-0001 " & Chr(13) & "solicitando liberação do cadastro com restrição." & Chr(13) & "Agradecemos sua compreenção desde ja."
                Me.lblAviso.Refresh()
                txtNovaChave.Text = Funcao.strChave
            End If


            ' When no key was accepted, this generic message is shown and the method stops.
            If _return = False Then
                lblAviso.Text = "Não foi possível estabelecer uma conexão com o servidor " & Chr(13) & "de licenças ou existem dados inválidos em sua solicitação."
                Me.lblAviso.Refresh()
                txtNovaChave.Text = Funcao.strChave
                Exit Sub
            End If

            ' A 59-character key always passes this check, so server keys are registered right
            ' away without a second click.
            If Len(txtNovaChave.Text.Trim) > 40 Then
                _return = False
                registrar_calrato()
                If _return = False Then
                    lblAviso.Text = "Não foi possível incluir a chave de registro " & Chr(13) & "em seu novo banco de dados." & vbCrLf & "Contacte o suporte e informe o problema."
                    Me.lblAviso.Refresh()
                    txtNovaChave.Text = Funcao.strChave
                    Exit Sub
                Else
                    lblAviso.Text = "1- Retorne ao menu inicial do sistema." & vbCrLf & "2- Volte ao módulo de LOGUIN..." & vbCrLf & "3- Entre novamente com seu usuário e senha para " & Chr(13) & "que a nova chave se torne efetiva." & vbCrLf & "CHAVE ACEITA COM SUCESSO !!!."
                    Me.lblAviso.Refresh()
                    Me.Timer1.Enabled = True
                    Exit Sub
                End If

            End If
        Catch ex As Exception
            lblAviso.Text = ex.Message
            Me.lblAviso.Refresh()
        End Try

    End Sub

#End Region

#Region "Manobras"
    ''' <summary>
    ''' Opacity goes 0, 0.5, 1.0; the next step, 1.5, exceeds 1.1 and stops the loop, giving three
    ''' steps with a 2 ms pause each.
    ''' </summary>
    Sub fade_in()
        Dim i As Double = 0.0
        Do
            Me.Opacity = i
            Me.Refresh()
            Threading.Thread.Sleep(2)
            i += 0.5
        Loop While i <= 1.1
    End Sub

    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        ' Clears the public ToAbertoPorra flag before closing.
        ToAbertoPorra = False
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

#End Region

#Region "frmColetaChaveOffline"

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' The timer is disabled first, then End terminates the whole process, so the user must
        ' start again and log in.
        Timer1.Enabled = False

        End

    End Sub


    ''' <summary>
    ''' Runs on a worker thread. The Funcoes.funcoes instance comes in as the argument from
    ''' Timer2_Tick.
    ''' </summary>
    Private Sub bkgInternetCALRATO_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bkgInternetCALRATO.DoWork
        Me.Cursor = Cursors.Arrow

        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        Dim obj As Funcoes.funcoes = e.Argument

        ' The ping result is saved in the field for RunWorkerCompleted to read.
        temconexaositesolar = obj.Verificar_conexion_a_internet_Ping_2("www.licencas.example", worker, e)

    End Sub


    Private Sub CalratoUIButtonRodape1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalratoUIButtonRodape1.Click
        ' Only the first two characters, "01", are used; they become key positions 3-4, which
        ' registrar_calrato reads back as oempresa.
        Dim VALORFIXO As String = "01  Dias"

        Dim CNPJEMPRESA As String = ExtencaoCalrato.PreparaStringNFe(frmMenu.DadosEmpresaLogada.CGC.Trim, True)

        Dim NovaDataInicialDaChave As String = ""

        ' Both this value and DataTESTA come from the current date, so the checks below never
        ' change it; it stays today's short date.
        NovaDataInicialDaChave = FormatDateTime(Date.Now, DateFormat.ShortDate)

        Dim DataTESTA As String = FormatDateTime(Date.Now, DateFormat.ShortDate)

        If Trim(NovaDataInicialDaChave) <> "" Then
            If DateValue(DataTESTA) < DateValue(NovaDataInicialDaChave) Then
                NovaDataInicialDaChave = FormatDateTime(Date.Now, DateFormat.ShortDate)
            End If
        End If

        If NovaDataInicialDaChave = "" Then
            NovaDataInicialDaChave = FormatDateTime(Date.Now, DateFormat.ShortDate)
        End If

        Dim CNPJ_GERADO As String = ""


        If Trim(NovaDataInicialDaChave) = "" Then
            NovaDataInicialDaChave = FormatDateTime(Date.Now, DateFormat.ShortDate)
        End If


        NovaDataInicialDaChave = FormatDateTime(CDate(NovaDataInicialDaChave), DateFormat.ShortDate)



        Dim HOJEPAPAI = NovaDataInicialDaChave

        Dim j As Integer = 0
        Dim CHAVE_GERADA As String

        Do

            ' Draws up to 10000 random 14-digit candidates and stops at the first one ValidaCNPJ
            ' accepts; if none passes, the last candidate is kept.
            For j = 1 To 10000
                CNPJ_GERADO = Microsoft.VisualBasic.Left(ExtencaoCalrato.PegaNUmerodeumaString(ExtencaoCalrato.embaralha_numeros(100, True)), 14)
                If ExtencaoCalrato.ValidaCNPJ(CNPJ_GERADO.ToString()) = True Then


                    Exit For
                End If
            Next j

            Dim Data_validade As String = ""

            Dim valorfixo1 = VALORFIXO

            ' The expiry date is tomorrow, in dd/MM/yyyy format, matching the one day in
            ' VALORFIXO.
            Data_validade = Format(DateAdd("d", 1, NovaDataInicialDaChave), "dd/MM/yyyy")

            Dim CNPJ_OFF As String = ""

            ' Builds a 38-character string. Digits of the random CNPJ are interleaved with "01",
            ' the expiry date's day, month and year parts, and today's date parts, separated by
            ' dashes at positions 6, 13, 18, 23, 28 and 33.
            CNPJ_OFF = Strings.Left(CNPJ_GERADO, 2) & Strings.Left(valorfixo1, 2) & Mid(CNPJ_GERADO, 3, 1) & "-" & Mid(Data_validade, 7, 2) & Mid(CNPJ_GERADO, 4, 2) _
            & Strings.Left(Data_validade, 2) & "-" & Mid(CNPJ_GERADO, 6, 2) & Strings.Right(Data_validade, 2) & "-" & Mid(Data_validade, 4, 2) & Mid(CNPJ_GERADO, 8, 2) _
             & "-" & Strings.Left(HOJEPAPAI, 2) & Mid(CNPJ_GERADO, 10, 2) & "-" & Strings.Right(HOJEPAPAI, 2) & Mid(CNPJ_GERADO, 12, 2) & "-" & Mid(HOJEPAPAI, 7, 2) & Mid(CNPJ_GERADO, 14, 1) & Mid(HOJEPAPAI, 4, 2)

            Dim TESTADAHORA As String = Mid(CNPJ_OFF, 3, 2) & " " & Mid(CNPJ_OFF, 11, 2) & "/" & Mid(CNPJ_OFF, 19, 2) & "/" & Mid(CNPJ_OFF, 7, 2) & Mid(CNPJ_OFF, 16, 2) & " " & Mid(CNPJ_OFF, 24, 2) & "/" & Strings.Right(CNPJ_OFF, 2) & "/" & Mid(CNPJ_OFF, 34, 2) & Mid(CNPJ_OFF, 29, 2)

            Dim CNPJ_OFF_2_CRIPTO As String = Strings.Left(CNPJ_OFF, 2) & Mid(CNPJ_OFF, 5, 1) & Mid(CNPJ_OFF, 9, 2) & Mid(CNPJ_OFF, 14, 2) & Mid(CNPJ_OFF, 21, 2) &
            Mid(CNPJ_OFF, 26, 2) & Mid(CNPJ_OFF, 31, 2) & Mid(CNPJ_OFF, 36, 1)

            Dim resultado_criptografado As String = ""

            ' The encrypted identifier of the logged-in company supplies the tail of the key.
            resultado_criptografado = ExtencaoCalrato.CriptSenha(Trim(ExtencaoCalrato.PegaNUmerodeumaString(CNPJEMPRESA)))

            Dim ValidadeEmpresa As Object = Mid(CNPJ_OFF, 3, 2) & Strings.Right(resultado_criptografado, 2)

            Dim resultado_str_criptografa As Object = Strings.Left(CNPJ_OFF, 1) & Mid(resultado_criptografado, 6, 5)

            Dim resultado_str_criptografa_juicioso As Object = Mid(CNPJ_OFF, 2, 2) & Strings.Left(resultado_criptografado, 5)


            Dim resultado_str_criptografa_descarte As Object = Mid(CNPJ_OFF, 7, 3) & Mid(resultado_criptografado, 11, 2)


            Dim sString1 As String = ""
            Dim sString2 As String = ""
            Dim CNPJ_INVERTIDO As String = ""
            Dim CNPJ_INVERTIDO777 As Object = ""

            ' sString1 uses only the encrypted value: its last 2 characters, characters 6-10,
            ' characters 1-5 and characters 11-12. That is 14 characters when the encrypted value
            ' has at least 12.
            sString1 = Mid(ValidadeEmpresa, 3, 2) & Mid(resultado_str_criptografa, 2, 6) & Mid(resultado_str_criptografa_juicioso, 3, 6) &
                     Mid(resultado_str_criptografa_descarte, 4, 3)

            CNPJ_INVERTIDO = Mid(sString1, 8, 2) & Mid(sString1, 10, 2) & Mid(sString1, 12, 1) & Mid(sString1, 3, 1) & Mid(sString1, 4, 4) _
                & Strings.Right(sString1, 2) & Strings.Left(sString1, 2)

            ' sString2 repeats key characters 3-4, 1, 2 and 7-9, which is 7 characters. Appended
            ' after the 38-character head and sString1, this gives 38 + 14 + 7 = 59, the length
            ' the server path accepts.
            sString2 = Strings.Left(ValidadeEmpresa, 2) & Strings.Left(resultado_str_criptografa, 1) & Strings.Left(resultado_str_criptografa_juicioso, 1) & Strings.Left(resultado_str_criptografa_descarte, 3)

            CNPJ_INVERTIDO777 = Mid(sString2, 3, 2) & Strings.Left(sString2, 1) & Mid(sString2, 2, 1) & Mid(sString2, 5, 1) & Strings.Right(sString2, 2)

            'CHAVE_GERADA COMPLETA

            CNPJ_OFF = Trim(CNPJ_OFF) & sString1 & sString2

            Dim prevalidade As Object, sMeioExterno As Object

            prevalidade = Mid(CNPJ_OFF, 39, 2) & Mid(CNPJ_OFF, 41, 2) & Mid(CNPJ_OFF, 43, 1) & Mid(CNPJ_OFF, 44, 9)

            Dim sString123 As Object, sstringacabada As String

            sString123 = Mid(prevalidade, 8, 5) & Mid(prevalidade, 3, 1) & Mid(prevalidade, 4, 2) & Mid(prevalidade, 6, 2) & Strings.Right(prevalidade, 2) & Strings.Left(prevalidade, 2)

            sstringacabada = ExtencaoCalrato.DeCriptSenha(Trim(sString123))


            sMeioExterno = Mid(CNPJ_OFF, 53, 7)

            sstringacabada = Mid(sMeioExterno, 3, 2) & Strings.Left(sMeioExterno, 2) & Mid(sMeioExterno, 5, 6)

            CNPJ_OFF_2_CRIPTO = Strings.Left(CNPJ_OFF, 2) & Mid(CNPJ_OFF, 5, 1) & Mid(CNPJ_OFF, 9, 2) & Mid(CNPJ_OFF, 14, 2) & Mid(CNPJ_OFF, 21, 2) & _
            Mid(CNPJ_OFF, 26, 2) & Mid(CNPJ_OFF, 31, 2) & Mid(CNPJ_OFF, 36, 1)

            TESTADAHORA = Mid(CNPJ_OFF, 3, 2) & " " & Mid(CNPJ_OFF, 11, 2) & "/" & Mid(CNPJ_OFF, 19, 2) & "/" & Mid(CNPJ_OFF, 7, 2) & Mid(CNPJ_OFF, 16, 2) & " " & Mid(CNPJ_OFF, 24, 2) & "/" & Mid(CNPJ_OFF, 37, 2) & "/" & Mid(CNPJ_OFF, 34, 2) & Mid(CNPJ_OFF, 29, 2)

            ' The loop repeats with a new random CNPJ while VerificaSeaGUIJafoiUSADA reports the
            ' key as already used.
            CHAVE_GERADA = ""

            'FAZER AS QUESTIONÁVEIS SOBRE ESTA CHAVE

            CHAVE_GERADA = Trim(CNPJ_OFF)
            '_____________________________________________________________________
            'ME VALENDO DA PROPRIA CLASSE
            IncluiChaveRegistro = New Key.BLL.IncluiChaveRegistroBo
            '_____________________________________________________________________

        Loop While IncluiChaveRegistro.VerificaSeaGUIJafoiUSADA(CHAVE_GERADA)
        ' Registers through the same path as a manual click. The key is longer than 40 characters,
        ' so registration always runs, and sender and e are not used.
        txtNovaChave.Text = CHAVE_GERADA
        btnRegistrarDesco_Click(Nothing, Nothing)


    End Sub

#End Region

    ''' <summary>
    ''' The fade runs before the form is shown. Timer2 delays the connection check until after Load
    ''' returns.
    ''' </summary>
    Private Sub frmColetarChave_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        fade_in()
        Me.Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' The timer is disabled first so the worker starts only once; a second RunWorkerAsync on a
    ''' busy worker would throw.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        Me.Timer2.Enabled = False

        Dim obj As New Funcoes.funcoes
        Me.bkgInternetCALRATO.RunWorkerAsync(obj)
    End Sub


    ''' <summary>
    ''' The offline key button is enabled only when the connection check failed; otherwise it is
    ''' disabled.
    ''' </summary>
    Private Sub bkgInternetCALRATO_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bkgInternetCALRATO.RunWorkerCompleted
        If temconexaositesolar = False Then
            CalratoUIButtonRodape1.Enabled = True
            Exit Sub
        End If

        CalratoUIButtonRodape1.Enabled = False

    End Sub
End Class
End Namespace
