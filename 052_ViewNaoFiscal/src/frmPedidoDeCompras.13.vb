' Looks up a person (client) and a salesperson by code or name and shows them on the form: the
' client in txtCClifor with a set of status icons, and the salesperson in txtCVend. The client's
' delivery locals, phones and e-mails are also loaded. Codes either come from the modal search
' dialogs opened by the ChamaFormPesquisa methods or are passed in directly, and RelacaoPessoa or
' RelacaoVendedor then query the business layer. RelacaoPessoa keeps the client row in the shared
' dtPessoa, which the local, phone and e-mail lookups read from row 0, so it must run before them.
' Each status picture box carries a colour code in Tag ("p" black, "v" green, "vv" red, "a" blue),
' and later calls test that code instead of the image.
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports View.ChamaBoleto.BLL
Imports View.Cadastros
Imports Key.Entidades
Imports Cadastro.BLL
Imports Vendas.BLL
Imports Key.EmpresaBLL
Imports Loguin.BLL
Partial Public Class frmPedidoDeCompras
    Inherits Form

#Region "Cadastro Pessoa"
#Region "Variaveis Globais"

#End Region
#Region "Funcoes - Metodos"
    Public Sub ChamaFormPesquisaPessoa(Optional quePessoa As TipoPessoa = TipoPessoa.Todos)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            'Chama form de pesquisa!
            oFormPessoa = New frmConsultaPessoas
            ' The dialog gets the same configuration, user and company data as this form; the
            ' block-view flag is passed only when it is 1, otherwise the dialog keeps its own
            ' value.
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            If bloquarVisaoClientesBloqueados = 1 Then
                oFormPessoa.bloquarVisaoClientesBloqueados = 1
            End If
            ' The wait banner is closed before ShowDialog so it is not left up while the modal
            ' search is open; Finally closes it again in case an exception came first.
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            ' Val turns an empty or non-numeric code into 0, so in that case neither text box is
            ' touched.
            If Val(oFormPessoa.CClifor) > 0 Then
                If quePessoa = TipoPessoa.Funcionario Then
                    ' The text is ZeroFill(code, 5), two spaces, then the name, for example "00042
                    ' NAME"; Left(…, 5) reads back "00042", which converts implicitly to 42 for
                    ' the Integer parameter. The round trip only works while the padded code is
                    ' five characters long.
                    txtCVend.Text = ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString()
                    RelacaoVendedor(ExtencaoSolar.Left(txtCVend.Text.ToString.Trim, 5))
                Else

                    txtCClifor.Text = ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString()
                    RelacaoPessoa(ExtencaoSolar.Left(txtCClifor.Text.ToString.Trim, 5), "")
                End If
            End If
            ' tm2 is re-enabled whether or not anyone was chosen, but not when an exception is
            ' caught, because the Catch exits before reaching this line.
            tm2.Enabled = True
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Picks a delivery local for the current client, either through the locals search dialog or,
    ''' when ABRIRFORMPesquisaLOCAL is False, from _oCLocal. Once the local is found,
    ''' picFazendaCliente turns blue with Tag "a".
    ''' </summary>
    Public Sub ChamaFormPesquisaLocal(CClifor As Integer, Optional ABRIRFORMPesquisaLOCAL As Boolean = True, Optional _oCLocal As Integer = 0)
        Dim oCLocal As Integer
        Try
            oCLocal = 0
            If ABRIRFORMPesquisaLOCAL = True Then
                Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
                'Chama form de pesquisa!
                oFormLocal = New frmConsultaLocais
                oFormLocal.dtConfigGeral = dtConfigGeral
                oFormLocal.usuario = usuario
                oFormLocal.DadosEmpresaLogada = DadosEmpresaLogada
                ' The client code is handed over, and the chosen local is read back, through the
                ' class name frmConsultaLocais rather than the oFormLocal instance; _sCLocal goes
                ' through Val, so an empty choice gives 0.
                frmConsultaLocais.CClifor = CClifor
                Wait.BLL.Wait.Close()
                oFormLocal.ShowDialog()
                oCLocal = Val(frmConsultaLocais._sCLocal)
            Else
                oCLocal = _oCLocal
            End If


            ' A local code of 0 leaves cLocal and every icon as they were.
            If Val(oCLocal) > 0 Then
                _LocalCliente = New Cadastro.BLL.ObterLocalClienteBo

                Try
                    ' The query uses CClifor from dtPessoa row 0, not the CClifor parameter, so
                    ' RelacaoPessoa must already have loaded a client. If no local row comes back,
                    ' Rows(0) throws and the inner Catch handles it.
                    dtLocalCliente = _LocalCliente.ObterLocaisCliente(dtPessoa.Rows(0).Item("CClifor").ToString, "", oCLocal, "", "", "")
                    cLocal = dtLocalCliente.Rows(0).Item("CLocal").ToString()
                    'colocação do  if resolve bug dos campos aparecerem sem cadastro de local
                    If picEnderecoCobranca.Tag = "a" Then
                        If dtPessoa.Rows(0).Item("EndCob").ToString() <> "" AndAlso dtPessoa.Rows(0).Item("BairCob").ToString() <> "" Then
                            picEnderecoCobranca.Image = My.Resources.cobranca128Verde
                            picEnderecoCobranca.Tag = "v"
                        Else
                            picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                            picEnderecoCobranca.Tag = "p"
                        End If
                    End If
                    ' Blue with Tag "a" marks that a specific local has been chosen; this differs
                    ' from "v", which RelacaoPessoa sets when the client simply has locals.
                    picFazendaCliente.Tag = "a"
                    picFazendaCliente.Image = My.Resources.FazendaCliente128Azul

                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    ' On failure the farm icon falls back to what RelacaoPessoa would show: it
                    ' stays green if it was "v", otherwise it turns black "p". A previous blue "a"
                    ' therefore becomes black.
                    If picFazendaCliente.Tag = "v" Then
                        picFazendaCliente.Tag = "v"
                        picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
                    Else
                        picFazendaCliente.Tag = "p"
                        picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                    End If
                    ' Exit Sub here still runs the outer Finally, which clears _LocalCliente and
                    ' closes the wait banner.
                    Exit Sub
                End Try
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            If picFazendaCliente.Tag = "v" Then
                picFazendaCliente.Tag = "v"
                picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
            Else
                picFazendaCliente.Tag = "p"
                picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
            End If
            Exit Sub
        Finally
            ' The business object is dropped and a collection forced on every path, including the
            ' early exits from both Catch blocks.
            _LocalCliente = Nothing
            GC.Collect()
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads a salesperson by code into txtCVend and oVendedor. A code of 0 or less does nothing,
    ''' and a code with no match opens the person search on the salesperson path.
    ''' </summary>
    Public Sub RelacaoVendedor(CClifor As Integer)
        Try
            If Val(CClifor) <= 0 Then
                Exit Sub
            End If
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            ' New, empty entities are created on every call, and the only value set on them is
            ' IdClifor on the Pessoa.
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor

            DirectCast(_Pessoa, Key.Entidades.CCLifor).IdClifor = CClifor


            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            dtVendedor = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")


            ' A Nothing result is turned into ObterRelacaoClientesExceptions so that it gets the
            ' salesperson message rather than the generic one.
            If dtVendedor Is Nothing Then
                Throw New ObterRelacaoClientesExceptions
            Else
                If dtVendedor.Rows.Count > 0 Then
                    ' CInt turns the padded code back into a number, which drops the leading
                    ' zeros: code 7 is written as "7  NAME", not in the five-character form that
                    ' ChamaFormPesquisaPessoa writes.
                    txtCVend.Text = CInt(ExtencaoSolar.ZeroFill(dtVendedor.Rows(0).Item("CClifor").ToString(), 5)) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString()

                    ' oVendedor holds the same text as txtCVend.
                    oVendedor = CInt(ExtencaoSolar.ZeroFill(dtVendedor.Rows(0).Item("CClifor").ToString(), 5)) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString()

                Else
                    ' With no match the search dialog opens, and choosing someone there calls
                    ' RelacaoVendedor again with the selected code.
                    ChamaFormPesquisaPessoa(TipoPessoa.Funcionario)


                End If

            End If
        Catch s As ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Vendedor.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The shared entity and business-object fields are cleared on every exit, so they only
            ' hold values during a single lookup.
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            _ObterRelacaoPessoas = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the current client's phones into dtFones, reading the code from dtPessoa row 0. If
    ''' dtPessoa is Nothing or has no rows, that read throws and is reported as an unexpected error.
    ''' </summary>
    Public Sub RelacionaTelefonesPessoa()
        Try
            If Val(dtPessoa.Rows(0).Item("CClifor")) <= 0 Then
                Exit Sub
            End If
            ' dtFones is replaced with an empty table first, so if the query throws it holds no
            ' rows instead of the previous client's phones.
            dtFones = New DataTable
            _ObterRelacaoFonesCliente = New ObterRelacaoTelefonesClienteBo
            dtFones = _ObterRelacaoFonesCliente.ObterRelacaoTelefonesCliente(Val(dtPessoa.Rows(0).Item("CClifor")), "", "", "")

        Catch s As ObterRelacaoEmailsClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Telefone(s) do Cadastro : " & dtPessoa.Rows(0).Item("NClifor").ToString, s.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoFonesCliente = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the current client's e-mails into dtEmails, using the same row 0 code and the same
    ''' code-of-0 early exit as the phone lookup.
    ''' </summary>
    Public Sub RelacionaEmailsPessoa()
        Try
            If Val(dtPessoa.Rows(0).Item("CClifor")) <= 0 Then
                Exit Sub
            End If
            ' As with phones, the empty table set here is what remains if the query throws.
            dtEmails = New DataTable
            _ObterRelacaoEmailsCliente = New ObterRelacaoEmailsClienteBo
            dtEmails = _ObterRelacaoEmailsCliente.ObterRelacaoEmailsCliente(Val(dtPessoa.Rows(0).Item("CClifor")), "", "", "")

        Catch s As ObterRelacaoEmailsClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Email(s) do Cadastro : " & dtPessoa.Rows(0).Item("NClifor").ToString, s.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoEmailsCliente = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Loads a client by name or by code into dtPessoa and txtCClifor, applies the blocked-client
    ''' rule, then sets the billing, notes, threshold, rating, status and farm icons from the row. A
    ''' non-blank NCLifor takes precedence over CClifor; when both are blank or zero, the text box
    ''' is cleared and nothing else changes.
    ''' </summary>
    Public Sub RelacaoPessoa(Optional CClifor As Integer = 0, Optional NCLifor As String = "")
        Try
            If NCLifor.Trim = "" Then
                If Val(CClifor) <= 0 Then
                    txtCClifor.Text = ""
                    Exit Sub
                End If
            End If


            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor
            If NCLifor.Trim = "" Then
                DirectCast(_Pessoa, Key.Entidades.CCLifor).IdClifor = CClifor

            Else
                ' In a name search only NCliFor is set, trimmed, and IdClifor is left alone.
                _Pessoa.NCliFor = (NCLifor.Trim)

            End If
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
            If dtPessoa Is Nothing Then
                Throw New ObterRelacaoClientesExceptions
            Else
                If dtPessoa.Rows.Count > 0 Then
                    ' Rows whose name contains "CONSUMIDOR" skip the block check, the e-mail load
                    ' and every icon update, so those icons keep whatever the previous client
                    ' left.
                    If dtPessoa.Rows(0).Item("NClifor").ToString.Contains("CONSUMIDOR") = False Then

                        If usarBloqueioEmVendas = True Then
                            If bloquarVisaoClientesBloqueados = 1 Then
                                ' When both settings are on, a row with Lock, NHabil or Desab true
                                ' is rejected: the text is cleared and dtPessoa is set to Nothing,
                                ' so later reads of dtPessoa row 0 fail until another client is
                                ' loaded.
                                If dtPessoa.Rows(0).Item("Lock") = True OrElse _
                                      dtPessoa.Rows(0).Item("NHabil") = True OrElse _
                                         dtPessoa.Rows(0).Item("Desab") = True Then
                                    frmModalGlobal = New Solar.Core.MetroMessageBox("Visão BLOQUEADA.", "O Sistema foi configurado para não permitir que Cadastros de Pessoas com Situação" & vbNewLine & "Bloqueada ou Desabilitada fossem vistos no módulo de Fatura." & vbNewLine & "Esta situação pode ser contornada pela Chave de Configuração 562.", 6, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()
                                    txtCClifor.Text = ""
                                    dtPessoa = Nothing
                                    Exit Sub
                                End If
                            End If
                        End If

                        RelacionaEmailsPessoa()

                    End If
                    ' This is written after the block check, using the same five-character padding
                    ' as ChamaFormPesquisaPessoa, so the first five characters are the code.
                    txtCClifor.Text = ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString(), 5) & "  " & dtPessoa.Rows(0).Item("NClifor").ToString()
                    If dtPessoa.Rows(0).Item("NClifor").ToString.Contains("CONSUMIDOR") = False Then
                        'ENDEREÇO DE COBRANÇA
                        picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                        picEnderecoCobranca.Tag = "p"
                        ' The icon starts black "p" and only turns green "v" when both EndCob and
                        ' BairCob are non-empty; having one without the other leaves it black.
                        If dtPessoa.Rows(0).Item("EndCob").ToString() <> "" AndAlso dtPessoa.Rows(0).Item("BairCob").ToString() <> "" Then
                            picEnderecoCobranca.Image = My.Resources.cobranca128Verde
                            picEnderecoCobranca.Tag = "v"
                        End If
                        'F.Anexados- obs e variavel
                        If dtPessoa.Rows(0).Item("Obs").ToString() <> "" Then
                            picObsdoCliente.Image = My.Resources.detalhes128Verde
                            picObsdoCliente.Tag = "v"
                        Else
                            picObsdoCliente.Image = My.Resources.detalhes128Preto
                            picObsdoCliente.Tag = "p"
                        End If
                        'faturar acima de

                        If isNumero(dtPessoa.Rows(0).Item("FatuAcimaDE").ToString()) > 0 Then
                            ' When isNumero gives more than 0 for FatuAcimaDE, the icon turns red
                            ' with Tag "vv"; any other result leaves it black "p".
                            picFaturarAcima.Image = My.Resources.faturarAcimade128Vermelho
                            picFaturarAcima.Tag = "vv"
                        Else
                            picFaturarAcima.Image = My.Resources.faturarAcimade128preto
                            picFaturarAcima.Tag = "p"
                        End If
                        'Vip 
                        If dtPessoa.Rows(0).Item("Conc").ToString() <> "" Then
                            ' Ratings A, B and C map to blue "a", green "v" and red "vv". Any
                            ' other non-empty value falls into the empty Case Else and leaves
                            ' picVIp as the previous client left it.
                            Select Case dtPessoa.Rows(0).Item("Conc").ToString()
                                Case "A"
                                    picVIp.Image = My.Resources.vip128Azul
                                    picVIp.Tag = "a"
                                Case "B"
                                    picVIp.Image = My.Resources.vip128Verde
                                    picVIp.Tag = "v"
                                Case "C"
                                    picVIp.Image = My.Resources.vip128Vermelho
                                    picVIp.Tag = "vv"
                                Case Else
                            End Select
                        Else
                            picVIp.Image = My.Resources.vip128Preto
                            picVIp.Tag = "p"
                        End If
                        'Status.     
                        If dtPessoa.Rows(0).Item("Lock") = True Then
                            picStatus.Image = My.Resources.StatusBloqueado128
                            picStatus.Tag = "vv"
                        Else
                            picStatus.Image = My.Resources.StatusOK128
                            picStatus.Tag = "v"
                        End If
                        'Relação de Locais do Cliente.
                        picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                        picFazendaCliente.Tag = "p"
                        ' Locals are queried with local code 0, unlike ChamaFormPesquisaLocal,
                        ' which passes the chosen code; any row found turns the farm icon green
                        ' "v".
                        _LocalCliente = New ObterLocalClienteBo()
                        dtLocalCliente = _LocalCliente.ObterLocaisCliente(dtPessoa.Rows(0).Item("CClifor").ToString, "", 0, "", "", "")
                        If dtLocalCliente.Rows.Count > 0 Then
                            picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
                            picFazendaCliente.Tag = "v"
                        End If
                    End If
                Else
                    'ENDEREÇO DE COBRANÇA
                    picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                    ' With no match only the billing and farm icons are reset. dtPessoa keeps the
                    ' empty table, so later reads of its row 0 throw.
                    picEnderecoCobranca.Tag = "p"
                    'Relação de Locais do Cliente.
                    picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                    picFazendaCliente.Tag = "p"
                    txtCClifor.Text = ""
                End If
            End If

        Catch cj As AlterarClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", cj.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch cc As ObterRelacaoClientesExceptions
            ' This Catch and the generic one both reset every icon to black, with status set to
            ' not defined, so nothing from the previous client stays on screen; the
            ' AlterarClienteExceptions Catch leaves the icons as they are.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            picEnderecoCobranca.Image = My.Resources.cobranca128Preto
            picEnderecoCobranca.Tag = "p"
            picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
            picFazendaCliente.Tag = "p"
            picObsdoCliente.Image = My.Resources.detalhes128Preto
            picObsdoCliente.Tag = "p"
            picVIp.Image = My.Resources.vip128Preto
            picVIp.Tag = "p"
            picFaturarAcima.Image = My.Resources.faturarAcimade128preto
            picFaturarAcima.Tag = "p"
            picStatus.Image = My.Resources.StatusNaoDefinido128
            picStatus.Tag = "p"
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            'ENDEREÇO DE COBRANÇA
            picEnderecoCobranca.Image = My.Resources.cobranca128Preto
            picEnderecoCobranca.Tag = "p"
            'Relação de Locais do Cliente.
            picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
            picFazendaCliente.Tag = "p"
            'F.Anexados - obs e variavel
            picObsdoCliente.Image = My.Resources.detalhes128Preto
            picObsdoCliente.Tag = "p"
            'Vip 
            picVIp.Image = My.Resources.vip128Preto
            picVIp.Tag = "p"
            'faturar acima de
            picFaturarAcima.Image = My.Resources.faturarAcimade128preto
            picFaturarAcima.Tag = "p"
            'Status.    
            picStatus.Image = My.Resources.StatusNaoDefinido128
            picStatus.Tag = "p"
        Finally
            ' These fields are cleared on every exit, including the blocked-client Exit Sub.
            _AlterarDadosSeletivosPessoaBo = Nothing
            _LocalCliente = Nothing
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the salesperson stored under key 572 in dv, passing the Dados text to RelacaoVendedor,
    ''' which converts it implicitly to Integer.
    ''' </summary>
    Public Sub DadosDOVendedorConfig()
        filtro = "CHAVE = 572"
        ' The filter stays on dv after this method returns, so other code reading dv sees only
        ' this key until RowFilter is changed.
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' Dados is converted here, outside RelacaoVendedor's Try, so a value that is not a
            ' number throws to this method's caller instead of showing a message.
            RelacaoVendedor(dv(0).Row("Dados").ToString())
        End If
    End Sub
#End Region


#End Region

    End Class
