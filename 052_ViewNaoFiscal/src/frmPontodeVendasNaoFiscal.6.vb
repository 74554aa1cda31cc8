' Handles customer lookup and document deletion on the non-fiscal point-of-sale form.
' RelacaoPessoa loads one person by code or name into dtPessoa, can refuse blocked or disabled
' records, then fills txtCClifor and sets status icons whose Tag letters record each icon's state.
' ChamaFormPesquisaLocal needs dtPessoa filled by an earlier RelacaoPessoa call, because it reads
' the client code from row 0 to load the chosen location into dtLocalCliente and cLocal.
' ExcluirUltimoNumeroUsadoDoc and ExcluirRegistro work on the document in txtDoc; ExcluirRegistro
' deletes it, then its items and financial records, and writes a log line. Each method clears its
' business objects in Finally and forces a garbage collection.
Imports Key.Entidades
Imports Key.BLL
Imports Loguin.BLL
Imports Loguin.Entidades
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro.BLL
Imports Cadastro.BO
Imports EmailUnidanfe.BLL
Imports Key.EmpresaBLL
Imports Financeiro.BLL
Imports Key.Operacao.NFe.BLL
Imports Vendas.BLL
Imports View.Fiscal

Partial Public Class frmPontodeVendasNaoFiscal
    Inherits System.Windows.Forms.Form

#Region "Propriedade oFormLocal"
#End Region

#Region "Datatables : dtPessoa,dtCoi,dtLocalCliente"
#End Region

#Region "Variaveis : cLocal, ultimoDoc"
#End Region

#Region "Variaveis: bloquarVisaoClientesBloqueados, usarBloqueioEmVendas"

#End Region

#Region "Propriedades Globais : _LocalCliente, _log, _ObterRelacaoPessoas, _Pessoa,_Cliente, _Funcionario, _Fornecedor,dtLocalCliente,dtPessoa"

#End Region

#Region "Variaveis Publicas:  _pathApp, usuario, DadosEmpresaLogada, dtConfigGeral"

