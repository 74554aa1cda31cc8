' Reverses a paid bill from the paid-bills grid and rebuilds the matching open payable.
' EstornarConta asks for confirmation and finds the grid row. It loads the paid record and any
' open payable for the same document and supplier. It then either inserts a new payable or raises
' the balance of the existing one. Unless the payment date differs from today, it then deletes the
' related cash, cheque, card, bank and vault movements. Last, it deletes the paid record, writing
' a log line after each step that succeeds.
Imports Solar
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports Financeiro.BLL
Imports Key.Entidades
Imports Key.Entidades.AreceberPai
Imports Key.Entidades.Apagar
Imports Key.Entidades.CX_CARTAO
Imports Key.Entidades.CX_CHEQUE
Imports Key.Entidades.CX_BANCO
Imports Key.Entidades.CX_CAIXA
Imports Key.Entidades.CX_COFRE
Imports Key.Entidades.ContaFinanceira
Imports Key.Entidades.FormaFinanceira

Partial Public Class frmContasPagas
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns the last result from the business layer, or False when the user cancels, the retry
    ''' limit is hit, or linha never matches a grid row. It works on form-level state (dvDocumentos,
    ''' dtContaRecebida, dtAreceber, usuario, _pathApp and the business-object fields), so it must
    ''' run on the form that owns them.
    ''' </summary>
    Public Function EstornarConta(ByVal linha As Integer) As Boolean

        ' Declared above the label so the GoTo below keeps the count; a declaration after the
        ' label would restart it at 0 on each retry.
        Dim tentativas As Integer = 0
