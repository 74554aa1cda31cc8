' Implements the SPED Fiscal form's startup, database selection, accountant setup and e-mail
' sending. Startup runs in one of two ways: from command-line arguments in the Load handler, or
' from a database file the user picks. Either way, a connection string is set, the user and
' company are loaded, and DadosConfiguracaoEmpresa runs. DadosConfiguracaoEmpresa reads the
' configuration key table (dtConfigGeral) through the shared DataView dv and fills form fields and
' accountant data. When a required key is missing, it asks the user and writes the answer back to
' the table. The person lookups share state through the dtPessoa field, which DadosPessoaRapido
' fills and the callers read afterwards.
Imports System.IO
Imports System.Reflection
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Key.BLL
Imports Key.Entidades
Imports Solar.Core
Imports Loguin.BLL
Imports Loguin.Entidades

Partial Public Class frmSpedFiscal
    Inherits Form

    ''' <summary>
    ''' Steps Opacity through 0, 0.5 and 1.0, because the next step (1.5) passes the 1.1 limit.
    ''' Refresh and a 2 ms sleep make each step show before the form reaches full opacity.
    ''' </summary>
    Public Sub fade_in()
        For i As Double = 0 To 1.1 Step 0.5
            Me.Opacity = i
            Me.Refresh()
            Threading.Thread.Sleep(2)
        Next
    End Sub
    ''' <summary>
    ''' Loads people matching the given filters into dtPessoa. Blank strings and a code of 0 leave
    ''' that filter unset, so calling it with only CClifor = 7 searches by code alone. If the lookup
    ''' throws, an error box is shown and dtPessoa keeps whatever it held before, so callers may
    ''' read an earlier result.
    ''' </summary>
    Public Sub DadosPessoaRapido(Optional ByVal CClifor As Integer = 0, Optional ByVal NPessoa As String = "", Optional nFant As String = "", Optional sCNPJ As String = "", Optional mIE As String = "")
        Try

            _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo()
            _Pessoa = New Pessoa()
            _Cliente = New Cliente()
            _Funcionario = New Funcionario()
            _Fornecedor = New Fornecedor()
            ' Filters are set only when supplied; name and fantasy name go on the Pessoa object,
            ' while CNPJ and IE go on the Cliente object, trimmed.
            If CClifor > 0 Then _Pessoa.IdClifor = CClifor
            If NPessoa.Trim <> "" Then _Pessoa.NCliFor = NPessoa
            If nFant.Trim <> "" Then _Pessoa.Fant = nFant
            If sCNPJ.Trim <> "" Then _Cliente.Cgc = sCNPJ.Trim
            If mIE.Trim <> "" Then _Cliente.IE = mIE.Trim

            ' The business object reads its filter entities from these four fields, so all of them
            ' must be assigned before ObterRelacaoClientes runs.
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

        Catch ex As Cadastro.BLL.AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.TipoImagem.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Cadastro.BLL.ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", MetroMessageBox.TipoImagem.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.TipoImagem.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The filter objects are released on both success and failure, so they exist only for
            ' the duration of one lookup.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the person search dialog with the current configuration, user and company. If a
    ''' positive code was chosen, it reloads that person into dtPessoa through DadosPessoaRapido. If
    ''' nothing was chosen, dtPessoa is left untouched.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            ' The wait screen is closed before ShowDialog so it does not sit over the modal search
            ' form.
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            ' Val turns a blank or non-numeric code into 0, so a cancelled search skips the
            ' reload.
            If Val(oFormPessoa.CClifor) > 0 Then
                DadosPessoaRapido(CInt(oFormPessoa.CClifor))
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.TipoImagem.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Closing again in Finally covers an exception thrown before the earlier Close was
            ' reached.
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reads configuration keys in a fixed order and fills form fields and accountant fields.
    ''' Missing required values are asked for interactively; after three failed attempts for a
    ''' required value, the application is stopped with End. DadosChaveLocal always runs afterwards,
    ''' even when an error was shown.
    ''' </summary>
    Public Sub DadosConfiguracaoEmpresa()
        Dim Iteracoes As Integer = 0
        Dim Iteracoes2 As Integer = 0
        Dim Iteracoes3 As Integer = 0
        Dim pastaNFe As String = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location.Trim.ToUpper)
        Try
            txtQuanto.Text = "100"
            cmbCod_Finalidade_Arquivo.SelectedIndex = 0
            ' The company CNPJ is normalised only when a company is loaded; otherwise cgc keeps
            ' the value it already had, for example the one passed on the command line.
            If Not DadosEmpresaLogada Is Nothing Then cgc = DadosEmpresaLogada.CGC.ToString.Trim.PreparaStringNFe(True)

            ' The key table is loaded only once; callers that already filled dtConfigGeral are not
            ' overridden here.
            If dtConfigGeral Is Nothing Then
                Dim _Bo As New ObterValorChaveConfigBo
                dtConfigGeral = New DataTable()
                dtConfigGeral = _Bo.ObterDadosChave("", "")
            End If
            ' All key lookups below reuse this one view by changing RowFilter. When dtConfigGeral
            ' is reloaded further down, dv still wraps the table captured here, so later lookups
            ' in this method read that earlier snapshot.
            dv = New DataView(dtConfigGeral)
            filtro = "CHAVE = 247"
            dv.RowFilter = filtro
            ' Key 247 fills emailContador, which EnviarEmail later uses as the only recipient. A
            ' value that fails ValidaEmail2 is blanked rather than kept.
            If dv.Count > 0 Then
                emailContador = dv.Item(0).Row("Dados").ToString()
                If emailContador.ValidaEmail2 = False Then
                    emailContador = ""
                End If
            Else
                emailContador = ""
            End If
            Email_Contador = emailContador

            filtro = "CHAVE = 221"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                Indic_Atividade = CStr(dv.Item(0).Row("Dados").ToString())
            End If
            filtro = "CHAVE = 170"
            dv.RowFilter = filtro
            ' Key 170 chooses the radio option: a numeric value above 0 checks RadioButton2. A
            ' zero, non-numeric or missing value checks RadioButton1.
            If dv.Count > 0 Then
                If Val(dv.Item(0).Row("Dados").ToString()) > 0 Then
                    RadioButton2.Checked = True
                Else
                    RadioButton1.Checked = True
                End If
            Else
                RadioButton1.Checked = True
            End If

            Iteracoes = 0
            filtro = "CHAVE = 68"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                codigoContador = CInt(Val(dv.Item(0).Row("Dados").ToString()))
            Else
                codigoContador = 0
            End If
            ' Key 68 holds the accountant's person code. With no code, the user is warned and sent
            ' to the person search until a person is found. The chosen code is written to key 68,
            ' the key table is reloaded, and codigoContador and dtContador are set. The third
            ' empty search ends the application.
            If codigoContador = 0 Then
                Do While codigoContador = 0
                    frmModalGlobal = New MetroMessageBox("Contador não Configurado.", "Você precisa informar o código do Contador no Sistema." & vbNewLine & "Chave de Configuração 68.", MetroMessageBox.TipoImagem.Cuidado, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    ChamaFormPesquisaPessoa()
                    If dtPessoa.Rows.Count() = 0 Then
                        Iteracoes = Iteracoes + 1
                        If Iteracoes = 3 Then
                            frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Você não INFORMOU UM CONTADOR VÁLIDO para iniciarmos e suas tentativas de fazer isso se esgotaram." & vbNewLine & "Vamos parar um pouco para te dar tempo de rever os cadastros antes de prosseguir.", MetroMessageBox.TipoImagem.Erro, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            End
                        End If
                    Else
                        Dim AlteraValor As New AlterarValorKey_SysBo
                        ' The first row of the search result is taken as the accountant, and its
                        ' CClifor is stored as key 68.
                        Dim ResultadoAlterar As Boolean = AlteraValor.AlterarValorKey_Sys(dtPessoa.Rows.Item(0)("CClifor").ToString(), "68")
                        If ResultadoAlterar = False Then
                            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                        End If
                        Dim _Bo As New ObterValorChaveConfigBo
                        dtConfigGeral = New DataTable()
                        dtConfigGeral = _Bo.ObterDadosChave("", "")
                        _Bo = Nothing
                        AlteraValor = Nothing
                        codigoContador = CInt(Val(dtPessoa.Rows.Item(0)("CClifor").ToString()))
                        dtContador = dtPessoa
                        GC.Collect()
                        Exit Do
                    End If
                Loop
            Else
                ' A configured code is checked by loading that person. If the code matches nobody,
                ' the same search-and-save loop as above runs, sharing the Iteracoes counter.
                DadosPessoaRapido(codigoContador)
                If dtPessoa.Rows.Count() = 0 Then
                    Do
                        frmModalGlobal = New MetroMessageBox("Contador não Configurado.", "Você precisa informar o código do Contador no Sistema." & vbNewLine & "Chave de Configuração 68.", MetroMessageBox.TipoImagem.Cuidado, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        ChamaFormPesquisaPessoa()
                        If dtPessoa.Rows.Count() = 0 Then
                            Iteracoes = Iteracoes + 1
                            If Iteracoes = 3 Then
                                frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Você não INFORMOU UM CONTADOR VÁLIDO para iniciarmos e suas tentativas de fazer isso se esgotaram." & vbNewLine & "Vamos parar um pouco para te dar tempo de rever os cadastros antes de prosseguir.", MetroMessageBox.TipoImagem.Erro, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                                End
                            End If
                        Else
                            Dim AlteraValor As New AlterarValorKey_SysBo
                            Dim ResultadoAlterar As Boolean = AlteraValor.AlterarValorKey_Sys(dtPessoa.Rows.Item(0)("CClifor").ToString(), "68")
                            If ResultadoAlterar = False Then
                                Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                            End If
                            Dim _Bo As New ObterValorChaveConfigBo
                            dtConfigGeral = New DataTable()
                            dtConfigGeral = _Bo.ObterDadosChave("", "")
                            _Bo = Nothing
                            AlteraValor = Nothing
                            codigoContador = CInt(Val(dtPessoa.Rows.Item(0)("CClifor").ToString()))
                            dtContador = dtPessoa
                            GC.Collect()
                            Exit Do
                        End If
                    Loop
                Else
                    ' A code that matches a person uses that lookup result directly as the
                    ' accountant data.
                    dtContador = dtPessoa
                End If
            End If
            Iteracoes2 = 0
            filtro = "CHAVE = 69"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                crccontador = dv.Item(0).Row("Dados").ToString()
            Else
                crccontador = ""
            End If
            ' The CRC from key 69 must be non-blank. When it is blank, an input box repeats until
            ' text is entered, and the third blank answer ends the application. An entered CRC is
            ' kept only in crccontador and is not written back to key 69.
            If crccontador.Trim = "" Then
                Do While crccontador.Trim = ""
                    frmModalGlobalImput = New MetroImputBox("Informe CRC do ", " CONTADOR (Chave Config. 69)", "", "")
                    frmModalGlobalImput.ShowDialog()
                    If Not frmModalGlobalImput.Text.Trim = "" Then
                        crccontador = frmModalGlobalImput.Text.Trim()
                    End If
                    If crccontador.Trim = "" Then
                        Iteracoes2 = Iteracoes2 + 1
                        If Iteracoes2 = 3 Then
                            frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Você não INFORMOU UM CRC para o CONTADOR para iniciarmos e suas tentativas de fazer isso se esgotaram." & vbNewLine & "Vamos parar um pouco para te dar tempo de rever as configurações antes de prosseguir.", MetroMessageBox.TipoImagem.Erro, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            End
                        End If
                    End If

                Loop
            End If

            Iteracoes2 = 0
            filtro = "CHAVE = 72"
            dv.RowFilter = filtro
            ' A stored CPF (key 72) that passes validaCPF is written back to the same key and the
            ' key table is reloaded. An invalid stored CPF is blanked, so the prompt below runs.
            If dv.Count > 0 Then
                CPF_Contador = dv.Item(0).Row("Dados").ToString()
                If Not CPF_Contador.validaCPF() Then
                    CPF_Contador = ""
                Else
                    Dim AlteraValor As New AlterarValorKey_SysBo
                    Dim ResultadoAlterar As Boolean = AlteraValor.AlterarValorKey_Sys(CPF_Contador, "72")
                    If ResultadoAlterar = False Then
                        Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                    End If
                    Dim _Bo As New ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable()
                    dtConfigGeral = _Bo.ObterDadosChave("", "")
                    _Bo = Nothing
                    AlteraValor = Nothing
                    valorUltimaApuracao = txtApAnt.Text.Trim.isNumero
                    GC.Collect()

                End If
            Else
                CPF_Contador = ""
            End If

            If CPF_Contador.Trim = "" Then
                ' Asks for the CPF until a non-blank value is given. A CPF that passes validation
                ' is saved to key 72 and the key table is reloaded. The third blank answer ends
                ' the application.
                Do While CPF_Contador.Trim = ""
                    frmModalGlobalImput = New MetroImputBox("Informe o CPF do ", " CONTADOR (Chave Config. 72)", "", "")
                    frmModalGlobalImput.ShowDialog()
                    If Not frmModalGlobalImput.Text.Trim = "" Then
                        CPF_Contador = frmModalGlobalImput.Text.Trim()
                        If CPF_Contador.validaCPF() Then
                            Dim AlteraValor As New AlterarValorKey_SysBo
                            Dim ResultadoAlterar As Boolean = AlteraValor.AlterarValorKey_Sys(CPF_Contador, "72")
                            If ResultadoAlterar = False Then
                                Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                            End If
                            Dim _Bo As New ObterValorChaveConfigBo
                            dtConfigGeral = New DataTable()
                            dtConfigGeral = _Bo.ObterDadosChave("", "")
                            _Bo = Nothing
                            AlteraValor = Nothing
                            valorUltimaApuracao = txtApAnt.Text.Trim.isNumero
                            GC.Collect()
                        End If
                    End If
                    If CPF_Contador.Trim = "" Then
                        Iteracoes2 = Iteracoes2 + 1
                        If Iteracoes2 = 3 Then
                            frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Você não INFORMOU O CPF para o CONTADOR para iniciarmos e suas tentativas de fazer isso se esgotaram." & vbNewLine & "Vamos parar um pouco para te dar tempo de rever as configurações antes de prosseguir.", MetroMessageBox.TipoImagem.Erro, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            End
                        End If
                    End If

                Loop
            End If
            Iteracoes3 = 0
            filtro = "CHAVE = 500"
            dv.RowFilter = filtro
            ' Key 500 gives a starting layout number. CInt throws on a non-numeric value, which
            ' sends control to the outer Catch and skips every key read after this point.
            If dv.Count > 0 Then
                Iteracoes3 = CInt(dv.Item(0).Row("Dados").ToString())
            End If
            ' Values of 12 or less are replaced based on the start year: 12 for years before the
            ' first cutoff, 13 otherwise. For example, key 500 = 10 with a later start year gives
            ' 13.
            If Iteracoes3 <= 12 Then
                If Year(dtInicio.Value) < 2019 Then
                    Iteracoes3 = 12
                Else
                    Iteracoes3 = 13
                End If
            End If
            ' The year checks override the key: one specific start year forces 14, and any start
            ' on or after the later cutoff date sets the text to 15, whatever came before.
            If Year(dtInicio.Value) = 2020 Then
                Iteracoes3 = 14
            End If
            txtVersao.Text = CStr(Iteracoes3)

            If DateValue(CStr(dtInicio.Value)) >= CDate("01/01/2021") Then
                txtVersao.Text = "15"
            End If
            filtro = "CHAVE = 220"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                cmb_Perfil.Text = dv.Item(0).Row("Dados").ToString()
            End If

            ' Whatever key 220 holds, the profile ends as "A"; the key only matters while it is
            ' being read.
            If cmb_Perfil.Text.Trim() <> "A" Then
                cmb_Perfil.Text = "A"
            End If

            filtro = "CHAVE = 626"
            dv.RowFilter = filtro
            ' Key 626 stores the previous period's carried-over balance. If it is missing, it is
            ' created with "0" and valorUltimaApuracao keeps its current value. Failures only
            ' warn, so the method can continue.
            If dv.Count = 0 Then
                Try
                    _IncluirKey_SysBo = New IncluirKey_SysBo()
                    Dim ResultadoIncluir As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(626, "VALOR DA ULTIMA APURACAO TRANSPORTADA", "0", False)
                    If ResultadoIncluir = False Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 626", "VALOR DA ULTIMA APURACAO TRANSPORTADA" & vbNewLine & "INCLUA MANUALMENTE.", MetroMessageBox.TipoImagem.Cuidado, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If
                Catch ex As IncluirKey_SysExceptions
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.TipoImagem.Erro, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Finally
                    _IncluirKey_SysBo = Nothing
                    GC.Collect()
                End Try
            Else
                ' Val stops at the first character it cannot read, so "0" or text takes the zero
                ' branch. A positive value is rounded to two decimals through FormatNumber and
                ' converted back to Double.
                If Val(dv.Item(0).Row("Dados").ToString()) > 0 Then
                    valorUltimaApuracao = CDbl(FormatNumber(isNumero(dv.Item(0).Row("Dados").ToString()), 2))
                Else
                    valorUltimaApuracao = CDbl(FormatNumber(0, 2))
                End If

            End If


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.TipoImagem.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            DadosChaveLocal()
        End Try
    End Sub
    ''' <summary>
    ''' Sends the file named in txtEFD as an attachment to the accountant address (emailContador).
    ''' The sender address comes from key 49 and the sender name from key 54; both stay blank when
    ''' those keys are missing. The success box appears only when the send call returned True; any
    ''' exception leaves emailEnviado False and shows only the error box.
    ''' </summary>
    Public Sub EnviarEmail()
        Dim emailEnviado As Boolean = False

        Try

            Dim EmailDoRemetente As String = ""
            Dim NomeContador As String = ""
            Dim dv As New DataView()
            dv = New DataView(dtConfigGeral)
            Dim filtro As String = "CHAVE = 49"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                EmailDoRemetente = dv.Item(0).Row("Dados").ToString()


            End If

            filtro = "CHAVE = 54"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                NomeContador = dv.Item(0).Row("Dados").ToString()


            End If

            emailUD = New EmailUnidanfe.BLL.emailExt()
            emailUD.DadosEmpresaLogada = DadosEmpresaLogada
            emailUD.executavelUninfe = executavelUninfe
            emailUD.EmailRemetente = EmailDoRemetente
            emailUD.NomeRemetente = NomeContador
            ' The mail object takes recipients and attachments as ToolStripComboBox item lists, so
            ' single-item combo boxes are built just to carry one address and one path.
            Dim destinatario As New System.Windows.Forms.ToolStripComboBox
            destinatario.Items.Add(emailContador)
            emailUD.Destinatarios = destinatario
            emailUD.Assunto = "SPED FISCAL " & DadosEmpresaLogada.NEmpr & "- CNPJ : " & DadosEmpresaLogada.CGC & " - PERIODO : " & dtInicio.Text & " a " & dtFim.Text
            Dim aviso As String = "Este email foi enviado com conteúdo em anexo." & vbNewLine &
                "Favor Conferir o(s) anexo(s) e confirmar o recebimento deste email para que o mesmo sirva de protocolo para esta conversa."

            aviso = aviso + vbNewLine & "SPED FISCAL " & DadosEmpresaLogada.NEmpr & "- CNPJ : " & DadosEmpresaLogada.CGC & " - PERIODO : " & dtInicio.Text & " a " & dtFim.Text
            Dim _pathOrigem2 As String = System.IO.Path.GetTempPath
            Dim anexo As New ToolStripComboBox

            anexo.Items.Add(txtEFD.Text.Trim())

            emailUD.Anexo = anexo
            ' The period text joins month and year with no separator, so a start in month 3 yields
            ' "PERIODO : 3" followed directly by the four year digits.
            emailEnviado = emailUD.CriarEmailUnidanfe(dtConfigGeral, anexo, destinatario, "SPED FISCAL.", "PERIODO : " & CStr(Month(CDate(FormatDateTime(dtInicio.Value, DateFormat.ShortDate)))) & CStr(Year(dtInicio.Value)), ".pdf", False, True)

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro ao processar o email.", ex.Message, MetroMessageBox.TipoImagem.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            If emailEnviado = True Then
                frmModalGlobal = New MetroMessageBox("Tudo parece estar OK.", "Seu email parece ter sido enviado com Sucesso.", MetroMessageBox.TipoImagem.Informacao, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Runs once after Load finishes: the timer disables itself, then sets the default range from
    ''' the first to the last day of the current month.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        dtInicio.Focus()
        dtInicio.Value = CDate(FormatDateTime(CDate(PrimeiroDiaMes(Date.Now)), DateFormat.ShortDate))
        dtFim.Value = CDate(FormatDateTime((UltimoDiaMes(Date.Now)), DateFormat.ShortDate))

    End Sub

    ''' <summary>
    ''' With command-line arguments, argument 1 is the database file, argument 2 the company CNPJ
    ''' and argument 3 the user code. The connection, user, company and configuration are then
    ''' loaded in that order. Without arguments, nothing is connected, and the user must choose a
    ''' database through btnBuscarFoto.
    ''' </summary>
    Private Sub frmSpedFiscal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            usuario = New Key_Usuario()

            CheckForIllegalCrossThreadCalls = False
            Cursor = Cursors.Arrow

            Dim args As String() = Environment.GetCommandLineArgs()
            Dim CaminhoBanco As String = ""

            If args.Count > 1 Then
                CaminhoBanco = "PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=" & args(1).ToString
                ' A missing file is reported, but loading continues with the same connection
                ' string.
                If Not File.Exists(args(1).ToString()) Then
                    frmModalGlobal = New MetroMessageBox("Erro Esperado.", "Base de dados selecionada NÃO ENCONTRADA.", MetroMessageBox.TipoImagem.Erro, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
                MsgBox(CaminhoBanco)
                ' args(2) and args(3) are read without a count check, so fewer than four arguments
                ' throw here and fall to the outer Catch, which skips the rest of the setup.
                cgc = CStr(args(2).ToString())
                _cusuario = CInt(args(3).ToString())
                LinhaConexao = CaminhoBanco
                LinhaDeConexao.ConnectionString(LinhaConexao)
                DadosEmpresaLogada = New Key.Entidades.Key_Empresa()
                ObterDadosEmpresaLogada = New Key.EmpresaBLL.ObtemDadosEmpresaLogadaBo()
                DadosEmpresaLogada = ObterDadosEmpresaLogada.ObtemDadosEmpresaLogada("")


                usuario.CUsuario = _cusuario
                _InformacoesUsuario = New InformacoesUsuarioLogadoBo()
                _loguinBo = New LoguinBO()
                ' Login lookup failures are ignored. usuario then stays the new Key_Usuario with
                ' only CUsuario set, and its NUsuario is what appears in the user label.
                Try
                    informacoesUsuario = _InformacoesUsuario.ObterInformacoesUsuarioLogado(usuario.CUsuario)
                    usuario = _loguinBo.ObterUsuarioParaLogar(informacoesUsuario.Rows.Item(0)("NUsuario").ToString().Trim(), "", 0)
                Catch ex As Exception


                Finally
                    _loguinBo = Nothing
                    _InformacoesUsuario = Nothing
                    GC.Collect()
                End Try
                executavelUninfe = "C:\Unimake\UniNFe\uninfe.exe"
                DadosConfiguracaoEmpresa()
            End If
            fade_in()
            ' The name is appended with &=, so the label keeps its designer text as a prefix.
            lblUsuario.Text &= usuario.NUsuario.ToString()

            Try
                Dim ver As Version = My.Application.Info.Version
                ' When no company is loaded, reading DadosEmpresaLogada.CGC throws, and the Catch
                ' shows the version without company data.
                lblVersao.Text = "Versão:  " + Assembly.GetExecutingAssembly().GetName().Version.ToString() & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
                ver = Nothing

            Catch ex As Exception
                lblVersao.Text = "Versão:  " + Assembly.GetExecutingAssembly().GetName().Version.ToString()
            End Try

        Catch ex As Exception

        End Try

        ' Enabled after the outer Try so the default date range is applied even when startup
        ' failed.
        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' Lets the user pick an .mdb file and reconnects to it. It uses the fixed user code 1 instead
    ''' of a command-line user, then reloads user, company and configuration the same way as the
    ''' Load handler does. Cancelling the dialog leaves DadosEmpresaLogada as Nothing.
    ''' </summary>
    Private Sub btnBuscarFoto_Click(sender As Object, e As EventArgs) Handles btnBuscarFoto.Click
        If Not DadosEmpresaLogada Is Nothing Then DadosEmpresaLogada = Nothing
        If DadosEmpresaLogada Is Nothing Then
            Dim openFileDialog1 As New OpenFileDialog
            openFileDialog1.Title = "Selecione uma Base de Dados."
            openFileDialog1.InitialDirectory = "C:\Solar\Dados"
            openFileDialog1.Filter = "Arquivos MDB (MDB) (*.mdb)|*.mdb"
            openFileDialog1.FilterIndex = 2
            openFileDialog1.RestoreDirectory = True
            If openFileDialog1.ShowDialog() <> DialogResult.Cancel Then

                Dim nomearqbanco As String = openFileDialog1.FileName.ToString().PegarArquivodeumCaminho_FILE()
                txtBanco.Text = openFileDialog1.FileName.ToString().ToUpper
                Dim CaminhoBanco As String = "PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=" & txtBanco.Text
                _cusuario = 1
                LinhaConexao = CaminhoBanco
                LinhaDeConexao.ConnectionString(LinhaConexao)
                usuario.CUsuario = _cusuario
                _InformacoesUsuario = New InformacoesUsuarioLogadoBo()
                _loguinBo = New LoguinBO()
                Try
                    informacoesUsuario = _InformacoesUsuario.ObterInformacoesUsuarioLogado(usuario.CUsuario)
                    usuario = _loguinBo.ObterUsuarioParaLogar(informacoesUsuario.Rows.Item(0)("NUsuario").ToString().Trim(), "", 0)
                Catch ex As Exception
                Finally
                    _loguinBo = Nothing
                    _InformacoesUsuario = Nothing
                    GC.Collect()
                End Try
                executavelUninfe = "C:\Unimake\UniNFe\uninfe.exe"

                DadosEmpresaLogada = New Key.Entidades.Key_Empresa()
                ObterDadosEmpresaLogada = New Key.EmpresaBLL.ObtemDadosEmpresaLogadaBo()
                DadosEmpresaLogada = ObterDadosEmpresaLogada.ObtemDadosEmpresaLogada("")
                DadosConfiguracaoEmpresa()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter in the start date moves focus to the end date and sets it to the last day of
    ''' the start date's month.
    ''' </summary>
    Private Sub dtInicio_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Return Then
            dtFim.Focus()
            dtFim.Value = CDate(FormatDateTime((UltimoDiaMes(dtInicio.Value)), DateFormat.ShortDate))
        End If
    End Sub

    ''' <summary>
    ''' Each time the field loses focus, the numeric value of txtApAnt is saved to key 626. On
    ''' success, the key table is reloaded and valorUltimaApuracao is updated. If the save fails,
    ''' only an error is shown and the in-memory value is unchanged.
    ''' </summary>
    Private Sub txtApAnt_Leave(sender As Object, e As EventArgs) Handles txtApAnt.Leave
        Dim AlteraValor As New AlterarValorKey_SysBo
        Dim ResultadoAlterar As Boolean = AlteraValor.AlterarValorKey_Sys(CStr(txtApAnt.Text.Trim.isNumero), "626")
        If ResultadoAlterar = False Then
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos altear o valor da chave de configuração.", MetroMessageBox.TipoImagem.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Else
            Dim _Bo As New ObterValorChaveConfigBo
            dtConfigGeral = New DataTable()
            dtConfigGeral = _Bo.ObterDadosChave("", "")
            _Bo = Nothing
            AlteraValor = Nothing
            valorUltimaApuracao = txtApAnt.Text.Trim.isNumero
            GC.Collect()

        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when the option is checked and when it is unchecked, so index 5 is
    ''' selected on either change.
    ''' </summary>
    Private Sub optInventN_CheckedChanged(sender As Object, e As EventArgs) Handles optInventN.CheckedChanged
        cmb_Movimento_Inventario.SelectedIndex = 5
    End Sub
End Class
