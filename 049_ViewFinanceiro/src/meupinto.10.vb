' Runs the startup of a financial form and holds the helpers it and later actions use to fill
' form-level tables and controls. cudoLoad checks permissions, shows the user and version, and
' sets the default date ranges. It then reads a chain of configuration keys through the shared
' view dv, whose RowFilter is reset before each key is read, so every block depends on setting its
' own filter first. For keys 589 and 380 it makes the operator pick a value and stores it by
' inserting or updating the key. Each helper creates its business object, makes one call, reports
' failures in a modal MetroMessageBox, and releases the object in Finally.
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports VIew.Cadastros

Partial Public Class meupinto
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs steps in a fixed order: permissions and labels, dates, key 623, combos, fade and
    ''' maximize, then keys 589, 71, 521, 489, 380, 302 and 215. Keys 589 and 380 can stop the load
    ''' until the operator picks a value.
    ''' </summary>
    Sub cudoLoad()
        ' Turning off the cross-thread check lets handlers running off the UI thread change
        ' controls without an InvalidOperationException being raised.
        Control.CheckForIllegalCrossThreadCalls = False
        ChecarPermissaoUsuarioModulo()
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim version = My.Application.Info.Version
            ' This line also reads company data. If building the full text throws, the Catch
            ' writes the label again with the version number only.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            version = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try

        PFormataGridView()


        ' The movement date defaults to today, and the search range defaults to the first and last
        ' day of the current month.
        dtMov.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
        dtInicio.Value = PrimeiroDiaMes(Date.Now)
        dtFim.Value = PegaUltimoDiaMes(Date.Now)



        'Chave 623 - USAR DATAS DE BUSCA CONTAS A RECEBER COMO PADRÃO
        filtro = "CHAVE = 623"
        ' Key 623 stores a saved search range. When the key is missing, it is created with empty
        ' data and the checkbox is cleared. When present, non-empty data is split into its first
        ' ten and last ten characters.
        dv.RowFilter = filtro
        If dv.Count = 0 Then
            Try
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(623, "USAR DATAS DE BUSCA CONTAS A RECEBER COMO PADRÃO", "", False)
                If retorno = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 623", "USAR DATAS DE BUSCA CONTAS A RECEBER COMO PADRÃO" & vbNewLine & "INCLUA MANUALMENTE.", MetroMessageBoxIcon.Atencao, MetroMessageBoxButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                End If
                CHKTORNARPADRAO.Checked = False
            Catch ex As Key.BLL.IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxIcon.Erro, MetroMessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try

        Else

            If Trim(dv.Item(0).Row("Dados").ToString) <> "" Then
                CHKTORNARPADRAO.Checked = True
                ' The stored value is expected to be two ten-character dates, start first and end
                ' last. Whatever lies between them is ignored.
                Dim dtinicial As String = ExtencaoSolar.Left(dv.Item(0).Row("Dados").ToString.Trim, 10)
                Dim dtFinal As String = ExtencaoSolar.Right(dv.Item(0).Row("Dados").ToString.Trim, 10)
                If IsDate(dtinicial) Then
                    dtInicio.Value = FormatDateTime(CDate(dtinicial), DateFormat.ShortDate)
                    dtFim.Value = FormatDateTime(CDate(dtFinal), DateFormat.ShortDate)
                End If
            Else
                CHKTORNARPADRAO.Checked = False
            End If

        End If

        ' Index 0 is the starting choice for each filter combo, so each combo must already hold at
        ' least one item when this runs.
        cboFiltrarTipo.SelectedIndex = 0
        cboFiltrar.SelectedIndex = 0
        cboTipo.SelectedIndex = 0
        cboSutuacao.SelectedIndex = 0

        ' The window fades in before it is resized to the monitor's working area, and only then is
        ' tm1 started.
        fade_in()
        Maximizar()
        tm1.Enabled = True

        '----------------------------------------------------------------------------------------------------------------
        'Chave 589 VERIFICAR CONTA PADRÃO DO CAIXA DE VENDA
        '----------------------------------------------------------------------------------------------------------------
        Dim ContaEmBranco As Boolean
        filtro = "CHAVE = 589" 'Conta PADRAO
        dv.RowFilter = filtro
        ContaEmBranco = False
        ' A present key 589 is read as the sales-cash account. A missing key sets ContaEmBranco
        ' and jumps straight into the prompt block below, so the key 71 lookup is not reached on
        ' that path.
        If dv.Count > 0 Then
            contaPadraoCX_VENDA = CInt(dv.Item(0).Row("Dados").ToString)
        Else
            ContaEmBranco = True
            GoTo Bloco1
        End If


        '----------------------------------------------------------------------------------------------------------------
        'Chave 71 FORMA DE PAGAMENTO - V XX , C , XX/XX/XX OBTER A DEFAULT
        '----------------------------------------------------------------------------------------------------------------
        filtro = "CHAVE = 71"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 71 supplies the default installment pattern as raw text. It falls back to "160"
            ' when the key is absent.
            oFormadeParcelamentoPadrao = dv.Item(0).Row("Dados").ToString
        Else
            oFormadeParcelamentoPadrao = "160"
        End If


        ' The prompt is entered when the stored account is blank or zero, or by the jump from the
        ' missing-key branch above.
        If contaPadraoCX_VENDA.Trim = "" OrElse Val(contaPadraoCX_VENDA) = 0 Then
Bloco1:
            frmModalGlobal = New MetroMessageBox("Atenção !!!.", "Você precisa informar uma conta Gerencial para prosseguir...", MetroMessageBoxIcon.Atencao, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Try
                ' The loop exits only when contaPadraoCX_VENDA is positive after the account
                ' search. The operator cannot get past this point without choosing an account.
                Do
                    ChamaFormPesquisaContas(255)
                    If Val(contaPadraoCX_VENDA) > 0 Then Exit Do
                    frmModalGlobal = New MetroMessageBox("Atenção !!!.", "Você precisa mesmo informar uma conta Gerencial para prosseguir...", MetroMessageBoxIcon.Atencao, MetroMessageBoxButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Loop

                ' ContaEmBranco decides between inserting key 589 and updating it. If the write
                ' fails, the operator is told to do it by hand and the in-memory account is reset
                ' to "0".
                If ContaEmBranco = True Then
                    _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                    Dim incluido As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(589, "CONTA GERENCIAL PADRAO VENDA CAIXA", CStr(Val(contaPadraoCX_VENDA)), False)
                    If incluido = False Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 589", "CONTA GERENCIAL PADRAO VENDA CAIXA" & vbNewLine & "INCLUA MANUALMENTE.", MetroMessageBoxIcon.Atencao, MetroMessageBoxButtons.OK, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        contaPadraoCX_VENDA = "0"
                    End If
                Else
                    _AlterarChaveKeySys = New Key.BLL.AlterarValorKey_SysBo
                    Dim alterado As Boolean = _AlterarChaveKeySys.AlterarValorKey_Sys(contaPadraoCX_VENDA, 589)
                    If alterado = False Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Alterar a Chave de Configuração 589", "CONTA GERENCIAL PADRAO VENDA CAIXA" & vbNewLine & "ALTERE MANUALMENTE.", MetroMessageBoxIcon.Atencao, MetroMessageBoxButtons.OK, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        contaPadraoCX_VENDA = "0"
                    End If
                End If
            Catch ex As Key.BLL.IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxIcon.Erro, MetroMessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If
        '----------------------------------------------------------------------------------------------------------------
        'Chave 521 TIPO DE CLIENTE (IMOBILIARIO OU NÃO) , RAZÃO SOCIAL, NUMERO DO CONTRATO, CAMPOS ADICIONAIS NA RECEBER 
        '----------------------------------------------------------------------------------------------------------------
        filtro = "CHAVE = 521"
        dv.RowFilter = filtro
        ' Only a Dados value of exactly 1 turns on clienteRamoImobiliario. That flag later decides
        ' whether the tempopg timer is started.
        If dv.Count > 0 Then
            If Val(dv.Item(0).Row("Dados").ToString) = 1 Then
                clienteRamoImobiliario = True
            End If
        End If
        ' A blank filter clears the previous key filter before the next key is applied.
        filtro = " "
        dv.RowFilter = filtro
        '----------------------------------------------------------------------------------------------------------------
        'Chave 489 PERMITIR USUARIO ACESSAR E RECEBER?
        '----------------------------------------------------------------------------------------------------------------
        filtro = "CHAVE = 489"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 489 is stored as raw text. When the key is missing, the field keeps its current
            ' value.
            bytVincularUsuarioAOCaixaVenda = dv.Item(0).Row("Dados").ToString

        End If

        '----------------------------------------------------------------------------------------------------------------
        'Chave 380 Cliente FORNECEDOR Padrao CX VENDA
        '----------------------------------------------------------------------------------------------------------------
        Dim ClienteEmBranco As Boolean
        filtro = "CHAVE = 380"
        dv.RowFilter = filtro
        ClienteEmBranco = False
        ' Key 380 follows the same pattern as key 589. A missing key jumps to Bloco2, which skips
        ' the key 302 lookup below.
        If dv.Count > 0 Then
            sngCliforCX = dv.Item(0).Row("Dados").ToString
        Else
            ClienteEmBranco = True
            GoTo Bloco2
        End If


        '----------------------------------------------------------------------------------------------------------------
        'Chave 302 JUROS % CHEQUE DEVOLVIDO
        '----------------------------------------------------------------------------------------------------------------
        filtro = "CHAVE = 302"
        ' dv is rebuilt over dtConfigGeral here. Every key read after this point comes from this
        ' new view.
        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 302 is shown with two decimals. The fallback "0,00" uses a comma as the decimal
            ' separator.
            txtJuros.Text = FormatNumber(dv.Item(0).Row("Dados").ToString, 2)
        Else
            txtJuros.Text = "0,00"
        End If

        ' Entered when the client code is zero or missing. The loop repeats the person search
        ' until sngCliforCX is positive, then inserts or updates key 380 based on ClienteEmBranco.
        If Val(sngCliforCX) = 0 Then
Bloco2:
            frmModalGlobal = New MetroMessageBox("Atenção !!!.", "Você precisa informar um Cliente Padrão para o Caixa Venda antes de prosseguir...", MetroMessageBoxIcon.Atencao, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Try
                Do
                    ChamaFormPesquisaPessoa()
                    If Val(sngCliforCX) > 0 Then Exit Do
                    frmModalGlobal = New MetroMessageBox("Atenção !!!.", "Você precisa mesmo informar um Cliente Padrão para o Caixa Venda antes de prosseguir...", MetroMessageBoxIcon.Atencao, MetroMessageBoxButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Loop

                If ClienteEmBranco = True Then
                    _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                    Dim incluido As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(380, "CÓDIGO DO CLIENTE/FORNECEDOR PADRAO", CStr(Val(sngCliforCX)), False)
                    If incluido = False Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 380", "CODIGO DO CLIFOR CAIXA VENDA" & vbNewLine & "INCLUA MANUALMENTE.", MetroMessageBoxIcon.Atencao, MetroMessageBoxButtons.OK, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        sngCliforCX = 0
                    End If
                Else

                    _AlterarChaveKeySys = New Key.BLL.AlterarValorKey_SysBo
                    Dim alterado As Boolean = _AlterarChaveKeySys.AlterarValorKey_Sys(sngCliforCX, 380)
                    If alterado = False Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Alterar a Chave de Configuração 380", "CODIGO DO CLIFOR CAIXA VENDA" & vbNewLine & "ALTERE MANUALMENTE.", MetroMessageBoxIcon.Atencao, MetroMessageBoxButtons.OK, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        sngCliforCX = "0"
                    End If
                End If
            Catch ex As Key.BLL.IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxIcon.Erro, MetroMessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try


        End If
        '----------------------------------------------------------------------------------------------------------------
        'Chave 215 VERIFICAR CCUSTO
        '----------------------------------------------------------------------------------------------------------------
        Dim i As Integer
        i = 0
        filtro = "CHAVE = 215"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Passing 0 loads cost centers without filtering by code, and this fills cboCCusto.
            RelacaoCentroDecustos(i)
            ' FindString matches the start of each item, and items are built as the code padded by
            ' ZeroFill to width 5 followed by the name. The key is padded the same way so the
            ' prefixes line up. With no match it returns -1, and setting that index leaves the
            ' combo with nothing selected.
            i = cboCCusto.FindString(ZeroFill(dv.Item(0).Row("Dados").ToString, 5))
            cboCCusto.SelectedIndex = i

        End If
        SolarComboBox_1.SelectedIndex = 0
        CheckboxNoHeader()

        ' The elapsed handler is attached and the timer enabled only for real-estate clients, as
        ' set by key 521.
        If clienteRamoImobiliario = True Then
            tempopg.Enabled = True
            AddHandler tempopg.Elapsed, AddressOf DispararTimer

        End If

        ' The list is loaded at startup only when carregararecebernoloadform equals 1; any other
        ' value leaves it empty until the operator searches.
        If carregararecebernoloadform = 1 Then
            Relaciona(False, Nothing, "")
        End If

    End Sub

    ''' <summary>
    ''' Clears cboCCusto and refills it with one "code name" item per row. The code comes from
    ''' ZeroFill with width 5. A Nothing table is turned into the service's own exception, so the
    ''' operator sees an informational notice instead of a generic error.
    ''' </summary>
    Sub RelacaoCentroDecustos(Optional ByVal ccusto As Integer = 0)
        cboCCusto.Items.Clear()
        Try
            _ObterRelacaoCentroDecustos = New Cadastro.BLL.ObterRelacaoCentroDeCustosBo()
            dtCentroDecustos = _ObterRelacaoCentroDecustos.ObterRelacaoCentroDeCustos(ccusto, "")
            If dtCentroDecustos Is Nothing Then
                Throw New Cadastro.BLL.ObterRelacaoCentroDeCustosExceptions("Não existem dados a serem exibidos, pois não há centros de custos cadastrados para sua empresa.")
            Else
                For Each linha As DataRow In dtCentroDecustos.Rows
                    Dim iCCusto As Integer = CInt(linha("CCusto"))
                    Dim iNCusto As String = linha("NCusto").ToString
                    cboCCusto.Items.Add(ZeroFill(iCCusto.ToString, 5) & " " & iNCusto.ToString)
                Next

            End If
        Catch ex As Cadastro.BLL.ObterRelacaoCentroDeCustosExceptions
            frmModalGlobal = New MetroMessageBox("Não Existem dados para Exibição", ex.Message, MetroMessageBoxIcon.Atencao, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Erro, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCentroDecustos = Nothing
            GC.Collect()
        End Try

    End Sub

    Sub CentralizaForm()
        ' Centers the form on the primary screen. For example, a 1080-pixel-high screen and a
        ' 600-pixel form give a Top of (1080 - 600) / 2 = 240.
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub
    Private Sub Maximizar()
        ' Takes the monitor that contains the form's current location and uses its working area,
        ' which excludes the taskbar, as the new size. The form is then moved to the screen
        ' origin.
        Dim Monitor As Screen = Screen.FromPoint(Me.Location)
        Me.Size = Monitor.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub
    Sub fade_in()
        ' Opacity goes 0, 0.5, 1.0 with a 2 ms pause and a repaint after each step. The next
        ' value, 1.5, passes 1.1 and ends the loop, so the form finishes fully opaque.
        Dim i As Double = 0
        Do
            Me.Opacity = i
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            i = i + 0.5
        Loop Until i > 1.1
    End Sub
    ''' <summary>
    ''' Loads the management account with the given code into dtContas and returns early for codes
    ''' of zero or below. mostrarErro set to False hides failures without a dialog.
    ''' </summary>
    Sub RelacaoContas(ByVal CConta As Integer, Optional ByVal mostrarErro As Boolean = True)

        Try
            If Val(CConta) <= 0 Then
                Return
            End If
            _ObterRelacaoContas = New Cadastro.BLL.ObterRelacaoContaGerencialBo()
            dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, CConta, "", "", "", "", "", "C", "A", "", False, "")
            If dtContas Is Nothing Then
                ' A Nothing result becomes the service's own exception, so it is reported with the
                ' support message instead of a generic one.
                Throw New Cadastro.BLL.ObterRelacaoContaGerencialExceptions
            End If
        Catch ex As Cadastro.BLL.ObterRelacaoContaGerencialExceptions
            If mostrarErro Then frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", MetroMessageBoxIcon.Erro, MetroMessageBoxButtons.OK, "", "", False, False, "") : frmModalGlobal.ShowDialog()
        Catch ex As Exception
            If mostrarErro Then frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Erro, MetroMessageBoxButtons.OK, "", "", False, False, "") : frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub

    Sub RelacionaPrevisaoRecebimento(ByVal Doc As String, ByVal CClifor As Integer)
        Try
            _ObterPrevisaoPR = New Global.Financeiro.BLL.ObterPrevisaoPRBo()
            ' The query runs with the fixed arguments "AR", an empty string and 0, and stores its
            ' result in dtprevisaoR.
            dtprevisaoR = _ObterPrevisaoPR.ObterPrevisaoPR("AR", String.Empty, 0)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxIcon.Erro, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPrevisaoPR = Nothing
            GC.Collect()
        End Try
    End Sub

    Public Sub RelacionaTelefonesPessoa(ByVal CClifor As Integer)
        Try
            ' dtFones is set to an empty table before the call. If the call throws, it holds no
            ' rows instead of an earlier person's phones.
            dtFones = New DataTable
            _ObterRelacaoFonesCliente = New Cadastro.BLL.ObterRelacaoTelefonesClienteBo
            dtFones = _ObterRelacaoFonesCliente.ObterRelacaoTelefonesCliente(CInt(Val(CClifor)), "", "", "")
        Catch ex As Cadastro.BLL.ObterRelacaoEmailsClienteExceptions
            ' The title reads NClifor from the first row of dtPessoa, so that table must already
            ' hold the person when this handler runs.
            frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Telefone(s) do Cadastro : " & dtPessoa.Rows.Item(0).Item("NClifor").ToString, ex.Message, MetroMessageBoxIcon.Erro, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxIcon.Erro, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoFonesCliente = Nothing
            GC.Collect()
        End Try
    End Sub

    Public Sub RelacionaEmailsPessoa(ByVal CClifor As Integer)
        Try
            ' dtEmails is emptied before the call for the same reason as the phones. A failure
            ' leaves no rows from an earlier person.
            dtEmails = New DataTable
            _ObterRelacaoEmailsCliente = New Cadastro.BLL.ObterRelacaoEmailsClienteBo
            dtEmails = _ObterRelacaoEmailsCliente.ObterRelacaoEmailsCliente(CInt(Val(CClifor)), "", "", "")
        Catch ex As Cadastro.BLL.ObterRelacaoEmailsClienteExceptions
            ' As with phones, the title needs dtPessoa to already have a first row.
            frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Email(s) do Cadastro : " & dtPessoa.Rows.Item(0).Item("NClifor").ToString, ex.Message, MetroMessageBoxIcon.Erro, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxIcon.Erro, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoEmailsCliente = Nothing
            GC.Collect()
        End Try
    End Sub


    ''' <summary>
    ''' Looks up one person by code and shows it in txtCClifor. Fresh Pessoa, Cliente, Funcionario
    ''' and Fornecedor entities are handed to the business object as the query's criteria. All of
    ''' them are cleared in the outer Finally.
    ''' </summary>
    Sub DadosDoSacaco(ByVal CClifor As Integer)
        Try
            Try
                _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo
                _Pessoa = New Key.Entidades.Pessoa
                _Cliente = New Key.Entidades.Cliente
                _Funcionario = New Key.Entidades.Funcionario
                _Fornecedor = New Key.Entidades.Fornecedor
                ' Only a positive code is written into IdClifor. Otherwise the Pessoa entity is
                ' passed exactly as newly created.
                If Val(CClifor) > 0 Then
                    _Pessoa.IdClifor = CClifor
                End If
                _ObterRelacaoPessoas._Pessoa = _Pessoa
                _ObterRelacaoPessoas._Cliente = _Cliente
                _ObterRelacaoPessoas._Funcionario = _Funcionario
                _ObterRelacaoPessoas._Fornecedor = _Fornecedor
                dtSacado = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
                ' An empty result raises an exception that is reported in a message box.
                ' txtCClifor keeps its previous text in that case.
                If dtSacado.Rows.Count = 0 Then
                    Throw New Cadastro.BLL.ObterRelacaoClientesExceptions("Não conseguimos obter do Cliente." & vbNewLine & "Contacte o Suporte e informe o problema.")
                Else
                    ' The display text is the code padded by ZeroFill to width 5, then two spaces,
                    ' then the name. This is the same format ChamaFormPesquisaPessoa writes.
                    txtCClifor.Text = ZeroFill(dtSacado.Rows.Item(0).Item("CClifor").ToString, 5) & "  " & dtSacado.Rows.Item(0).Item("NClifor").ToString

                End If
            Catch ex As Global.Financeiro.BLL.ObterRelacaoContasAReceberExceptions
                frmModalGlobal = New MetroMessageBox("Problemas ao carregar Sacado / Pagador", ex.Message, MetroMessageBoxIcon.Erro, MetroMessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxIcon.Erro, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the person search dialog with the form's configuration, user and company data. The
    ''' chosen person is copied into txtCClifor.
    ''' </summary>
    Sub ChamaFormPesquisaPessoa()

        Try

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            oFormPessoa = New frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            oFormPessoa.bloquarVisaoClientesBloqueados = 0
            ' The wait window is closed before ShowDialog so it does not stay on top of the modal
            ' search. Finally closes it again in case an exception is thrown before this line.
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            ' Only a positive code from the dialog replaces txtCClifor. Cancelling or choosing
            ' nothing leaves the previous text as it was.
            If Val(oFormPessoa.CClifor) > 0 Then
                txtCClifor.Text = ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Erro, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub


End Class