isso:
        ' TipoView.Excluir makes this a delete confirmation, and the same dialog instance is read
        ' again below for its Text.
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Lançamento ?", TipoIcone.pergunta, TipoView.Excluir, "", "", False, True, "")
        frmModalGlobal.ShowDialog()
        ' A No answer leaves with the default return value False. OK and any other result fall
        ' through to the check that follows.
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.No
                Me.Select()
                Exit Function
            Case Windows.Forms.DialogResult.OK
        End Select


        ' When the dialog reports this marker in its Text, the message tells the user the letter
        ' combination was wrong, and the confirmation is shown again.
        If frmModalGlobal.Text = "FDP" Then
            frmModalGlobal = New MetroMessageBox("Ops!!.", "Aparentemente você não acertou as combinações de letras e terá de refazer o procedimento.", TipoIcone.Alerta, TipoView.Ok, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            tentativas = tentativas + 1
            ' The limit is reached on the fifth wrong try: counts 1 to 4 loop back, and at 5 the
            ' method returns False without touching any data.
            If tentativas = 5 Then
                frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Você ultrapassou o LIMITE de tentativas.", TipoIcone.erro, TipoView.Ok, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Return False
            End If
            ' Jumps back to the label so the whole confirmation dialog is shown again, with
            ' tentativas carried over.
            GoTo isso
        End If

        ' Holds the outcome of each business-layer call in turn, so the value returned is the one
        ' from the last step that ran.
        Dim _retorno As Boolean = False
        Dim varIDPagar As Integer = 0
        ' Set once the movement date is found to differ from today. It stops the warning from
        ' repeating and skips every cash, cheque, card, bank and vault deletion below.
        Dim _LancamentoRetroativo As Boolean = False

        Try
            ' Walks the grid from the top. The scan ends at the first row with an empty ID, so a
            ' linha past that row is never reached and the method returns False.
            For i As Integer = 0 To dvDocumentos.RowCount - 1
                ' Val parses the leading digits of the cell text, so a non-numeric ID becomes 0
                ' rather than raising an error.
                If dvDocumentos.Rows(i).Cells("ID").Value.ToString <> "" Then

                    varIDPagar = Val(dvDocumentos.Rows(i).Cells("ID").Value.ToString)

                    ' Only the row at index linha is reversed. Earlier rows are only checked for
                    ' an empty ID, which ends the loop.
                    If i = linha Then

                        ' Everything below reads row 0 of dtContaRecebida for the paid record, so
                        ' a lookup that yields no row makes those reads throw, and the Catch
                        ' reports it.
                        RelacionaContaPaga(varIDPagar)

                        Dim existeContas As Boolean = False

                        ' Looks for an open payable by document number and supplier code. The row
                        ' count of dtAreceber then decides between inserting a new payable and
                        ' updating an existing one.
                        RelacionaContasAPagar(dvDocumentos.Rows(i).Cells("Doc").Value.ToString, Val(dvDocumentos.Rows(i).Cells("CCLifor").Value.ToString))

                        If dtAreceber.Rows.Count > 0 Then
                            existeContas = True
                        End If

                        ' Compares dates only: both sides go through ShortDate formatting and
                        ' DateValue, so a payment made at 10:00 yesterday counts as retroactive,
                        ' while one made earlier today does not.
                        If DateValue(FormatDateTime(dvDocumentos.Rows(i).Cells("DMov").Value.ToString, DateFormat.ShortDate)) <> DateValue(FormatDateTime(Date.Now, DateFormat.ShortDate)) Then

                            ' Guards the warning so it shows once per call; the flag is never
                            ' reset inside the method.
                            If _LancamentoRetroativo = False Then
                                frmModalGlobal = New MetroMessageBox("Atenção.", "Percebemos que o dia de hoje é diferente do dia do lançamento que está prestes a estornar e isto pode implicar em Problemas na contabilização dos saldos futuramente." & vbNewLine & _
                                                   "Por este motivo VAMOS IMPEDIR que o movimento de caixa,bancos,cofre,cartão,cheques,transferências entre outros, sejam afetados caso tenham sido movimentados..." & vbNewLine & _
                                                   "Caso necessite, faça lançamentos AJUSTANDO O SALDO, pois neste caso é a melhor opção.", TipoIcone.Alerta, TipoView.Ok, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                                _LancamentoRetroativo = True
                            End If

                        End If

                        ' A fresh entity each time, so no field from an earlier reversal carries
                        ' over.
                        _Apagar = New Apagar

                        ' No open payable exists, so a full payable is rebuilt from the paid
                        ' record's supplier, account, cost centre, document, dates, value and
                        ' origins.
                        If existeContas = False Then
                            _Apagar.Bco = dtContaRecebida.Rows(0).Item("Bco").ToString
                            _Apagar.CCliFor = Val(dtContaRecebida.Rows(0).Item("CCLifor").ToString)
                            _Apagar.NCliFor = dtContaRecebida.Rows(0).Item("NCLifor").ToString
                            _Apagar.CConta = Val(dtContaRecebida.Rows(0).Item("CCOnta").ToString)
                            _Apagar.CCusto = Val(dtContaRecebida.Rows(0).Item("CCusto").ToString)
                            _Apagar.Doc = dtContaRecebida.Rows(0).Item("DOc").ToString
                            ' Stores the logged-in user's code on the new payable.
                            _Apagar.CVend = usuario.CCLifor
                            _Apagar.DDesc = Nothing
                            _Apagar.DEmis = FormatDateTime(dtContaRecebida.Rows(0).Item("DEmis").ToString, DateFormat.ShortDate)
                            ' The movement date of the rebuilt payable is today, not the original
                            ' payment date; the emission and due dates are copied from the paid
                            ' record.
                            _Apagar.DMov = FormatDateTime(Date.Now, DateFormat.ShortDate)
                            _Apagar.DVenc = FormatDateTime(dtContaRecebida.Rows(0).Item("DVenc").ToString, DateFormat.ShortDate)
                            _Apagar.Forma = Val(dtContaRecebida.Rows(0).Item("Forma").ToString)
                            _Apagar.Valor = FormatNumber(dtContaRecebida.Rows(0).Item("Valor").ToString, 2)
                            _Apagar.Desab = False
                            _Apagar.TDoc = dtContaRecebida.Rows(0).Item("TDoc").ToString
                            ' The open balance of the rebuilt payable equals the amount that was
                            ' paid, so reversing a payment of 150 reopens a balance of 150.
                            _Apagar.Saldo = dtContaRecebida.Rows(0).Item("Pago").ToString
                            _Apagar.Origem1 = dtContaRecebida.Rows(0).Item("Origem1").ToString
                            _Apagar.Origem2 = dtContaRecebida.Rows(0).Item("Origem2").ToString
                            _Apagar.Obs1 = "LANÇAMENTO REALIZADO POR MEIO DE ESTORNO DE PAGAMENTO. " & dtContaRecebida.Rows(0).Item("Origem2").ToString
                        Else
                            ' An open payable already exists, so only its ID, supplier, document,
                            ' balance and notes are set for the update.
                            _Apagar.ID = Val(dtAreceber.Rows(0).Item("ID").ToString)
                            _Apagar.CCliFor = Val(dtAreceber.Rows(0).Item("CCLifor").ToString)
                            _Apagar.Doc = dtAreceber.Rows(0).Item("DOc").ToString
                            ' The paid amount is added back onto the remaining balance: with Pago
                            ' 150 and an open Saldo of 50, the updated balance is 200. CDbl throws
                            ' on text that is not a number, and the Catch reports it.
                            _Apagar.Saldo = CDbl(dtContaRecebida.Rows(0).Item("Pago").ToString) + CDbl(dtAreceber.Rows(0).Item("Saldo").ToString)
                            ' Keeps the existing notes and appends the reversal text and the paid
                            ' record's Origem2 on a new line.
                            _Apagar.Obs1 = dtAreceber.Rows(0).Item("Obs1").ToString & vbNewLine & "LANÇAMENTO REALIZADO POR MEIO DE ESTORNO DE PAGAMENTO. " & dtContaRecebida.Rows(0).Item("Origem2").ToString
                        End If

                        ' Inserts through AdicionarPagarBo when no payable exists, otherwise
                        ' updates through AlterarAPagarBo. A failure in either path shows a
                        ' message rather than throwing.
                        If existeContas = False Then
                            _AdicionarAPagarBo = New AdicionarPagarBo
                            _AdicionarAPagarBo._APagar = _Apagar

                            _retorno = _AdicionarAPagarBo.AdicionarAPagar

                            If _retorno = False Then
                                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Pagar :  " & dtContaRecebida.Rows(0).Item("DOc").ToString & " para esta operação.", TipoIcone.erro, TipoView.Ok, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            Else
                                _log = New Key.LOG.KeyLog
                                ' The log header is the user code, user name and today's short
                                ' date, passed through the PreparaStringNFe extension.
                                Dim cabecalhoLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe
                                ' The log body uses pipe-separated fields: the action text with
                                ' the document and the paid ID, the user code and name, the
                                ' Windows user name, and the full timestamp.
                                msgLog = "Incluiu Contas a Pagar pelo ESTORNO do contas pagar relacionado ao documento : " & dtContaRecebida.Rows(0).Item("DOc").ToString & " com ID do contas Pagas : " & varIDPagar & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                _log.Log(_pathApp & "\LOG\", msgLog, cabecalhoLog)
                                _log = Nothing
                            End If
                        Else
                            ' Update path: the business object receives the partly filled entity
                            ' carrying the ID of the open payable found above.
                            _AlterarContasApagar = New AlterarAPagarBo
                            _AlterarContasApagar._Apagar = _Apagar

                            _retorno = _AlterarContasApagar.AlterarAPagar

                            If _retorno = False Then
                                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos Alterar a parcela no Contas À Pagar :  " & dtContaRecebida.Rows(0).Item("DOc").ToString & " para esta operação.", TipoIcone.erro, TipoView.Ok, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            Else
                                _log = New Key.LOG.KeyLog
                                Dim cabecalhoLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe
                                msgLog = "Alterou Contas a Pagar pelo ESTORNO do contas pagas relacionado ao documento : " & dtContaRecebida.Rows(0).Item("DOc").ToString & " com ID do contas Pagas : " & varIDPagar & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                _log.Log(_pathApp & "\LOG\", msgLog, cabecalhoLog)
                                _log = Nothing
                            End If
                        End If


                        Dim dtMovContasPagas As New DataTable

                        ' All movement deletions sit inside this block, so a retroactive reversal
                        ' removes only the paid record and leaves the cash, cheque, card, bank and
                        ' vault balances as they were.
                        If _LancamentoRetroativo = False Then

                            If _LancamentoRetroativo = False Then
                                'AQUI PRECISO EXCLUIR dos movimentos de CAIXA
                                _ObterRelacaoCX_Caixa = New ObterRelacaoCX_CaixaBo
                                ' First cash search: by origin, document, paid amount and
                                ' supplier, with the trailing True as the last argument.
                                dtMovContasPagas = _ObterRelacaoCX_Caixa.ObterRelacaoCX_Caixa(dtContaRecebida.Rows(0).Item("Origem2").ToString, dtContaRecebida.Rows(0).Item("DOc").ToString, Nothing, Nothing, 0, "", "", dtContaRecebida.Rows(0).Item("Pago").ToString, Val(dtContaRecebida.Rows(0).Item("CClifor").ToString), "", "", 0, "", 0, 0, "", 0, False, False, "", Nothing, False, Nothing, Nothing, "DEmis", "", "", Nothing, True)

                                ' Only the first matching cash row is deleted, even if the search
                                ' returns several.
                                If dtMovContasPagas.Rows.Count > 0 Then
                                    _ExcluirCX_CAIXA = New ExcluirCX_CAIXABo
                                    _CX_CAIXA = New CX_CAIXA
                                    _CX_CAIXA.Id = dtMovContasPagas.Rows(0).Item("ID").ToString

                                    _ExcluirCX_CAIXA._CX_CAIXA = _CX_CAIXA
                                    ' A failed delete throws, so the Catch shows the message and
                                    ' none of the later movements or the paid record are deleted.
                                    _retorno = _ExcluirCX_CAIXA.ExcluirCaixa(False)

                                    If _retorno = False Then
                                        Throw New ExcluirCX_CAIXAExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine & "Excluir movimento de CAIXA do documento  : " & dtContaRecebida.Rows(0).Item("DOc").ToString)
                                    Else
                                        _log = New Key.LOG.KeyLog
                                        Dim cabecalhoLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe
                                        msgLog = "Excluiu CAIXA pelo ESTORNO do contas PAGAS relacionado ao documento  : " & dtContaRecebida.Rows(0).Item("DOc").ToString & " com ID do contas PAGAR : " & varIDPagar & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                        _log.Log(_pathApp & "\LOG\", msgLog, cabecalhoLog)
                                        _log = Nothing
                                        GC.Collect()
                                    End If
                                End If

                                ' Fallback cash search, run only when the first one found nothing.
                                ' It drops the document and instead bounds both dates to the paid
                                ' record's DMov, passing "DMov" where the first search passed
                                ' "DEmis".
                                If dtMovContasPagas.Rows.Count = 0 Then
                                    _ObterRelacaoCX_Caixa = New ObterRelacaoCX_CaixaBo
                                    dtMovContasPagas = _ObterRelacaoCX_Caixa.ObterRelacaoCX_Caixa(dtContaRecebida.Rows(0).Item("Origem2").ToString, "", FormatDateTime(dtContaRecebida.Rows(0).Item("DMov").ToString, DateFormat.ShortDate), FormatDateTime(dtContaRecebida.Rows(0).Item("DMov").ToString, DateFormat.ShortDate), 0, "", "", dtContaRecebida.Rows(0).Item("Pago").ToString, Val(dtContaRecebida.Rows(0).Item("CClifor").ToString), "", "", 0, "", 0, 0, "", 0, False, False, "", Nothing, False, Nothing, Nothing, "DMov", "", "", Nothing, True)
                                    If dtMovContasPagas.Rows.Count > 0 Then
                                        _ExcluirCX_CAIXA = New ExcluirCX_CAIXABo
                                        _CX_CAIXA = New CX_CAIXA
                                        _CX_CAIXA.Id = dtMovContasPagas.Rows(0).Item("ID").ToString

                                        _ExcluirCX_CAIXA._CX_CAIXA = _CX_CAIXA
                                        _retorno = _ExcluirCX_CAIXA.ExcluirCaixa(False)

                                        If _retorno = False Then
                                            Throw New ExcluirCX_CAIXAExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine & "Excluir movimento de CAIXA do documento  : " & dtContaRecebida.Rows(0).Item("DOc").ToString)
                                        Else
                                            _log = New Key.LOG.KeyLog
                                            Dim cabecalhoLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe
                                            msgLog = "Excluiu CAIXA pelo ESTORNO do contas PAGAS relacionado ao documento  : " & dtContaRecebida.Rows(0).Item("DOc").ToString & " com ID do contas PAGAR : " & varIDPagar & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                            _log.Log(_pathApp & "\LOG\", msgLog, cabecalhoLog)
                                            _log = Nothing
                                            GC.Collect()
                                        End If
                                    End If
                                End If

                            End If

                            ' Each movement type reuses this table variable: the previous result
                            ' is disposed and a new table is created before the next search.
                            dtMovContasPagas.Dispose()

                            dtMovContasPagas = New DataTable

                            _ObterRelacaoCX_ChequeBo = New ObterRelacaoCX_ChequeBo
                            ' Cheque search by origin, document, supplier and paid amount; as with
                            ' cash, only the first row found is deleted, by its ID.
                            dtMovContasPagas = _ObterRelacaoCX_ChequeBo.ObterRelacaoCX_Cheque(dtContaRecebida.Rows(0).Item("Origem2").ToString, "", dtContaRecebida.Rows(0).Item("DOc").ToString, Nothing, Nothing, "", Val(dtContaRecebida.Rows(0).Item("CClifor").ToString), "", "", dtContaRecebida.Rows(0).Item("Pago").ToString, 0, "", 0, "", "", 0, Nothing)

                            If dtMovContasPagas.Rows.Count > 0 Then
                                _ExcluirCX_CHEQUE = New ExcluirCX_CHEQUEBo
                                _CX_CHEQUE = New CX_CHEQUE
                                _CX_CHEQUE.ID = dtMovContasPagas.Rows(0).Item("ID").ToString
                                _ExcluirCX_CHEQUE._CX_CHEQUE = _CX_CHEQUE
                                _retorno = _ExcluirCX_CHEQUE.ExcluirCaixa_Cheque()
                                If _retorno = False Then
                                    Throw New ExcluirCX_CAIXAExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine & "Excluir movimento de CHEQUE do documento  : " & dtContaRecebida.Rows(0).Item("DOc").ToString)
                                Else
                                    _log = New Key.LOG.KeyLog
                                    Dim cabecalhoLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe
                                    msgLog = "Excluiu CHEQUE pelo ESTORNO do contas PAGAS relacionado ao documento  : " & dtContaRecebida.Rows(0).Item("DOc").ToString & " com ID do contas PAGAR : " & varIDPagar & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                    _log.Log(_pathApp & "\LOG\", msgLog, cabecalhoLog)
                                    _log = Nothing
                                    GC.Collect()
                                End If
                            End If

                            dtMovContasPagas.Dispose()

                            dtMovContasPagas = New DataTable

                            _ObterRelacaoCX_Cartao = New ObterRelacaoCX_CartaoBo
                            ' Card search by origin, document, paid amount and supplier.
                            dtMovContasPagas = _ObterRelacaoCX_Cartao.ObterRelacaoCX_Cartao(dtContaRecebida.Rows(0).Item("Origem2").ToString, "", dtContaRecebida.Rows(0).Item("Doc").ToString, Nothing, Nothing, "", 0, dtContaRecebida.Rows(0).Item("Pago").ToString, Nothing, Nothing, Val(dtContaRecebida.Rows(0).Item("CCLifor").ToString), "", "", 0, "", 0)

                            If dtMovContasPagas.Rows.Count > 0 Then
                                _ExcluirCX_CARTAO = New ExcluirCX_CARTAObo
                                _CX_CARTAO = New CX_CARTAO
                                ' Unlike the other movements, the card delete is keyed by document
                                ' and supplier code, not by the ID of the row found, so the search
                                ' only decides whether the delete runs.
                                _CX_CARTAO.DOC = dtContaRecebida.Rows(0).Item("DOc").ToString
                                _CX_CARTAO.CCLifor = Val(dtContaRecebida.Rows(0).Item("CClifor").ToString)
                                _ExcluirCX_CARTAO._CX_CARTAO = _CX_CARTAO
                                _retorno = _ExcluirCX_CARTAO.ExcluirCaixa_Cartao()
                                If _retorno = False Then
                                    Throw New ExcluirCX_CAIXAExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine & "Excluir movimento de CARTÕES do documento  : " & dtContaRecebida.Rows(0).Item("DOc").ToString)
                                Else
                                    _log = New Key.LOG.KeyLog
                                    Dim cabecalhoLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe
                                    msgLog = "Excluiu VENDA NO CARTÃO pelo ESTORNO do contas PAGAS relacionado ao documento  : " & dtContaRecebida.Rows(0).Item("DOc").ToString & " com ID do contas PAGAR : " & varIDPagar & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                    _log.Log(_pathApp & "\LOG\", msgLog, cabecalhoLog)
                                    _log = Nothing
                                    GC.Collect()
                                End If
                            End If

                            dtMovContasPagas.Dispose()

                            dtMovContasPagas = New DataTable

                            _ObterRelacaoCX_Banco = New ObterRelacaoCX_BancoBo
                            ' Bank search by origin and document, with both date bounds set to the
                            ' paid record's DMov and "DMov" as the date field.
                            dtMovContasPagas = _ObterRelacaoCX_Banco.ObterRelacaoCX_Banco(dtContaRecebida.Rows(0).Item("Origem2").ToString, 0, dtContaRecebida.Rows(0).Item("dOC").ToString, FormatDateTime(dtContaRecebida.Rows(0).Item("DMov").ToString, DateFormat.ShortDate), FormatDateTime(dtContaRecebida.Rows(0).Item("DMov").ToString, DateFormat.ShortDate), "DMov", 0, "", "", dtContaRecebida.Rows(0).Item("Pago").ToString, 0, "", 0, "", "", 0, False, "", 0, 0, "", "", "", False, "", "")

                            If dtMovContasPagas.Rows.Count > 0 Then
                                _ExcluirCX_Banco = New ExcluirCX_BancoBo
                                _CX_BANCO = New CX_BANCO
                                ' The bank result holds its ID under the table-qualified column
                                ' name "CX_BANCO.ID", so the plain "ID" used elsewhere would not
                                ' match here.
                                _CX_BANCO.ID = dtMovContasPagas.Rows(0).Item("CX_BANCO.ID").ToString
                                _ExcluirCX_Banco._CX_BANCO = _CX_BANCO
                                _retorno = _ExcluirCX_Banco.ExcluirCaixa_Banco()

                                If _retorno = False Then
                                    Throw New ExcluirCX_CAIXAExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine & "Excluir movimento de Bancário do documento  : " & dtContaRecebida.Rows(0).Item("DOc").ToString)
                                Else
                                    _log = New Key.LOG.KeyLog
                                    Dim cabecalhoLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe
                                    msgLog = "Excluiu MOVIMENTO BANCÁRIO pelo ESTORNO do contas PAGAS relacionado ao documento  : " & dtContaRecebida.Rows(0).Item("DOc").ToString & " com ID do contas PAGAR : " & varIDPagar & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                    _log.Log(_pathApp & "\LOG\", msgLog, cabecalhoLog)
                                    _log = Nothing
                                    GC.Collect()
                                End If
                            End If

                            If _LancamentoRetroativo = False Then
                                dtMovContasPagas.Dispose()

                                dtMovContasPagas = New DataTable

                                _ObterRelacaoCX_Cofre = New ObterRelacaoCX_CofreBo
                                ' Vault search by origin, document, supplier and paid amount; the
                                ' first row found is deleted by its ID.
                                dtMovContasPagas = _ObterRelacaoCX_Cofre.ObterRelacaoCX_Caixa_Cofre(dtContaRecebida.Rows(0).Item("Origem2").ToString, dtContaRecebida.Rows(0).Item("Doc").ToString, Nothing, Nothing, Val(dtContaRecebida.Rows(0).Item("CCLifor").ToString), "", Nothing, dtContaRecebida.Rows(0).Item("Pago").ToString, "", 0, "", False, 0, 0, "", 0, False)
                                If dtMovContasPagas.Rows.Count > 0 Then
                                    _ExcluirCX_Cofre = New ExcluirCX_CofreBo
                                    _CX_COFRE = New CX_COFRE
                                    _CX_COFRE.ID = dtMovContasPagas.Rows(0).Item("ID").ToString
                                    _ExcluirCX_Cofre._CX_COFRE = _CX_COFRE
                                    _retorno = _ExcluirCX_Cofre.ExcluirCaixa_Cofre()
                                    If _retorno = False Then
                                        Throw New ExcluirCX_CAIXAExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine & "Excluir movimento de CAIXA COFRE do documento  : " & dtContaRecebida.Rows(0).Item("DOc").ToString)
                                    Else
                                        _log = New Key.LOG.KeyLog
                                        Dim cabecalhoLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe
                                        msgLog = "Excluiu CAIXA COFRE pelo ESTORNO do contas PAGAS relacionado ao documento  : " & dtContaRecebida.Rows(0).Item("DOc").ToString & " com ID do contas PAGAR : " & varIDPagar & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                        _log.Log(_pathApp & "\LOG\", msgLog, cabecalhoLog)
                                        _log = Nothing
                                        GC.Collect()
                                    End If
                                End If

                            End If

                        End If

                        ' The paid record itself is always deleted last, whether or not the
                        ' reversal was retroactive. Any earlier failure skips this step.
                        _ExcluirPAGAS = New Excluircx_PagasBo
                        _CX_PAGAS = New CX_PAGAS
                        ' Uses the ID from the loaded paid record rather than varIDPagar from the
                        ' grid.
                        _CX_PAGAS.ID = Val(dtContaRecebida.Rows(0).Item("ID").ToString)

                        _ExcluirPAGAS._CX_Pagas = _CX_PAGAS
                        _retorno = _ExcluirPAGAS.ExcluirCX_Pagas()

                        If _retorno = False Then
                            ' This failure throws a different exception type than the movement
                            ' deletes, but it ends in the same Catch and message.
                            Throw New ExcluirCX_RecebidasExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine & "Excluir movimento de CONTAS PAGAS do documento  : " & dtContaRecebida.Rows(0).Item("DOc").ToString)
                        Else
                            _log = New Key.LOG.KeyLog
                            Dim cabecalhoLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe
                            ' This entry omits the paid ID that the other log entries include; it
                            ' records only the document.
                            msgLog = "Excluiu Contas PAGAS pelo ESTORNO do contas PAGAS relacionado ao documento : " & dtContaRecebida.Rows(0).Item("DOc").ToString & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                            _log.Log(_pathApp & "\LOG\", msgLog, cabecalhoLog)
                            _log = Nothing
                            GC.Collect()
                        End If

                        ' Stops after the chosen row, so one call reverses exactly one paid
                        ' record.
                        Exit For
                    End If
                Else
                    ' An empty ID ends the scan, even when linha points to a later row.
                    Exit For
                End If
            Next

        Catch ex As Exception
            ' Every exception thrown by a failed delete, or by a missing row or bad number, ends
            ' here. Steps that already succeeded are not undone, and the result returned is the
            ' last value of _retorno.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & "Informe ao Suporte.", TipoIcone.erro, TipoView.Ok, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Clears most of the business-object fields on every exit, including after an
            ' exception.
            _ObterRelacaoCX_Caixa = Nothing
            _ExcluirCX_CHEQUE = Nothing
            _ExcluirCX_Cofre = Nothing
            _ExcluirCX_Banco = Nothing
            _ExcluirCX_CAIXA = Nothing
            _AdicionarAPagarBo = Nothing
            GC.Collect()
        End Try
        ' Reached after the Catch as well, so callers get False when a step failed and threw.
        ' After a full reversal they get the result of the paid-record delete.
        Return _retorno
    End Function

End Class
