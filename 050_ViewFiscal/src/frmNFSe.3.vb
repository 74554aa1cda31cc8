' Partial form code for NFS-e documents: printing a saved protocol file, building and sending a
' service invoice, releasing or deleting a reserved RPS number, cancelling an authorized invoice
' and deleting the stored document. The methods share form-level state rather than parameters,
' such as dsDadosDocumento, dtPessoa, dtLocalCliente, idCLocal, idCClifor, snProt, sStatusNFe,
' ultimoRPS, blUsouNumero, retorno and _NFSeSollemex. ExcluirRegistro depends on CancelarNFe
' running first, then reads _NFSeSollemex.erroRetorno to decide whether to offer a local
' cancellation. Errors are shown in MetroMessageBox dialogs instead of being rethrown, so callers
' only see a Boolean result or nothing.
Imports System
Imports System.IO
Imports System.Data
Imports System.Math
Imports System.Convert
Imports System.Data.SqlClient

Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG

Imports NFe.Classes

Imports Solar.Core
Imports Solar.Fiscal
Imports Solar.Fiscal.Enums

Imports Extencoes_Solar.Solar.Extencao

Imports Cadastro.BLL
Imports Compras.BLL
Imports Financeiro.BLL
Imports Vendas.BLL
Imports DFe.Classes

Imports ImportarNFe.BLL
Imports ChamaBoleto.BLL

Imports Wait
Imports Key.EmpresaBLL


Partial Public Class frmNFSe
    Inherits System.Windows.Forms.Form

#Region "Declaração de Variáveis Globais"

#End Region

#Region "Declaração de Variáveis Locais"

#End Region


