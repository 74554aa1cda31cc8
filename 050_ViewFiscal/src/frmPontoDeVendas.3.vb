' Handles cash-register entries, cancellation of authorized fiscal notes, removal of a document's
' financial records and deletion of a document for the point-of-sale form. ExcluirRegistro drives
' the main flow: it calls CancelarNFe, records the cancellation reason as a correction-letter
' entry, deletes the document through ExcluirDocumentoBo, then runs Excluir_EX_PRODUTODoc and
' ExcluirFinanceiro. The methods share form state rather than parameters: txtDoc, dtEmis, snProt,
' sChaveNFe, sStatusNFe, MotivodoCancelamento and the business-object fields, which are created
' per call and set to Nothing afterwards. Failures are shown in MetroMessageBox dialogs instead of
' being rethrown, and each completed step appends a KeyLog entry under _pathApp\LOG\.
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.IO
Imports System.Xml
Imports System.Security.Cryptography
Imports System.Drawing.Image
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports Vendas.BLL
Imports cliDetalheVendaExceptions = Vendas.BLL.cliDetalheVendaExceptions
Imports MovimentoNovoExceptions = Vendas.BLL.MovimentoNovoExceptions
Imports Solar.Fiscal
Imports Key.Entidades
Imports Solar.Core
Imports Key.LOG
Imports Key.BLL
Imports Wait.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Financeiro.BLL
Imports Financeiro.BLL.AdicionarCX_CAIXABo
Imports Financeiro.BLL.AdicionarCX_CAIXAExceptions


Partial Public Class frmPontoDeVendas
    Inherits System.Windows.Forms.Form

