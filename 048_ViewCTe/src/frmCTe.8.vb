' Issues and records a CT-e from this form and keeps the party tables and the reserved document
' number consistent while doing it. AdicionaCTe checks the mandatory boxes, reserves a number with
' NovoCodigoCTe and re-checks it against the database, then runs GerarXMLCTe and stores the result
' through AdicionarCTeBo. Number state is shared through ultimaCTe and blUsouNumero: NovoCodigoCTe
' sets the number and clears the flag, a save or a collision sets it, and LIBERANUMERO hands an
' unused number back with status 0. RelacaoPessoa and ChamaFormPesquisaPessoa fill the five party
' DataTables and their display boxes, which AdicionaCTe reads when saving. Most methods catch
' errors and show them in a MetroMessageBox instead of rethrowing.
Imports Solar.Core
Imports Vendas.BLL
Imports System.Xml
Imports CTe.Classes
Imports System.IO
Imports Solar.Extencao.Funcoes
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro.BLL
Imports Key.Entidades
Imports Key.BLL
Imports Solar.Fiscal
Imports System.Net.Mime.MediaTypeNames
Imports Solar.Core.Funcoes
Imports Compras.BLL
Partial Public Class frmCte
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' retorno ends True only when AdicionarCTeBo reports the record saved; every early exit and
    ''' every caught exception leaves it False, so callers can read it after this returns.
    ''' </summary>
    Public Sub AdicionaCTe()
        retorno = False
        Try
            Try
                '//////////////////////////////////////////////////////
                'Verifica antes de inserir se há algum campo que po
                'div aser deixado vazio.
                '//////////////////////////////////////////////////////
                For Each velho As Control In pnCadastros.Controls
                    ' Only SolarTextBox_ controls placed directly on pnCadastros are checked,
                    ' because Controls lists direct children only; a blank mandatory box aborts
                    ' the save through the catch at the middle Try.
                    If TypeOf velho Is SolarTextBox_ Then
                        Dim oo As SolarTextBox_ = velho
                        If oo.MEUObrigatorio = SolarTextBox_.Obrigatorio.Sim Then
                            If oo.Text.Trim = "" Then
                                Throw New AdicionarMonofasicosExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                            End If
                        End If
                    End If
                Next
                ' An empty number box gets a fresh number first so the duplicate check below has
                ' something to test.
                If txtDoc.Text = "" Then
                    NovoCodigoCTe()
                End If

                _Cte = Nothing
