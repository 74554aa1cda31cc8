' Handles the email, phone, vehicle and location parts of the person register form, plus its
' search, duplicate check and window placement. Insert and update read the person code from the
' last five characters of lblCCLifor, call a business object, write a log line and reload the
' email grid through RelacionaEmailsPessoa. Relaciona and VerificaClienteCadastrado both fill the
' shared _Pessoa and _Cliente fields from the form's option buttons. They then hand those fields
' to an ObterRelacaoClientesBo instance and clear them again in Finally. Failures are shown
' through the shared frmModalGlobal MetroMessageBox instead of being raised to the caller.
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.ComponentModel.PropertyDescriptorCollection
Imports System.Threading
Imports System.ComponentModel.ComponentResourceManager
Imports Key.Seguranca
Imports Key.BLL
Imports Key.LOG
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Entidades
Imports Solar.Core
Imports Generic.BLL
Imports Wait.BLL

Imports Cadastro.BLL


Partial Public Class frmPessoas
    Inherits System.Windows.Forms.Form

#Region "Telefones do Cliente"
    ''' <summary>
    ''' Adds an email to the person shown on the form. The inner Try turns every failure into a
    ''' message box, and the outer Finally resets the input fields whatever happened, so a failed
    ''' attempt also clears what the user typed.
    ''' </summary>
    Public Sub AdicionaEmail()
        Try

            Try
                ' Validation errors are thrown as plain Exception, so they reach the generic catch
                ' below and are shown under the "Erro Inesperado." title with this text as the
                ' body.
                If txtEmail.Text.Trim = "" Then
                    txtEmail.Focus()
                    Throw New Exception("Você deve preencher os campos Necessários para esta Operação.")
                End If

                ' Only the last five characters of the code label are used; Val reads the leading
                ' digits, so "00000123" gives "00123" and then 123, while text that does not start
                ' with a digit gives 0 and is rejected here.
                If Val(ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5)) = 0 Then
                    Throw New Exception("Deve existir um cadastro de uma pessoa para esta operação." & vbNewLine & _
                                        "Recomendamos que TERMINE o cadastro e após terminar PESQUISE o cadastro que fez e então Inclua os novos email's ao cadastro.")
                End If

                _IncluirEmailCliente = New AdicionarEmailClienteBo()
                retorno = _IncluirEmailCliente.IncluirEmail(Val(ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5)), _
                                                            cboTipoEmails.Text.Trim, _
                                                            txtEmail.Text.Trim)
                ' A False return from the business object is turned into the specific exception so
                ' the message box gets its own title.
                If (retorno = False) Then
                    Throw New IncluirEmailClienteExceptions("Problemas na tentativa de incluir o novo Email para o Cadastro.")
                End If

                _log = New KeyLog()


                ' The log key joins user code, user name and the current short date after
                ' PreparaStringNFe, so entries written on the same day by the same user share one
                ' key.
                Dim chaveLOG As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & _
                                         ExtencaoSolar. _
                                         PreparaStringNFe(FormatDateTime(Date.Now, _
                                                                         DateFormat.ShortDate).ToString(), _
                                                          True, True)


                ' The message is made of pipe-separated parts: person code and name with the email
                ' and its type, then the user, then the Windows login, then a full timestamp.
                msgLog = "Incluiu novo Email para o Cliente " & lblCCLifor.Text.Trim & "-" & _
                         txtNClifor.Text.Trim & "---" & _
                         txtEmail.Text.Trim & "/" & _
                         cboTipoEmails.Text.Trim & _
                         "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName() & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, chaveLOG)

                _log = Nothing
                GC.Collect()

                ' Resetting lblIdEmail to "0" leaves no email selected, so AlterarEmail will
                ' refuse to run until another row is picked.
                txtEmail.Text = ""
                lblIdEmail.Text = "0"
                cboTipoEmails.SelectedIndex = 0

                ' Reloads the grid so the new address appears; this runs only when insertion and
                ' logging both succeeded.
                RelacionaEmailsPessoa()

            Catch Ex As IncluirEmailClienteExceptions

                ' The specific catch must come before the generic one, or this title would never
                ' be used.
                frmModalGlobal = New MetroMessageBox("Não conseguimos incluir o Email para o Cadastro.", Ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            Catch ex As Exception

                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            End Try

        Finally
            txtEmail.Text = ""
            lblIdEmail.Text = "0"
            cboTipoEmails.SelectedIndex = 0
            _IncluirEmailCliente = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Updates the email whose id is in lblIdEmail, following the same validate, call, log, reset
    ''' and reload sequence as AdicionaEmail.
    ''' </summary>
    Public Sub AlterarEmail()
        Try

            Try
                If txtEmail.Text.Trim = "" Then
                    txtEmail.Focus()
                    Throw New Exception("Você deve preencher os campos Necessários para esta Operação.")
                End If

                If Val(ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5)) = 0 Then
                    Throw New Exception("Deve existir um cadastro de uma pessoa para esta operação.")
                End If

                ' A zero or non-numeric email id means no row was selected; the message shown is
                ' the same one used for a missing person.
                If Val(lblIdEmail.Text.Trim) = 0 Then
                    Throw New Exception("Deve existir um cadastro de uma pessoa para esta operação.")
                End If
                _AlterarEmailCliente = New AlterarEmailClienteBo()
                retorno = _AlterarEmailCliente.AlterarEmail(Val(lblIdEmail.Text.Trim), _
                                                            Val(ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5)), _
                                                            cboTipoEmails.Text.Trim, _
                                                            txtEmail.Text.Trim)
                If (retorno = False) Then
                    Throw New AlterarEmailClienteExceptions("Problemas na tentativa de Alterar o novo Email para o Cadastro.")
                End If

                _log = New KeyLog()


                Dim chaveLOG As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & _
                                         ExtencaoSolar. _
                                         PreparaStringNFe(FormatDateTime(Date.Now, _
                                                                         DateFormat.ShortDate).ToString(), _
                                                          True, True)


                ' The log line for an update also carries the email id, so it can be told apart
                ' from an insert line.
                msgLog = "Alterou Email do Cliente " & lblCCLifor.Text.Trim & "-" & _
                         txtNClifor.Text.Trim & "---ID :" & lblIdEmail.Text.Trim & "--" & _
                         txtEmail.Text.Trim & "/" & _
                         cboTipoEmails.Text.Trim & _
                         "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName() & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, chaveLOG)

                _log = Nothing
                GC.Collect()

                txtEmail.Text = ""
                lblIdEmail.Text = "0"
                cboTipoEmails.SelectedIndex = 0

                RelacionaEmailsPessoa()

            Catch Ex As AlterarEmailClienteExceptions

                frmModalGlobal = New MetroMessageBox("Não conseguimos Alterar o Email para o Cadastro.", Ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            Catch ex As Exception

                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            End Try

        Finally
            txtEmail.Text = ""
            lblIdEmail.Text = "0"
            cboTipoEmails.SelectedIndex = 0
            _AlterarEmailCliente = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the person's phones into dgTelefones. An Exit Sub inside Try still runs Finally, so
    ''' VerificaDadosFonesCliente is called even when no person code is present.
    ''' </summary>
    Public Sub RelacionaTelefonesPessoa()
        Try
            Try

                If Val(ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5)) <= 0 Then
                    Exit Sub
                End If
                ' The grid is bound to an empty table first, so a person with no phones does not
                ' keep showing the previous person's rows; the result is bound only when it has at
                ' least one row.
                dtFones = Nothing
                dtFones = New DataTable()
                dgTelefones.DataSource = dtFones

                _ObterRelacaoTelefonesCliente = New ObterRelacaoTelefonesClienteBo()
                ' The three empty strings are passed as the remaining query arguments of the
                ' business object.
                dtFones = _ObterRelacaoTelefonesCliente.ObterRelacaoTelefonesCliente(Val(ExtencaoSolar. _
                                                                                            Right(lblCCLifor.Text.Trim, 5)), "", "", "")

                If dtFones.Rows.Count > 0 Then
                    dgTelefones.DataSource = dtFones
                End If

            Catch Ex As ObterRelacaoTelefonesClienteExceptions

                frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os dados do(s) telefone(s) do Cadastro : " & lblCCLifor.Text.Trim, Ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            Catch Ex As Exception

                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", Ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            End Try
        Finally

            _ObterRelacaoTelefonesCliente = Nothing
            GC.Collect()
            VerificaDadosFonesCliente()
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as RelacionaTelefonesPessoa for emails: empty the grid, query, bind only when rows
    ''' exist, then refresh the empty-grid indicator in Finally.
    ''' </summary>
    Public Sub RelacionaEmailsPessoa()
        Try
            Try

                If Val(ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5)) <= 0 Then
                    Exit Sub
                End If

                dtEmails = New DataTable()
                dgEmails.DataSource = dtEmails

                _ObterRelacaoEmailsCliente = New ObterRelacaoEmailsClienteBo()
                dtEmails = _ObterRelacaoEmailsCliente.ObterRelacaoEmailsCliente(Val(ExtencaoSolar. _
                                                                                            Right(lblCCLifor.Text.Trim, 5)), "", "", "")

                If dtEmails.Rows.Count > 0 Then
                    dgEmails.DataSource = dtEmails
                End If

            Catch Ex As ObterRelacaoEmailsClienteExceptions

                frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Email(s) do Cadastro : " & lblCCLifor.Text.Trim, Ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            Catch Ex As Exception

                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", Ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            End Try
        Finally
            _ObterRelacaoEmailsCliente = Nothing
            GC.Collect()
            VerificaDadosEmailsCliente()
        End Try
    End Sub

#End Region

#Region "Veiculos do Cliente"
    ''' <summary>
    ''' Shows the "no vehicles" label only while the grid has zero rows; it has to be called again
    ''' after each rebind to stay accurate.
    ''' </summary>
    Private Sub VerificaDadosDataGridVeiculo()

        If gridVeiculosCliente.RowCount = 0 Then
            lblMensagemVeiculosCLiente.Visible = True
        Else
            lblMensagemVeiculosCLiente.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Styles the vehicle grid. With AutoGenerateColumns off, only columns already defined on the
    ''' grid are shown, whatever fields the bound table has.
    ''' </summary>
    Private Sub PFormataGridViewVeiculosCliente()

        With gridVeiculosCliente

            .AutoGenerateColumns = False

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            ' GridColor is assigned again further down; Silver, the later value, is the one that
            ' remains.
            .GridColor = Color.Blue

            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver

            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)

            End With

        End With

    End Sub
#End Region

#Region "Locais do Cliente"
    Private Sub VerificaDadosDataGridLocal()

        If gridLocal.RowCount = 0 Then
            lblMensagemLocal.Visible = True
        Else
            lblMensagemLocal.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Styles the location grid like the vehicle grid, except that column headers are white with
    ''' blue text and header height and row header width are fixed.
    ''' </summary>
    Private Sub PFormataGridViewLocal()
        Me.gridLocal.AutoGenerateColumns = False
        Me.gridLocal.ColumnHeadersHeight = 22
        Me.gridLocal.RowHeadersWidth = 40
        Me.gridLocal.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.gridLocal.ColumnHeadersDefaultCellStyle.BackColor = Color.White
        Me.gridLocal.ColumnHeadersDefaultCellStyle.ForeColor = Color.MediumBlue
        Me.gridLocal.ColumnHeadersDefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)

        Me.gridLocal.GridColor = Color.Blue
        Me.gridLocal.DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
        Me.gridLocal.DefaultCellStyle.ForeColor = Color.Black
        Me.gridLocal.RowsDefaultCellStyle.BackColor = Color.White
        Me.gridLocal.AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
        Me.gridLocal.GridColor = Color.Silver

        Me.gridLocal.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.gridLocal.RowHeadersDefaultCellStyle.BackColor = Color.White
        Me.gridLocal.RowHeadersDefaultCellStyle.ForeColor = Color.MediumBlue
        Me.gridLocal.RowHeadersDefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)

    End Sub

#End Region

#Region "Pesquisar"
    ''' <summary>
    ''' Returns whatever ConsisteInscricaoEstadual gives for the registration number and state, with
    ''' no extra handling.
    ''' </summary>
    Function Consiste(ByVal Insc As String, ByVal UF As String) As Integer

        Return ConsisteInscricaoEstadual(Insc, UF)
    End Function

    ''' <summary>
    ''' Runs the person search and binds the results to lstResultado, showing the name and keeping
    ''' the person code as the value.
    ''' </summary>
    Public Sub Relaciona()
        ' The DataSource is cleared first because a ListBox does not allow Items.Clear while it is
        ' bound to a data source.
        lstResultado.DataSource = Nothing

        Try

            dtCadastros = Nothing

            ' Builds one contact column from Fone1 followed by Fone2, Fone3 and Celu, each added
            ' with a comma only when not empty; for example Fone1 "111", Fone2 "", Fone3 "" and
            ' Celu "999" give "111,999".
            Dim tmpCampos As String = "(CLIFOR.Fone1"
            tmpCampos = tmpCampos & "+IIF(CLIFOR.Fone2<>'',',' + CLIFOR.Fone2,'')+IIF(CLIFOR.Fone3<>'',',' + CLIFOR.Fone3,'')+IIF(CLIFOR.Celu<>'',',' + CLIFOR.Celu,''))"

            ' CPF_CNPJ takes CPF when CGC is empty, so individuals and companies share one column.
            Dim tmpSql As String = "SELECT CLIFOR.CCliFor, CLIFOR.NClifor, CLIFOR.Fant, CLIFOR.Tipo, " & _
                                   " IIf(CLIFOR.CGC='',CLIFOR.CPF,CLIFOR.CGC) AS CPF_CNPJ, CLIFOR.RG,CLIFOR.IE, " & _
                                    tmpCampos & " as contato, " & _
                                   " CLIFOR.Lock, CLIFOR.NHabil, " & _
                                   " CLIFOR.Conc" & _
                                   " FROM CLIFOR "

            ObterRelacaoClientes = New ObterRelacaoClientesBo()

            _Pessoa = New Pessoa()
            _Cliente = New Cliente()

            ' Funcionario and Fornecedor are created empty and only passed along, so no filter
            ' value is set on them here.
            _Funcionario = New Funcionario()
            _Fornecedor = New Fornecedor()

            'Filtrando por Habil, Inc, Lock, Tipo
            _Pessoa.usarLockeBlok = True 'Utiliza NHabil, Lock para filtrar
            If _Pessoa.usarLockeBlok = True Then
                ' NHabil1 True goes with the "all" option; otherwise NHabil1 is False and NHabil
                ' holds the chosen state. Lock1 and Lock below follow the same pattern.
                If optTodos.Checked = False Then
                    _Pessoa.NHabil1 = False
                    If optHabil.Checked = True Then
                        _Pessoa.NHabil = False
                    ElseIf optDesabil.Checked = True Then
                        _Pessoa.NHabil = True
                    End If
                Else
                    _Pessoa.NHabil1 = True
                End If

                If optUso.Checked = False Then
                    _Pessoa.Lock1 = False
                    If optAtivos.Checked = True Then
                        _Pessoa.Lock = False
                    ElseIf optBloq.Checked = True Then
                        _Pessoa.Lock = True
                    End If
                Else
                    _Pessoa.Lock1 = True
                End If
            End If


            ' If none of the three type options is checked, Tipo keeps whatever a new Pessoa
            ' starts with.
            If optCli.Checked = True Then
                _Pessoa.Tipo = "CLI"
            ElseIf optFor.Checked = True Then
                _Pessoa.Tipo = "FOR"
            ElseIf optFun.Checked = True Then
                _Pessoa.Tipo = "FUN"
            End If

            ' Every text filter is emptied first, so that only the one picked by the checked
            ' option below carries the search text.
            _Pessoa.NCliFor = ""
            _Pessoa.Fone1 = ""
            _Pessoa.Fone2 = ""
            _Pessoa.Celu = ""
            _Pessoa.Fant = ""
            _Cliente.Cpf = ""
            _Cliente.Cgc = ""
            _Cliente.IE = ""
            _Cliente.RG = ""
            If optNome.Checked = True Then
                _Pessoa.NCliFor = txtParametro.Text.Trim
            ElseIf optFone1.Checked Then
                _Pessoa.Fone1 = txtParametro.Text.Trim
            ElseIf (optFone2.Checked) Then
                _Pessoa.Fone2 = txtParametro.Text.Trim
            ElseIf (optCelular.Checked) Then
                _Pessoa.Celu = txtParametro.Text.Trim
            ElseIf (optApelido.Checked) Then
                _Pessoa.Fant = txtParametro.Text.Trim
            ElseIf (optCPF.Checked) Then
                _Cliente.Cpf = txtParametro.Text.Trim
            ElseIf (optCNPJ.Checked) Then
                _Cliente.Cgc = txtParametro.Text.Trim
            ElseIf (optIE.Checked) Then
                _Cliente.IE = txtParametro.Text.Trim
            ElseIf (optRG.Checked) Then
                _Cliente.RG = txtParametro.Text.Trim
            End If

            ' CInt throws on non-numeric text; that error goes to the generic catch, which shows
            ' no message and only calls VerificaDados.
            If optCodigo.Checked Then
                _Pessoa.IdClifor = CInt(txtParametro.Text.Trim)
            End If


            ObterRelacaoClientes._Pessoa = _Pessoa
            ObterRelacaoClientes._Cliente = _Cliente
            ObterRelacaoClientes._Funcionario = _Funcionario
            ObterRelacaoClientes._Fornecedor = _Fornecedor


            dtCadastros = ObterRelacaoClientes.ObterRelacaoClientes(tmpSql, Nothing, "")

            lstResultado.Items.Clear()
            lstResultado.Items.Clear()
            lstResultado.Items.Clear()
            lstResultado.Refresh()

            ' A Nothing result is turned into the specific exception so the user sees the support
            ' message instead of an empty list.
            If dtCadastros Is Nothing Then
                Throw New ObterRelacaoClientesExceptions()
            End If

            ' Display and value members are set before the DataSource so the binding uses them
            ' from the start.
            lstResultado.DisplayMember = "NCLifor"
            lstResultado.ValueMember = "CCLifor"
            lstResultado.DataSource = dtCadastros


        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & _
                                                 vbNewLine & "Informe o problema ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            VerificaDados()
        Finally
            ' Finally resets only _Cliente, _Pessoa and the business object, so _Funcionario and
            ' _Fornecedor keep their instances after this method. VerificaDados runs here after
            ' every search, and a second time after a generic error.
            ObterRelacaoClientes = Nothing
            _Cliente = Nothing
            _Pessoa = Nothing
            GC.Collect()
            VerificaDados()
        End Try



    End Sub

    ''' <summary>
    ''' Centres on the primary screen's full bounds, taskbar included. The Double result is rounded
    ''' when assigned, so a 1080 pixel screen and a 601 pixel form give 239.5, which becomes 240.
    ''' </summary>
    Public Sub CentralizaForm()

        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2

    End Sub

    ''' <summary>
    ''' Takes the size of the working area of the screen that holds the form's top-left corner, but
    ''' always moves the form to point 0,0.
    ''' </summary>
    Private Sub Maximizar()

        Dim tela As Screen = Screen.FromPoint(Me.Location)
        Me.Size = tela.WorkingArea.Size
        Me.Location = New Point(Point.Empty.X, Point.Empty.Y)

    End Sub

#End Region


#Region "Efeito Form Open"
    ''' <summary>
    ''' Opacity goes to 0, 0.5 and then 1.0; after the third step i is 1.5, which passes 1.1 and
    ''' ends the loop. Each step sleeps 2 ms on the calling thread.
    ''' </summary>
    Public Sub fade_in()

        Dim i As Double = 0.0

        Do

            Me.Opacity = i

            Me.Refresh()

            System.Threading.Thread.Sleep(2)

            i += 0.5

        Loop Until i > 1.1

    End Sub
#End Region

    ''' <summary>
    ''' Warns when a value about to be saved already exists in CLIFOR, using the same status and
    ''' type filters as Relaciona. It returns silently on blank input.
    ''' </summary>
    Public Sub VerificaClienteCadastrado(ByVal strCampo As String, ByVal strParametro As String)
        Try
            ' An Exit Sub here or further down still runs Finally, so the shared fields are always
            ' reset.
            If strParametro.Trim = "" Then
                Exit Sub
            End If

            lblRegistros.Text = "0"

            dtCadastros = Nothing

            ' Only the checked column is selected, because the count of returned rows is all the
            ' check needs.
            Dim tmpSql As String = "SELECT CLIFOR." & strCampo & " FROM CLIFOR "

            ObterRelacaoClientes = New ObterRelacaoClientesBo()

            _Pessoa = New Pessoa()
            _Cliente = New Cliente()

            'Filtrando por Habil, Inc, Lock, Tipo
            _Pessoa.usarLockeBlok = True 'Utiliza NHabil, Lock para filtrar
            If _Pessoa.usarLockeBlok = True Then
                If optTodos.Checked = False Then
                    _Pessoa.NHabil1 = False
                    If optHabil.Checked = True Then
                        _Pessoa.NHabil = False
                    ElseIf optDesabil.Checked = True Then
                        _Pessoa.NHabil = True
                    End If
                Else
                    _Pessoa.NHabil1 = True
                End If

                If optUso.Checked = False Then
                    _Pessoa.Lock1 = False
                    If optAtivos.Checked = True Then
                        _Pessoa.Lock = False
                    ElseIf optBloq.Checked = True Then
                        _Pessoa.Lock = True
                    End If
                Else
                    _Pessoa.Lock1 = True
                End If
            End If

            If optCli.Checked = True Then
                _Pessoa.Tipo = "CLI"
            ElseIf optFor.Checked = True Then
                _Pessoa.Tipo = "FOR"
            ElseIf optFun.Checked = True Then
                _Pessoa.Tipo = "FUN"
            End If

            _Pessoa.NCliFor = ""
            _Pessoa.Fone1 = ""
            _Pessoa.Fone2 = ""
            _Pessoa.Celu = ""
            _Pessoa.Fant = ""
            _Cliente.Cpf = ""
            _Cliente.Cgc = ""
            _Cliente.IE = ""
            _Cliente.RG = ""

            ' The field name is compared trimmed and upper-cased; a name other than the four
            ' handled here leaves every text filter empty.
            Select Case strCampo.Trim.ToUpper
                Case "NCLIFOR"
                    _Pessoa.NCliFor = strParametro
                Case "FANT"
                    _Pessoa.Fant = strParametro
                Case "CNPJ"
                    ' Each of the four listed repeated-digit values skips the duplicate check
                    ' altogether; the CNPJ values have 14 digits and the CPF values 11.
                    If strParametro.Trim <> "11111111111111" AndAlso _
                        strParametro.Trim <> "22222222222222" AndAlso _
                        strParametro.Trim <> "33333333333333" AndAlso _
                        strParametro.Trim <> "99999999999999" Then
                        _Cliente.Cgc = strParametro
                    Else
                        Exit Sub
                    End If
                Case "CPF"
                    If strParametro.Trim <> "11111111111" AndAlso _
                        strParametro.Trim <> "22222222222" AndAlso _
                        strParametro.Trim <> "33333333333" AndAlso _
                        strParametro.Trim <> "99999999999" Then
                        _Cliente.Cpf = strParametro
                    Else
                        Exit Sub
                    End If
            End Select


            ' _Funcionario and _Fornecedor are not created in this method, so whatever instances
            ' those fields hold at this point are passed on.
            ObterRelacaoClientes._Pessoa = _Pessoa
            ObterRelacaoClientes._Cliente = _Cliente
            ObterRelacaoClientes._Funcionario = _Funcionario
            ObterRelacaoClientes._Fornecedor = _Fornecedor


            dtCadastros = ObterRelacaoClientes.ObterRelacaoClientes(tmpSql, Nothing, "")

            ' Any returned row counts as a duplicate and is signalled with the exception so the
            ' warning below is shown. A Nothing or empty result passes without a message.
            If dtCadastros IsNot Nothing Then
                If dtCadastros.Rows.Count > 0 Then
                    Throw New ObterRelacaoClientesExceptions()
                End If
            End If

        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Isto pode causar registros duplicados.", "Já existe um cadastro com este mesmo valor informado.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ObterRelacaoClientes = Nothing
            _Cliente = Nothing
            _Pessoa = Nothing
            GC.Collect()
        End Try
    End Sub


End Class
