' Creates a standalone receivable for a boleto and supports the form's lookups: it checks the
' user's rights on the ARECEBER module, opens the account and person search dialogs, inserts the
' receivable, reloads it and loads person data. The lookups write "code name" text into txtCConta
' and txtCClifor. GerarContasAReceber later reads the first five characters of txtCConta back as
' the account code. After a successful insert, GerarContasAReceber stores the generated document
' in the shared field _Doc. RelacaoAreceber queries by _Doc, and when _Doc is blank it leaves the
' form ready for typing a new amount. Every failure is reported through the shared frmModalGlobal
' dialog rather than rethrown, except where noted.
Imports Loguin.Entidades
Imports Key.Entidades
Imports Key.BLL
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports VIew.Cadastros
Imports Key.LOG

Partial Public Class frmChamaBoleto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the permission table for the current user on the ARECEBER module, or Nothing if the
    ''' query failed. Callers must handle Nothing, because permissaoUsuario is cleared before the
    ''' query.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            Try
                'CRIANDO METODO
                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo()

                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "ARECEBER", 0)

            Catch excPermissaoUsuario As ObterPermissaoUsuarioAoModuloExceptions
                ' The business object's own exception gets a specific message. Any other error
                ' falls to the outer handler, which shows the raw exception text.
                frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            'RELEASE OBJECT
            _ObterPermissaoUsuario = Nothing
            ' Runs on success and on failure, so the business object field never outlives the
            ' call.
            GC.Collect()
        End Try
        Return permissaoUsuario

    End Function


    ''' <summary>
    ''' Opens the management-account search preset to credit and analytical accounts, then copies
    ''' the chosen account into txtCConta.
    ''' </summary>
    Public Sub ChamaFormPesquisaContas()
        Try
            'exibindo formulario
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New frmConsultaContaGerencial()
            oFormContas.dtConfigGeral = dtConfigGeral
            oFormContas.usuario = usuario
            oFormContas.DadosEmpresaLogada = DadosEmpresaLogada
            oFormContas.cboClass.Text = "CRÉDITO"
            oFormContas.cboTipo.Text = "ANALÍTICA"
            oFormContas._bancos = False
            ' The wait window is closed before ShowDialog so it does not sit over the modal
            ' search. The Finally block closes it again in case building the form throws first.
            Wait.BLL.Wait.Close()
            oFormContas.ShowDialog()
            ' A code of zero or less means nothing was chosen, so the current text is kept.
            If Val(oFormContas.CCOnta) > 0 Then
                ' The code is padded to five characters because GerarContasAReceber reads the
                ' first five characters of this text as the account code.
                txtCConta.Text = ZeroFill(oFormContas.CCOnta.ToString.Trim, 5) & " " & oFormContas.NCOnta.ToString.Trim
            End If
            txtCConta.SelectAll()
            txtCConta.Focus()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the person search and copies the chosen person's code and name into txtCClifor. The
    ''' code and name are separated by two spaces and are not trimmed.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa()
        Try
            'exibindo formulario
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New frmConsultaPessoas()
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            oFormPessoa.bloquarVisaoClientesBloqueados = 0
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            ' As with the account search, a code of zero or less leaves the text unchanged.
            If Val(oFormPessoa.CClifor) > 0 Then
                txtCClifor.Text = ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString
            End If


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The parameter only acts as a guard: zero or negative codes return at once. The query itself
    ''' uses fixed filters and stores every matching account in dtContas.
    ''' </summary>
    Public Sub RelacaoContas(ByVal CConta As Integer)
        Try

            If Val(CConta) <= 0 Then
                Exit Sub
            End If

            'CRIANDO METODO
            _ObterRelacaoContas = New ObterRelacaoContaGerencialBo()

            dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, 0, "", "", "", "", "", "C", "A", "", Nothing, "")

            ' A Nothing result is turned into the business exception so the user sees the support
            ' message instead of a generic error.
            If dtContas Is Nothing Then
                Throw New ObterRelacaoContaGerencialExceptions()
            End If

        Catch excRelacaoContas As ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            'RELEASE OBJECT
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub


    ''' <summary>
    ''' Shows lblMensagem only while the bank grid has no rows.
    ''' </summary>
    Private Sub VerificaDadosDataGrid()
        If dgbancos.RowCount = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Applies fixed fonts, colors and header sizes to dgbancos.
    ''' </summary>
    Private Sub PFormataGridView()
        'VERIFICANDO SE EXISTEM DADOS NO GRID PROCESSO
        With dgbancos
            ' Only the columns defined on the grid are shown, not columns generated from the data
            ' source.
            .AutoGenerateColumns = False 'import for wnat to set column
            .ColumnHeadersHeight = 22
            .RowHeadersWidth = 40
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            ' GridColor is set twice in this block, and this later value is the one that takes
            ' effect.
            .GridColor = Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Validates the account and payer, builds a single-installment receivable and inserts it. On
    ''' success it records the document in _Doc and txtReferente and writes a log line. Returns True
    ''' only if the insert succeeded.
    ''' </summary>
    Public Function GerarContasAReceber() As Boolean

        Dim ret As Boolean = False
        Dim docCalculado As String = ""

        If txtCConta.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Você precisa MESMO escolher uma Conta Gerencial.", "É necessário escolher uma conta gerencial para emitir este boleto, caso contrário." & vbCrLf & "Não será possível prosseguir.!!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return ret
        End If

        ' Text that is not blank can still fail here: if its first five characters do not parse to
        ' a positive code, no account was really chosen.
        If Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) <= 0 Then
            frmModalGlobal = New MetroMessageBox("Você precisa MESMO escolher uma Conta Gerencial.", "É necessário escolher uma conta gerencial para emitir este boleto, caso contrário." & vbCrLf & "Não será possível prosseguir.!!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return ret
        End If

        ' dtSacado must already hold the payer. Only its first row is used below.
        If dtSacado.Rows.Count = 0 Then
            frmModalGlobal = New MetroMessageBox("Precisa Escolher pra quem vai emitir este boleto.", "É necessário escolher uma pessoa para qual deseja emitir este boleto, caso contrário." & vbCrLf & "Não será possível prosseguir.!!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtCClifor.Focus()
            Return ret
        End If

        Try

            _AReceber = New AReceber
            '----------------------------------------------------------------------
            'GERAR CONTAS A RECEBER
            '----------------------------------------------------------------------
            _AReceber.Bco = ""
            ' The exceptions caught in this block cover only the document-number lookup and the
            ' insert. A non-numeric payer, cost-center or date value raises an exception that runs
            ' Finally and then reaches the caller.
            _AReceber.CCliFor = CInt(dtSacado.Rows(0).Item("CCLifor").ToString)
            _AReceber.NCliFor = dtSacado.Rows(0).Item("NCLifor").ToString
            _AReceber.CCob = ""
            _AReceber.CConta = CInt(ExtencaoSolar.Left(txtCConta.Text.Trim, 5))

            Try
                _ObterUltimoIDContasAReceber = New ObterUltimoIDContasAReceberBo()
                docCalculado = _ObterUltimoIDContasAReceber.ObterUltimoIDContasAReceber

            Catch excRelacaoILstagem As ObterUltimoIDContasAReceberExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos obter o ULTIMO registro de Contas à Receber em sua base de dados e neste caso você precisará informar um número para o documento." & vbCrLf & "Você precisará informar o problema ao suporte.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                ' Repeats until the user types a document number or confirms giving up. Giving up
                ' returns False through Exit Function, with nothing inserted.
                Do
                    frmModalGlobalImput = New MetroImputBox("Informe o NÚMERO para ", " O DOCUMENTO.", "", "")
                    frmModalGlobalImput.ShowDialog()
                    If Not frmModalGlobalImput.Text.Trim = "" Then
                        docCalculado = frmModalGlobalImput.Text.Trim
                        Exit Do
                    Else
                        frmModalGlobal = New MetroMessageBox("Realmente é isso que quer Fazer?.", "Se não informar um NÚMERO para o documento não teremos como prosseguir.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        frmModalGlobal = New MetroMessageBox("Está querendo Desistir ?", "Se deseja interromper o processo Confirme ?", 5, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        If frmModalGlobal.DialogResult = Windows.Forms.DialogResult.Yes Then
                            Exit Function
                        End If
                    End If
                Loop

            End Try

            'documento com AV 
            docCalculado = PegaNUmerodeumaString(docCalculado)
            ' The number is padded to seven digits and prefixed with AV. For example, a returned
            ' value of 1234 becomes AV0001234, and the installment document becomes AV0001234-01.
            docCalculado = ZeroFill(docCalculado.ToString, 7)
            docCalculado = "AV" & docCalculado.ToString

            ' The cost center follows the same rule as the account: its code is the first five
            ' characters of the combo text.
            _AReceber.CCusto = CInt(ExtencaoSolar.Left(cboCCusto.Text.Trim, 5))
            _AReceber.CF = ""
            _AReceber.CLocal = 0
            _AReceber.Doc = docCalculado & "-01"
            _AReceber.CMoeda = 0
            _AReceber.COutro = 0
            _AReceber.CPR = ""
            _AReceber.CVend = usuario.CCLifor.ToString
            _AReceber.DDesc = Nothing

            'Calculando DATA VENCIMENTO
            _AReceber.DEmis = FormatDateTime(Date.Now, DateFormat.ShortDate)
            _AReceber.DMov = FormatDateTime(Date.Now, DateFormat.ShortDate)
            _AReceber.DVenc = FormatDateTime(dtVencimento.Text.Trim, DateFormat.ShortDate)


            'CALCULANDO FORMA
            Dim Dados As String
            Dados = ""
            ' Looks up the configuration row with key 71 in the shared view dv. The filter stays
            ' applied to dv after this method returns.
            filtro = "CHAVE = 71"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                Dados = CStr(dv(0).Row.Item("Dados").ToString)
            End If
            ' A missing or blank configuration value falls back to 160 for Forma.
            If Dados.Trim = "" Then
                Dados = "160"
            End If

            _AReceber.Forma = CInt(Dados)
            _AReceber.iDesc = 0.0


            _AReceber.Juro = 0.0

            _AReceber.multa = 0.0
            ' Valor and Saldo are given the same amount, so the new title starts with its whole
            ' value open.
            _AReceber.Valor = FormatNumber(isNumero(txtAvulso.Text.ToString.Trim), 2)
            _AReceber.Desab = False
            _AReceber.TDoc = "BOL"
            _AReceber.Saldo = FormatNumber(isNumero(txtAvulso.Text.ToString.Trim), 2)
            _AReceber.Origem1 = docCalculado
            _AReceber.Origem2 = ""
            _AReceber.Obs1 = "BOLETO AVULSO"
            _AReceber.NNumero = ""
            _AReceber.NF = docCalculado

            _AdicionarAReceberBo = New AdicionarAReceberBo

            'DEFININDO A ENTIDADE
            _AdicionarAReceberBo._AReceber = _AReceber

            ret = _AdicionarAReceberBo.AdicionarAReceber

            ' The insert reports failure by returning False. Throwing here sends that case to the
            ' catch below, which shows the document that was not added.
            If ret = False Then
                Throw New AdicionarAReceberExceptions()
            End If

            'retorno True inclusão
            ret = True
            ' _Doc keeps the value without the -01 suffix. RelacaoAreceber later searches
            ' receivables by this value.
            _Doc = docCalculado
            ' The check avoids adding the same document to the reference text twice on repeated
            ' calls.
            If Not txtReferente.Text.Trim.Contains(_Doc.Trim) Then
                txtReferente.Text &= " " & _Doc.Trim
            End If


            '--------------------------------------------------------------------------
            'GERANDO ARQUIVO DE LOG DA OPERAÇÃO REALIZADA
            '--------------------------------------------------------------------------
            _log = New KeyLog()


            ' The log file name combines the user code, the user name and the current date passed
            ' through PreparaStringNFe. Each user therefore gets a separate file for each day.
            Dim _pathArquivo = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(DateAndTime.Now, DateFormat.ShortDate).ToString, True, True)
            ' The log fields are pipe-separated: document, application user, operating-system user
            ' and timestamp.
            msgLog = "Incluiu Contas à Receber AVULSA através do Documento : " & _Doc.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName.ToString & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, _pathArquivo)
            _log = Nothing
            GC.Collect()

        Catch excCadContaAReceber As AdicionarAReceberExceptions
            ' The message appends -01 so that it names the installment document that was
            ' attempted.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " & docCalculado & "-01 para esta operação.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            'RELEASE OBJECT
            _AdicionarAReceberBo = Nothing
            GC.Collect()
        End Try

        Return ret
    End Function


    ''' <summary>
    ''' Resets the entry fields, sets the due date to the last day of the current month, then loads
    ''' the receivables for _Doc.
    ''' </summary>
    Public Sub RelacaoAreceber()

        txtCConta.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.PermiteDIgitacao
        txtCClifor.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.PermiteDIgitacao
        txtAvulso.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.PermiteDIgitacao
        txtAvulso.Text = "0,00"

        txtCConta.Text = ""

        dtVencimento.Value = FormatDateTime(ExtencaoSolar.PegaUltimoDiaMes(Now), DateFormat.ShortDate)

        Try
            Try

                ' Exit Sub inside Try still runs Finally. With a blank _Doc, that Finally block
                ' switches the fields to typing mode and starts tm2.
                If _Doc.Trim.Trim = "" Then
                    Exit Sub
                End If

                'CRIANDO METODO


                _ObterRelacaoContasAReceber = New ObterRelacaoContasAReceberBo()

                ' Searches by the document number alone and orders the results by due date.
                dtAreceber = _ObterRelacaoContasAReceber.ObterRelacaoContasAReceber(0, "", CStr(_Doc.Trim), Nothing, Nothing, 0, "", "", Nothing, Nothing, Nothing, 0, "", "", "", "", "", 0, "DVenc", 0, Nothing, 0, "", False, "", "", True, 0, 0, 0, 0, True, False, Nothing, False)

                If dtAreceber.Rows.Count = 0 Then
                    ' Finding no rows is treated as an error, so the user is told the title has
                    ' nothing available for a boleto.
                    Throw New ObterRelacaoContasAReceberExceptions("Não conseguimos encontrar dados de Contas à Receber para o Título : " & _Doc.Trim() & ", que estejam disponíveis para Emissão de Boleto.")
                End If

            Catch excVerificaDadosBanco As ObterRelacaoContasAReceberExceptions
                frmModalGlobal = New MetroMessageBox("Problemas ao carregar Contas à Receber", excVerificaDadosBanco.Message, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                ' On a failed load the form disposes itself, so the caller must not keep using it
                ' afterwards.
                Me.Dispose()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Me.Dispose()
        Finally
            ' A non-blank _Doc only needs to be added to the reference text, which is left
            ' unchanged if it already contains the document.
            If Not _Doc.Trim = "" Then
                If Not txtReferente.Text.Trim.Contains(_Doc.Trim) Then
                    txtReferente.Text &= " " & _Doc.Trim
                End If
            Else
                'FICA DIGITANDO 
                txtCClifor.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.BloqueiaDigitação
                txtCConta.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.BloqueiaDigitação
                txtAvulso.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.BloqueiaDigitação
                txtAvulso.Text = "0,00"
                txtAvulso.Focus()
                tm2.Enabled = True
            End If

            'RELEASE OBJECT
            _ObtemUltimoBoletoBancoSelecionadoBo = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the person with the given code into dtPessoa. Empty client, employee and supplier
    ''' entities are passed along with a Pessoa that carries only the id.
    ''' </summary>
    Public Sub DadosCorrentista(ByVal CClifor As Integer)
        Try
            Try

                'MONTADO ENTIDADES
                _ObterRelacaoPessoas = New ObterRelacaoClientesBo()
                _Pessoa = New Pessoa
                _Cliente = New Cliente
                _Funcionario = New Funcionario
                _Fornecedor = New Fornecedor
                _Pessoa.IdClifor = CClifor

                'DEFININDO AS ENTIDADES
                _ObterRelacaoPessoas._Pessoa = _Pessoa
                _ObterRelacaoPessoas._Cliente = _Cliente
                _ObterRelacaoPessoas._Funcionario = _Funcionario
                _ObterRelacaoPessoas._Fornecedor = _Fornecedor

                'CRIANDO METODO
                dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

                ' An empty result is treated as an error so the caller is not left with a person
                ' table that has no rows.
                If dtPessoa.Rows.Count = 0 Then
                    Throw New ObterRelacaoClientesExceptions("Não conseguimos obter do Emitente do Boleto." & vbCrLf & "Contacte o Suporte e informe o problema.")
                End If

            Catch excVerificaDadosBanco As ObterRelacaoContasAReceberExceptions
                frmModalGlobal = New MetroMessageBox("Problemas ao carregar Emitente", excVerificaDadosBanco.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            'RELEASE OBJECT
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try

    End Sub


End Class
