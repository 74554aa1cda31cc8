' Reverses a received payment selected in the dvDocumentos grid. After a confirmation dialog, it
' restores the matching accounts-receivable entry. It then deletes the cash, cheque, card, bank
' and safe movements tied to the receipt, and deletes the receipt record last. EstornarConta works
' through form-level state: it loads dtContaRecebida and dtAreceber through RelacionaContaRecebida
' and RelacionaContasAReceber, fills shared business-object fields such as _Areceber and
' _CX_BANCO, and writes an audit line through KeyLog after each successful write. Every movement
' lookup uses values from the first row of dtContaRecebida, and when the precise search finds
' nothing it retries with fewer criteria. When the receipt date is not today, only the receivable
' is restored and every deletion step is skipped.
Imports System.Data.SqlClient
Imports System.Math
Imports ClosedXML.Excel
Imports System.Media
Imports Key.Entidades
Imports Extencoes_Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Solar.Form.Base
#Region "Imports Financeiro"
Imports Financeiro.BLL
#End Region
#Region "Imports CadastRO"
Imports Cadastro.BLL
Imports System.Windows.Forms.DataVisualization.Charting
Imports PdfSharp.Pdf
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports RPT.Financeiro.Areceber_1
#End Region
#Region "Imports TRANSITIONS"
Imports Transitions
#End Region