#End Region

    ''' <summary>
    ''' When NCLifor is non-empty the search is by name and CClifor is ignored. An empty name with a
    ''' code of zero or less clears txtCClifor and returns before any query, leaving every icon as
    ''' it was.
    ''' </summary>
    Public Sub RelacaoPessoa(Optional CClifor As Integer = 0, Optional NCLifor As String = "")
        Try
            If NCLifor.Trim = "" Then
                If Val(CClifor) <= 0 Then
                    txtCClifor.Text = ""
                    Return
                End If
            End If

            ' New instances on every call, so only the single criterion set below reaches the
            ' query.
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

            ' The search criteria travel through the _Pessoa, _Cliente, _Funcionario and
            ' _Fornecedor properties set above; the arguments passed here are empty or Nothing.
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

            ' A missing table is turned into ObterRelacaoClientesExceptions so the matching Catch
            ' below resets all six icons.
            If dtPessoa Is Nothing Then
                Throw New ObterRelacaoClientesExceptions()
            End If

            ' Only row 0 is used, so when a name search matches several records the first one
            ' wins.
            If dtPessoa.Rows.Count > 0 Then
                ' Records whose name contains "CONSUMIDOR" (case-sensitive) skip the block check,
                ' the e-mail step and every icon update below; only txtCClifor is filled for them.
                If Not dtPessoa.Rows(0)("NClifor").ToString.Contains("CONSUMIDOR") Then
                    ' The rejection applies only when both configuration flags are True; then any
                    ' one of Lock, NHabil or Desab being True is enough. CBool on a DBNull field
                    ' throws and ends in the generic Catch.
                    If usarBloqueioEmVendas Then
                        If bloquarVisaoClientesBloqueados = True Then
                            If CBool(dtPessoa.Rows(0)("Lock")) OrElse CBool(dtPessoa.Rows(0)("NHabil")) OrElse CBool(dtPessoa.Rows(0)("Desab")) Then
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Visão BLOQUEADA.", "O Sistema foi configurado para não permitir que Cadastros de Pessoas com Situação" & vbCrLf & _
                                                  "Bloqueada ou Desabilitada fossem vistos no módulo de Fatura." & vbCrLf & _
                                                  "Esta situação pode ser contornada pela Chave de Configuração 562.", Solar.Core.MetroMessageBoxIcon.Warning, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                                txtCClifor.Text = ""
                                ' Dropping dtPessoa keeps later steps from using the rejected
                                ' record; ChamaFormPesquisaLocal would then fail on dtPessoa.Rows
                                ' and show its error box.
                                dtPessoa = Nothing
                                Return
                            End If
                        End If
                    End If
                    ' Runs only for non-consumer records that passed the block check.
                    RelacionaEmailsPessoa()
                End If

                ' Text box shows the code passed through ZeroFill with width 5, two spaces, then
                ' the name.
                txtCClifor.Text = ZeroFill(dtPessoa.Rows(0)("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0)("NClifor").ToString

                If Not dtPessoa.Rows(0)("NClifor").ToString.Contains("CONSUMIDOR") Then
                    ' Tag letters mirror the image: "p" black, "v" green, "vv" red, "a" blue.
                    ' ChamaFormPesquisaLocal reads these tags to decide how to change the icons.
                    picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                    picEnderecoCobranca.Tag = "p"
                    ' Green only when both billing street and billing district are filled; one
                    ' alone stays black.
                    If dtPessoa.Rows(0)("EndCob").ToString <> "" AndAlso dtPessoa.Rows(0)("BairCob").ToString <> "" Then
                        picEnderecoCobranca.Image = My.Resources.cobranca128Verde
                        picEnderecoCobranca.Tag = "v"
                    End If

                    If dtPessoa.Rows(0)("Obs").ToString <> "" Then
                        picObsdoCliente.Image = My.Resources.detalhes128Verde
                        picObsdoCliente.Tag = "v"
                    Else
                        picObsdoCliente.Image = My.Resources.detalhes128Preto
                        picObsdoCliente.Tag = "p"
                    End If

                    ' Red when isNumero of FatuAcimaDE returns more than zero, black otherwise.
                    If isNumero(dtPessoa.Rows(0)("FatuAcimaDE").ToString) > 0 Then
                        picFaturarAcima.Image = My.Resources.faturarAcimade128Vermelho
                        picFaturarAcima.Tag = "vv"
                    Else
                        picFaturarAcima.Image = My.Resources.faturarAcimade128preto
                        picFaturarAcima.Tag = "p"
                    End If

                    If dtPessoa.Rows(0)("Conc").ToString <> "" Then
                        ' A maps to blue, B to green, C to red. Any other non-empty value matches
                        ' no Case and leaves picVIp with the previous lookup's image and Tag.
                        Select Case dtPessoa.Rows(0)("Conc").ToString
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

                    ' The status icon reflects only Lock; NHabil and Desab do not change it.
                    If CBool(dtPessoa.Rows(0)("Lock")) Then
                        picStatus.Image = My.Resources.StatusBloqueado128
                        picStatus.Tag = "vv"
                    Else
                        picStatus.Image = My.Resources.StatusOK128
                        picStatus.Tag = "v"
                    End If

                    picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                    picFazendaCliente.Tag = "p"

                    _LocalCliente = New ObterLocalClienteBo
                    ' Location 0 is passed, and the icon turns green when the client has at least
                    ' one location. dtLocalCliente keeps this list after the method ends.
                    dtLocalCliente = _LocalCliente.ObterLocaisCliente(CInt(dtPessoa.Rows(0)("CClifor").ToString), "", 0, "", "", "")
                    If dtLocalCliente.Rows.Count > 0 Then
                        picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
                        picFazendaCliente.Tag = "v"
                    End If
                End If
            Else
                ' With no rows only the billing and farm icons and the text box are reset;
                ' observation, VIP, billing-limit and status icons keep the previous lookup's
                ' state.
                picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                picEnderecoCobranca.Tag = "p"
                picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                picFazendaCliente.Tag = "p"
                txtCClifor.Text = ""
            End If
        Catch cc As AlterarClienteExceptions
            ' This Catch only shows the message and leaves the icons untouched.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", cc.Message, Solar.Core.MetroMessageBoxIcon.Error, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch cd As ObterRelacaoClientesExceptions
            ' A failed query resets all six icons to black, with the status icon on its undefined
            ' image.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & _
                              "Informe o problema ao Suporte.", Solar.Core.MetroMessageBoxIcon.Error, 0, "", "", False, False, "")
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
        Catch ce As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ce.Message, Solar.Core.MetroMessageBoxIcon.Error, 0, "", "", False, False, "")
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
            ' Clears shared business objects, including _AlterarDadosSeletivosPessoaBo, which this
            ' method never sets. dtPessoa and dtLocalCliente are not cleared, so later calls can
            ' still read them.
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
    ''' With ABRIRFORMPesquisaLOCAL True the location code comes from the lookup dialog. Otherwise
    ''' _oCLocal is used directly. CClifor is only handed to the dialog; the query below takes the
    ''' client code from dtPessoa row 0.
    ''' </summary>
    Public Sub ChamaFormPesquisaLocal(CClifor As Integer, Optional ABRIRFORMPesquisaLOCAL As Boolean = True, Optional _oCLocal As Integer = 0)
        Try
            Dim c As Integer = 0
            If ABRIRFORMPesquisaLOCAL Then
                ' The wait screen is closed before ShowDialog so it does not remain over the modal
                ' dialog; Finally closes it again in case setup throws first.
                Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
                oFormLocal = New VIew.Cadastros.frmConsultaLocais
                oFormLocal.dtConfigGeral = dtConfigGeral
                oFormLocal.usuario = usuario
                oFormLocal.DadosEmpresaLogada = DadosEmpresaLogada
                ' CClifor is set through the form class itself rather than the instance, and the
                ' selection is read back the same way after the dialog closes.
                VIew.Cadastros.frmConsultaLocais.CClifor = CClifor
                Wait.BLL.Wait.Close()
                oFormLocal.ShowDialog()
                ' Val turns an empty or non-numeric selection into 0, which skips the load below;
                ' "12" gives 12.
                c = CInt(Val(VIew.Cadastros.frmConsultaLocais._sCLocal))
            Else
                c = _oCLocal
            End If

            If Val(c) > 0 Then
                _LocalCliente = New ObterLocalClienteBo
                Try
                    ' Filters by client and location c. When no row comes back, Rows(0) throws and
                    ' the inner Catch restores the farm icon.
                    dtLocalCliente = _LocalCliente.ObterLocaisCliente(CInt(dtPessoa.Rows(0)("CClifor").ToString), "", c, "", "", "")
                    cLocal = CInt(dtLocalCliente.Rows(0)("CLocal").ToString)

                    ' The billing icon is recomputed only when its Tag is "a"; green or black tags
                    ' are left as they are.
                    If picEnderecoCobranca.Tag = "a" Then
                        If dtPessoa.Rows(0)("EndCob").ToString <> "" AndAlso dtPessoa.Rows(0)("BairCob").ToString <> "" Then
                            picEnderecoCobranca.Image = My.Resources.cobranca128Verde
                            picEnderecoCobranca.Tag = "v"
                        Else
                            picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                            picEnderecoCobranca.Tag = "p"
                        End If
                    End If

                    ' Blue "a" marks a chosen location, as opposed to green "v", which only means
                    ' the client has locations.
                    picFazendaCliente.Tag = "a"
                    picFazendaCliente.Image = My.Resources.FazendaCliente128Azul
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxIcon.Error, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    ' On failure a green icon stays green and any other state, including a
                    ' previous blue, falls back to black.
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
            ' Catches failures before the inner block, such as dtPessoa being Nothing after a
            ' rejected or missing lookup.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxIcon.Error, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            If picFazendaCliente.Tag = "v" Then
                picFazendaCliente.Tag = "v"
                picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
            Else
                picFazendaCliente.Tag = "p"
                picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
            End If
        Finally
            _LocalCliente = Nothing
            GC.Collect()
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Esta Rotina tem como objetivo Excluir o Numero Usado Do Documento
    ''' que estamos Fazendo uma operação de edição e precisamos fazer a deleção do Documento
    ''' </summary>
    ''' <remarks>
    ''' Sample : ExcluirNumeradorUsadoDoc();
    ''' </remarks>
    Public Sub ExcluirUltimoNumeroUsadoDoc()
        ' Uses ultimoDoc, not the text in txtDoc, together with the Class column of the first
        ' dtCoi row. Only the two numbering exception types are caught; any other exception
        ' reaches the caller after Finally runs.
        Try
            ' Nothing is deleted when no document number is on screen.
            If txtDoc.Text.Trim <> "" Then
                _ExcluirNumeradorUsadoDoc = New ExcluirNumeradorUsadoDocBo
                _ExcluirNumeradorUsadoDoc.ExcluirNumeradorUsadoDoc(ultimoDoc, dtCoi.Rows(0).Item("Class").ToString.Trim)
            End If
        Catch ex As ObterUltimaNFeExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não conseguimos Excluir o Numerador : ." & ultimoDoc, ex.Message, Solar.Core.MetroMessageBoxIcon.Error, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As ObterUltimaNFCeExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não conseguimos Excluir o Numerador : ." & ultimoDoc, ex.Message, Solar.Core.MetroMessageBoxIcon.Error, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirNumeradorUsadoDoc = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Esta função tem como objetivo Excluir o Documento de Fatura
    ''' Caso ele seja o último do Numerador a Rotina irár identificar na Tabela de Coi
    ''' e rebaixar o numerador 1 posição
    ''' Além disso, Excluirá todos os registros de itens(Ex_prododoc), Financeiro, Duplicatas,etc.. presente
    ''' na Base de dados.
    ''' </summary>
    ''' <remarks>
    ''' Sample : ExcluirRegistro();
    ''' </remarks>
    Public Sub ExcluirRegistro()
        ' retorno is reset first so a failure before the call below leaves it False.
        Try
            retorno = False
            _ExcluirDocumento = New ExcluirDocumentoBo

            Dim bBaixa = False

            ' Formatting both values as short dates drops the time, so only the calendar day is
            ' compared. Example: a document emitted yesterday gives bBaixa False and shows the
            ' warning, but deletion still goes ahead.
            If DateValue(FormatDateTime(dtEmis.Value, DateFormat.ShortDate)) = DateValue(FormatDateTime(Date.Now, DateFormat.ShortDate)) Then
                bBaixa = True
            Else
                frmModalGlobal = New Solar.Core.MetroMessageBox("Ops.", "Você está tentando excluir um documento que pode ter movimentado : " & vbCrLf & _
                                  "Contas Pagas ou Contas Recebidas" & vbCrLf & _
                                  " e Movimento de Caixa, Bancos, Cofre, Cheques, Cartão... etc..." & vbCrLf & _
                                  "Enfim, o problema é que, o dia de HOJE não é o mesmo da Emissão do Documento que está tentando excluir." & vbCrLf & _
                                  "Logo, caso tenha um controle de Caixa e ter sido o caso de ter movimentado ele nesta Data, presume-se que não deva modificar alguns fatos do passado, pois incorreria em efeitos negativos para as datas posteriores à este evento." & vbCrLf & _
                                  "Neste caso, não iremos excluir nem : " & vbCrLf & _
                                  "Contas Pagas, Recebidas e Movimento de Caixa." & vbCrLf & _
                                  "Faça lançamentos de ajustando os saldos caso necessário.", Solar.Core.MetroMessageBoxIcon.Warning, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If

            ' bBaixa tells the deletion whether to remove settlement and cash movements; per the
            ' warning text, those stay when the emission day is not today.
            retorno = _ExcluirDocumento.ExcluirDocumento(txtDoc.Text.Trim, bBaixa, True, "", "", False, "", 0, 0, 0, False, "")

            ' On failure the specific exception shows its own message, and items, financial
            ' records and log are left untouched.
            If retorno = False Then
                Throw New ExcluirDocumentoNFeExceptions()
            Else
                ' Items and financial records are removed only after the document deletion reports
                ' success, in this order.
                Excluir_EX_PRODUTODoc(False, True)
                ExcluirFinanceiro()
                _log = New KeyLog
                ' Identification is the user code and name plus today's short date passed through
                ' PreparaStringNFe.
                Dim IdentificacaoSoftware As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

                ' Pipe-separated log line: document number, user code and name, operating-system
                ' login, then date and time; written under the LOG folder of _pathApp.
                msgLog = "Excluiu Documento :  " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, IdentificacaoSoftware)
                _log = Nothing
                GC.Collect()
            End If
        Catch ex As ExcluirDocumentoNFeExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Encontramos problemas na Tentativa de Excluir seu Documento.", ex.Message, Solar.Core.MetroMessageBoxIcon.Error, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBoxIcon.Error, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Clears _AdicionarCartaDeCorrecao, which this method does not use, along with the
            ' deletion object.
            _AdicionarCartaDeCorrecao = Nothing
            _ExcluirDocumento = Nothing
            GC.Collect()
        End Try
    End Sub

End Class
