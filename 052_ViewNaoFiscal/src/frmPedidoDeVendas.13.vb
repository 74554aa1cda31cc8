' Implements the customer, seller and delivery-location lookups of the sales order form. The
' search dialogs (frmConsultaPessoas, frmConsultaLocais) return a chosen code, and RelacaoPessoa
' or RelacaoVendedor then load that record into dtPessoa or dtVendedor through the business-layer
' objects. RelacaoPessoa sets the status icons next to the customer box and pulls the e-mails. The
' picture boxes' Tag strings are shared state between these methods: "a" (blue) marks an
' explicitly chosen location, "v" green, "vv" red and "p" black/neutral. RelacaoPessoa leaves
' billing and farm icons alone while their tag is "a". ChamaFormPesquisaLocal reads the customer
' code from dtPessoa, so a customer must be loaded first.
Imports Cadastro.BLL
Imports ChamaBoleto.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL
Imports Key.Entidades
Imports Loguin.BLL
Imports Loguin.Entidades
Imports Solar.Core
Imports VIew.Cadastros

Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens the people search modally and routes the pick either to the seller box (Funcionario)
    ''' or to the customer box. The box text is built as the zero-filled code, two spaces and the
    ''' name, and the lookup is then fed from the first five characters of that text: code 42, name
    ''' ANA gives "00042  ANA", whose prefix "00042" converts to 42 for the lookup.
    ''' </summary>
    Sub ChamaFormPesquisaPessoa(Optional quePessoa As TipoPessoa = TipoPessoa.Todos)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New frmConsultaPessoas
            oFormPessoa.dtConfigGeral = Me.dtConfigGeral
            oFormPessoa.usuario = Me.usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            ' The blocked-customer restriction is handed to the dialog only when the flag is
            ' exactly 1; any other value leaves the dialog's own default.
            If bloquarVisaoClientesBloqueados = 1 Then
                oFormPessoa.bloquarVisaoClientesBloqueados = 1
            End If
            ' The wait popup is closed before ShowDialog because the modal search blocks until the
            ' user picks or cancels; the Finally closes it again for the error path.
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            ' A cancelled or empty search leaves CClifor at zero or blank, so Val gives 0 and
            ' neither box is touched.
            If Val(oFormPessoa.CClifor) > 0 Then
                If quePessoa = TipoPessoa.Funcionario Then
                    txtCVend.Text = oFormPessoa.CClifor.ToString().ZeroFill(5) & "  " & oFormPessoa.NClifor.ToString()
                    RelacaoVendedor(txtCVend.Text.ToString.Trim.Left(5))
                Else
                    txtCClifor.Text = oFormPessoa.CClifor.ToString().ZeroFill(5) & "  " & oFormPessoa.NClifor.ToString()
                    RelacaoPessoa(txtCClifor.Text.ToString().Trim.Left(5), "")
                End If
            End If
            ' The timer is re-enabled whether or not a person was chosen.
            tm2.Enabled = True
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Resolves a delivery location for the current customer, either by letting the user pick it in
    ''' frmConsultaLocais or, when ABRIRFORMPesquisaLOCAL is False, by using the code passed in
    ''' _oCLocal. On success cLocal holds the location code and the farm icon turns blue with tag
    ''' "a", which later RelacaoPessoa calls respect and do not overwrite.
    ''' </summary>
    Sub ChamaFormPesquisaLocal(CClifor As Integer, Optional ABRIRFORMPesquisaLOCAL As Boolean = True, Optional _oCLocal As Integer = 0)
        Try
            Dim oCLocal As Integer = 0
            If ABRIRFORMPesquisaLOCAL = True Then
                Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
                oFormLocal = New frmConsultaLocais
                oFormLocal.dtConfigGeral = Me.dtConfigGeral
                oFormLocal.usuario = Me.usuario
                oFormLocal.DadosEmpresaLogada = DadosEmpresaLogada
                ' The customer code and the returned _sCLocal go through frmConsultaLocais itself,
                ' not through the oFormLocal variable, so the dialog is expected to share them at
                ' class level.
                frmConsultaLocais.CClifor = CClifor
                Wait.BLL.Wait.Close()
                oFormLocal.ShowDialog()
                oCLocal = Val(frmConsultaLocais._sCLocal)
            Else
                oCLocal = _oCLocal
            End If
            ' Zero or a blank pick means no location was chosen; nothing changes and only the
            ' Finally cleanup runs.
            If Val(oCLocal) > 0 Then
                _LocalCliente = New ObterLocalClienteBo
                Try
                    ' The lookup uses the CClifor stored in dtPessoa row 0, not the CClifor
                    ' parameter. An unloaded or cleared dtPessoa, or an unknown location that
                    ' returns no rows, throws here and lands in the inner Catch.
                    dtLocalCliente = _LocalCliente.ObterLocaisCliente(CInt(dtPessoa.Rows(0).Item("CClifor").ToString), "", CInt(oCLocal), "", "", "")
                    cLocal = CInt(dtLocalCliente.Rows(0).Item("CLocal").ToString)

                    ' The billing icon is set here only when it is still blue "a". It turns green
                    ' when both billing street and district are filled, otherwise black.
                    If picEnderecoCobranca.Tag = "a" Then
                        If dtPessoa.Rows(0).Item("EndCob").ToString <> "" _
                        AndAlso dtPessoa.Rows(0).Item("BairCob").ToString <> "" Then
                            picEnderecoCobranca.Image = My.Resources.cobranca128Verde
                            picEnderecoCobranca.Tag = "v"
                        Else
                            picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                            picEnderecoCobranca.Tag = "p"
                        End If
                    End If
                    picFazendaCliente.Tag = "a"
                    picFazendaCliente.Image = My.Resources.FazendaCliente128Azul
                Catch exx As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", exx.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    ' On failure a farm icon that was green stays green; any other state,
                    ' including a blue "a", drops to black "p", so a failed pick clears the
                    ' chosen-location marker.
                    If picFazendaCliente.Tag = "v" Then
                        picFazendaCliente.Tag = "v"
                        picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
                    Else
                        picFazendaCliente.Tag = "p"
                        picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                    End If
                End Try
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            If picFazendaCliente.Tag = "v" Then
                picFazendaCliente.Tag = "v"
                picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
            Else
                picFazendaCliente.Tag = "p"
                picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
            End If
        Finally
            ' Releases the lookup object and forces a collection, as every lookup in this file
            ' does in its Finally.
            _LocalCliente = Nothing
            GC.Collect()
            Wait.BLL.Wait.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Loads the seller with the given code and shows it in txtCVend and oVendedor. The query
    ''' object gets a Pessoa carrying only IdClifor plus empty Cliente, Funcionario and Fornecedor
    ''' filters. When no row matches, the people search opens in seller mode. A pick there calls
    ''' back into this method with the new code, so the loop ends when a seller is found or the
    ''' search is cancelled.
    ''' </summary>
    Sub RelacaoVendedor(CClifor As Integer)
        Try
            If Val(CClifor) > 0 Then


                _ObterRelacaoPessoas = New ObterRelacaoClientesBo
                _Pessoa = New Pessoa
                _Cliente = New Cliente
                _Funcionario = New Funcionario
                _Fornecedor = New Fornecedor
                _Pessoa.IdClifor = CClifor

                _ObterRelacaoPessoas._Pessoa = _Pessoa
                _ObterRelacaoPessoas._Cliente = _Cliente
                _ObterRelacaoPessoas._Funcionario = _Funcionario
                _ObterRelacaoPessoas._Fornecedor = _Fornecedor

                dtVendedor = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

                ' A Nothing result is turned into ObterRelacaoClientesExceptions so the user gets
                ' the specific "contact support" message instead of a null-reference error.
                If dtVendedor Is Nothing = True Then
                    Throw New ObterRelacaoClientesExceptions
                End If
                If dtVendedor.Rows.Count > 0 Then
                    ' CInt turns the zero-filled code back into a plain number, so the seller box
                    ' shows the code without padding: "00007" becomes 7, giving "7  NAME".
                    txtCVend.Text = CInt(ExtencaoSolar.ZeroFill(dtVendedor.Rows(0).Item("CClifor").ToString, 5)) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
                    oVendedor = CInt(ExtencaoSolar.ZeroFill(dtVendedor.Rows(0).Item("CClifor").ToString, 5)) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
                Else
                    ChamaFormPesquisaPessoa(TipoPessoa.Funcionario)
                End If
            End If
        Catch exlj As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Vendedor.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & _
                                                  "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            _ObterRelacaoPessoas = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the phone numbers of the customer in dtPessoa row 0 into dtFones. A missing or cleared
    ''' dtPessoa makes the Rows(0) access throw, which ends in the generic "Erro Inesperado"
    ''' message.
    ''' </summary>
    Sub RelacionaTelefonesPessoa()
        Try
            If Val(dtPessoa.Rows(0).Item("CClifor")) > 0 Then
                dtFones = New DataTable
                _ObterRelacaoFonesCliente = New ObterRelacaoTelefonesClienteBo

                dtFones = _ObterRelacaoFonesCliente.ObterRelacaoTelefonesCliente(CInt(Val(dtPessoa.Rows(0).Item("CClifor"))), "", "", "")

            End If
        Catch ex As ObterRelacaoEmailsClienteExceptions
            ' The message title names the customer from dtPessoa row 0, so this branch relies on
            ' dtPessoa still holding a row.
            frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Telefone(s) do Cadastro : " & dtPessoa.Rows(0).Item("NClifor").ToString(), DirectCast(ex, Exception).Message, 2, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoFonesCliente = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the e-mails of the customer in dtPessoa row 0 into dtEmails and follows the same rules
    ''' as the phone lookup. RelacaoPessoa calls it once a non-consumer customer passes the blocking
    ''' check.
    ''' </summary>
    Sub RelacionaEmailsPessoa()
        Try
            If Val(dtPessoa.Rows(0).Item("CClifor")) > 0 Then
                dtEmails = New DataTable
                _ObterRelacaoEmailsCliente = New ObterRelacaoEmailsClienteBo

                dtEmails = _ObterRelacaoEmailsCliente.ObterRelacaoEmailsCliente(CInt(Val(dtPessoa.Rows(0).Item("CClifor"))), "", "", "")

            End If
        Catch ex As ObterRelacaoEmailsClienteExceptions
            frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Email(s) do Cadastro : " & dtPessoa.Rows(0).Item("NClifor").ToString(), DirectCast(ex, Exception).Message, 2, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoEmailsCliente = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Loads a customer by code or, when NCLifor is not blank, by name (the name takes precedence),
    ''' into dtPessoa. It fills txtCClifor and sets the six status icons. Both arguments empty or a
    ''' code of zero or below only clears the box; the Finally still runs.
    ''' </summary>
    Sub RelacaoPessoa(Optional CClifor As Integer = 0, Optional NCLifor As String = "")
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
                _Pessoa.IdClifor = CClifor
            Else
                _Pessoa.NCliFor = NCLifor.Trim
            End If


            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor


            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")


            If dtPessoa Is Nothing = True Then
                Throw New ObterRelacaoClientesExceptions
            End If
            ' Records whose name contains "CONSUMIDOR" (case-sensitive substring) skip the
            ' blocking check, the e-mail load and all icon updates; only the text box is filled.
            If dtPessoa.Rows.Count > 0 Then
                If dtPessoa.Rows(0).Item("NClifor").ToString.Contains("CONSUMIDOR") = False Then
                    If usarBloqueioEmVendas = True Then
                        If bloquarVisaoClientesBloqueados = 1 Then
                            ' The customer is refused when Lock or NHabil is true, or Desab is
                            ' true. For example Lock False, NHabil True makes the inner And false,
                            ' so the Not makes it refused. This applies only when both
                            ' usarBloqueioEmVendas and bloquarVisaoClientesBloqueados = 1 hold.
                            If Not (CBool(dtPessoa.Rows(0).Item("Lock")) = False AndAlso CBool(dtPessoa.Rows(0).Item("NHabil")) = False) OrElse CBool(dtPessoa.Rows(0).Item("Desab")) = True Then
                                frmModalGlobal = New MetroMessageBox("Visão BLOQUEADA.", "O Sistema foi configurado para não permitir que Cadastros de Pessoas com Situação" & vbNewLine & _
                                                                     "Bloqueada ou Desabilitada fossem vistos no módulo de Fatura." & vbNewLine & _
                                                                     "Esta situação pode ser contornada pela Chave de Configuração 562.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                                txtCClifor.Text = ""
                                ' dtPessoa is set to Nothing on refusal, so later code that reads
                                ' its rows, such as the location and phone lookups, fails into its
                                ' error handlers until a valid customer is loaded.
                                dtPessoa = Nothing
                                Exit Sub
                            End If
                        End If
                    End If
                    RelacionaEmailsPessoa()
                End If
                txtCClifor.Text() = ExtencaoSolar.ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0).Item("NClifor").ToString
                If dtPessoa.Rows(0).Item("NClifor").ToString.Contains("CONSUMIDOR") = False Then
                    ' Is compares references; it matches because the tags are always assigned from
                    ' the same string literals. A blue "a" tag means a location was already
                    ' chosen, and the billing icon is then left as is.
                    If picEnderecoCobranca.Tag Is "a" Then
                    Else
                        picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                        picEnderecoCobranca.Tag = "p"
                        If dtPessoa.Rows(0).Item("EndCob").ToString <> "" _
                        AndAlso dtPessoa.Rows(0).Item("BairCob").ToString <> "" Then
                            picEnderecoCobranca.Image = My.Resources.cobranca128Verde
                            picEnderecoCobranca.Tag = "v"
                        End If
                    End If
                    If dtPessoa.Rows(0).Item("Obs").ToString <> "" Then
                        picObsdoCliente.Image = My.Resources.detalhes128Verde
                        picObsdoCliente.Tag = "v"
                    Else
                        picObsdoCliente.Image = My.Resources.detalhes128Preto
                        picObsdoCliente.Tag = "p"
                    End If
                    ' isNumero guards the CDbl conversion of the invoice threshold; any positive
                    ' value shows the red "vv" icon.
                    If CDbl(ExtencaoSolar.isNumero(dtPessoa.Rows(0).Item("FatuAcimaDE").ToString)) > 0 Then
                        picFaturarAcima.Image = My.Resources.faturarAcimade128Vermelho
                        picFaturarAcima.Tag = "vv"
                    Else
                        picFaturarAcima.Image = My.Resources.faturarAcimade128preto
                        picFaturarAcima.Tag = "p"
                    End If
                    If dtPessoa.Rows(0).Item("Conc").ToString <> "" Then
                        ' Only A, B and C change the VIP icon; any other non-empty value leaves
                        ' the previous customer's icon in place.
                        Select Case dtPessoa.Rows(0).Item("Conc").ToString
                            Case "A"
                                picVIp.Image = My.Resources.vip128Azul
                                picVIp.Tag = "a"
                            Case "B"
                                picVIp.Image = My.Resources.vip128Verde
                                picVIp.Tag = "v"
                            Case "C"
                                picVIp.Image = My.Resources.vip128Vermelho
                                picVIp.Tag = "vv"
                        End Select
                    Else
                        picVIp.Image = My.Resources.vip128Preto
                        picVIp.Tag = "p"
                    End If
                    If CBool(dtPessoa.Rows(0).Item("Lock")) = True Then
                        picStatus.Image = My.Resources.StatusBloqueado128
                        picStatus.Tag = "vv"
                    Else
                        picStatus.Image = My.Resources.StatusOK128
                        picStatus.Tag = "v"
                    End If
                    ' Unless a location was chosen (blue "a"), the farm icon is reset to black. It
                    ' turns green when the location lookup with code 0 returns any rows for this
                    ' customer.
                    If picFazendaCliente.Tag Is "a" Then
                    Else
                        picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                        picFazendaCliente.Tag = "p"
                        _LocalCliente = New ObterLocalClienteBo

                        dtLocalCliente = _LocalCliente.ObterLocaisCliente(CInt(dtPessoa.Rows(0).Item("CClifor").ToString), "", 0, "", "", "")
                        If dtLocalCliente.Rows.Count > 0 Then
                            picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
                            picFazendaCliente.Tag = "v"
                        End If

                    End If
                End If

            Else
                ' No matching customer resets only the billing and farm icons and the box;
                ' observation, VIP, threshold and status icons keep their earlier state.
                picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                picEnderecoCobranca.Tag = "p"
                picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                picFazendaCliente.Tag = "p"
                txtCClifor.Text = ""

            End If
        Catch exlc As Cadastro.BLL.AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", DirectCast(exlc, Exception).Message, 2, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
        Catch exlj As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & _
                                                 "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' After a failed lookup all six icons go back to neutral, with status showing "not
            ' defined", so no icon refers to a previous customer.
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
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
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
        Finally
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
    ''' Reads the default seller code from the configuration row with CHAVE 572 and loads it through
    ''' RelacaoVendedor. The Dados text must be numeric; its conversion to Integer happens at the
    ''' call, outside RelacaoVendedor's error handling.
    ''' </summary>
    Sub DadosDOVendedorConfig()
        filtro = "CHAVE = 572"
        ' The filter stays on dv after the call, so later readers of dv see only key 572 unless
        ' they set their own RowFilter.
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            RelacaoVendedor(dv(0).Row("Dados").ToString)
        End If

    End Sub
End Class