' Retry point for number collisions: if 100 is taken, the dialog is shown once, 100 is marked
' used, NovoCodigoCTe loads 101 and control jumps back here to check 101; once _JaPasseiPorIsso is
' True a further collision replaces the number again without jumping, so the jump happens at most
' once per call.
InicioTroca:
                '///2.0.0 Incluido para verificação interna para não gravar o mesmo número duas vezes no banco
                Dim blUsouNumeroDeNota As Boolean = False
                Dim sNumerexculido As String = "" '2.0.7  registro o numero EXcluido
                sNumerexculido = ExtencaoSolar.PegaNUmerodeumaString(txtDoc.Text.Trim)
                _VerificoSeEsteNumeroCTE_EstaUSado = New VerificoSeEsteNumeroCTE_EstaUSadoBO
                blUsouNumeroDeNota = _VerificoSeEsteNumeroCTE_EstaUSado.VerificoSeEsteNumeroEstaUSado(txtDoc.Text.Trim)

                If blUsouNumeroDeNota = True Then
                    If _JaPasseiPorIsso = False Then
                        frmModalGlobal = New MetroMessageBox("Número já Utilizado.", "O CT-e " & txtDoc.Text.Trim & ", já foi utilizada por outro usuário do sistema, ou em outra sessão conectada" & vbCrLf & "Tentaremos encontrar uma sequência ainda não utilizada para emissão deste documento.", MetroMessageBox.Icones.Alerta, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        _JaPasseiPorIsso = True
                        _passeiPorumProcessoDeTroca = True
                    End If
                    ' ultimaCTe and blUsouNumero describe the colliding number while
                    ' ExcluirUltimoNumeroUsadoCTe runs, and NovoCodigoCTe then overwrites both
                    ' with the next number.
                    ultimaCTe = ExtencaoSolar.PegaNUmerodeumaString(txtDoc.Text.Trim)
                    blUsouNumero = True
                    ExcluirUltimoNumeroUsadoCTe()
                    NovoCodigoCTe()
                End If
                If _passeiPorumProcessoDeTroca = True Then
                    _passeiPorumProcessoDeTroca = False
                    GoTo InicioTroca
                End If
                ' Both flags are cleared so the next call starts with the collision dialog enabled
                ' again.
                _JaPasseiPorIsso = False
                _passeiPorumProcessoDeTroca = False

                ssaChave = ""


                ' A False result skips the save: btnNovo is re-enabled, the wait window is closed
                ' and retorno stays False.
                If GerarXMLCTe() = False Then
                    btnNovo.Enabled = True
                    Wait.BLL.Wait.Close()
                    Exit Sub
                End If
                _AdicionarCTeBo = New AdicionarCTeBo
                Try
                    ' Only the first row of dt_uninfeEmpresaSelecionada supplies the emission
                    ' type; codes 1 to 4 become labelled text, e.g. "3" is stored as
                    ' "3-Contingência SCAN", and any other value is stored as read.
                    Dim tpEmis As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("tpEmis").ToString
                    Select Case tpEmis
                        Case Is = "1"
                            tpEmis = "1-Normal"
                        Case Is = "2"
                            tpEmis = "2-Contingência FS"
                        Case Is = "3"
                            tpEmis = "3-Contingência SCAN"
                        Case Is = "4"
                            tpEmis = "4-Contingência DPEC"

                    End Select
                    'Verificar erro de duplicidade para pegar o numero protocolo
                    If _FiscalCte.xMotivo.Trim.Contains("Duplicidade") = True Then
                        ' When the rejection reason mentions "Duplicidade", the protocol number is
                        ' taken from the reason text: the "nProt:" tag is removed and the rest is
                        ' cut to 15 characters, e.g. "nProt:135240000012345]" gives
                        ' "135240000012345".
                        Dim nProt As String = PegarParteDeUmaString(_FiscalCte.xMotivo.Trim(), "nProt:")
                        nProt = ExtencaoSolar.Left(nProt.Replace("nProt:", ""), 15)
                        _FiscalCte.nProt = nProt
                    End If
                    ' nProt is defaulted to an empty string so the Trim call in the save below
                    ' cannot fail on Nothing.
                    If _FiscalCte.nProt Is Nothing Then
                        _FiscalCte.nProt = ""
                    End If
                    ' dtDestinatario and dtRemetente must each hold at least one row, since their
                    ' first CClifor is read here; an empty table throws and is shown by the inner
                    ' catch without saving.
                    retorno = _AdicionarCTeBo.AdicionarCTe(txtDoc.Text.Trim, _FiscalCte.xMotivo.Trim, FormatDateTime(Now, DateFormat.ShortDate), FormatDateTime(_FiscalCte.dhRecbto, DateFormat.ShortDate), _FiscalCte.nProt.Trim, _FiscalCte.chave.Trim, _FiscalCte.caminProt.Trim, _FiscalCte.XMLString.Trim, tpEmis, DadosEmpresaLogada.CEmpr, dtDestinatario.Rows(0).Item("CClifor").ToString, dtRemetente.Rows(0).Item("CClifor").ToString, txtvTPrest.Text.Trim.isNumero(), txtPlaca.Text.Trim)

                    ' On failure only the return text is shown; blUsouNumero is not touched here,
                    ' so the number keeps whatever state it had.
                    If retorno = False Then
                        '2.5.5
                        frmModalGlobal = New MetroMessageBox("Leia o Retorno.", _FiscalCte.erroRetorno.Trim, MetroMessageBox.Icones.Erro, 0, "", "", False, False, "")
                        '2.5.5
                        frmModalGlobal.ShowDialog()
                    Else
                        ' Success path: a pipe-separated line with document number, user, Windows
                        ' login and timestamp is written under _pathApp\LOG\, with UNcome built
                        ' from user code, name and today's date as the third argument.
                        _log = New Key.LOG.KeyLog
                        Dim UNcome As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Now, DateFormat.ShortDate).ToString, True, True)
                        msgLog = "Incluiu Novo CT-e :  " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                        _log.Log(_pathApp & "\LOG\", msgLog, UNcome)
                        _log = Nothing
                        GC.Collect()
                        ' Setting blUsouNumero keeps LIBERANUMERO from returning this number to
                        ' the pool; sCaminProt keeps the protocol path for later use on the form.
                        blUsouNumero = True
                        sCaminProt = _FiscalCte.caminProt
                        ExcluirUltimoNumeroUsadoCTe()
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.Icones.Erro, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try

            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.Icones.Erro, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                '2.5.0
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.Icones.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub


    ''' <summary>
    ''' Conteudo is parsed as XML before being written, so malformed content fails at Load and is
    ''' only shown, never written. pasta must be supplied: with the default empty string
    ''' Directory.CreateDirectory throws and the file is not saved.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(ByVal Arquivo As String, ByVal Conteudo As String, Optional ByVal isUTF8 As Boolean = True, Optional ByVal pasta As String = "")
        Try
            If String.IsNullOrEmpty(Arquivo) Then Throw New Exception("Nome do arquivo deve ser informado")
            If Not Directory.Exists(pasta) Then Directory.CreateDirectory(pasta)
            Dim ms As MemoryStream
            If isUTF8 Then
                ms = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                ms = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStream(Conteudo)
            End If
            Dim _xml As New XmlDocument
            ' With no resolver, external DTDs and entities referenced by the content are not
            ' fetched while loading.
            _xml.XmlResolver = Nothing
            _xml.Load(ms)
            _xml.Save(pasta & "\" & Arquivo)


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro!", ex.Message, MetroMessageBox.Icones.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Reads the node named "CTe" (the class name) from the file and deserializes it; nothing is
    ''' caught here, so a missing file or bad XML reaches the caller.
    ''' </summary>
    Public Function CarregarNFDeXML(versoes As Global.CTe.Classes.CTe, ByVal arquivoXml As String) As Global.CTe.Classes.CTe
        Dim xml = FuncoesXml.ObterNodeDeArquivoXml(GetType(Global.CTe.Classes.CTe).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of Global.CTe.Classes.CTe)(xml)
    End Function

    ''' <summary>
    ''' Returns the same "CTe" node as raw XML text without deserializing it.
    ''' </summary>
    Public Function CarregarStringDeXMLNFe(ByVal arquivoXml As String) As String
        Dim Xmlstring = FuncoesXml.ObterNodeDeArquivoXml(GetType(Global.CTe.Classes.CTe).Name, arquivoXml)
        Return Xmlstring
    End Function

    ''' <summary>
    ''' Asks for the user's rights to the "CLIENTES" module; on any failure a message is shown and
    ''' Nothing is returned, so callers must test for Nothing before reading rows.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "CLIENTES", 0)

        Catch ex As ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", MetroMessageBox.Icones.Alerta, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.Icones.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function
    ''' <summary>
    ''' Opacity steps 0, 0.5 and 1.0 with a 2 ms pause each; after the third step alfa is 1.5, above
    ''' 1.1, so the loop stops with the form fully opaque.
    ''' </summary>
    Sub fade_in()
        Dim alfa As Double = 0
        Do
            Opacity = alfa

            Refresh()
            Threading.Thread.Sleep(2)

            alfa += 0.5
        Loop Until alfa > 1.1
    End Sub
    ''' <summary>
    ''' Centers on the full bounds of the primary screen; the Double result is rounded when
    ''' assigned, e.g. a 1080-pixel screen and a 600-pixel form give Top = 240.
    ''' </summary>
    Public Sub CentralizaForm()
        '6/5/2010
        Me.Top = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub
    ''' <summary>
    ''' Takes the working-area size of the display under the form's top-left corner, then places the
    ''' form at desktop point 0,0.
    ''' </summary>
    Private Sub Maximizar()
        Dim displayAtual As Screen = Screen.FromPoint(Me.Location)
        Me.Size = displayAtual.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub

    ''' <summary>
    ''' dtQualPessoa selects the party by reference, compared with the five table fields; the
    ''' matching field is then replaced by a new query result.
    ''' </summary>
    Public Sub RelacaoPessoa(ByVal dtQualPessoa As DataTable, Optional CClifor As Integer = 0, Optional NCLifor As String = "", Optional CPF As String = "", Optional CNPJ As String = "", Optional IE As String = "")
        Dim tipo As Integer
        Try
            ' With no text filters and a code of zero or less, only the matching display box is
            ' cleared and the method returns without querying.
            If NCLifor.Trim = "" AndAlso CNPJ.Trim = "" AndAlso IE.Trim = "" AndAlso CPF.Trim = "" Then
                If Val(CClifor) <= 0 Then
                    If dtQualPessoa Is dtDestinatario Then
                        txtCDest.Text = ""
                    End If
                    If dtQualPessoa Is dtRecebedor Then
                        txtCReceb.Text = ""
                    End If
                    If dtQualPessoa Is dtRemetente Then
                        txtCRemet.Text = ""
                    End If
                    If dtQualPessoa Is dtExpeditor Then
                        txtCExped.Text = ""
                    End If
                    If dtQualPessoa Is dtTomador Then
                        txtCToma.Text = ""
                    End If
                    Exit Sub

                End If
            End If

            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor

            ' Only non-empty filters are set: code and name go on Pessoa, CNPJ, CPF and IE on
            ' Cliente, while Funcionario and Fornecedor are sent empty.
            If Val(CClifor) > 0 Then
                _Pessoa.IdClifor = CClifor
            End If
            If NCLifor.Trim <> "" Then
                _Pessoa.NCliFor = NCLifor.Trim
            End If
            If CNPJ.Trim <> "" Then
                _Cliente.Cgc = CNPJ.Trim
            End If
            If CPF.Trim <> "" Then
                _Cliente.Cpf = CPF.Trim
            End If
            If IE.Trim <> "" Then
                _Cliente.IE = IE.Trim
            End If

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            ' tipo numbering here is 0 destinatário, 1 recebedor, 2 remetente, 3 expeditor, 4
            ' tomador, which differs from the quePessoa numbering in ChamaFormPesquisaPessoa.
            If dtQualPessoa Is dtDestinatario Then
                tipo = 0
                dtDestinatario = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
            ElseIf dtQualPessoa Is dtRecebedor Then
                tipo = 1
                dtRecebedor = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
            ElseIf dtQualPessoa Is dtRemetente Then
                dtRemetente = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
                tipo = 2
            ElseIf dtQualPessoa Is dtExpeditor Then
                dtExpeditor = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
                tipo = 3
            ElseIf dtQualPessoa Is dtTomador Then
                tipo = 4
                dtTomador = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
            End If

            If dtQualPessoa Is Nothing Then
                Throw New ObterRelacaoClientesExceptions
            End If

            If dtQualPessoa.Rows.Count > 0 Then

                ' The display text is the code zero-filled to 5 digits, two spaces and the name,
                ' e.g. code 42 and name "LOJA" give "00042  LOJA".
                If dtDestinatario.Rows.Count > 0 OrElse dtRecebedor.Rows.Count > 0 OrElse dtTomador.Rows.Count > 0 OrElse dtExpeditor.Rows.Count > 0 OrElse dtRemetente.Rows.Count > 0 Then

                    If tipo = 0 Then
                        txtCDest.Text = ZeroFill(dtDestinatario.Rows(0).Item("CClifor").ToString, 5) & "  " & dtDestinatario.Rows(0).Item("NClifor").ToString
                    End If
                    If tipo = 1 Then
                        txtCReceb.Text = ZeroFill(dtRecebedor.Rows(0).Item("CClifor").ToString, 5) & "  " & dtRecebedor.Rows(0).Item("NClifor").ToString
                    End If
                    If tipo = 2 Then
                        txtCRemet.Text = ZeroFill(dtRemetente.Rows(0).Item("CClifor").ToString, 5) & "  " & dtRemetente.Rows(0).Item("NClifor").ToString
                    End If
                    If tipo = 3 Then
                        txtCExped.Text = ZeroFill(dtExpeditor.Rows(0).Item("CClifor").ToString, 5) & "  " & dtExpeditor.Rows(0).Item("NClifor").ToString
                    End If
                    If tipo = 4 Then
                        txtCToma.Text = ZeroFill(dtTomador.Rows(0).Item("CClifor").ToString, 5) & "  " & dtTomador.Rows(0).Item("NClifor").ToString
                    End If

                End If
            End If
        Catch ex As AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.Icones.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", MetroMessageBox.Icones.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.Icones.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            '2.5.0
        Finally
            ' The query object and filter entities are released on every path, including errors.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' dtQuem must have at least one row; a code of zero or less leaves dtEmails unchanged,
    ''' otherwise dtEmails is replaced with the e-mails found for that code.
    ''' </summary>
    Public Sub RelacionaEmailsPessoa(ByVal dtQuem As DataTable)
        Try
            If Val(dtQuem.Rows(0).Item("CClifor")) <= 0 Then
                Exit Sub
            End If
            dtEmails = New DataTable
            _ObterRelacaoEmailsCliente = New ObterRelacaoEmailsClienteBo
            dtEmails = _ObterRelacaoEmailsCliente.ObterRelacaoEmailsCliente(Val(dtQuem.Rows(0).Item("CClifor")), "", "", "")
        Catch ex As ObterRelacaoEmailsClienteExceptions
            frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Email(s) do Cadastro : " & dtQuem.Rows(0).Item("NClifor").ToString(), ex.Message, MetroMessageBox.Icones.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.Icones.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoEmailsCliente = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' The wait window is closed before the search dialog opens so it does not stay over it, and
    ''' closed again in Finally for the error path.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa(Optional quePessoa As Integer = 0)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New Cadastros.frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada

            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            ' Closing the search without choosing anyone leaves the boxes and tables unchanged.
            If oFormPessoa.CClifor Is Nothing Then
                Exit Sub
            End If
            ' quePessoa 0 = Remetente
            '           1 = Destinatario
            '           2 = Tomador
            '           3 = Expeditor
            '           4 = Recebedor
            Select Case quePessoa
                ' The code is written to the box and read back with Left 5, e.g. "00042  LOJA"
                ' yields 42, which RelacaoPessoa uses to load the party table.
                Case 0
                    txtCRemet.Text = ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString
                    RelacaoPessoa(dtRemetente, CInt(ExtencaoSolar.Left(txtCRemet.Text.ToString.Trim, 5)), "", "", "", "")
                Case 1
                    txtCDest.Text = ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString
                    RelacaoPessoa(dtDestinatario, CInt(ExtencaoSolar.Left(txtCDest.Text.ToString.Trim, 5)), "", "", "", "")
                Case 4 '2.4.0
                    txtCReceb.Text = ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString
                    RelacaoPessoa(dtRecebedor, CInt(ExtencaoSolar.Left(txtCReceb.Text.ToString.Trim, 5)), "", "", "", "")
                    '2.4.0
                Case 3
                    txtCExped.Text = ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString
                    RelacaoPessoa(dtExpeditor, CInt(ExtencaoSolar.Left(txtCExped.Text.ToString.Trim, 5)), "", "", "", "")
                Case 2
                    txtCToma.Text = ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString
                    RelacaoPessoa(dtTomador, CInt(ExtencaoSolar.Left(txtCToma.Text.ToString.Trim, 5)), "", "", "", "")
            End Select
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.Icones.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the next number from ObterUltimoCTeBo into txtDoc and clears blUsouNumero so
    ''' LIBERANUMERO may release it if it is never saved. Only ObterUltimaNFeExceptions is handled,
    ''' by resetting the form through btnLimpar_Click; other errors pass to the caller.
    ''' </summary>
    Public Sub NovoCodigoCTe()
        Try
            _ObterUltimoCte = New ObterUltimoCTeBo
            ultimaCTe = _ObterUltimoCte.ObterUltimoCTe()
            txtDoc.Text = ultimaCTe.ToString
            blUsouNumero = False
        Catch ex As ObterUltimaNFeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo Documento de CTe." & vbCrLf & "Informe o problema ao Suporte.!!!", ex.Message, MetroMessageBox.Icones.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            btnLimpar_Click(Nothing, Nothing)

        Finally
            _ObterUltimoCte = Nothing
            GC.Collect()
        End Try
    End Sub

    Public Sub LIBERANUMERO()
        Try
            ' A number is released only when the box is filled, btnPesquisar.Tag is "nao",
            ' ultimaCTe is positive and the number was never used; "And" evaluates both sides of
            ' the first test.
            If txtDoc.Text.Trim <> "" And btnPesquisar.Tag = "nao" Then
                If ultimaCTe > 0 Then
                    If blUsouNumero = False Then
                        _ModificoStatusUltimoNUmeroCTe = New AlterarSituacaoUltimoNumeroUsadoCTeBo
                        'Se saiu com o numero sem usar... fica liberado para ser usado novamente.
                        _ModificoStatusUltimoNUmeroCTe.AlterarSituacaoUltimoNumeroUsadoCTe(ultimaCTe, 0)

                    End If
                End If

            End If
        Catch ex As ObterUltimaNFeExceptions
            ' Only ObterUltimaNFeExceptions is shown here; any other error from the status change
            ' reaches the caller.
            frmModalGlobal = New MetroMessageBox("Não conseguimos liberar o Numerador : ." & ultimaCTe, ex.Message, MetroMessageBox.Icones.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ModificoStatusUltimoNUmeroCTe = Nothing
            _ModificoStatusUltimoNUmeroCTe = Nothing
            GC.Collect()


        End Try

    End Sub

End Class