Partial Public Class frmContasRecebidas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes a zero-based row index of dvDocumentos and returns the result of the last write that
    ''' ran. It returns False in four cases: the user answers No, five marker checks fail, the scan
    ''' stops on an empty-ID row before reaching linha, or a failed deletion throws. Otherwise the
    ''' value comes from whichever business-object call ran last.
    ''' </summary>
    Public Function EstornarConta(ByVal linha As Integer) As Boolean
        Dim _retorno As Boolean = False
        ' This form-level flag is set to True on every call, before the confirmation dialog. It is
        ' therefore already True even when the user cancels, and nothing in this method reads it
        ' back.
        estornarJurostambem = True
        ' Counts how many times the dialog came back with the marker text checked below. Reaching
        ' 5 ends the method with False.
        Dim cont As Integer = 0
        ' Repeats the confirmation until the dialog returns something other than No with a Text
        ' that differs from the marker string, or until the attempt limit is reached.
        While (True)
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Lançamento ?",
                                                 MetroMessageBox.enuTipoMB.COM_PERGUNTA, MetroMessageBox.enuTipoBotao.SIM_NAO, "", "", False, True, "")
            ' Only No is handled here: it returns focus to the form and leaves through Exit
            ' Function, which returns the still-unassigned function value, False. Any other dialog
            ' result falls through to the marker check.
            Select Case (frmModalGlobal.ShowDialog())
                Case Windows.Forms.DialogResult.No
                    Me.Select()
                    Exit Function
            End Select
            ' The dialog's Text property is compared with a fixed marker. On a match, the attempt
            ' counts as failed, an explanatory message is shown and the loop asks again. Any other
            ' Text leaves the loop and the reversal proceeds.
            If frmModalGlobal.Text = "FDP" Then
                frmModalGlobal = New MetroMessageBox("Ops!!.", "Aparentemente você não acertou as combinações de letras e terá de refazer o procedimento.",
                                                     MetroMessageBox.enuTipoMB.SEM_PERGUNTA, MetroMessageBox.enuTipoBotao.OK_Apenas, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                cont = cont + 1
                ' The check is an equality test after incrementing. The fifth failed attempt shows
                ' the limit message and returns False; the first four go back to the top of the
                ' loop and show the confirmation again.
                If cont = 5 Then
                    frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Você ultrapassou o LIMITE de tentativas.",
                                                         MetroMessageBox.enuTipoMB.DE_ERRO, MetroMessageBox.enuTipoBotao.OK_Apenas, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    _retorno = False
                    Return _retorno
                End If
            Else
                Exit While
            End If
        End While
        ' Not changed after this declaration, so it stays False and the date warning below is
        ' shown whenever the receipt date is not today.
        Dim jaExiste_Data_Cartao As Boolean = False
        ' Set to True when the receipt's movement date differs from today. It then suppresses
        ' every movement deletion and the deletion of the receipt record, while the receivable is
        ' still created or updated.
        Dim diferenteData As Boolean = False
        Try
            ' Scans the grid from the top. The loop ends either after the row at index linha has
            ' been processed or at the first row whose ID cell is empty.
            For index = 0 To dvDocumentos.RowCount - 1
                ' An empty ID cell is treated as the end of real data. The Else branch exits the
                ' loop, so if such a row sits above linha nothing is reversed and the method
                ' returns False.
                If dvDocumentos.Rows(index).Cells("ID").Value.ToString() <> "" Then
                    ' Val reads the leading number of the ID text and gives 0 when the text does
                    ' not start with a digit. This ID is used for loading the receipt and in the
                    ' log messages.
                    Dim idLinha As Integer = Val(dvDocumentos.Rows(index).Cells("ID").Value.ToString())
                    ' Earlier rows with an ID are passed over without any work. Everything from
                    ' here to the Exit For reads dtContaRecebida.Rows(0), so it depends on that
                    ' table holding at least one row after the next call.
                    If index = linha Then
                        ' relacao do conta baixada do areceber
                        RelacionaContaRecebida(idLinha)
                        ' relacao das contas do pagar..
                        Dim jaExiste As Boolean = False
                        ' Looks up an open receivable for the same document number and client
                        ' code. Whether dtAreceber has rows right after this call decides between
                        ' inserting a new receivable and adding to the saldo of the existing one.
                        RelacionaContasAReceber(dvDocumentos.Rows(index).Cells("Doc").Value.ToString(), Val(dvDocumentos.Rows(index).Cells("CCLifor").Value.ToString()), True) ' false para não pegar a tabela temporariar
                        If dtAreceber.Rows.Count > 0 Then
                            jaExiste = True
                        End If
                        ' Both sides go through FormatDateTime with ShortDate and then DateValue,
                        ' so the time of day is dropped and only calendar dates are compared.
                        ' Example: a receipt moved on the 10th at 16:00 and reversed on the 11th
                        ' at 09:00 counts as a different date. The same receipt reversed on the
                        ' 10th at 18:00 does not.
                        If (DateValue(FormatDateTime(dvDocumentos.Rows(index).Cells("DMov").Value.ToString(), DateFormat.ShortDate)) <> DateValue(FormatDateTime(Date.Now(), DateFormat.ShortDate))) Then
                            If jaExiste_Data_Cartao = False Then
                                frmModalGlobal = New MetroMessageBox("Atenção.", "Percebemos que o dia de hoje é diferente do dia do lançamento que está prestes a estornar e isto pode implicar em Problemas na contabilização dos saldos futuramente." & vbNewLine &
                                                                     "Por este motivo VAMOS IMPEDIR que o movimento de caixa,bancos,cofre,cartão,cheques,transferências entre outros, sejam afetados caso tenham sido movimentados..." & vbNewLine &
                                                                     "Caso necessite, faça lançamentos AJUSTANDO O SALDO, pois neste caso é a melhor opção.",
                                                 MetroMessageBox.enuTipoMB.SEM_PERGUNTA, MetroMessageBox.enuTipoBotao.OK_Apenas, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                                ' After the user acknowledges the warning the reversal continues;
                                ' diferenteData only limits which steps run further down.
                                diferenteData = True
                            End If
                        End If
                        ' A fresh AReceber is built on each call. The insert branch copies the
                        ' full receipt into it. The update branch fills only ID, client, document,
                        ' saldo and note.
                        _Areceber = New AReceber
                        If jaExiste = False Then
                            _Areceber.Bco = dtContaRecebida.Rows(0)("Bco").ToString()
                            _Areceber.CCliFor = Val(dtContaRecebida.Rows(0)("CCLifor").ToString())
                            _Areceber.NCliFor = dtContaRecebida.Rows(0)("NCLifor").ToString()
                            _Areceber.CConta = Val(dtContaRecebida.Rows(0)("CCOnta").ToString())
                            _Areceber.CCusto = Val(dtContaRecebida.Rows(0)("CCusto").ToString())
                            _Areceber.CLocal = dtContaRecebida.Rows(0)("CLocal").ToString()
                            _Areceber.Doc = dtContaRecebida.Rows(0)("DOc").ToString()
                            ' The salesperson code on the restored receivable is the current
                            ' user's code, not the one stored on the receipt.
                            _Areceber.CVend = usuario.CCLifor
                            _Areceber.DDesc = Nothing
                            _Areceber.DEmis = FormatDateTime(dtContaRecebida.Rows(0)("DEmis").ToString(), DateFormat.ShortDate)
                            ' The movement date of the restored receivable is today's date, while
                            ' the emission and due dates are copied from the receipt.
                            _Areceber.DMov = FormatDateTime(Date.Now(), DateFormat.ShortDate)
                            _Areceber.DVenc = FormatDateTime(dtContaRecebida.Rows(0)("DVenc").ToString(), DateFormat.ShortDate)
                            _Areceber.Forma = Val(dtContaRecebida.Rows(0)("Forma").ToString())
                            ' Valor is the receipt's Valor formatted to two decimals, while Saldo
                            ' below is set to the amount in Recebido. Example: a receipt with
                            ' Valor 300.00 and Recebido 120.00 comes back with Valor 300.00 and
                            ' Saldo 120.00.
                            _Areceber.Valor = FormatNumber(dtContaRecebida.Rows(0)("Valor").ToString(), 2)
                            _Areceber.Desab = False
                            _Areceber.TDoc = dtContaRecebida.Rows(0)("TDoc").ToString()
                            'caso o pagamento seja inferior ao valor do documento Valor - Pago = saldo
                            _Areceber.Saldo = dtContaRecebida.Rows(0)("Recebido").ToString()
                            ' Origem1 and Origem2 are carried over unchanged from the receipt, and
                            ' Origem2 is also appended to the note text.
                            _Areceber.Origem1 = dtContaRecebida.Rows(0)("Origem1").ToString()
                            _Areceber.Origem2 = dtContaRecebida.Rows(0)("Origem2").ToString()
                            _Areceber.Obs1 = "LANÇAMENTO REALIZADO POR MEIO DE ESTORNO DE RECEBIMENTO. " &
                                dtContaRecebida.Rows(0)("Origem2").ToString()
                        Else
                            ' se Já existe o contas a receber então vamos pegar o ID e alterar o saldo
                            _Areceber.ID = Val(dtAreceber.Rows(0)("ID").ToString())
                            ' In the update branch only these fields are set, and the rest of
                            ' _Areceber keeps the values of a new AReceber. What AlterarAReceber
                            ' writes from them is decided inside that business object.
                            _Areceber.CCliFor = Val(dtAreceber.Rows(0)("CCLifor").ToString())
                            _Areceber.Doc = dtAreceber.Rows(0)("DOc").ToString()
                            ' Adds the received amount back onto the open balance. Example:
                            ' Recebido 150.00 plus an existing Saldo of 50.00 gives a Saldo of
                            ' 200.00. CDbl parses with the current culture, so both fields must be
                            ' text in the format that culture reads.
                            _Areceber.Saldo = CDbl(dtContaRecebida.Rows(0)("Recebido").ToString()) + CDbl(dtAreceber.Rows(0)("Saldo").ToString())
                            ' The new note is appended after the existing Obs1 on a new line, so
                            ' repeated reversals against the same document add one line each.
                            _Areceber.Obs1 = dtAreceber.Rows(0)("Obs1").ToString() +
                                vbNewLine & "LANÇAMENTO REALIZADO POR MEIO DE ESTORNO DE RECEBIMENTO. " &
                                dtContaRecebida.Rows(0)("Origem2").ToString()
                        End If

                        ' adicionar o contas a receber de volta... para ir pagar...
                        ' inserindo no contas a receber
                        Dim DR_Areceber As DataTable

                        ' jaExiste selects insert or update, and either way _retorno takes the
                        ' business object's result. A False result only shows a message, so the
                        ' movement steps below still run.
                        If jaExiste = False Then
                            _AdicionarAReceberBo = New AdicionarAReceberBo
                            _AdicionarAReceberBo._AReceber = _Areceber
                            _retorno = _AdicionarAReceberBo.AdicionarAReceber()
                            If _retorno = False Then
                                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " & dtContaRecebida.Rows(0)("DOc").ToString() & " para esta operação.",
                                                                     MetroMessageBox.enuTipoMB.DE_ERRO, MetroMessageBox.enuTipoBotao.OK_Apenas, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            Else
                                ' Audit entry. _UsuarioInclusao is the user code, user name and
                                ' today's short date passed through PreparaStringNFe. msgLog is a
                                ' pipe-separated line with the action, the user, the Windows
                                ' account name and the full timestamp, written under the LOG
                                ' folder of _pathApp.
                                _log = New KEY.LOG.KeyLog()
                                Dim _UsuarioInclusao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                                msgLog = "Incluiu Contas a Receber pelo ESTORNO do contas recebidas relacionado ao documento : " & dtContaRecebida.Rows(0)("DOc").ToString() & " com ID do contas Recebidas : " & idLinha & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName() & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                                _log.Log(_pathApp & "\LOG\", msgLog, _UsuarioInclusao)
                                _log = Nothing
                            End If
                        Else
                            ' Update path, used when the document already has an open receivable.
                            ' Its audit line differs from the insert path only in the verb.
                            _AlterouContasaReceber = New AlterarAReceberBo
                            _AlterouContasaReceber._AReceber = _Areceber
                            _retorno = _AlterouContasaReceber.AlterarAReceber()
                            If _retorno = False Then
                                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos Alterar a parcela no Contas À Receber :  " & dtContaRecebida.Rows(0)("DOc").ToString() & " para esta operação.",
                                                                     MetroMessageBox.enuTipoMB.DE_ERRO, MetroMessageBox.enuTipoBotao.OK_Apenas, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            Else
                                _log = New KEY.LOG.KeyLog()
                                Dim _UsuarioInclusao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                                msgLog = "Alterou Contas a Receber pelo ESTORNO do contas recebidas relacionado ao documento : " & dtContaRecebida.Rows(0)("DOc").ToString() & " com ID do contas Recebidas : " & idLinha & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName() & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                                _log.Log(_pathApp & "\LOG\", msgLog, _UsuarioInclusao)
                                _log = Nothing
                            End If
                        End If
                        ' DR_Areceber holds the result of every lookup that follows. Before each
                        ' new kind of movement it is disposed and replaced, while the fallback
                        ' searches within one kind reassign it directly.
                        DR_Areceber = New DataTable
                        ' LANÇAMENTO REALIZADO POR MEIO DE ESTORNO DE RECEBIMENTO
                        If diferenteData = False Then
                            If diferenteData = False Then
                                ' First cash lookup. It passes the receipt's Origem2, Doc,
                                ' Recebido and client code along with the literal "C"; all other
                                ' filters are empty, zero or Nothing.
                                _ObterRelacaoCX_Caixa = New ObterRelacaoCX_CaixaBo
                                DR_Areceber = _ObterRelacaoCX_Caixa.ObterRelacaoCX_Caixa(dtContaRecebida.Rows(0)("Origem2").ToString(),
                                                                                         dtContaRecebida.Rows(0)("Doc").ToString(),
                                                                                         Nothing, Nothing,
                                                                                         0, "", "C",
                                                                                         dtContaRecebida.Rows(0)("Recebido").ToString(),
                                                                                         Val(dtContaRecebida.Rows(0)("CClifor").ToString()),
                                                                                         "", "", 0, "", 0, 0,
                                                                                         "", 0, False, False,
                                                                                         "", Nothing, False, Nothing, Nothing, "DEmis", "", "", Nothing, True)

                                ' Only the first matching row is deleted, even if the lookup
                                ' returns several.
                                If DR_Areceber.Rows.Count > 0 Then
                                    ' excluindo o movimento Bancário gerado...
                                    _ExcluirCX_CAIXA = New ExcluirCX_CAIXABo
                                    _CX_CAIXA = New CX_CAIXA
                                    _CX_CAIXA.Id = DR_Areceber.Rows(0)("ID").ToString()
                                    _ExcluirCX_CAIXA._CX_CAIXA = _CX_CAIXA
                                    ' ExcluirCaixa is called with False. A False result throws
                                    ' ExcluirCX_CAIXAExceptions, which jumps straight to the Catch
                                    ' and skips every remaining step, including deletion of the
                                    ' receipt.
                                    _retorno = _ExcluirCX_CAIXA.ExcluirCaixa(False)
                                    If _retorno = False Then
                                        Throw New ExcluirCX_CAIXAExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine &
                                                                            "Excluir movimento de CAIXA do documento  : " & dtContaRecebida.Rows(0)("DOc").ToString())
                                    Else
                                        'GRAVA O LOG DE EXCLUSÃO
                                        _log = New KEY.LOG.KeyLog()
                                        Dim _UsuarioInclusao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" &
                                            PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                                        msgLog = "Excluiu CAIXA pelo ESTORNO do contas recebidas relacionado ao documento  : " &
                                            dtContaRecebida.Rows(0)("DOc").ToString() & " com ID do contas Recebidas : " & idLinha &
                                            "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName() & "|" &
                                            FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                                        _log.Log(_pathApp & "\LOG\", msgLog, _UsuarioInclusao)
                                        _log = Nothing
                                        ' GC.Collect runs after each successful deletion log; it
                                        ' has no effect on the data written.
                                        GC.Collect()
                                    End If
                                End If

                                ' se não achou pela data de vencimento lá vamos procurar pelo mesmo campo de documento relaconado com o origem 2 de contas recebidas 
                                If DR_Areceber.Rows.Count = 0 Then
                                    ' Runs only when the first search found nothing. It uses the
                                    ' same criteria with an empty document, so a cash entry
                                    ' recorded under Origem2 without the document number can still
                                    ' be matched.
                                    DR_Areceber = _ObterRelacaoCX_Caixa.ObterRelacaoCX_Caixa(dtContaRecebida.Rows(0)("Origem2").ToString(),
                                                                                             "", Nothing, Nothing, 0, "", "C",
                                                                                             dtContaRecebida.Rows(0)("Recebido").ToString(),
                                                                                             Val(dtContaRecebida.Rows(0)("CClifor").ToString()),
                                                                                             "", "", 0, "", 0, 0,
                                                                                             "", 0, False, False,
                                                                                             "", Nothing, False, Nothing, Nothing, "DEmis", "", "", Nothing, True)
                                    If DR_Areceber.Rows.Count > 0 Then
                                        ' excluindo o movimento Bancário gerado...
                                        _ExcluirCX_CAIXA = New ExcluirCX_CAIXABo
                                        _CX_CAIXA = New CX_CAIXA
                                        _CX_CAIXA.Id = DR_Areceber.Rows(0)("ID").ToString()
                                        _ExcluirCX_CAIXA._CX_CAIXA = _CX_CAIXA
                                        _retorno = _ExcluirCX_CAIXA.ExcluirCaixa(False)
                                        If _retorno = False Then
                                            Throw New ExcluirCX_CAIXAExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine &
                                                                                "Excluir movimento de CAIXA do documento  : " & dtContaRecebida.Rows(0)("DOc").ToString())
                                        Else
                                            'GRAVA O LOG DE EXCLUSÃO
                                            _log = New KEY.LOG.KeyLog()
                                            Dim _UsuarioInclusao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" &
                                                PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                                            msgLog = "Excluiu CAIXA pelo ESTORNO do contas recebidas relacionado ao documento  : " &
                                                dtContaRecebida.Rows(0)("DOc").ToString() & " com ID do contas Recebidas : " & idLinha &
                                                "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName() & "|" &
                                                FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                                            _log.Log(_pathApp & "\LOG\", msgLog, _UsuarioInclusao)
                                            _log = Nothing
                                            GC.Collect()
                                        End If
                                    End If
                                End If
                            End If
                            ' The cash result is disposed before the cheque lookup. This and every
                            ' later step sit inside the outer diferenteData = False block.
                            DR_Areceber.Dispose()
                            DR_Areceber = New DataTable

                            _ObterRelacaoCX_ChequeBo = New ObterRelacaoCX_ChequeBo
                            ' Cheque lookup. It passes the receipt's document, its DMov as both
                            ' range bounds with "DMov" as the field name, the client code and
                            ' Recebido.
                            DR_Areceber = _ObterRelacaoCX_ChequeBo.ObterRelacaoCX_Cheque("", "",
                                                                                         dtContaRecebida.Rows(0)("DOc").ToString(),
                                                                                         dtContaRecebida.Rows(0)("DMov").ToString(),
                                                                                         dtContaRecebida.Rows(0)("DMov").ToString(),
                                                                                         "DMov",
                                                                                         Val(dtContaRecebida.Rows(0)("CClifor").ToString()),
                                                                                         "", "",
                                                                                         dtContaRecebida.Rows(0)("Recebido").ToString(),
                                                                                         0, "", 0, "", "", 0, Nothing)
                            If DR_Areceber.Rows.Count > 0 Then
                                'excluindo o documento exato
                                _ExcluirCX_CHEQUE = New ExcluirCX_CHEQUEBo
                                _CX_CHEQUE = New CX_CHEQUE
                                ' The cheque is deleted by the ID of the first returned row.
                                _CX_CHEQUE.ID = DR_Areceber.Rows(0)("ID").ToString()
                                _ExcluirCX_CHEQUE._CX_CHEQUE = _CX_CHEQUE
                                ' A failed cheque deletion throws the same exception type used for
                                ' cash, so the Catch shows its message and no later step runs.
                                _retorno = _ExcluirCX_CHEQUE.ExcluirCaixa_Cheque()
                                If _retorno = False Then
                                    Throw New ExcluirCX_CAIXAExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine &
                                                                        "Excluir movimento de CHEQUE do documento  : " & dtContaRecebida.Rows(0)("DOc").ToString())
                                Else
                                    'GRAVA O LOG DE EXCLUSÃO
                                    _log = New KEY.LOG.KeyLog()
                                    Dim _UsuarioInclusao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" &
                                        PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                                    msgLog = "Excluiu CHEQUE pelo ESTORNO do contas recebidas relacionado ao documento  : " &
                                        dtContaRecebida.Rows(0)("DOc").ToString() & " com ID do contas Recebidas : " & idLinha &
                                        "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName() & "|" &
                                        FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                                    _log.Log(_pathApp & "\LOG\", msgLog, _UsuarioInclusao)
                                    _log = Nothing
                                    GC.Collect()
                                End If
                            End If

                            'caso tenha ocorrido pagamento parcial com cheque
                            ' o numero do cheque ficara igual ao numero do documento relacionado ao origem2 de contas a recebidas 
                            If DR_Areceber.Rows.Count = 0 Then
                                ' Fallback when no cheque matched. It searches with Origem2 in the
                                ' document position and the same DMov range, with zero for client
                                ' and value, as the note above describes for a partly paid cheque.
                                DR_Areceber = _ObterRelacaoCX_ChequeBo.ObterRelacaoCX_Cheque("", "",
                                                                                             dtContaRecebida.Rows(0)("Origem2").ToString(),
                                                                                             dtContaRecebida.Rows(0)("DMov").ToString(),
                                                                                             dtContaRecebida.Rows(0)("DMov").ToString(),
                                                                                             "DMov",
                                                                                             0, "", "", 0.0, 0, "", 0, "", "", 0, Nothing)
                                If DR_Areceber.Rows.Count > 0 Then
                                    ' excluindo o lançamento de cheque duplicado...
                                    _ExcluirCX_CHEQUE = New ExcluirCX_CHEQUEBo
                                    _CX_CHEQUE = New CX_CHEQUE
                                    _CX_CHEQUE.ID = DR_Areceber.Rows(0)("ID").ToString()
                                    _ExcluirCX_CHEQUE._CX_CHEQUE = _CX_CHEQUE
                                    _retorno = _ExcluirCX_CHEQUE.ExcluirCaixa_Cheque()
                                    If _retorno = False Then
                                        Throw New ExcluirCX_CAIXAExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine &
                                                                            "Excluir movimento de CHEQUE do documento  : " & dtContaRecebida.Rows(0)("DOc").ToString())
                                    Else
                                        'GRAVA O LOG DE EXCLUSÃO
                                        _log = New KEY.LOG.KeyLog()
                                        Dim _UsuarioInclusao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" &
                                            PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                                        msgLog = "Excluiu CHEQUE pelo ESTORNO do contas recebidas relacionado ao documento  : " &
                                            dtContaRecebida.Rows(0)("DOc").ToString() & " com ID do contas Recebidas : " & idLinha &
                                            "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName() & "|" &
                                            FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                                        _log.Log(_pathApp & "\LOG\", msgLog, _UsuarioInclusao)
                                        _log = Nothing
                                        GC.Collect()
                                    End If
                                End If
                            End If
                            ' excluindo o movimento de cartões gerado...
                            DR_Areceber.Dispose()
                            DR_Areceber = New DataTable

                            ' Card step. A new lookup is made with Origem2, Doc, Recebido and the
                            ' client code.
                            _ObterRelacaoCX_Cartao = New ObterRelacaoCX_CartaoBo
                            DR_Areceber = _ObterRelacaoCX_Cartao.ObterRelacaoCX_Cartao(dtContaRecebida.Rows(0)("Origem2").ToString(), "",
                                                                                       dtContaRecebida.Rows(0)("Doc").ToString(),
                                                                                       Nothing, Nothing, "", 0, dtContaRecebida.Rows(0)("Recebido").ToString(),
                                                                                       Nothing, Nothing, Val(dtContaRecebida.Rows(0)("CCLifor").ToString()), "", "", 0, "", 0)
                            If DR_Areceber.Rows.Count > 0 Then
                                _ExcluirCX_CARTAO = New ExcluirCX_CARTAObo
                                _CX_CARTAO = New CX_CARTAO
                                ' Unlike the other steps, the card deletion is keyed by the
                                ' receipt's document number and client code rather than by the ID
                                ' of the returned row. The lookup result only decides whether the
                                ' deletion runs.
                                _CX_CARTAO.DOC = dtContaRecebida.Rows(0)("DOc").ToString()
                                _CX_CARTAO.CCLifor = Val(dtContaRecebida.Rows(0)("CClifor").ToString())
                                _ExcluirCX_CARTAO._CX_CARTAO = _CX_CARTAO
                                _retorno = _ExcluirCX_CARTAO.ExcluirCaixa_Cartao()
                                If _retorno = False Then
                                    Throw New ExcluirCX_CAIXAExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine &
                                                                        "Excluir movimento de CARTÕES do documento  : " & dtContaRecebida.Rows(0)("DOc").ToString())
                                Else
                                    'GRAVA O LOG DE EXCLUSÃO
                                    _log = New KEY.LOG.KeyLog()
                                    Dim _UsuarioInclusao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" &
                                        PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                                    msgLog = "Excluiu VENDA NO CARTÃO pelo ESTORNO do contas recebidas relacionado ao documento  : " &
                                        dtContaRecebida.Rows(0)("DOc").ToString() & " com ID do contas Recebidas : " & idLinha &
                                        "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName() & "|" &
                                        FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                                    _log.Log(_pathApp & "\LOG\", msgLog, _UsuarioInclusao)
                                    _log = Nothing
                                    GC.Collect()
                                End If
                            End If
                            ' excluindo o movimento Bancário gerado...
                            DR_Areceber.Dispose()
                            DR_Areceber = New DataTable
                            _ObterRelacaoCX_Banco = New ObterRelacaoCX_BancoBo
                            ' First bank lookup. It passes Origem2, the document, DMov as both
                            ' range bounds on the DMov field, the literal "C", Recebido and the
                            ' client code.
                            DR_Areceber = _ObterRelacaoCX_Banco.ObterRelacaoCX_Banco(dtContaRecebida.Rows(0)("Origem2").ToString(), 0,
                                                                                     dtContaRecebida.Rows(0)("dOC").ToString(),
                                                                                     dtContaRecebida.Rows(0)("DMov").ToString(),
                                                                                     dtContaRecebida.Rows(0)("DMov").ToString(),
                                                                                     "DMov",
                                                                                     0, "", "C",
                                                                                     dtContaRecebida.Rows(0)("RECEBIDO").ToString(),
                                                                                     Val(dtContaRecebida.Rows(0)("CCLIFOR").ToString()),
                                                                                     "", 0, "", "", 0, False, "", 0, 0, "", "", "", False, "", "")
                            If DR_Areceber.Rows.Count > 0 Then
                                _ExcluirCX_Banco = New ExcluirCX_BancoBo
                                _CX_BANCO = New CX_BANCO
                                ' The row ID is read from the column named CX_BANCO.ID in the bank
                                ' result, whereas the cash, cheque and safe steps read a column
                                ' named ID.
                                _CX_BANCO.ID = DR_Areceber.Rows(0)("CX_BANCO.ID").ToString()
                                _ExcluirCX_Banco._CX_BANCO = _CX_BANCO
                                _retorno = _ExcluirCX_Banco.ExcluirCaixa_Banco()
                                If _retorno = False Then
                                    Throw New ExcluirCX_CAIXAExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine &
                                                                        "Excluir movimento de Bancário do documento  : " & dtContaRecebida.Rows(0)("DOc").ToString())
                                Else
                                    'GRAVA O LOG DE EXCLUSÃO
                                    _log = New KEY.LOG.KeyLog()
                                    Dim _UsuarioInclusao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" &
                                        PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                                    msgLog = "Excluiu MOVIMENTO BANCÁRIO pelo ESTORNO do contas recebidas relacionado ao documento  : " &
                                        dtContaRecebida.Rows(0)("DOc").ToString() & " com ID do contas Recebidas : " & idLinha & "|" & usuario.CUsuario & "-" &
                                        usuario.NUsuario & "|" & System.Environment.UserName() & "|" &
                                        FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                                    _log.Log(_pathApp & "\LOG\", msgLog, _UsuarioInclusao)
                                    _log = Nothing
                                    GC.Collect()
                                End If
                            End If

                            ' se não achou o documento como desejava então vai tentar apenas pela data do pagamento e valor o movimento bancário
                            If DR_Areceber.Rows.Count = 0 Then
                                ' Second bank attempt: the same date, value and client but no
                                ' document number. Its condition tests the table from the previous
                                ' tier, so once a tier has found and deleted a row the later tiers
                                ' are skipped.
                                DR_Areceber = _ObterRelacaoCX_Banco.ObterRelacaoCX_Banco(dtContaRecebida.Rows(0)("Origem2").ToString(),
                                                                                         0, "", dtContaRecebida.Rows(0)("DMov").ToString(),
                                                                                         dtContaRecebida.Rows(0)("DMov").ToString(),
                                                                                         "DMov",
                                                                                         0, "", "C", dtContaRecebida.Rows(0)("RECEBIDO").ToString(),
                                                                                         Val(dtContaRecebida.Rows(0)("CCLIFOR").ToString()),
                                                                                         "", 0, "", "", 0, False, "", 0, 0, "", "", "", False, "", "")
                                If DR_Areceber.Rows.Count > 0 Then
                                    _ExcluirCX_Banco = New ExcluirCX_BancoBo
                                    _CX_BANCO = New CX_BANCO
                                    _CX_BANCO.ID = DR_Areceber.Rows(0)("CX_BANCO.ID").ToString()
                                    _ExcluirCX_Banco._CX_BANCO = _CX_BANCO
                                    _retorno = _ExcluirCX_Banco.ExcluirCaixa_Banco()
                                    If _retorno = False Then
                                        Throw New ExcluirCX_CAIXAExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine &
                                                                            "Excluir movimento de Bancário do documento  : " & dtContaRecebida.Rows(0)("DOc").ToString())
                                    Else
                                        'GRAVA O LOG DE EXCLUSÃO
                                        _log = New KEY.LOG.KeyLog()
                                        Dim _UsuarioInclusao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" &
                                            PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                                        msgLog = "Excluiu MOVIMENTO BANCÁRIO pelo ESTORNO do contas recebidas relacionado ao documento  : " &
                                            dtContaRecebida.Rows(0)("DOc").ToString() & " com ID do contas Recebidas : " & idLinha & "|" & usuario.CUsuario & "-" &
                                            usuario.NUsuario & "|" & System.Environment.UserName() & "|" &
                                            FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                                        _log.Log(_pathApp & "\LOG\", msgLog, _UsuarioInclusao)
                                        _log = Nothing
                                        GC.Collect()
                                    End If
                                End If
                            End If


                            ' se não achou o documento como desejava então vai tentar apenas pela data do pagamento e valor o movimento bancário
                            ' caso tenha sido feito um pagamento Parcial com baixa parcial do documento no pgamento de contas a pagar
                            ' nos temos que diminuir apensas o valor recebido e não o valor real do docuemnto,
                            ' pois não foi gerado um lançamento de contas areceber parciais,
                            ' então tenha cuidado para saber quando restaurar parcialmente um documento e quando restaurar com parcial
                            ' aqui estamos preparados para ambos os cenários...
                            If DR_Areceber.Rows.Count = 0 Then
                                ' Third bank attempt, using only Origem2 and the DMov date, with
                                ' value and client set to zero. As the note above says, it covers
                                ' a partial payment whose bank entry does not carry the document's
                                ' value.
                                DR_Areceber = _ObterRelacaoCX_Banco.ObterRelacaoCX_Banco(dtContaRecebida.Rows(0)("Origem2").ToString(),
                                                                                         0, "", dtContaRecebida.Rows(0)("DMov").ToString(),
                                                                                         dtContaRecebida.Rows(0)("DMov").ToString(),
                                                                                         "DMov",
                                                                                         0, "", "C", 0.0,
                                                                                         0,
                                                                                         "", 0, "", "", 0, False, "", 0, 0, "", "", "", False, "", "")
                                If DR_Areceber.Rows.Count > 0 Then
                                    _ExcluirCX_Banco = New ExcluirCX_BancoBo
                                    _CX_BANCO = New CX_BANCO
                                    _CX_BANCO.ID = DR_Areceber.Rows(0)("CX_BANCO.ID").ToString()
                                    _ExcluirCX_Banco._CX_BANCO = _CX_BANCO
                                    _retorno = _ExcluirCX_Banco.ExcluirCaixa_Banco()
                                    If _retorno = False Then
                                        Throw New ExcluirCX_CAIXAExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine &
                                                                            "Excluir movimento de Bancário do documento  : " & dtContaRecebida.Rows(0)("DOc").ToString())
                                    Else
                                        'GRAVA O LOG DE EXCLUSÃO
                                        _log = New KEY.LOG.KeyLog()
                                        Dim _UsuarioInclusao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" &
                                            PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                                        msgLog = "Excluiu MOVIMENTO BANCÁRIO pelo ESTORNO do contas recebidas relacionado ao documento  : " &
                                            dtContaRecebida.Rows(0)("DOc").ToString() & " com ID do contas Recebidas : " & idLinha & "|" & usuario.CUsuario & "-" &
                                            usuario.NUsuario & "|" & System.Environment.UserName() & "|" &
                                            FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                                        _log.Log(_pathApp & "\LOG\", msgLog, _UsuarioInclusao)
                                        _log = Nothing
                                        GC.Collect()
                                    End If
                                End If
                            End If

                            ' excluindo o movimento Bancário COFRE gerado...
                            If diferenteData = False Then
                                DR_Areceber.Dispose()
                                DR_Areceber = New DataTable
                                _ObterRelacaoCX_Cofre = New ObterRelacaoCX_CofreBo
                                ' Safe lookup with Origem2, Doc, the client code, Recebido and the
                                ' literal "C".
                                DR_Areceber = _ObterRelacaoCX_Cofre.ObterRelacaoCX_Caixa_Cofre(dtContaRecebida.Rows(0)("Origem2").ToString(),
                                                                                               dtContaRecebida.Rows(0)("Doc").ToString(), Nothing, Nothing,
                                                                                               Val(dtContaRecebida.Rows(0)("CCLifor").ToString()),
                                                                                               "", Nothing, dtContaRecebida.Rows(0)("Recebido").ToString(),
                                                                                               "", 0, "C", False, 0, 0, "", 0, False)

                                If DR_Areceber.Rows.Count > 0 Then
                                    _ExcluirCX_Cofre = New ExcluirCX_CofreBo
                                    _CX_COFRE = New CX_COFRE
                                    ' CInt converts the ID text and throws if it is not numeric;
                                    ' that exception also ends in the Catch.
                                    _CX_COFRE.ID = CInt(DR_Areceber.Rows(0)("ID").ToString())
                                    _ExcluirCX_Cofre._CX_COFRE = _CX_COFRE
                                    _retorno = _ExcluirCX_Cofre.ExcluirCaixa_Cofre()
                                    If _retorno = False Then
                                        Throw New ExcluirCX_CAIXAExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine &
                                                                            "Excluir movimento de CAIXA COFRE do documento  : " & dtContaRecebida.Rows(0)("DOc").ToString())
                                    Else
                                        'GRAVA O LOG DE EXCLUSÃO
                                        _log = New KEY.LOG.KeyLog()
                                        Dim _UsuarioInclusao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" &
                                            PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                                        msgLog = "Excluiu CAIXA COFRE pelo ESTORNO do contas recebidas relacionado ao documento  : " &
                                            dtContaRecebida.Rows(0)("DOc").ToString() & " com ID do contas Recebidas : " & idLinha &
                                            "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName() & "|" &
                                        FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                                        _log.Log(_pathApp & "\LOG\", msgLog, _UsuarioInclusao)
                                        _log = Nothing
                                        GC.Collect()
                                    End If
                                End If
                            End If

                            ' Exclui o Contas Recebidas
                            _ExcluirRecebidas = New ExcluirCX_RecebidasBo
                            ' The receipt record is deleted last, only after every movement step
                            ' has finished without throwing. A failure above therefore leaves the
                            ' receipt record in place.
                            _CX_RECEBIDAS = New CX_RECEBIDAS
                            ' Uses the ID from the loaded receipt row rather than idLinha from the
                            ' grid.
                            _CX_RECEBIDAS.ID = Val(dtContaRecebida.Rows(0)("ID").ToString())
                            _ExcluirRecebidas._CX_Recebidas = _CX_RECEBIDAS
                            ' A failed receipt deletion throws ExcluirCX_RecebidasExceptions. On
                            ' success, this log line, unlike the earlier ones, leaves out the
                            ' receipt ID.
                            _retorno = _ExcluirRecebidas.ExcluirCX_Recebidas()
                            If _retorno = False Then
                                Throw New ExcluirCX_RecebidasExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine &
                                                                        "Excluir movimento de CONTAS RECEBIDAS do documento  : " & dtContaRecebida.Rows(0)("DOc").ToString())
                            Else
                                'GRAVA O LOG DE EXCLUSÃO
                                _log = New KEY.LOG.KeyLog()
                                Dim _UsuarioInclusao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" &
                                    PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                                msgLog = "Excluiu Contas Recebidas pelo ESTORNO do contas recebidas relacionado ao documento : " &
                                    dtContaRecebida.Rows(0)("DOc").ToString() & "|" & usuario.CUsuario & "-" &
                                    usuario.NUsuario & "|" & System.Environment.UserName() & "|" &
                                    FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                                _log.Log(_pathApp & "\LOG\", msgLog, _UsuarioInclusao)
                                _log = Nothing
                                GC.Collect()
                            End If
                        End If
                        ' Stops the scan once the selected row has been processed, whether or not
                        ' diferenteData skipped the deletions.
                        Exit For
                    End If
                Else
                    Exit For
                End If
            Next
        Catch ex As Exception
            ' Every exception in the scan ends here: the ones thrown on failed deletions, and any
            ' raised while reading rows or columns. Each is shown to the user with its message,
            ' and _retorno keeps the value it had when the exception occurred.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine &
                                                 "Informe ao Suporte.", MetroMessageBox.enuTipoMB.DE_ERRO, MetroMessageBox.enuTipoBotao.OK_Apenas, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Clears several form-level business-object references used by this method and forces
            ' a collection. This runs on every exit path after the confirmation loop.
            _ObterRelacaoCX_Caixa = Nothing
            _ExcluirCX_CHEQUE = Nothing
            _ExcluirCX_Cofre = Nothing
            _ExcluirCX_Banco = Nothing
            _ExcluirCX_CAIXA = Nothing
            _AdicionarAReceberBo = Nothing
            GC.Collect()
        End Try
        ' Returns the last stored result. After a failed deletion this is False; after any other
        ' exception it is whatever the last completed write left in _retorno.
        Return _retorno
    End Function

End Class
