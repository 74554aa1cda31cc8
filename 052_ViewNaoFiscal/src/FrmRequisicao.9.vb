' Looks up people and client locations for the requisition form, fills the customer and
' salesperson text boxes, and sets the customer status icons. ChamaFormPesquisaPessoa opens a
' search dialog and passes the chosen code to RelacaoVendedor or RelacaoPessoa. Those two query
' ObterRelacaoClientesBo and load dtVendedor or dtPessoa. RelacaoPessoa then sets each icon's
' image and Tag, and loads the e-mails. ChamaFormPesquisaLocal and the phone and e-mail loaders
' read the code from dtPessoa row 0, so RelacaoPessoa must have loaded a row first. The shared
' fields _Pessoa, _Cliente, _Funcionario, _Fornecedor and the business objects are created for
' each call and set to Nothing in the Finally blocks.
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Entidades
Imports Solar.Core


Partial Public Class FrmRequisicao
    Inherits System.Windows.Forms.Form

#Region "DADOS PESSOAS E LOCAIS"
    'varaiveis utilizadas para gravar LOG de Exclusão


#End Region

#Region "PESSOAS"

    ''' <summary>
    ''' quePessoa only decides which box receives the pick. Funcionario fills txtCVend and calls
    ''' RelacaoVendedor; any other value fills txtCClifor and calls RelacaoPessoa. If the dialog
    ''' returns a code that Val reads as zero or less, for example on cancel, neither box changes.
    ''' </summary>
    Sub ChamaFormPesquisaPessoa(Optional ByVal quePessoa As TipoPessoa = TipoPessoa.Todos)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            If bloquarVisaoClientesBloqueados = 1 Then
                oFormPessoa.bloquarVisaoClientesBloqueados = 1
            End If
            ' The wait screen is closed before ShowDialog so that it does not stay up behind the
            ' modal search. The Finally block calls Close again on every path.
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            If Val(oFormPessoa.CClifor) > 0 Then
                If quePessoa = TipoPessoa.Funcionario Then
                    ' The text box holds the code zero-filled to 5 characters, two spaces, then
                    ' the name. For example, code 42 and name JOAO give "00042  JOAO". The next
                    ' line takes the first five characters back out as the code, so this round
                    ' trip depends on the code fitting in five characters.
                    txtCVend.Text = ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString
                    RelacaoVendedor(ExtencaoSolar.Left(txtCVend.Text.ToString.Trim, 5))
                Else
                    txtCClifor.Text = ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString
                    RelacaoPessoa(ExtencaoSolar.Left(txtCClifor.Text.ToString.Trim, 5))
                End If
            End If
            tm2.Enabled = True

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.Modes.danger, MetroMessageBox.StartPosition.deScreen)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The location code comes from the locations dialog when ABRIRFORMPesquisaLOCAL is True, or
    ''' from _oCLocal when it is False. The lookup below uses the CClifor of dtPessoa row 0, not the
    ''' CClifor parameter, so RelacaoPessoa must have loaded the customer first. If dtPessoa is
    ''' empty or Nothing, the inner Catch handles the error.
    ''' </summary>
    Sub ChamaFormPesquisaLocal(ByVal CClifor As Integer,
                               Optional ByVal ABRIRFORMPesquisaLOCAL As Boolean = True,
                               Optional ByVal _oCLocal As Integer = 0)
        Try
            Dim oCLocal As New Integer
            oCLocal = 0
            If ABRIRFORMPesquisaLOCAL = True Then
                Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
                oFormLocal = New VIew.Cadastros.frmConsultaLocais
                oFormLocal.dtConfigGeral = dtConfigGeral
                oFormLocal.usuario = usuario
                oFormLocal.DadosEmpresaLogada = DadosEmpresaLogada
                ' The customer code is handed to the dialog through a Shared member, and the
                ' result is read back from the Shared _sCLocal, not from the instance.
                VIew.Cadastros.frmConsultaLocais.CClifor = CClifor
                Wait.BLL.Wait.Close()
                oFormLocal.ShowDialog()
                oCLocal = CInt(Val(VIew.Cadastros.frmConsultaLocais._sCLocal))
            Else
                oCLocal = _oCLocal
            End If
            ' A code of zero, whether from cancelling the dialog or from the default _oCLocal,
            ' skips the lookup, and the icons keep their state.
            If Val(oCLocal) > 0 Then
                _LocalCliente = New Cadastro.BLL.ObterLocalClienteBo
                Try
                    dtLocalCliente = _LocalCliente.ObterLocaisCliente(CInt(dtPessoa.Rows(0).Item("CClifor").ToString),
                                                                      String.Empty, oCLocal)
                    ' The chosen location is kept in the cLocal field from the first returned row.
                    ' An empty result throws here and goes to the inner Catch.
                    cLocal = CInt(dtLocalCliente.Rows(0).Item("CLocal").ToString)
                    ' The billing-address icon is re-evaluated only when its Tag is "a". It turns
                    ' green ("v") when both EndCob and BairCob are non-empty, and black ("p")
                    ' otherwise.
                    If picEnderecoCobranca.Tag = "a" Then
                        If dtPessoa.Rows(0).Item("EndCob").ToString <> "" AndAlso dtPessoa.Rows(0).Item("BairCob").ToString <> "" Then
                            picEnderecoCobranca.Image = My.Resources.cobranca128Verde
                            picEnderecoCobranca.Tag = "v"
                        Else
                            picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                            picEnderecoCobranca.Tag = "p"
                        End If
                    End If
                    ' Tag "a" pairs with the blue farm image and marks that a specific location
                    ' was chosen.
                    picFazendaCliente.Tag = "a"
                    picFazendaCliente.Image = My.Resources.FazendaCliente128Azul

                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.Modes.danger, MetroMessageBox.StartPosition.deScreen)
                    frmModalGlobal.ShowDialog()
                    ' On failure, the farm icon keeps "v" if the customer already had locations;
                    ' otherwise it drops to black "p".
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
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.Modes.danger, MetroMessageBox.StartPosition.deScreen)
            frmModalGlobal.ShowDialog()
            If picFazendaCliente.Tag = "v" Then
                picFazendaCliente.Tag = "v"
                picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
            Else
                picFazendaCliente.Tag = "p"
                picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
            End If
        Finally
            ' This runs on every path, including the path where no dialog was opened, so
            ' Wait.Close is also called when nothing was shown.
            _LocalCliente = Nothing
            GC.Collect()
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the salesperson by code into dtVendedor. Only IdClifor is set, through the cast to
    ''' CCLifor; the other entity objects are passed empty. A code of zero or less returns at once.
    ''' </summary>
    Sub RelacaoVendedor(ByVal CClifor As Integer)
        Try
            If Val(CClifor) <= 0 Then Exit Sub
            _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor
            CType(_Pessoa, CCLifor).IdClifor = CClifor
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            dtVendedor = _ObterRelacaoPessoas.ObterRelacaoClientes
            ' A Nothing table raises the business exception so that the specific "Vendedor"
            ' message below is shown instead of the generic one.
            If dtVendedor Is Nothing Then
                Throw New Cadastro.BLL.ObterRelacaoClientesExceptions
            End If
            If dtVendedor.Rows.Count > 0 Then
                ' CInt removes the zero fill again, so code 42 shows as "42  JOAO", unlike the
                ' "00042  JOAO" form written by ChamaFormPesquisaPessoa. oVendedor keeps the same
                ' text.
                txtCVend.Text = CInt(ZeroFill(dtVendedor.Rows(0).Item("CClifor").ToString, 5)) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
                oVendedor = CInt(ZeroFill(dtVendedor.Rows(0).Item("CClifor").ToString, 5)) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
            Else
                ' When no row is found, the search opens in Funcionario mode. A pick there calls
                ' back into this method with the new code; a cancel ends the chain.
                ChamaFormPesquisaPessoa(TipoPessoa.Funcionario)
            End If
        Catch ex As Cadastro.BLL.ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Vendedor.",
                                                 "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." + vbNewLine +
                                                 "Informe o problema ao Suporte.", MetroMessageBox.Modes.danger, MetroMessageBox.StartPosition.deScreen)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.Modes.danger, MetroMessageBox.StartPosition.deScreen)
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
    ''' Needs dtPessoa with at least one row. If dtPessoa is Nothing or empty, the guard itself
    ''' throws and the generic message is shown.
    ''' </summary>
    Sub RelacionaTelefonesPessoa()
        Try
            If Val(dtPessoa.Rows(0).Item("CClifor")) <= 0 Then Exit Sub
            ' dtFones is replaced with an empty table before the query, so a failed query leaves
            ' it empty rather than holding the previous customer's phones.
            dtFones = New DataTable
            _ObterRelacaoFonesCliente = New Cadastro.BLL.ObterRelacaoTelefonesClienteBo
            dtFones = _ObterRelacaoFonesCliente.ObterRelacaoTelefonesCliente(CInt(Val(dtPessoa.Rows(0).Item("CClifor"))))
        Catch ex As Cadastro.BLL.ObterRelacaoEmailsClienteExceptions
            ' The message title reads NClifor from dtPessoa row 0, which the guard above has
            ' already required to exist.
            frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Telefone(s) do Cadastro : " + dtPessoa.Rows(0).Item("NClifor").ToString,
                                                 ex.Message, MetroMessageBox.Modes.danger, MetroMessageBox.StartPosition.deScreen)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.Modes.danger, MetroMessageBox.StartPosition.deScreen)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoFonesCliente = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the phone loader: it requires dtPessoa row 0, and when the CClifor there is
    ''' positive, dtEmails receives that customer's e-mail table.
    ''' </summary>
    Sub RelacionaEmailsPessoa()
        Try
            If Val(dtPessoa.Rows(0).Item("CClifor")) <= 0 Then Exit Sub
            ' dtEmails is reset first for the same reason as dtFones: a failed query must not
            ' leave the previous customer's e-mails.
            dtEmails = New DataTable
            _ObterRelacaoEmailsCliente = New Cadastro.BLL.ObterRelacaoEmailsClienteBo
            dtEmails = _ObterRelacaoEmailsCliente.ObterRelacaoEmailsCliente(CInt(Val(dtPessoa.Rows(0).Item("CClifor"))))
        Catch ex As Cadastro.BLL.ObterRelacaoEmailsClienteExceptions
            frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Email(s) do Cadastro : " + dtPessoa.Rows(0).Item("NClifor").ToString,
                                                 ex.Message, MetroMessageBox.Modes.danger, MetroMessageBox.StartPosition.deScreen)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.Modes.danger, MetroMessageBox.StartPosition.deScreen)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoEmailsCliente = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' A non-blank NCLifor wins: the lookup is then by name and CClifor is ignored. With a blank
    ''' name and a code of zero or less, the customer box is cleared and nothing is queried.
    ''' </summary>
    Sub RelacaoPessoa(Optional ByVal CClifor As Integer = 0,
                      Optional ByVal NCLifor As String = "")
        Try
            If NCLifor.Trim = "" Then
                If Val(CClifor) <= 0 Then
                    txtCClifor.Text = ""
                    Exit Sub
                End If
            End If
            _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor
            If NCLifor.Trim = "" Then
                CType(_Pessoa, CCLifor).IdClifor = CClifor
            Else
                _Pessoa.NCliFor = NCLifor.Trim
            End If

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes
            ' A Nothing result is turned into ObterRelacaoClientesExceptions, whose Catch resets
            ' every icon to black and sets the status to undefined.
            If dtPessoa Is Nothing Then
                Throw New Cadastro.BLL.ObterRelacaoClientesExceptions
            End If
            If dtPessoa.Rows.Count > 0 Then
                ' Any name containing "CONSUMIDOR" (case-sensitive) skips the block check, the
                ' e-mail load and every icon update below; only the text box is filled. The icons
                ' then keep the previous customer's state.
                If Not dtPessoa.Rows(0).Item("NClifor").ToString.Contains("CONSUMIDOR") Then
                    If usarBloqueioEmVendas Then
                        If bloquarVisaoClientesBloqueados = 1 Then
                            ' The block check runs only when usarBloqueioEmVendas is set and
                            ' bloquarVisaoClientesBloqueados is 1. Any one of Lock, NHabil or
                            ' Desab being true rejects the customer.
                            If CBool(dtPessoa.Rows(0).Item("Lock")) OrElse CBool(dtPessoa.Rows(0).Item("NHabil")) OrElse
                               CBool(dtPessoa.Rows(0).Item("Desab")) Then
                                frmModalGlobal = New MetroMessageBox("Visão BLOQUEADA.",
                                                                     "O Sistema foi configurado para não permitir que Cadastros de Pessoas com Situação" + vbNewLine +
                                                                     "Bloqueada ou Desabilitada fossem vistos no módulo de Fatura." + vbNewLine +
                                                                     "Esta situação pode ser contornada pela Chave de Configuração 562.", MetroMessageBox.Modes.alert, MetroMessageBox.StartPosition.deScreen)
                                frmModalGlobal.ShowDialog()
                                txtCClifor.Text = ""
                                ' dtPessoa is set to Nothing on rejection, so later readers of
                                ' dtPessoa, such as ChamaFormPesquisaLocal, fail into their own
                                ' Catch blocks.
                                dtPessoa = Nothing
                                Exit Sub
                            End If
                        End If
                    End If
                    RelacionaEmailsPessoa()
                End If
                txtCClifor.Text = ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0).Item("NClifor").ToString
                If Not dtPessoa.Rows(0).Item("NClifor").ToString.Contains("CONSUMIDOR") Then
                    ' The billing icon defaults to black "p" and turns green "v" only when both
                    ' EndCob and BairCob are non-empty. Each Tag letter pairs with the colour of
                    ' its image: "a" blue, "v" green, "vv" red, "p" black.
                    picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                    picEnderecoCobranca.Tag = "p"
                    If dtPessoa.Rows(0).Item("EndCob").ToString <> "" AndAlso dtPessoa.Rows(0).Item("BairCob").ToString <> "" Then
                        picEnderecoCobranca.Image = My.Resources.cobranca128Verde
                        picEnderecoCobranca.Tag = "v"
                    End If
                    If dtPessoa.Rows(0).Item("Obs").ToString <> "" Then
                        picObsdoCliente.Image = My.Resources.detalhes128Verde
                        picObsdoCliente.Tag = "v"
                    Else
                        picObsdoCliente.Image = My.Resources.detalhes128Preto
                        picObsdoCliente.Tag = "p"
                    End If
                    ' The icon turns red when isNumero of FatuAcimaDE returns more than zero; any
                    ' other result shows black.
                    If isNumero(dtPessoa.Rows(0).Item("FatuAcimaDE").ToString) > 0 Then
                        picFaturarAcima.Image = My.Resources.faturarAcimade128Vermelho
                        picFaturarAcima.Tag = "vv"
                    Else
                        picFaturarAcima.Image = My.Resources.faturarAcimade128preto
                        picFaturarAcima.Tag = "p"
                    End If

                    If dtPessoa.Rows(0).Item("Conc").ToString <> "" Then
                        ' Conc values A, B and C map to blue, green and red. A non-empty value
                        ' other than these matches no Case and leaves picVIp as it was.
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

                    ' A DBNull in Lock makes CType throw, which sends control to the generic Catch
                    ' and resets every icon.
                    If CType(dtPessoa.Rows(0).Item("Lock"), Boolean) = True Then
                        picStatus.Image = My.Resources.StatusBloqueado128
                        picStatus.Tag = "vv"
                    Else
                        picStatus.Image = My.Resources.StatusOK128
                        picStatus.Tag = "v"
                    End If
                    ' The farm icon starts black and turns green when ObterLocaisCliente, called
                    ' with only the customer code, returns at least one row.
                    picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                    picFazendaCliente.Tag = "p"

                    _LocalCliente = New Cadastro.BLL.ObterLocalClienteBo

                    dtLocalCliente = _LocalCliente.ObterLocaisCliente(CInt(dtPessoa.Rows(0).Item("CClifor").ToString))
                    If dtLocalCliente.Rows.Count > 0 Then
                        picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
                        picFazendaCliente.Tag = "v"
                    End If
                End If


            Else
                ' With no matching customer, only the billing and farm icons are reset and the box
                ' is cleared; the other icons keep their earlier state.
                picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                picEnderecoCobranca.Tag = "p"
                picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                picFazendaCliente.Tag = "p"
                txtCClifor.Text = ""
            End If
        Catch ex As Cadastro.BLL.AlterarClienteExceptions
            ' This Catch shows the message only and leaves the icons unchanged, unlike the two
            ' Catch blocks after it.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.Modes.danger, MetroMessageBox.StartPosition.deScreen)
            frmModalGlobal.ShowDialog()
        Catch ex As Cadastro.BLL.ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.",
                                                 "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." + vbNewLine +
                                                 "Informe o problema ao Suporte.", MetroMessageBox.Modes.danger, MetroMessageBox.StartPosition.deScreen)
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
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.Modes.danger, MetroMessageBox.StartPosition.deScreen)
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
            ' Every business object and entity used by the person lookups is released here,
            ' including _AlterarDadosSeletivosPessoaBo, which this method never sets.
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

