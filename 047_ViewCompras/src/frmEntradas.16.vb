' Posts the financial side of a purchase entry, either as cash-box movements with paid-account
' records or as payable (Contas a Pagar) records, chosen by the Apagar and AVista flags in the
' first row of dtCOI. When the installment form has data, each grid row up to the first blank
' Documento becomes either an immediate cash payment (zero days, Dinheiro) or a payable. Without
' installment data, the total in txtVTotal becomes one cash payment or one payable due 30 days
' after emission. Entities are built in form-level fields and handed to AdicionarMovimentoCaixa,
' AdicionoCX_PAGAS or AdicionarPagarBo, with each success logged through KeyLog. The outcome is
' left in the shared field retorno, and the Finally block clears the entity fields.
Imports Compras.BLL
Imports Loguin.Entidades
Imports System.Data.SqlClient
Imports Key.Entidades
Imports Cadastro.BLL
Imports Solar.Core
Imports Solar.Form.Base
Imports Key.LOG
Imports Key.BLL
Imports GENERIC.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Financeiro.BLL
Imports Fiscal
Imports Vendas.BLL
Imports DFe.Classes

Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads form controls, dv, dtCOI, usuario and the installment and observation forms, and
    ''' writes its result to the form-level retorno rather than returning it.
    ''' </summary>
    Public Sub AdicionarAPagar()
        ' Set when any cash payment record is saved, so that the Finally block can force retorno
        ' to True even if a later step reset or failed it.
        Dim pagamento As Boolean = False
        ' Cost centre used on every record, defaulting to 1 when the configuration view has no
        ' entry for key 215.
        Dim CCUSTO As Integer = 1

        ' Filtering the shared view dv changes it for every later reader until another filter is
        ' applied.
        filtro = "CHAVE = 215"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' The Dados text is converted implicitly to Integer outside the Try, so a non-numeric
            ' value raises out of the method before anything is posted.
            CCUSTO = dv(0).Row.Item("Dados").ToString
        End If

        ' An empty origin falls back to aOrigem, so every record below carries a non-empty Origem1
        ' whenever aOrigem has one.
        If origemEntrada = "" Then
            origemEntrada = aOrigem
        End If

        ' Cleared first, so that retorno only ends True if a save below succeeds or a cash payment
        ' was recorded.
        retorno = False


        Try
            ' Nothing is posted unless the operation is marked as payable or as cash; with both
            ' flags False the method only runs its Finally block.
            If CBool(dtCOI.Rows(0).Item("Apagar")) = True OrElse CBool(dtCOI.Rows(0).Item("AVista")) = True Then
                ' A debit account (CContaD1) is required, because every record below takes its
                ' CConta or CCOnta from it.
                If dtCOI.Rows(0)("CContaD1").ToString <> "" Then
                    _AdicionarPagarBo = New AdicionarPagarBo
                    ' Creating the installment form on demand keeps temDados readable; a freshly
                    ' created form is then used for its temDados check just like one already
                    ' filled in.
                    If oFormParcelas Is Nothing Then
                        oFormParcelas = New frmRecebimento
                    End If

                    ' With installment data each grid row is posted separately; without it the
                    ' whole txtVTotal is posted as a single parcel.
                    If oFormParcelas.temDados = True Then

                        With oFormParcelas.dgParcelas
                            ' retorno is overwritten by each row, so after the loop it reflects
                            ' only the last row processed.
                            For iLinha As Integer = 0 To .RowCount - 1
                                ' The first row with an empty Documento ends the loop, so rows
                                ' after a blank one are never posted.
                                If .Rows(iLinha).Cells("Documento").Value.ToString <> "" Then

                                    ' A row due in 0 days and paid in Dinheiro is settled on the
                                    ' spot as a cash movement plus a paid record, instead of a
                                    ' payable.
                                    If .Rows(iLinha).Cells("Dias").Value.ToString = "0" AndAlso .Rows(iLinha).Cells("Tipo").Value.ToString = "Dinheiro" Then
                                        _CX_CAIXA = New Key.Entidades.CX_CAIXA
                                        _CX_CAIXA.Origem1 = origemEntrada
                                        ' txtCClifor holds code and name together; Left 5 takes
                                        ' the code and Mid from position 7 takes the name, so
                                        ' "00012-FORNECEDOR" gives "00012" and "FORNECEDOR".
                                        _CX_CAIXA.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                        _CX_CAIXA.Doc = txtDoc.Text.Trim
                                        ' dtEmis.Text must parse as a date under the current
                                        ' culture, or CDate throws.
                                        _CX_CAIXA.DEmis = FormatDateTime(CDate(dtEmis.Text), DateFormat.ShortDate)
                                        _CX_CAIXA.Natu = "D"
                                        ' FormatNumber rounds to two decimals, so a cell value of
                                        ' 150.456 is stored as 150.46 in both Debito and Valor.
                                        _CX_CAIXA.Debito = FormatNumber(.Rows(iLinha).Cells("Valor").Value.ToString, 2)
                                        _CX_CAIXA.Credito = 0.0
                                        _CX_CAIXA.Valor = FormatNumber(.Rows(iLinha).Cells("Valor").Value.ToString, 2)
                                        _CX_CAIXA.OBS = "Pagamento da parcela " & .Rows(iLinha).Cells("Parcela").Value.ToString & " do Documento : " & txtDoc.Text.Trim
                                        _CX_CAIXA.Desab = False
                                        _CX_CAIXA.SaldoDisponivelEncerramento = 0.0
                                        _CX_CAIXA.SaldoTotalEncerramento = 0.0
                                        _CX_CAIXA.SaldoAbertura = 0.0
                                        _CX_CAIXA.Status = "CONCILIAÇÃO"
                                        _CX_CAIXA.CUsuario = CInt(usuario.CUsuario)
                                        _CX_CAIXA.Forma = "DINHEIRO"
                                        _CX_CAIXA.Tipo = "CAIXA"
                                        _CX_CAIXA.CDestino = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                        _CX_CAIXA.CCx = usuario.CCLifor
                                        _CX_CAIXA.HMOv = FormatDateTime(Now, DateFormat.LongTime)
                                        _CX_CAIXA.DMOv = FormatDateTime(CDate(dtEmis.Text), DateFormat.ShortDate)
                                        ' Both the competence and due dates of the cash movement
                                        ' come from the row's Vencimento rather than the emission
                                        ' date.
                                        _CX_CAIXA.DComp = FormatDateTime(CDate(.Rows(iLinha).Cells("Vencimento").Value), DateFormat.ShortDate)
                                        _CX_CAIXA.DVenc = FormatDateTime(CDate(.Rows(iLinha).Cells("Vencimento").Value), DateFormat.ShortDate)
                                        _CX_CAIXA.CCOnta = CInt(dtCOI.Rows(0).Item("CContaD1"))
                                        ' The cash movement is written before the paid record, and
                                        ' its result is not checked, so a failed movement still
                                        ' lets the paid record be attempted.
                                        AdicionarMovimentoCaixa(_CX_CAIXA)

                                        ' Paid-account record mirroring the cash movement, keyed
                                        ' by the plain document number without a parcel suffix.
                                        _CX_PAGAS = New Key.Entidades.CX_PAGAS
                                        _CX_PAGAS.Origem1 = origemEntrada
                                        _CX_PAGAS.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                        _CX_PAGAS.NCliFor = Mid(txtCClifor.Text.Trim, 7, 100)
                                        _CX_PAGAS.CConta = CInt(dtCOI.Rows(0).Item("CContaD1"))
                                        _CX_PAGAS.TDoc = "DIN"
                                        _CX_PAGAS.Bco = ""
                                        ' FormatDateTime with 2 is DateFormat.ShortDate, so only
                                        ' the date part of the pickers is kept.
                                        _CX_PAGAS.DMov = FormatDateTime(dtMov.Value, 2)
                                        _CX_PAGAS.DEmis = FormatDateTime(dtEmis.Value, 2)
                                        _CX_PAGAS.DVenc = FormatDateTime(CDate(.Rows(iLinha).Cells("Vencimento").Value), DateFormat.ShortDate)
                                        _CX_PAGAS.Doc = txtDoc.Text.Trim
                                        _CX_PAGAS.Valor = FormatNumber(.Rows(iLinha).Cells("Valor").Value.ToString, 2)
                                        _CX_PAGAS.Pago = FormatNumber(.Rows(iLinha).Cells("Valor").Value.ToString, 2)
                                        _CX_PAGAS.Obs1 = "Pagamos a parcela " & .Rows(iLinha).Cells("Parcela").Value.ToString & " do Documento : " & txtDoc.Text.Trim
                                        _CX_PAGAS.CVend = usuario.CCLifor
                                        _CX_PAGAS.Obs2 = ""
                                        _CX_PAGAS.CCusto = CInt(CCUSTO)
                                        _CX_PAGAS.TPgto = "AV"
                                        _CX_PAGAS.Forma = "160"
                                        ' AdicionoCX_PAGAS receives the record together with its
                                        ' document number, and its Boolean result drives both the
                                        ' log entry and the pagamento flag.
                                        retorno = AdicionoCX_PAGAS(_CX_PAGAS, _CX_PAGAS.Doc)
                                        If retorno = True Then
                                            _log = New KeyLog
                                            ' The log entry name is built from the user code, the
                                            ' user name and today's short date passed through
                                            ' PreparaStringNFe.
                                            Dim erNum As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                                            Dim mensagem As String = "Incluiu Contas Pagas pelo Documento : " & txtDoc.Text.Trim & "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                                            _log.Log(_pathApp & "\LOG\", mensagem, erNum)
                                            _log = Nothing
                                            ' Recording that a cash payment happened survives a
                                            ' later row resetting retorno to False.
                                            pagamento = True
                                        End If


                                    Else

                                        ' Any row not paid in cash on day 0 becomes a payable with
                                        ' the full row value as its open Saldo.
                                        _Apagar = New Apagar
                                        _Apagar.Bco = ""
                                        _Apagar.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                        _Apagar.NCliFor = Mid(txtCClifor.Text.Trim, 7, 100)
                                        _Apagar.CConta = CInt(dtCOI.Rows(0).Item("CContaD1").ToString)
                                        _Apagar.CCusto = CCUSTO
                                        _Apagar.COutro = 0
                                        ' Each payable document is the entry document plus the
                                        ' 1-based row number run through ZeroFill to width 3, so
                                        ' the second row of document 123 gets a suffix built from
                                        ' "2".
                                        _Apagar.Doc = txtDoc.Text.Trim & "-" & ZeroFill((iLinha + 1).ToString, 3)
                                        _Apagar.CMoeda = 0
                                        _Apagar.COutro = 0
                                        _Apagar.CVend = usuario.CCLifor
                                        _Apagar.DDesc = Nothing
                                        _Apagar.DEmis = FormatDateTime(dtEmis.Value, 2)
                                        _Apagar.DMov = FormatDateTime(dtMov.Value, 2)
                                        ' The due date comes from the row's Vencimento text, which
                                        ' must parse as a date or CDate throws.
                                        _Apagar.DVenc = FormatDateTime(CDate(.Rows(iLinha).Cells("Vencimento").Value.ToString), DateFormat.ShortDate)
                                        _Apagar.Forma = "160"
                                        _Apagar.iDesc = 0.0
                                        _Apagar.Juro = 0.0
                                        _Apagar.Multa = 0.0
                                        _Apagar.Valor = FormatNumber(.Rows(iLinha).Cells("Valor").Value.ToString, 2)
                                        _Apagar.Desab = False
                                        _Apagar.TDoc = "CAR"
                                        ' Saldo starts equal to Valor because nothing of the
                                        ' parcel has been paid yet.
                                        _Apagar.Saldo = FormatNumber(.Rows(iLinha).Cells("Valor").Value.ToString, 2)
                                        _Apagar.Origem1 = origemEntrada
                                        _Apagar.Origem2 = ""
                                        ' Creating the observation form when absent means a form
                                        ' never filled in yields an empty Obs1 through its
                                        ' temDados check.
                                        If oFormOBS Is Nothing Then
                                            oFormOBS = New frmObservacao
                                        End If

                                        If oFormOBS.temDados = True Then
                                            _Apagar.Obs1 = oFormOBS.txtObsDiversas.Text.Trim
                                        Else
                                            _Apagar.Obs1 = ""
                                        End If
                                        ' A new business object is created for every row, so no
                                        ' payable from an earlier row is carried into the next
                                        ' save.
                                        _AdicionarPagarBo = New AdicionarPagarBo
                                        _AdicionarPagarBo._APagar = _Apagar
                                        ' A False result leaves retorno False for this row and
                                        ' triggers the alert below, but the loop continues with
                                        ' the next row.
                                        retorno = _AdicionarPagarBo.AdicionarAPagar()
                                        If retorno = True Then
                                            _log = New KeyLog
                                            Dim erNum As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                                            Dim mensagem As String = "Incluiu Contas a Pagar pelo Documento : " & txtDoc.Text.Trim & "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                                            _log.Log(_pathApp & "\LOG\", mensagem, erNum)
                                            _log = Nothing
                                        End If
                                        'envia alerta
                                        If retorno = False Then
                                            ' The alert names the grid's Documento and Parcela of
                                            ' the failed row, not the generated payable document.
                                            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Pagar :  " & .Rows(iLinha).Cells("Documento").Value.ToString & "-" & .Rows(iLinha).Cells("Parcela").Value.ToString & " para esta operação.", 2, 0, "", "", False, False, "")
                                            frmModalGlobal.ShowDialog()
                                        End If

                                    End If
                                Else
                                    ' A blank Documento marks the end of the filled installments.
                                    Exit For
                                End If
                            Next


                        End With

                    Else

                        ' Both operands read the cash flag, so this branch runs exactly when
                        ' AVista is True and otherwise falls through to a single payable.
                        If CBool(dtCOI.Rows(0).Item("AVIsta")) = True OrElse CBool(dtCOI.Rows(0).Item("AVista")) = True Then

                            _CX_CAIXA = New Key.Entidades.CX_CAIXA
                            With _CX_CAIXA
                                .Origem1 = origemEntrada
                                .CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                .Doc = txtDoc.Text.Trim
                                .DEmis = FormatDateTime(CDate(dtEmis.Text), DateFormat.ShortDate)
                                .Natu = "D"
                                ' The whole entry total is posted as one cash debit, with the
                                ' parcel number fixed as 00 in the observation.
                                .Debito = FormatNumber(txtVTotal.Text.ToString, 2)
                                .Credito = 0.0
                                .Valor = FormatNumber(txtVTotal.Text.ToString, 2)
                                .OBS = "Pagamos da parcela 00 do Documento : " & txtDoc.Text.Trim
                                .Desab = False
                                .SaldoDisponivelEncerramento = 0.0
                                .SaldoTotalEncerramento = 0.0
                                .SaldoAbertura = 0.0
                                .Status = "CONCILIAÇÃO"
                                .CUsuario = CInt(usuario.CUsuario)
                                .Forma = "DINHEIRO"
                                .Tipo = "CAIXA"
                                .CDestino = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                .CCx = usuario.CCLifor
                                .HMOv = FormatDateTime(Now, DateFormat.LongTime)
                                .DMOv = FormatDateTime(CDate(dtEmis.Text), DateFormat.ShortDate)
                                ' Without installments, competence, due and movement dates all
                                ' equal the emission date, since the payment is immediate.
                                .DComp = FormatDateTime(CDate(dtEmis.Text), DateFormat.ShortDate)
                                .DVenc = FormatDateTime(CDate(dtEmis.Text), DateFormat.ShortDate)
                                .CCOnta = CInt(dtCOI.Rows(0).Item("CContaD1"))
                            End With
                            ' As in the grid path, the cash movement is saved first and its
                            ' outcome is not checked before the paid record.
                            AdicionarMovimentoCaixa(_CX_CAIXA)

                            _CX_PAGAS = New Key.Entidades.CX_PAGAS
                            With _CX_PAGAS
                                .Origem1 = origemEntrada
                                .CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                .NCliFor = Mid(txtCClifor.Text.Trim, 7, 100)
                                .CConta = CInt(dtCOI.Rows(0).Item("CContaD1").ToString)
                                .TDoc = "DIN"
                                .Bco = ""
                                .DMov = FormatDateTime(dtMov.Value, 2)
                                .DEmis = FormatDateTime(dtEmis.Value, 2)
                                ' The due date is the emission date, consistent with an immediate
                                ' cash payment.
                                .DVenc = FormatDateTime(dtEmis.Value, 2)
                                .Doc = txtDoc.Text.Trim
                                .Valor = FormatNumber(txtVTotal.Text.ToString, 2)
                                .Pago = FormatNumber(txtVTotal.Text.ToString, 2)
                                .Obs1 = "Pagamos a parcela 00 do Documento : " & txtDoc.Text.Trim
                                .CVend = usuario.CCLifor
                                .Obs2 = ""
                                .CCusto = CCUSTO
                                .TPgto = "AV"
                                .Forma = "160"
                                ' A successful save sets pagamento, which the Finally block turns
                                ' back into retorno True.
                                retorno = AdicionoCX_PAGAS(_CX_PAGAS, _CX_PAGAS.Doc)
                                If retorno = True Then
                                    _log = New KeyLog
                                    Dim erNum As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                                    Dim mensagem As String = "Incluiu Contas Pagas pelo Documento : " & txtDoc.Text.Trim & "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                                    _log.Log(_pathApp & "\LOG\", mensagem, erNum)
                                    _log = Nothing
                                    pagamento = True
                                End If
                            End With

                            ' Resetting here keeps the Finally block from writing its payables log
                            ' line for a pure cash payment; retorno is still restored to True
                            ' afterwards when pagamento was set.
                            retorno = False

                        Else
                            ' Single payable for the whole total when the operation is payable but
                            ' neither installments nor cash apply.
                            _Apagar = New Apagar
                            With _Apagar
                                .Bco = ""
                                .CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                .NCliFor = Mid(txtCClifor.Text.Trim, 7, 100)
                                .CConta = CInt(dtCOI.Rows(0).Item("CContaD1").ToString)
                                .CCusto = CCUSTO
                                .COutro = 0
                                ' The fixed suffix -001 marks this as the only parcel of the
                                ' document.
                                .Doc = txtDoc.Text.Trim & "-001"
                                .CMoeda = 0
                                .COutro = 0
                                .CVend = usuario.CCLifor
                                .DDesc = Nothing
                                .DEmis = FormatDateTime(dtEmis.Value, 2)
                                .DMov = FormatDateTime(dtMov.Value, 2)
                                ' The due date is emission plus 30 days, so an emission on the
                                ' 10th of a 31-day month falls due on the 9th of the next month.
                                .DVenc = FormatDateTime(DateAdd("d", 30, dtEmis.Text.Trim), 2)
                                .Forma = "160"
                                .iDesc = 0.0
                                .Juro = 0.0
                                .Multa = 0.0
                                .Valor = FormatNumber(txtVTotal.Text.ToString.Trim, 2)
                                .Desab = False
                                .TDoc = "CAR"
                                .Saldo = FormatNumber(txtVTotal.Text.ToString.Trim, 2)
                                .Origem1 = origemEntrada
                                .Origem2 = ""
                                ' Unlike the grid path, the observation form is not created here,
                                ' so a missing form simply yields an empty Obs1.
                                If oFormOBS IsNot Nothing Then
                                    If oFormOBS.temDados = True Then
                                        .Obs1 = oFormOBS.txtObsDiversas.Text.Trim
                                    Else
                                        .Obs1 = ""
                                    End If
                                Else
                                    .Obs1 = ""
                                End If

                            End With
                            _AdicionarPagarBo = New AdicionarPagarBo
                            _AdicionarPagarBo._APagar = _Apagar
                            ' retorno is not reset on this path, so a successful save reaches the
                            ' Finally log as well as the log just below.
                            retorno = _AdicionarPagarBo.AdicionarAPagar()
                            If retorno = True Then
                                _log = New KeyLog
                                Dim erNum As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                                Dim mensagem As String = "Incluiu Contas a Pagar pelo Documento : " & txtDoc.Text.Trim & "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                                _log.Log(_pathApp & "\LOG\", mensagem, erNum)
                                _log = Nothing
                            End If
                            'envia alerta
                            If retorno = False Then
                                ' The alert names the plain entry document, since this path has no
                                ' grid parcel.
                                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Pagar :  " & txtDoc.Text.Trim & " para esta operação.", 2, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If

                        End If
                    End If
                End If
            End If
        Catch ex As AdicionarAReceberExceptions
            ' Only AdicionarAReceberExceptions is caught; any other exception leaves the method
            ' after the Finally block has run.
            _log = New KeyLog
            Dim tipo As String = "Erros View.Compra"
            msgLog = "Erro Origem AdicionaApagar" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace & "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, tipo)
            _log = Nothing
            ' A forced collection runs after logging and before the alert, as it also does at the
            ' end of the Finally block.
            GC.Collect()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Writes a summary log line whenever retorno is still True, which after the grid loop
            ' depends on the last row only.
            If retorno = True Then
                _log = New KeyLog
                Dim erNum As String = CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu Contas à Pagar pela Operação Documento : " & txtDoc.Text & "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, erNum)
                _log = Nothing
            End If

            ' A cash payment recorded anywhere in the run makes the method report success, even if
            ' a later payable save failed.
            If pagamento = True Then
                retorno = True
            End If
            ' Clearing the shared entity fields means no later call can reuse a record built here;
            ' _Atualizar_AlterarEstoqueProduto is cleared too, though this method never sets it.
            _CX_CAIXA = Nothing
            _Apagar = Nothing
            _CX_PAGAS = Nothing
            _Atualizar_AlterarEstoqueProduto = Nothing
            GC.Collect()
        End Try

    End Sub


End Class