#Region "Movimento de Caixa"
#Region "NOVO ADICIONAR"

    ''' <summary>
    ''' Saves one cash entry through AdicionarCX_CAIXABo, passing it through the shared _CX_CAIXA
    ''' field. A False result shows an error naming the entry's Doc. The success dialog appears only
    ''' when mensagemSucesso is True. A non-blank creditar only changes the log text, from Sangria
    ''' to Suprimento; it does not alter the saved entry.
    ''' </summary>
    Public Sub AdicionarMovimentoCaixa(ByVal _oCX_CAIXA As CX_CAIXA, Optional mensagemSucesso As Boolean = False, Optional creditar As String = "")
        ' Set only by the save call, so the Finally block logs nothing when the save fails or
        ' throws.
        Dim adicionei As Boolean = False
        Try

            _AdicionarCX_CAIXA = New AdicionarCX_CAIXABo()
            _CX_CAIXA = _oCX_CAIXA
            ' The business object reads the entry from its own _CX_CAIXA field, so this must be
            ' assigned before AdicionarCX_CAIXA is called.
            _AdicionarCX_CAIXA._CX_CAIXA = _CX_CAIXA
            adicionei = _AdicionarCX_CAIXA.AdicionarCX_CAIXA()

            If Not adicionei Then
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento :  " & _CX_CAIXA.Doc & " para esta operação.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Else
                If (mensagemSucesso = True) Then
                    frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Caixa Iniciado com Sucesso !!!" & vbCrLf & "Você já pode voltar ao Trabalho.", 0, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If

            End If

        Catch ex As AdicionarCX_CAIXAExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally

            If adicionei = True Then
                _log = New KeyLog()
                ' Second log argument: user code and name, then today's short date passed through
                ' PreparaStringNFe.
                Dim LinhadoLog = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                ' Any creditar that is empty or only spaces counts as blank, so it is logged as a
                ' Sangria.
                If creditar.Trim = "" Then
                    'msg de LOG Sangria
                    msgLog = "Incluiu Caixa Sangria pela Operação Documento : " & _CX_CAIXA.Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                Else
                    'msg de LOG Suprimento
                    msgLog = "Incluiu Caixa Suprimento pela Operação Documento : " & _CX_CAIXA.Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                End If

                _log.Log(_pathApp & "\LOG\", msgLog, LinhadoLog)
                _log = Nothing
            End If

            ' Clears the shared fields on every path so a later call cannot reuse a stale entry or
            ' business object.
            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing
            GC.Collect()
        End Try
    End Sub
#End Region
#End Region

    ''' <summary>
    ''' Asks for a reason and sends a cancellation request for the loaded document. It is allowed
    ''' only when a protocol number exists and sStatusNFe contains "Autorizado". The result is the
    ''' value returned by GerarXMLCancelamento.GerarXML. ExcluirRegistro treats False as a failed
    ''' cancellation and then reads cStat and xMotivo from _FiscalCancelamento.
    ''' </summary>
    Public Function CancelarNFe() As Boolean
        Dim OcorreuErrosNoProcesso As Boolean = False
        Try
            ' A blank or "0" protocol is rejected before the status is checked. The throw is
            ' caught by the outer handler at the end of this method.
            If snProt.Trim = "" OrElse snProt.Trim = "0" Then
                OcorreuErrosNoProcesso = True
                Throw New Exception("Não encontramos protocolo de autorização neste Documento.")


            Else
                ' With an empty status none of these branches run, so no dialog appears and the
                ' initial value is returned.
                If Not sStatusNFe.Trim = "" Then
                    If sStatusNFe.Trim.Contains("Autorizado") Then


                        ' Val gives 0 for non-numeric text, so a protocol like "ABC" ends in the
                        ' no-authorization message below.
                        If Val(snProt) > 0 Then

                            Dim qrcode As String = ""
                            ' Only documents whose number starts with "NC" read the QR code. It is
                            ' taken from the infNFeSupl block of the saved protocol XML, and only
                            ' when that file exists.
                            If ExtencaoSolar.Left(txtDoc.Text.Trim, 2) = "NC" Then
                                If File.Exists(sCaminProt) Then
                                    _FiscalObterDadosNOTA = New ObterDadosNotaFiscalXML()

                                    Dim fiscal = _FiscalObterDadosNOTA.DadosXML(sCaminProt)
                                    If fiscal IsNot Nothing Then
                                        qrcode = fiscal.infNFeSupl.qrCode
                                    End If
                                    _FiscalObterDadosNOTA = Nothing
                                    fiscal = Nothing
                                    GC.Collect()
                                End If
                            End If

                            Dim arqXMLpROCESSADO As String = ""

                            Dim ArqXMLpROCESSADOAux As String = ""
                            Dim DataEmissao As String = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
                            ' Prepares the mail helper with company data and writes an auxiliary
                            ' file named "aux.XML" under the system temp folder for this document.
                            Dim sMail As New EmailUnidanfe.BLL.emailExt()
                            sMail.DadosEmpresaLogada = DadosEmpresaLogada
                            sMail.CriarArquivoAuxiliar(Path.GetTempPath, txtDoc.Text.Trim, "aux.XML", 1, "RETRATO", "")
                            sMail.executavelUninfe = executavelUninfe
                            Dim Temp As String = ""
                            Dim Temp2 As String = ""
                            Dim tempAssunto As String = ""
                            Dim tempCorpoMSg As String = ""

                            ' dv is filtered in place, so its RowFilter stays at "CHAVE = 54"
                            ' after this block. Code that uses dv afterwards sees that filter.
                            filtro = "CHAVE = 49"
                            dv.RowFilter = filtro
                            If dv.Count > 0 Then
                                Temp = dv(0).Row.Item("Dados").ToString
                            End If
                            filtro = "CHAVE = 54"
                            dv.RowFilter = filtro
                            If dv.Count > 0 Then
                                Temp2 = dv(0).Row.Item("Dados").ToString
                            End If
                            tempAssunto = "DOCUMENTO CANCELADO " & txtDoc.Text.Trim
                            tempCorpoMSg = "CANCELAMENTO SOLICITADO POR MOTIVOS TECNICOS SEM PREVIA JUSTIFICATIVA DO USUARIO DO ERP"
                            Dim bTermicaNFCe As Boolean = False
                            ' Any failure reading TermicaNFCe (no rows, missing column, DBNull)
                            ' leaves the flag False.
                            Try
                                bTermicaNFCe = dt_uninfeEmpresaSelecionada.Rows(0).Item("TermicaNFCe")
                            Catch ex As Exception

                            End Try


                            ' The input box's trimmed Text becomes the reason. The form is
                            ' disposed only on the error paths below.
                            frmModalGlobalImput = New MetroImputBox("Informe o MOTIVO do ", " CANCELAMENTO", "", "")
                            frmModalGlobalImput.ShowDialog()
                            MotivodoCancelamento = frmModalGlobalImput.Text.Trim

                            ' The default text is longer than 15 characters, so an empty reply
                            ' always passes the length check.
                            If MotivodoCancelamento = "" Then
                                MotivodoCancelamento = "CANCELAMENTO SOLICITADO POR MOTIVOS TECNICOS SEM PREVIA JUSTIFICATIVA DO USUARIO DO ERP"
                            End If
                            ' Example: "erro" has 4 characters, so it raises the error. The outer
                            ' handler closes the wait dialog and shows the message, and no request
                            ' is sent.
                            If MotivodoCancelamento.Length < 15 Then
                                Throw New Exception("O Conteúdo da justificativa deve ter no mínimo 15 caracteres e o texto" & vbCrLf & MotivodoCancelamento & vbCrLf & "Tem apenas : " & MotivodoCancelamento.Length() & " caracteres." & vbCrLf & "Por favor, MELHORE o motivo e tente novamente.")
                            Else
                                ' The operator's name is appended after validation, so the
                                ' 15-character minimum applies only to the typed text.
                                MotivodoCancelamento = MotivodoCancelamento & " OPERADOR RESPONSAVEL PELO CANCELAMENTO : " & usuario.NUsuario
                            End If


                            Try
                                ' Example: with key K the event file is
                                ' "K_110111_01-procEventoNFe.xml", and the auxiliary name below
                                ' becomes "aux-K_110111_01-procEventoNFe.xml".
                                arqXMLpROCESSADO = sChaveNFe & "_110111_01-procEventoNFe.xml"
                                ' Builds a month-then-year segment from the emission date with
                                ' ZeroFill widths 2 and 4. The same construction is used in
                                ' ExcluirRegistro to find the Autorizados subfolder.
                                DataEmissao = ZeroFill(DateAndTime.Month(CDate(DataEmissao)).ToString, 2) & ZeroFill(DateAndTime.Year(CDate(DataEmissao)).ToString, 4)
                                ArqXMLpROCESSADOAux = arqXMLpROCESSADO.Replace(sChaveNFe, "aux-" & sChaveNFe)

                                Wait.BLL.Wait.Show("Aguarde enquanto processamos seu pedido de cancelamento.")

                                ' dt_uninfeEmpresaSelecionada is assigned on the
                                ' GerarXMLCancelamento type itself, not on this instance, so it is
                                ' shared by every instance.
                                _FiscalCancelamento = New GerarXMLCancelamento()
                                GerarXMLCancelamento.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                                _FiscalCancelamento.dtConfigGeral = dtConfigGeral
                                _FiscalCancelamento._pathApp = _pathApp
                                _FiscalCancelamento.executavelUninfe = executavelUninfe
                                _FiscalCancelamento.permissaoUsuario = Me.permissaoUsuario
                                _FiscalCancelamento.usuario = Me.usuario
                                _FiscalCancelamento.DadosEmpresaLogada = DadosEmpresaLogada
                                _FiscalCancelamento.LinhaConexao = LinhaConexao
                                Dim IdentCliQueEstaNotaPertence As Integer = 0
                                Dim tipoUsarNFe As GerarXMLConsulta.UsarQuem
                                ' The optZeus radio button chooses which sender the request goes
                                ' through. Any other state selects UNINFE.
                                If optZeus.Checked Then
                                    tipoUsarNFe = GerarXMLConsulta.UsarQuem.ZEUS
                                Else
                                    tipoUsarNFe = GerarXMLConsulta.UsarQuem.UNINFE
                                End If
                                ' The reason is passed through PreparaStringNFe before sending.
                                ' The key, protocol and the version chosen in cboVersaoNFe go with
                                ' it.
                                OcorreuErrosNoProcesso = _FiscalCancelamento.GerarXML(txtDoc.Text.Trim, PreparaStringNFe(MotivodoCancelamento.Trim, True, False), 1, sChaveNFe, snProt, tipoUsarNFe, cboVersaoNFe.Text.Trim)
                                ' A False result becomes an exception only so the catch below can
                                ' show cStat and xMotivo. The function then returns that False
                                ' value.
                                If Not OcorreuErrosNoProcesso Then
                                    Throw New Exception(_FiscalCancelamento.erroRetorno)
                                End If
                            Catch ex As Exception
                                Wait.BLL.Wait.Close()
                                frmModalGlobalImput.Dispose()

                                frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", "Seu pedido de Cancelamento não foi Processado." & vbCrLf & _FiscalCancelamento.cStat & "-" & _FiscalCancelamento.xMotivo, 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End Try

                        Else
                            ' Reached when the stored protocol is not a positive number even
                            ' though the status says authorized.
                            Wait.BLL.Wait.Close()
                            frmModalGlobal = New MetroMessageBox("Não existe um protocolo de autorização para o Documento.", "O Documento : " & txtDoc.Text & vbCrLf & "Não tem um protocolo de Autorização e neste caso não existe como cancela-lo." & vbCrLf & "Se assumir que isto é um problema contacte o suporte.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()

                        End If
                    Else
                        ' Reached when a document is loaded but its status is not an authorized
                        ' one.
                        Wait.BLL.Wait.Close()
                        frmModalGlobal = New MetroMessageBox("Mais Atenção nos processos Solicitados !.", "Para fazer um CANCELAMENTO é necessário que tenha PESQUISADO um documento AUTORIZADO.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If
                End If
            End If
        Catch ex As Exception
            ' Closes the wait dialog in case it was opened before the failure.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return OcorreuErrosNoProcesso
    End Function
    ''' <summary>
    ''' Deletes four kinds of financial records for the document in txtDoc, in this order:
    ''' installments, receivables, received payments, cash entries. A False result from a step is
    ''' skipped silently and the next step still runs. A handled exception stops the remaining
    ''' steps, shows a dialog and does not rethrow.
    ''' </summary>
    Public Sub ExcluirFinanceiro()
        Try
            ' An empty document number throws ExcluirParcelasExceptions. It is not one of the
            ' types caught below, so it reaches the caller.
            If txtDoc.Text.Trim = "" Then Throw New ExcluirParcelasExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
            _ExcluirParcelasBo = New ExcluirParcelasBo()
            ' The Boolean result only decides whether the deletion is logged. A False result does
            ' not stop the later deletions.
            Dim bStatus As Boolean = _ExcluirParcelasBo.ExcluirParcelas(txtDoc.Text.Trim)
            If bStatus = False Then
            Else
                _log = New KeyLog()
                Dim LinhadoLog = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu Parcelas da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, LinhadoLog)
                _log = Nothing
                GC.Collect()
            End If
            ' Receivables are selected by the document number set on a fresh AReceber object.
            _ExcluirAReceber = New ExcluirAReceberBo()
            _AReceber = New AReceber()
            _AReceber.Doc = txtDoc.Text.Trim
            _ExcluirAReceber._Areceber = _AReceber
            bStatus = _ExcluirAReceber.ExcluirAReceber()
            If bStatus = False Then
            Else
                _log = New KeyLog()
                Dim LinhadoLog = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu Contas à Receber da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, LinhadoLog)
                _log = Nothing
                GC.Collect()
            End If

            ' Received payments are selected the same way, through a CX_RECEBIDAS object carrying
            ' the document number.
            _ExcluirRecebidas = New ExcluirCX_RecebidasBo()
            _CX_RECEBIDAS = New CX_RECEBIDAS()
            _CX_RECEBIDAS.Doc = txtDoc.Text.Trim
            _ExcluirRecebidas._CX_Recebidas = _CX_RECEBIDAS
            bStatus = _ExcluirRecebidas.ExcluirCX_Recebidas()
            If bStatus = False Then
            Else
                _log = New KeyLog()
                Dim LinhadoLog = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu Contas Recebidas da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, LinhadoLog)
                _log = Nothing
                GC.Collect()
            End If

            _ExcluirCaixa = New ExcluirCX_CAIXABo()
            _CX_CAIXA = New CX_CAIXA()
            _CX_CAIXA.Doc = txtDoc.Text.Trim
            _ExcluirCaixa._CX_CAIXA = _CX_CAIXA
            ' Cash entries are matched on Doc. The False argument is passed through unchanged to
            ' ExcluirCaixa.
            bStatus = _ExcluirCaixa.ExcluirCaixa(False)
            If bStatus = False Then
            Else
                _log = New KeyLog()
                Dim LinhadoLog = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu CAIXA da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, LinhadoLog)
                _log = Nothing
                GC.Collect()
            End If

        Catch ex As ExcluirAreceberExceptions
            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Contas à Receber.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As ExcluirCX_RecebidasExceptions
            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Contas Recebidas.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As ExcluirCX_CAIXAExceptions
            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Caixa/Venda.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            _AReceber = Nothing
            _CX_RECEBIDAS = Nothing
            _CX_CAIXA = Nothing

            _ExcluirAReceber = Nothing
            _ExcluirRecebidas = Nothing
            _ExcluirCaixa = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the loaded document. With ProcessarCancelamento True (the default) it first cancels
    ''' the note with the fiscal authority. With False the document is recorded as "INUTILIZADA"
    ''' without calling CancelarNFe; that path sets nProt on the existing _FiscalCancelamento. The
    ''' handlers here show the stored resultCancel text next to the error.
    ''' </summary>
    Public Sub ExcluirRegistro(Optional ProcessarCancelamento As Boolean = True)
        Dim resultCancel As String = ""
        Try
            ' retorno is a form field, so its last value stays visible to other code after this
            ' call.
            retorno = False

            _ExcluirDocumento = New ExcluirDocumentoBo()

            If ProcessarCancelamento = False Then
                resultCancel = "INUTILIZADA"
                _FiscalCancelamento.nProt = ""

            Else
                resultCancel = "CANCELAMENTO DE NFE HOMOLOGADO"

                ' A False result means the cancellation was not accepted. The cStat-xMotivo pair
                ' is kept for the final error dialog, and the throw skips every deletion below.
                retorno = CancelarNFe()
                If retorno = False Then
                    If _FiscalCancelamento IsNot Nothing Then
                        resultCancel = _FiscalCancelamento.cStat & "-" & _FiscalCancelamento.xMotivo
                    Else
                        resultCancel = "NÃO CONSEGUIMOS CONCLUIR ESTE PROCESSO !!!"
                    End If
                    Throw New ExcluirDocumentoNFeExceptions()
                End If
                Dim versaoCartaCorrecao As String
                Try


                    ' The last correction-letter number for the document is read only when a
                    ' protocol exists. It is read here so the cancellation can be stored as the
                    ' next entry.
                    If snProt.Trim <> "" AndAlso snProt.Trim <> "0" Then
                        _ultimaCorrecaoDoc = New ObterUltimaCartaDeCorrecaoDocumentoBo()
                        versaoCartaCorrecao = _ultimaCorrecaoDoc.ObterUltimaCartaDeCorrecaoDocumento(txtDoc.Text.Trim)
                        ' CInt rejects non-numeric text with an InvalidCastException. The catch
                        ' below does not handle that type, so it goes to the generic handler and
                        ' the deletion stops.
                        versaoCartaCorrecao = CInt(versaoCartaCorrecao)

                    End If
                Catch ex As ObterUltimaCartaDeCorrecaoDocumentoExceptions
                    frmModalGlobalImput.Dispose()
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
                If snProt.Trim <> "" AndAlso snProt.Trim <> "0" Then

                    _AdicionarCartaDeCorrecao = New AdicionarCartaDeCorrecaoBo()
                    retorno = False

                    ' Stores the cancellation reason and the default customer code as a
                    ' correction-letter record, using the version read above.
                    retorno = _AdicionarCartaDeCorrecao.AdicionarCartaDeCorrecaoBo(txtDoc.Text.Trim, MotivodoCancelamento, codCliforPadraoCX_VENDA, CInt(versaoCartaCorrecao))
                Else
                    ' Without a protocol there is no correction entry, and the flow continues as
                    ' if it had succeeded.
                    retorno = True
                End If
            End If

            Dim bLimparFinanceiro As Boolean = False
            ' DateValue removes the time, so only calendar days are compared. Example: a note
            ' issued yesterday at 23:59 and deleted today at 00:01 counts as a different day and
            ' keeps its financial records.
            If DateValue(FormatDateTime(dtEmis.Value, DateFormat.ShortDate)) = DateValue(FormatDateTime(Date.Now, DateFormat.ShortDate)) Then
                bLimparFinanceiro = True
            Else
                frmModalGlobal = New MetroMessageBox("Ops.", "Você está tentando excluir um documento que pode ter movimentado : " & vbCrLf & "Contas Pagas ou Contas Recebidas" & vbCrLf & " e Movimento de Caixa, Bancos, Cofre, Cheques, Cartão... etc..." & vbCrLf & "Enfim, o problema é que, o dia de HOJE não é o mesmo da Emissão do Documento que está tentando excluir." & vbCrLf & "Logo, caso tenha um controle de Caixa e ter sido o caso de ter movimentado ele nesta Data, presume-se que não deva modificar alguns fatos do passado, pois incorreria em efeitos negativos para as datas posteriores à este evento." & vbCrLf & "Neste caso, não iremos excluir nem : " & vbCrLf & "Contas Pagas, Recebidas e Movimento de Caixa." & vbCrLf & "Faça lançamentos de ajustando os saldos caso necessário.", 6, 0, "", "", False, False, "")

                frmModalGlobal.ShowDialog()
            End If
            If ProcessarCancelamento = True Then
                ' Deletes the document. resultCancel and the cancellation protocol are stored with
                ' it, and bLimparFinanceiro decides whether financial data is removed.
                retorno = _ExcluirDocumento.ExcluirDocumento(txtDoc.Text.Trim, bLimparFinanceiro, True, resultCancel, _FiscalCancelamento.nProt, False, "", 0, 0, 0, False, "")
            Else
                retorno = _ExcluirDocumento.ExcluirDocumento(txtDoc.Text.Trim, bLimparFinanceiro, True, resultCancel, _FiscalCancelamento.nProt, False, "", 0, 0, 0, False, "")

            End If

            ' A False result stops the flow before the product and financial clean-up, and no log
            ' entry is written.
            If retorno = False Then
                Throw New ExcluirDocumentoNFeExceptions()

            End If
            ' Product movements are removed first, then ExcluirFinanceiro runs. ExcluirFinanceiro
            ' shows its own error dialogs rather than throwing its handled exception types here.
            Excluir_EX_PRODUTODoc(False, True)
            ExcluirFinanceiro()


            ' This log line uses " - " separators in LinhadoLog, while the other methods use "-".
            _log = New KeyLog()
            Dim LinhadoLog = usuario.CUsuario & " - " & usuario.NUsuario & " - " & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

            'msg de LOG
            msgLog = "Excluiu Nota Fiscal :  " & txtDoc.Text.Trim & " que foi emitida para um consumidor final "

            msgLog = msgLog & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, LinhadoLog)
            _log = Nothing
            GC.Collect()
        Catch ex As ExcluirDocumentoNFeExceptions
            frmModalGlobal = New MetroMessageBox("Encontramos problemas na Tentativa de Excluir seu Documento.", ex.Message & vbCrLf & resultCancel, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally

            _AdicionarCartaDeCorrecao = Nothing
            _FiscalCancelamento = Nothing

            _ExcluirDocumento = Nothing

            ' Rebuilds the auxiliary event-file name and month-year folder used by CancelarNFe.
            ' The leftover aux file is then removed on every exit path, including failures.
            Dim arqXMLpROCESSADO As String = sChaveNFe & "_110111_01-procEventoNFe.xml"
            Dim DataEmissao As String = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
            DataEmissao = ZeroFill(DateAndTime.Month(CDate(DataEmissao)).ToString, 2) & ZeroFill(DateAndTime.Year(CDate(DataEmissao)).ToString, 4)

            Dim ArqXMLpROCESSADOAux As String = ""
            ' With an empty key the file name stays empty, so the path names the folder.
            ' File.Exists returns False for folders, so nothing is deleted.
            If sChaveNFe.Trim <> "" Then ArqXMLpROCESSADOAux = arqXMLpROCESSADO.Replace(sChaveNFe, "aux-" & sChaveNFe)

            ' The base folder is read from the first row of dt_uninfeEmpresaSelecionada. Reading
            ' it throws when that table has no rows, and the Finally block has no handler for
            ' this.
            If File.Exists(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & DataEmissao & "\" & ArqXMLpROCESSADOAux) Then
                Try
                    File.Delete(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & DataEmissao & "\" & ArqXMLpROCESSADOAux)
                Catch ex As Exception
                    ' A file that cannot be deleted is added to the lixo list instead of raising
                    ' an error.
                    lixo.Items.Add(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & DataEmissao & "\" & ArqXMLpROCESSADOAux)
                End Try

            End If


            GC.Collect()
        End Try
    End Sub
End Class