#End Region

#Region "DADOS DE CONFIGURAÇÃO"

    ''' <summary>
    ''' Filters by configuration key 572 and, when a row matches, passes its Dados value as the
    ''' salesperson code to RelacaoVendedor. The filter stays applied after the call, and a
    ''' non-numeric Dados makes CInt throw to the caller, because there is no Catch here.
    ''' </summary>
    Sub DadosDOVendedorConfig()
        filtro = "CHAVE = 572"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            RelacaoVendedor(CInt(dv(0).Row("Dados").ToString))
        End If
    End Sub
#End Region



    ''' <summary>
    ''' Deletes the document named by the trimmed txtDoc. The follow-up Excluir_EX_PRODUTODoc call
    ''' and the log entry run only after ExcluirDocumento returns True.
    ''' </summary>
    Sub ExcluirRegistro()
        Try
            retorno = False

            _ExcluirDocumento = New Vendas.BLL.ExcluirDocumentoBo
            retorno = _ExcluirDocumento.ExcluirDocumento(txtDoc.Text.Trim)

            ' A False result becomes ExcluirDocumentoNFeExceptions, so the user sees the
            ' deletion-specific message and no log line is written.
            If Not retorno Then Throw New Vendas.BLL.ExcluirDocumentoNFeExceptions

            Excluir_EX_PRODUTODoc(False, True)

            _log = New Key.LOG.KeyLog
            ' The owner string combines user code, user name and the short date. The message is
            ' pipe-separated: document, user code-name, operating-system user name and full
            ' timestamp. It is written under the LOG folder of _pathApp.
            Dim dono As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Excluiu Documento :  " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, dono)
            _log = Nothing
            GC.Collect()

        Catch ex As Vendas.BLL.ExcluirDocumentoNFeExceptions
            frmModalGlobal = New MetroMessageBox("Encontramos problemas na Tentativa de Excluir seu Documento.", ex.Message, MetroMessageBox.Modes.danger, MetroMessageBox.StartPosition.deScreen)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.Modes.danger, MetroMessageBox.StartPosition.deScreen)
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirDocumento = Nothing
            GC.Collect()
        End Try
    End Sub

End Class