#Region "Métodos Públicos"

    ''' <summary>
    ''' Opens the print form only when the protocol file exists; a non-blank argument replaces the
    ''' stored sCaminProt first, so later calls with no argument reuse the last path.
    ''' </summary>
    Public Sub ImprimirDocumento(Optional ByVal xCaminhProt As String = "")

        Try
            If xCaminhProt.Trim <> "" Then
                sCaminProt = xCaminhProt
            End If

            If System.IO.File.Exists(sCaminProt) Then

                ' An empty service table falls back to the ES_PRODUTOS table of the loaded
                ' document.
                If dtServicosNota.Rows.Count = 0 Then dtServicosNota = dsDadosDocumento.Tables("ES_PRODUTOS")

                Dim frm As New RPT.NFSe.SOLLEMEX.MT.frmPrinterSollemex
                frm.executavelUninfe = executavelUninfe
                ' This is a class-level (Shared) field, so it also applies to the new printer
                ' instance created further down.
                RPT.NFSe.SOLLEMEX.MT.frmPrinterSollemex.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

                ' The person relation is loaded only when dtPessoa is empty. With idCClifor = 0
                ' the code comes from the first row of the document's Pessoa table.
                If dtPessoa Is Nothing OrElse dtPessoa.Rows.Count <= 0 Then

                    _ObterRelacaoPessoas = New ObterRelacaoClientesBo
                    _Pessoa = New Pessoa
                    _Cliente = New Key.Entidades.Cliente
                    _Funcionario = New Funcionario
                    _Fornecedor = New Fornecedor

                    If idCClifor = 0 Then
                        _Pessoa.IdClifor = CInt(dsDadosDocumento.Tables("Pessoa").Rows(0)("CClifor").ToString)
                    Else
                        _Pessoa.IdClifor = idCClifor
                    End If
                    _ObterRelacaoPessoas._Pessoa = _Pessoa
                    _ObterRelacaoPessoas._Cliente = _Cliente
                    _ObterRelacaoPessoas._Funcionario = _Funcionario
                    _ObterRelacaoPessoas._Fornecedor = _Fornecedor
                    dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
                End If

                Dim NLocal As String = ""
                Dim ienderecoCobranca As String = ""

                If Not dsDadosDocumento Is Nothing Then
                    ' With a document loaded, a positive CLOCAL takes the IE from the first row
                    ' already held in dtLocalCliente, which is read before the reload below. For
                    ' example, CLOCAL = 3 with one cached row gives that row's cli_local.IE, while
                    ' zero rows give an empty string.
                    If Val(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CLOCAL")) > 0 Then
                        If dtLocalCliente.Rows.Count > 0 Then
                            ienderecoCobranca = dtLocalCliente.Rows(0).Item("cli_local.IE").ToString
                        Else
                            ienderecoCobranca = ""
                        End If
                    Else
                        ienderecoCobranca = dtPessoa.Rows(0).Item("IE").ToString
                    End If

                    ' A selected location reloads dtLocalCliente only to obtain its NLocal name
                    ' for the print header.
                    If idCLocal > 0 Then
                        _LocalCliente = New ObterLocalClienteBo
                        dtLocalCliente = _LocalCliente.ObterLocaisCliente(dtPessoa.Rows(0).Item("CClifor").ToString, idCLocal, 0, "", "", "")

                        If dtLocalCliente.Rows.Count > 0 Then
                            NLocal = dtLocalCliente.Rows(0).Item("NLocal").ToString.Trim
                        End If
                    End If
                Else

                    ' Without a document dataset, the location's IE is used only when it is
                    ' non-blank. A missing location row falls back to the person's IE.
                    If idCLocal > 0 Then
                        _LocalCliente = New ObterLocalClienteBo
                        dtLocalCliente = _LocalCliente.ObterLocaisCliente(dtPessoa.Rows(0).Item("CClifor").ToString, idCLocal, 0, "", "", "")

                        If dtLocalCliente.Rows.Count > 0 Then
                            If dtLocalCliente.Rows(0).Item("CLI_LOCAL.IE").ToString.Trim <> "" Then
                                ienderecoCobranca = dtLocalCliente.Rows(0).Item("CLI_LOCAL.IE").ToString
                            End If
                            NLocal = dtLocalCliente.Rows(0).Item("NLocal").ToString.Trim
                        Else
                            ienderecoCobranca = dtPessoa.Rows(0).Item("IE").ToString
                        End If
                    Else
                        ienderecoCobranca = dtPessoa.Rows(0).Item("IE").ToString
                    End If
                End If


                frm = New RPT.NFSe.SOLLEMEX.MT.frmPrinterSollemex(_pathApp,
                                                            usuario,
                                                            DadosEmpresaLogada,
                                                            LinhaConexao,
                                                            "Impressão ",
                                                            " de NFS-e ",
                                                            "NFSe", True,
                                                            "Nota Fiscal de Serviços",
                                                            Nothing,
                                                            dtConfigGeral,
                                                            sCaminProt, dtServicosNota, ienderecoCobranca, NLocal)

                frm.Show()
                ' Resetting to an empty table makes the next print fall back to ES_PRODUTOS again
                ' unless new rows are added.
                dtServicosNota = Nothing
                dtServicosNota = New DataTable
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

        ' Both ids are cleared even after an error, so the next print resolves the person and
        ' location from the document data.
        idCLocal = Nothing
        idCClifor = Nothing
    End Sub

    ''' <summary>
    ''' Copies form state into a new NFSeSollemex object, fills the tax fields of a KEY_NFSe, and
    ''' calls Gerar. Returns True when Gerar succeeds or when erroRetorno reports "Autorizado". The
    ''' optional tables are passed through to Gerar unchanged.
    ''' </summary>
    Public Function ProcessarNFSe(Optional ByVal ApenasValidar As Boolean = False, Optional ByVal pessoa As DataTable = Nothing, Optional ByVal produtos As DataTable = Nothing, Optional ByVal detalhe As DataTable = Nothing) As Boolean
        ' retorno is a form-level field; resetting it makes any failure path return False.
        retorno = False

        Try
            ' A constructor failure only shows a message, and execution continues to the
            ' assignments below.
            Try
                _NFSeSollemex = New NFSeSollemex
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", "Falha~ao criar o Objeto.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try

            NFSeSollemex.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

            _NFSeSollemex.dtConfigGeral = dtConfigGeral
            _NFSeSollemex._pathApp = _pathApp
            _NFSeSollemex.executavelUninfe = executavelUninfe
            _NFSeSollemex.permissaoUsuario = permissaoUsuario
            _NFSeSollemex.usuario = usuario
            _NFSeSollemex.DadosEmpresaLogada = DadosEmpresaLogada
            _NFSeSollemex.LinhaConexao = LinhaConexao
            ' The lot number is Val of whatever PegaNUmerodeumaString returns for the RPS text.
            _NFSeSollemex.nNumeroLote = Val(ExtencaoSolar.PegaNUmerodeumaString(txtRPS.Text.Trim))

            _NFSeSollemex.DataEmissaoNF = dtEmissao.Text.Trim

            ' Only the Tag value "a" turns on the billing address; any other value leaves the
            ' object's default.
            If picEnderecoCobranca.Tag = "a" Then
                _NFSeSollemex.UsarEnderecoCobranca = True
            End If

            akEYNFSe = New KEY_NFSe
            akEYNFSe.Serie = Val(txtSerie.Text.Trim)
            akEYNFSe.ItemLei116 = ItemLei116
            akEYNFSe.CCnae = txtCNAE.Text.Trim
            akEYNFSe.AliquotaISSQN = AliquotaISSQN
            ' Only the first character of each combo text is sent as the code; for example, a text
            ' starting "2 - ..." yields "2".
            akEYNFSe.ExigibilidadeISSQN = ExtencaoSolar.Left(cboExigibilidadeISS.Text.Trim, 1)
            akEYNFSe.RegimeEspecialTributacao = ExtencaoSolar.Left(cboRegimeEspecialTributacao.Text.Trim, 1)
            akEYNFSe.BeneficioProcesso = ExtencaoSolar.Left(cboBeneficioProcesso.Text.Trim, 1)

            ' Each deduction and tax value is formatted to two decimals before assignment.
            akEYNFSe.ValorDeducoes = FormatNumber(otxtValorDeducoes, 2)
            akEYNFSe.ValorPis = FormatNumber(otxtValorPis, 2)
            akEYNFSe.ValorCofins = FormatNumber(otxtValorCofins, 2)
            akEYNFSe.ValorInss = FormatNumber(otxtValorInss, 2)
            akEYNFSe.ValorIr = FormatNumber(otxtValorIr, 2)
            akEYNFSe.ValorCsll = FormatNumber(otxtValorCsll, 2)

            ' Assigned on the class, not on _NFSeSollemex, so it is shared by every NFSeSollemex
            ' instance.
            NFSeSollemex.kEYNFSe = akEYNFSe

            Dim amb As TipoAmbienteNFSe
            ' Any label text that does not contain "Homologa" selects production.
            If Me.lblAmbiente.Text.Trim.Contains("Homologa") Then
                amb = TipoAmbienteNFSe.Homologacao
            Else
                amb = TipoAmbienteNFSe.Producao
            End If

            ' ISS is treated as retained when the combo starts with "1". The flag after the tables
            ' is the inverse of the keep-files checkbox, so a checked box passes False.
            Dim gerado As Boolean = _NFSeSollemex.Gerar(txtDOC.Text.Trim, amb, IIf(ExtencaoSolar.Left(cboISSRetido.Text.Trim, 1) = "1", True, False), _NFSeSollemex.nNumeroLote, ApenasValidar, pessoa, produtos, detalhe, IIf(chkManterArquivoPastaRetorno.Checked, False, True), nnTempo.Value)
            If _NFSeSollemex.erroRetorno.ToString.Contains("Autorizado") OrElse gerado Then
                retorno = True
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message + vbCrLf + ex.StackTrace, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

        Return retorno
    End Function


#Region "MACRO PROCESSO : Números Privativos das Notas Fiscais de Serviços "

    ''' <summary>
    ''' Releases the reserved RPS number by setting its status to 0, but only when a document number
    ''' is present, btnPesquisar.Tag is "nao", ultimoRPS is positive and the number was not used.
    ''' </summary>
    Public Sub LIBERANUMERO()

        Try
            ' And evaluates both operands, so the Tag comparison runs even when the document text
            ' is blank.
            If (txtDOC.Text.Trim <> "") And (btnPesquisar.Tag = "nao") Then
                If ultimoRPS > 0 AndAlso blUsouNumero = False Then
                    _ModificoStatusUltimoNUmeroNfSe = New AlterarSituacaoUltimoNumeroUsadoNFSeBo
                    _ModificoStatusUltimoNUmeroNfSe.AlterarSituacaoUltimoNumeroUsadoNFSe(Val(ultimoRPS), 0)
                End If
            End If
        Catch ex As ObterUltimoNFSeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos liberar o Numerador : ." & Val(ultimoRPS), ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ModificoStatusUltimoNUmeroNfSe = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Counterpart of LIBERANUMERO: when blUsouNumero is True, it deletes the used-number record
    ''' for ultimoRPS instead of releasing it.
    ''' </summary>
    Public Sub ExcluirUltimoNumeroUsadoNFSe()
        Try
            If txtDOC.Text.Trim <> "" Then
                If Val(ultimoRPS) > 0 AndAlso blUsouNumero = True Then
                    _ExcluirNumeradorUsadoNFSe = New ExcluirUltimoNumeroUsadoNFSeBo
                    _ExcluirNumeradorUsadoNFSe.ExcluirUltimoNumeroUsadoNFSe(Val(ultimoRPS))
                End If
            End If
        Catch ex As ObterUltimoNFSeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos Excluir o Numerador : ." & Val(ultimoRPS), ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirNumeradorUsadoNFSe = Nothing
            GC.Collect()
        End Try
    End Sub

#End Region

#Region "Cancelar Nfe"

    ''' <summary>
    ''' Returns True when there is nothing to cancel, or when GerarCancelamento succeeds. Only a
    ''' document whose status contains "Autorizado" and whose protocol is numerically positive is
    ''' sent for cancellation.
    ''' </summary>
    Public Function CancelarNFe() As Boolean
        CancelarNFe = False
        Try

            ' A blank or "0" protocol counts as success without sending anything, so
            ' ExcluirRegistro goes on to delete the record.
            If snProt.Trim = "" OrElse snProt.Trim = "0" Then
                CancelarNFe = True

                Exit Function
            End If

            If sStatusNFe.Trim <> "" AndAlso sStatusNFe.Trim.Contains("Autorizado") Then

                ' Val of a non-numeric protocol is 0, so such a document reaches the "no
                ' authorization protocol" message.
                If Val(snProt) > 0 Then

                    Try
                        Wait.BLL.Wait.Show("Aguarde enquanto processamos seu pedido de cancelamento.")

                        _NFSeSollemex = New NFSeSollemex
                        NFSeSollemex.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                        _NFSeSollemex.dtConfigGeral = dtConfigGeral
                        _NFSeSollemex._pathApp = _pathApp
                        _NFSeSollemex.executavelUninfe = executavelUninfe
                        _NFSeSollemex.permissaoUsuario = permissaoUsuario
                        _NFSeSollemex.usuario = usuario
                        _NFSeSollemex.DadosEmpresaLogada = DadosEmpresaLogada
                        _NFSeSollemex.LinhaConexao = LinhaConexao

                        ' The cancellation is sent with the txtNF number; the same inverted
                        ' keep-files flag as in ProcessarNFSe applies.
                        CancelarNFe = _NFSeSollemex.GerarCancelamento(txtNF.Text.Trim, IIf(chkManterArquivoPastaRetorno.Checked = True, False, True), nnTempo.Value)

                        If CancelarNFe Then
                            CancelarNFe = True
                            Wait.BLL.Wait.Close()

                            frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", _NFSeSollemex.erroRetorno, 0, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        Else
                            ' Throwing sends a False result to the inner Catch, which shows
                            ' erroRetorno while the return value stays False.
                            Throw New Exception
                        End If

                    Catch ex As Exception

                        Wait.BLL.Wait.Close()
                        frmModalGlobalImput.Dispose()
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", "Seu pedido de Cancelamento não foi Processado." + vbCrLf + _NFSeSollemex.erroRetorno, 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()

                    End Try

                Else

                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New MetroMessageBox("Não existe um protocolo de autorização para o Documento.",
                                                         "O Documento : " + txtDOC.Text + vbCrLf +
                                                         "Não tem um protocolo de Autorização e neste caso não existe como cancela-lo." + vbCrLf +
                                                         "Se assumir que isto é um problema contacte o suporte.", 6, 0, "", "", False, False, "")

                    frmModalGlobal.ShowDialog()

                End If

            Else

                Wait.BLL.Wait.Close()

                frmModalGlobal = New MetroMessageBox("Mais Atenção nos processos Solicitados !.", "Para fazer um CANCELAMENTO é necessário que tenha PESQUISADO um documento AUTORIZADO.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Function

#End Region

    ''' <summary>
    ''' Order matters: first decide whether financial movements may be removed, then cancel through
    ''' CancelarNFe, then optionally accept a local cancellation, then delete the document and its
    ''' EX_PRODUTO rows, and finally write a log entry.
    ''' </summary>
    Public Sub ExcluirRegistro(Optional ByVal ProcessarCancelamento As Boolean = True)
        ' The button is disabled on entry and is not re-enabled anywhere in this method.
        btnExcluir.Enabled = False

        Dim strErro As String = ""

        Try
            retorno = False
            _ExcluirDocumento = New ExcluirDocumentoBo
            Dim ContasReceberPagarMovimentoCaixa As Boolean = False

            ' Only the date parts are compared. A document emitted today at 08:00, deleted at
            ' 17:00, gives True. Any other day only shows a warning, keeps the flag False and
            ' continues the deletion.
            If DateValue(FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)) = DateValue(FormatDateTime(Date.Now, DateFormat.ShortDate)) Then
                ContasReceberPagarMovimentoCaixa = True
            Else

                frmModalGlobal = New MetroMessageBox("Ops.", "Você está tentando excluir um documento que pode ter movimentado : " + vbCrLf + "Contas Pagas ou Contas Recebidas" + vbCrLf +
                                                     " e Movimento de Caixa, Bancos, Cofre, Cheques, Cartão... etc..." + vbCrLf +
                                                     "Enfim, o problema é que, o dia de HOJE não é o mesmo da Emissão do Documento que está tentando excluir." + vbCrLf +
                                                     "Logo, caso tenha um controle de Caixa e ter sido o caso de ter movimentado ele nesta Data, presume-se que não deva modificar alguns fatos do passado, pois incorreria em efeitos negativos para as datas posteriores à este evento." + vbCrLf +
                                                     "Neste caso, não iremos excluir nem : " + vbCrLf +
                                                     "Contas Pagas, Recebidas e Movimento de Caixa." + vbCrLf +
                                                     "Faça lançamentos de ajustando os saldos caso necessário.", 6, 0, "", "", False, False, "")

                frmModalGlobal.ShowDialog()
            End If

            ' Default reason recorded with the deletion when the cancellation succeeds.
            strErro = "CANCELAMENTO DE NFE HOMOLOGADO"
            retorno = CancelarNFe()

            If retorno = False Then

                ' Only rejection codes E206 and E207 offer a local cancellation. Answering Yes
                ' skips the failure below, and any other answer falls through to it.
                If _NFSeSollemex.erroRetorno.Trim.Contains("ERRO : E206") OrElse _NFSeSollemex.erroRetorno.Trim.Contains("ERRO : E207") Then

                    frmModalGlobal = New MetroMessageBox("Veja bem !!! ", "Se você achar necessário ainda é possível cancelar a NOTA DE FORMA LOCAL NÃO HOMOLOGADA ?" + vbCrLf + "Preste muita atenção na SUA ESCOLHA.", 5, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                    Dim Result = frmModalGlobal.DialogResult
                    Select Case Result
                        Case (Windows.Forms.DialogResult.Yes)
                            strErro = "CANCELAMENTO NÂO HOMOLOGADO"
                            GoTo Sair
                    End Select

                End If
            End If

            If retorno = False Then
                ' The service's message becomes the error shown by the
                ' ExcluirDocumentoNFeExceptions handler.
                strErro = _NFSeSollemex.erroRetorno
                Throw New ExcluirDocumentoNFeExceptions

            End If

Sair:
            ' With ProcessarCancelamento the third argument is True only when the document's
            ' DocNFe is non-blank. Otherwise the COI combo is restored from Detalhes and
            ' RelacaoCOI is run before deleting with True.
            If ProcessarCancelamento Then
                retorno = _ExcluirDocumento.ExcluirDocumento(txtDOC.Text.Trim, ContasReceberPagarMovimentoCaixa, IIf(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("DocNFe").ToString.Trim = "", False, True), strErro, "", False, "", 0, 0, 0, False, "")
            Else

                cboCOi.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCoi").ToString.Trim
                RelacaoCOI(cboCOi.Text)

                retorno = _ExcluirDocumento.ExcluirDocumento(txtDOC.Text.Trim, ContasReceberPagarMovimentoCaixa, True, strErro, "", False, "", 0, 0, 0, False, "")
            End If

            If retorno = False Then
                Throw New ExcluirDocumentoNFeExceptions
            Else
                ' The EX_PRODUTO rows are removed only after the document deletion reports
                ' success.
                Excluir_EX_PRODUTODoc(False, True)
            End If

            _log = New KeyLog

            Dim msgUsuario = usuario.CUsuario & " - " & usuario.NUsuario & " - " & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            ' The log text reads the first row of dtPessoa, so a person must already be loaded
            ' when this line runs.
            msgLog = "Excluiu Nota Fiscal : " & " " & txtDOC.Text.Trim & " que foi emitida para a pessoa : " & dtPessoa.Rows(0).Item("CCLifor").ToString & "-" & dtPessoa.Rows(0).Item("NCLifor").ToString & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

            _log.Log(_pathApp & "\LOG\", msgLog, msgUsuario)
            _log = Nothing
            GC.Collect()
        Catch ex As ExcluirDocumentoNFeExceptions
            frmModalGlobal = New MetroMessageBox("Encontramos problemas na Tentativa de Excluir seu Documento.", ex.Message + vbCrLf + strErro, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception

            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' References are cleared in Finally so every exit path releases the business objects.
            _ObterInformacaoPosicaoDoCaixaBo = Nothing
            _ExcluirDocumento = Nothing
            GC.Collect()

        End Try

    End Sub
#End Region

End Class
