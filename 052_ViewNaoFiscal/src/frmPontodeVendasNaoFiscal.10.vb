' Posts the money side of a finished non-fiscal sale. Amounts taken now become cash-box movements,
' each paired with a receipt record, and amounts still owed become accounts-receivable entries.
' Which records are written depends on the operation flags in dtCoi and on what the payment form
' oFormRecebimento holds. There are three paths: installments read from the parcel grid, one entry
' for the whole txtVTotal, or a split across cash, credit card, debit card and other forms. Every
' path reads form state (dtPessoa, dtLocalCliente, dtVendedor, dtEmissao, txtDoc, usuario) and
' fills the form-level fields _CX_CAIXA, _CX_RECEBIDAS and _AReceber, which the Finally block
' clears.
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Vendas.BLL
Imports Loguin.Entidades
Imports ChamaBoleto.BLL
Imports EmailUnidanfe.BLL
Imports View.Fiscal
Imports System.Drawing.Printing
Imports Solar.Core
Imports Key.Entidades
Imports Solar.Boleto
Imports View.RelVendas
Imports RPT.Vendas.Generic
Imports Key.EmpresaBLL
Imports Key.BLL
Imports System.Windows
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Key.LOG
Partial Public Class frmPontodeVendasNaoFiscal

    ''' <summary>
    ''' Builds and saves the financial records for the document in txtDoc. It needs dtCoi and
    ''' dtVendedor to hold at least one row, because their Rows(0) is read without a count check.
    ''' Only AdicionarAReceberExceptions is caught here, so any other exception leaves this method
    ''' after the Finally block has run.
    ''' </summary>
    Sub AdicionarAReceber()
        ' Holds the result of the most recent AdicionarAReceber call. The Finally block writes the
        ' log only when it is True, so cash-only paths, which never set it to True, produce no log
        ' entry.
        Dim ok As Boolean = False
        Try
            ' Nothing is posted unless the operation is marked as receivable or as paid on the
            ' spot. When both flags are False the method only runs its Finally cleanup.
            If CBool(dtCoi.Rows(0).Item("AReceber")) OrElse CBool(dtCoi.Rows(0).Item("AVista")) Then
                ' Every record built below takes its account from CContaC1, so an operation with
                ' an empty account posts nothing at all.
                If dtCoi.Rows(0).Item("CContaC1").ToString <> "" Then
                    ' A single business object is created here and reused for every receivable in
                    ' the installment loop and in the single-receivable case. The split-payment
                    ' path creates a fresh one for each portion instead.
                    _AdicionarAReceberBo = New AdicionarAReceberBo
                    ' The operation's parcel table chooses the path. With rows, the sale is
                    ' settled through installments or as one total; with no rows, the separate
                    ' amounts typed into the payment form are posted.
                    If oFormRecebimento.dtParcelarOperacao.Rows.Count > 0 Then
                        ' When the installment screen has data, each grid row becomes either a
                        ' cash entry or a receivable. When it has none, the whole txtVTotal is
                        ' posted as a single entry.
                        If oFormRecebimento.oFormParcelas.temDados = True Then
                            With oFormRecebimento.oFormParcelas.dgParcelas
                                ' Walks the installment grid from the top. A row with an empty
                                ' Documento ends the walk, so any rows after the first blank one
                                ' are never posted.
                                For i = 0 To .RowCount - 1
                                    If .Rows(i).Cells("Documento").Value.ToString <> "" Then
                                        ' Only an installment due in zero days and paid in cash
                                        ' counts as money received now. Any other combination,
                                        ' including cash due later, becomes an accounts-receivable
                                        ' entry.
                                        If .Rows(i).Cells("Dias").Value.ToString = "0" AndAlso .Rows(i).Cells("Tipo").Value.ToString = "Dinheiro" Then
                                            ' The cash-box movement for this installment is a
                                            ' credit (Natu "C", Debito 0) for the row's Valor. It
                                            ' is stamped with the current time and the sale's
                                            ' emission date.
                                            _CX_CAIXA = New Key.Entidades.CX_CAIXA
                                            _CX_CAIXA.Origem1 = txtDoc.Text.Trim
                                            ' With no identified client, the movement is charged
                                            ' to cliPadraoCx_Venda, and the same fallback is used
                                            ' for every record in this method.
                                            If dtPessoa.Rows.Count > 0 Then
                                                _CX_CAIXA.CCliFor = CInt(dtPessoa.Rows(0).Item("CClifor").ToString)
                                            Else
                                                _CX_CAIXA.CCliFor = cliPadraoCx_Venda
                                            End If
                                            _CX_CAIXA.Doc = txtDoc.Text.Trim
                                            _CX_CAIXA.DEmis = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                            _CX_CAIXA.Natu = "C"
                                            _CX_CAIXA.Debito = 0
                                            ' FormatNumber rounds the grid value to two decimals
                                            ' as text, and CDbl turns it back into a number. For
                                            ' example, a Valor of 12.345 becomes the text 12.35
                                            ' and then the number 12.35 (decimal separator per the
                                            ' current culture). Valor on the next line receives
                                            ' that same formatted text.
                                            _CX_CAIXA.Credito = CDbl(FormatNumber(.Rows(i).Cells("Valor").Value.ToString, 2))
                                            _CX_CAIXA.Valor = FormatNumber(.Rows(i).Cells("Valor").Value.ToString, 2)
                                            ' The observation names the installment number, the
                                            ' document and any free text from txtObsDiversas, and
                                            ' it is stored in upper case.
                                            _CX_CAIXA.OBS = ("Recebimento da parcela " & .Rows(i).Cells("Parcela").Value.ToString & " do Documento : " & txtDoc.Text.Trim & " " & txtObsDiversas.Text.Trim).ToUpper
                                            _CX_CAIXA.Desab = False
                                            _CX_CAIXA.SaldoDisponivelEncerramento = 0
                                            _CX_CAIXA.SaldoTotalEncerramento = 0
                                            _CX_CAIXA.SaldoAbertura = 0
                                            _CX_CAIXA.Status = "CONCILIAÇÃO"
                                            _CX_CAIXA.CUsuario = usuario.CUsuario
                                            _CX_CAIXA.Forma = "DINHEIRO"
                                            _CX_CAIXA.Tipo = "CAIXA"
                                            ' For installment and whole-total cash entries, the
                                            ' destination is the same client as CCliFor. The
                                            ' split-payment cash entry sets it to 0 instead.
                                            _CX_CAIXA.CDestino = _CX_CAIXA.CCliFor
                                            ' The cash box comes from the first row of dtVendedor
                                            ' (column CGru), so the seller table must already be
                                            ' loaded.
                                            _CX_CAIXA.CCx = dtVendedor.Rows(0).Item("CGru")
                                            _CX_CAIXA.HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)
                                            _CX_CAIXA.DMOv = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                            ' Competence and due dates take the installment's
                                            ' Vencimento from the grid rather than the emission
                                            ' date.
                                            _CX_CAIXA.DComp = FormatDateTime(.Rows(i).Cells("Vencimento").Value, DateFormat.ShortDate)
                                            _CX_CAIXA.DVenc = FormatDateTime(.Rows(i).Cells("Vencimento").Value, DateFormat.ShortDate)
                                            _CX_CAIXA.CCOnta = dtCoi.Rows(0).Item("CContaC1")
                                            ' Saves the movement, passing False and an empty
                                            ' string as the other two arguments. Its result is not
                                            ' checked, and ok is not changed by cash postings.
                                            AdicionarMovimentoCaixa(_CX_CAIXA, False, "")
                                            ' Each cash movement gets a matching receipt record
                                            ' built from the same installment values.
                                            _CX_RECEBIDAS = New Key.Entidades.CX_RECEBIDAS
                                            _CX_RECEBIDAS.Origem1 = txtDoc.Text.Trim
                                            If dtPessoa.Rows.Count > 0 Then
                                                _CX_RECEBIDAS.CCliFor = CInt(dtPessoa.Rows(0).Item("CClifor").ToString)
                                                _CX_RECEBIDAS.NCliFor = dtPessoa.Rows(0).Item("NClifor").ToString
                                            Else
                                                _CX_RECEBIDAS.CCliFor = cliPadraoCx_Venda
                                                _CX_RECEBIDAS.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
                                            End If
                                            ' CLocal is only set when the client has a location
                                            ' row; otherwise the new entity keeps whatever default
                                            ' it starts with.
                                            If dtLocalCliente.Rows.Count > 0 Then _CX_RECEBIDAS.CLocal = dtLocalCliente.Rows(0).Item("CLocal")
                                            _CX_RECEBIDAS.CConta = dtCoi.Rows(0).Item("CContaC1")
                                            _CX_RECEBIDAS.TDoc = "DIN"
                                            _CX_RECEBIDAS.Bco = ""
                                            _CX_RECEBIDAS.DMov = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                            _CX_RECEBIDAS.DEmis = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                            _CX_RECEBIDAS.DVenc = FormatDateTime(.Rows(i).Cells("Vencimento").Value, DateFormat.ShortDate)
                                            ' The receipt key is the row's Documento, a dash, and
                                            ' the installment number passed through ZeroFill with
                                            ' width 3. This is the same form the receivable key
                                            ' uses below, which keeps both kinds of record aligned
                                            ' per installment.
                                            _CX_RECEBIDAS.Doc = .Rows(i).Cells("Documento").Value.ToString & "-" & ZeroFill(.Rows(i).Cells("Parcela").Value.ToString, 3)
                                            _CX_RECEBIDAS.Valor = FormatNumber(.Rows(i).Cells("Valor").Value.ToString, 2)
                                            _CX_RECEBIDAS.Recebido = FormatNumber(.Rows(i).Cells("Valor").Value.ToString, 2)
                                            _CX_RECEBIDAS.Obs1 = "Recebimento da parcela " & .Rows(i).Cells("Parcela").Value.ToString & " do Documento : " & txtDoc.Text.Trim & " " & txtObsDiversas.Text.Trim
                                            _CX_RECEBIDAS.CVend = usuario.CCLifor
                                            ' An empty cost-center box falls back to cost center
                                            ' 1. Otherwise the value from ExtencaoSolar.Left over
                                            ' the trimmed text and 5 is converted with CInt, which
                                            ' throws if that text is not numeric.
                                            If cboCCusto.Text.Trim = "" Then
                                                _CX_RECEBIDAS.CCusto = 1
                                            Else
                                                _CX_RECEBIDAS.CCusto = CInt(ExtencaoSolar.Left(cboCCusto.Text.Trim, 5))
                                            End If
                                            _CX_RECEBIDAS.TRcbto = "AV"
                                            ' The payment condition comes from txtCParc on the
                                            ' installment screen, read through ExtencaoSolar.Left
                                            ' and CInt in the same way as the cost center.
                                            _CX_RECEBIDAS.Forma = CInt(ExtencaoSolar.Left(oFormRecebimento.oFormParcelas.txtCParc.Text.Trim, 5))
                                            _CX_RECEBIDAS.NF = txtDoc.Text.Trim
                                            ' Saves the receipt record. No result is checked here.
                                            AdicionoCX_RECEIDAS(_CX_RECEBIDAS)
                                        Else
                                            ' Installments not paid in cash now become receivables
                                            ' that carry the grid row's amount, due date and
                                            ' document type.
                                            _AReceber = New Key.Entidades.AReceber
                                            _AReceber.Bco = ""
                                            If dtPessoa.Rows.Count > 0 Then
                                                _AReceber.CCliFor = CInt(dtPessoa.Rows(0).Item("CClifor").ToString)
                                                _AReceber.NCliFor = dtPessoa.Rows(0).Item("NClifor").ToString
                                            Else
                                                _AReceber.CCliFor = cliPadraoCx_Venda
                                                _AReceber.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
                                            End If
                                            _AReceber.CCob = ""
                                            _AReceber.CConta = dtCoi.Rows(0).Item("CContaC1").ToString
                                            If cboCCusto.Text.Trim = "" Then
                                                _AReceber.CCusto = 1
                                            Else
                                                _AReceber.CCusto = CInt(ExtencaoSolar.Left(cboCCusto.Text.Trim, 5))
                                            End If
                                            _AReceber.CF = ""
                                            If dtLocalCliente.Rows.Count > 0 Then
                                                _AReceber.CLocal = dtLocalCliente.Rows(0).Item("CLocal")
                                            Else
                                                ' Unlike the receipt record, the receivable gets an
                                                ' explicit location 0 when the client has no
                                                ' location row.
                                                _AReceber.CLocal = 0
                                            End If
                                            _AReceber.Doc = .Rows(i).Cells("Documento").Value.ToString & "-" & ZeroFill(.Rows(i).Cells("Parcela").Value.ToString, 3)
                                            _AReceber.CMoeda = 0
                                            _AReceber.COutro = 0
                                            _AReceber.CPR = ""
                                            _AReceber.CVend = usuario.CCLifor
                                            _AReceber.DDesc = Nothing
                                            _AReceber.DEmis = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                            _AReceber.DMov = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                            ' The due date comes from the grid's Vencimento. Its
                                            ' text is passed to FormatDateTime, so it must be a
                                            ' date the current culture can parse.
                                            _AReceber.DVenc = FormatDateTime(.Rows(i).Cells("Vencimento").Value.ToString, DateFormat.ShortDate)
                                            _AReceber.Forma = CInt(ExtencaoSolar.Left(oFormRecebimento.oFormParcelas.txtCParc.Text.Trim, 5))
                                            _AReceber.iDesc = 0
                                            _AReceber.Juro = 0
                                            _AReceber.multa = 0
                                            _AReceber.Valor = FormatNumber(.Rows(i).Cells("Valor").Value.ToString, 2)
                                            _AReceber.Desab = False
                                            ' Maps the grid's Tipo text to a document type code;
                                            ' both card kinds share CCD and Contrato is stored as
                                            ' OUT. A Tipo not listed here leaves TDoc as the new
                                            ' entity holds it.
                                            Select Case .Rows(i).Cells("Tipo").Value.ToString
                                                Case "Dinheiro" : _AReceber.TDoc = "DIN"
                                                Case "Transf.Bancária" : _AReceber.TDoc = "BCO"
                                                Case "Cheque" : _AReceber.TDoc = "CHQ"
                                                Case "Cartão de Crédito", "Cartão de Débito" : _AReceber.TDoc = "CCD"
                                                Case "Boleto " : _AReceber.TDoc = "BOL"
                                                Case "Crediário" : _AReceber.TDoc = "CAR"
                                                Case "Duplicata" : _AReceber.TDoc = "DUP"
                                                Case "Contrato" : _AReceber.TDoc = "OUT"
                                            End Select
                                            ' Saldo starts equal to Valor, because nothing of the
                                            ' installment has been paid yet.
                                            _AReceber.Saldo = FormatNumber(.Rows(i).Cells("Valor").Value.ToString, 2)
                                            _AReceber.Origem1 = txtDoc.Text.Trim
                                            _AReceber.Origem2 = ""
                                            _AReceber.Obs1 = txtObsDiversas.Text.Trim
                                            _AReceber.NNumero = ""
                                            _AReceber.NF = txtDoc.Text.Trim
                                            _AdicionarAReceberBo._AReceber = _AReceber
                                            ' The result of each insert replaces ok, so after the
                                            ' loop ok reflects only the last receivable row, not
                                            ' every row.
                                            ok = _AdicionarAReceberBo.AdicionarAReceber
                                            ' A failed insert only shows a message naming the
                                            ' document and installment; the loop goes on with the
                                            ' next row.
                                            If ok = False Then
                                                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " & .Rows(i).Cells("Documento").Value.ToString & "-" & .Rows(i).Cells("Parcela").Value.ToString & " para esta operação.", 2, 0, "", "", False, False, "")
                                                frmModalGlobal.ShowDialog()
                                            End If
                                        End If
                                    Else
                                        ' An empty Documento is treated as the end of the filled
                                        ' rows.
                                        Exit For
                                    End If
                                Next
                            End With
                        Else
                            ' The installment screen has no data. A sale paid on the spot is
                            ' posted as cash received for the whole total; otherwise one
                            ' receivable covers the whole total.
                            If CBool(dtCoi.Rows(0).Item("AVIsta")) Then
                                _CX_CAIXA = New Key.Entidades.CX_CAIXA
                                _CX_CAIXA.Origem1 = txtDoc.Text.Trim
                                If dtPessoa.Rows.Count > 0 Then
                                    _CX_CAIXA.CCliFor = CInt(dtPessoa.Rows(0).Item("CClifor").ToString)
                                Else
                                    _CX_CAIXA.CCliFor = cliPadraoCx_Venda
                                End If
                                _CX_CAIXA.Doc = txtDoc.Text.Trim
                                _CX_CAIXA.DEmis = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                _CX_CAIXA.Natu = "C"
                                _CX_CAIXA.Debito = 0
                                ' The whole sale total from txtVTotal is credited, formatted to
                                ' two decimals before CDbl, just as in the installment branch.
                                _CX_CAIXA.Credito = CDbl(FormatNumber(txtVTotal.Text.ToString, 2))
                                _CX_CAIXA.Valor = FormatNumber(txtVTotal.Text.ToString, 2)
                                ' The fixed installment number 00 marks a single payment covering
                                ' the full document.
                                _CX_CAIXA.OBS = ("Recebimento da parcela 00 do Documento : " & txtDoc.Text.Trim & " " & txtObsDiversas.Text.Trim).ToUpper
                                _CX_CAIXA.Desab = False
                                _CX_CAIXA.SaldoDisponivelEncerramento = 0
                                _CX_CAIXA.SaldoTotalEncerramento = 0
                                _CX_CAIXA.SaldoAbertura = 0
                                _CX_CAIXA.Status = "CONCILIAÇÃO"
                                _CX_CAIXA.CUsuario = usuario.CUsuario
                                _CX_CAIXA.Forma = "DINHEIRO"
                                _CX_CAIXA.Tipo = "CAIXA"
                                _CX_CAIXA.CDestino = _CX_CAIXA.CCliFor
                                _CX_CAIXA.CCx = dtVendedor.Rows(0).Item("CGru")
                                _CX_CAIXA.HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)
                                _CX_CAIXA.DMOv = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                ' With no installment grid, the emission date is used for
                                ' competence and due dates.
                                _CX_CAIXA.DComp = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                _CX_CAIXA.DVenc = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                _CX_CAIXA.CCOnta = dtCoi.Rows(0).Item("CContaC1")
                                AdicionarMovimentoCaixa(_CX_CAIXA, False, "")
                                _CX_RECEBIDAS = New Key.Entidades.CX_RECEBIDAS
                                _CX_RECEBIDAS.Origem1 = txtDoc.Text.Trim
                                If dtPessoa.Rows.Count > 0 Then
                                    _CX_RECEBIDAS.CCliFor = CInt(dtPessoa.Rows(0).Item("CClifor").ToString)
                                    _CX_RECEBIDAS.NCliFor = dtPessoa.Rows(0).Item("NClifor").ToString
                                Else
                                    _CX_RECEBIDAS.CCliFor = cliPadraoCx_Venda
                                    _CX_RECEBIDAS.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
                                End If
                                If dtLocalCliente.Rows.Count > 0 Then _CX_RECEBIDAS.CLocal = dtLocalCliente.Rows(0).Item("CLocal")
                                _CX_RECEBIDAS.CConta = dtCoi.Rows(0).Item("CContaC1")
                                _CX_RECEBIDAS.TDoc = "DIN"
                                _CX_RECEBIDAS.Bco = ""
                                _CX_RECEBIDAS.DMov = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                _CX_RECEBIDAS.DEmis = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                _CX_RECEBIDAS.DVenc = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                ' The receipt key is the document plus the suffix -00, which keeps
                                ' it apart from the -01 receivable key used when the sale is on
                                ' credit.
                                _CX_RECEBIDAS.Doc = txtDoc.Text.Trim & "-" & "00"
                                _CX_RECEBIDAS.Valor = FormatNumber(txtVTotal.Text.ToString, 2)
                                _CX_RECEBIDAS.Recebido = FormatNumber(txtVTotal.Text.ToString, 2)
                                _CX_RECEBIDAS.Obs1 = "Recebimento da parcela 00 do Documento : " & txtDoc.Text.Trim & " " & txtObsDiversas.Text.Trim
                                _CX_RECEBIDAS.CVend = usuario.CCLifor
                                If cboCCusto.Text.Trim = "" Then
                                    _CX_RECEBIDAS.CCusto = 1
                                Else
                                    _CX_RECEBIDAS.CCusto = CInt(ExtencaoSolar.Left(cboCCusto.Text.Trim, 5))
                                End If
                                _CX_RECEBIDAS.TRcbto = "AV"
                                ' The payment condition is set to the text 161 here, while the
                                ' receivable paths use the number 160.
                                _CX_RECEBIDAS.Forma = "161"
                                _CX_RECEBIDAS.NF = txtDoc.Text.Trim
                                AdicionoCX_RECEIDAS(_CX_RECEBIDAS)
                                ' Forces ok to False after a cash-only posting, so the Finally
                                ' block writes no log line for this case.
                                ok = False
                            Else
                                ' A single receivable for the whole total, keyed as document -01
                                ' and due thirty days after the emission date.
                                _AReceber = New Key.Entidades.AReceber
                                _AReceber.Bco = ""
                                If dtPessoa.Rows.Count > 0 Then
                                    _AReceber.CCliFor = CInt(dtPessoa.Rows(0).Item("CClifor").ToString)
                                    _AReceber.NCliFor = dtPessoa.Rows(0).Item("NClifor").ToString
                                Else
                                    _AReceber.CCliFor = cliPadraoCx_Venda
                                    _AReceber.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
                                End If
                                _AReceber.CCob = ""
                                _AReceber.CConta = dtCoi.Rows(0).Item("CContaC1").ToString
                                If cboCCusto.Text.Trim = "" Then
                                    _AReceber.CCusto = 1
                                Else
                                    _AReceber.CCusto = CInt(ExtencaoSolar.Left(cboCCusto.Text.Trim, 5))
                                End If
                                _AReceber.CF = ""
                                If dtLocalCliente.Rows.Count > 0 Then
                                    _AReceber.CLocal = dtLocalCliente.Rows(0).Item("CLocal")
                                Else
                                    _AReceber.CLocal = 0
                                End If
                                _AReceber.Doc = txtDoc.Text.Trim & "-" & "01"
                                _AReceber.CMoeda = 0
                                _AReceber.COutro = 0
                                _AReceber.CPR = ""
                                _AReceber.CVend = usuario.CCLifor
                                _AReceber.DDesc = Nothing
                                _AReceber.DEmis = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                _AReceber.DMov = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                ' DateAdd with "d" and 30 adds thirty calendar days to dtEmissao
                                ' before the date is formatted.
                                _AReceber.DVenc = FormatDateTime(DateAdd("d", 30, dtEmissao), DateFormat.ShortDate)
                                ' temDados is read again here. When it is still not True, the
                                ' payment condition falls back to 160.
                                If oFormRecebimento.oFormParcelas.temDados = True Then
                                    _AReceber.Forma = CInt(ExtencaoSolar.Left(oFormRecebimento.oFormParcelas.txtCParc.Text.Trim, 5))
                                Else
                                    _AReceber.Forma = 160
                                End If
                                _AReceber.iDesc = 0
                                _AReceber.Juro = 0
                                _AReceber.multa = 0
                                ' The amount is the sale total from txtVTotal, formatted to two
                                ' decimals, and Saldo gets the same value below.
                                _AReceber.Valor = FormatNumber(txtVTotal.Text.ToString.Trim, 2)
                                _AReceber.Desab = False
                                ' The whole-total receivable is always typed CAR, whatever payment
                                ' form was chosen.
                                _AReceber.TDoc = "CAR"
                                _AReceber.Saldo = FormatNumber(txtVTotal.Text.ToString.Trim, 2)
                                _AReceber.Origem1 = txtDoc.Text.Trim
                                _AReceber.Origem2 = ""
                                _AReceber.Obs1 = txtObsDiversas.Text.Trim
                                _AReceber.NNumero = ""
                                _AReceber.NF = txtDoc.Text.Trim
                                _AdicionarAReceberBo._AReceber = _AReceber
                                ok = _AdicionarAReceberBo.AdicionarAReceber
                                If ok = False Then
                                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " & txtDoc.Text.Trim & " para esta operação.", 2, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()
                                End If
                            End If
                        End If
                    Else
                        ' The split-payment path repeats the flag and account checks and then
                        ' posts each non-zero amount from the payment form as its own record.
                        If CBool(dtCoi.Rows(0).Item("AReceber")) OrElse CBool(dtCoi.Rows(0).Item("AVista")) Then
                        If dtCoi.Rows(0).Item("CContaC1").ToString <> "" Then
                            ' The cash portion is posted only when isNumero reads a positive
                            ' amount in txtDinheiro. A blank or zero field skips the cash movement
                            ' and its receipt.
                            If isNumero(oFormRecebimento.txtDinheiro.Text.Trim) > 0 Then
                                _CX_CAIXA = New Key.Entidades.CX_CAIXA
                                _CX_CAIXA.Origem1 = txtDoc.Text.Trim
                                If dtPessoa.Rows.Count > 0 Then
                                    _CX_CAIXA.CCliFor = CInt(dtPessoa.Rows(0).Item("CClifor").ToString)
                                Else
                                    _CX_CAIXA.CCliFor = cliPadraoCx_Venda
                                End If
                                _CX_CAIXA.Doc = txtDoc.Text.Trim
                                _CX_CAIXA.DEmis = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                _CX_CAIXA.Natu = "C"
                                _CX_CAIXA.Debito = 0
                                ' The credit is the cash handed over minus the change shown in
                                ' lblTroco. For example, if isNumero reads 100 in txtDinheiro and
                                ' 15.50 in lblTroco, the box is credited 84.50.
                                _CX_CAIXA.Credito = CDbl(isNumero(oFormRecebimento.txtDinheiro.Text.Trim) - isNumero(oFormRecebimento.lblTroco.Text.Trim))
                                _CX_CAIXA.Valor = isNumero(oFormRecebimento.txtDinheiro.Text.Trim) - isNumero(oFormRecebimento.lblTroco.Text.Trim)
                                _CX_CAIXA.OBS = "Recebimento em DINHEIRO do Documento : " & txtDoc.Text.Trim & " " & txtObsDiversas.Text.Trim
                                _CX_CAIXA.Desab = False
                                _CX_CAIXA.SaldoDisponivelEncerramento = 0
                                _CX_CAIXA.SaldoTotalEncerramento = 0
                                _CX_CAIXA.SaldoAbertura = 0
                                _CX_CAIXA.Status = "CONCILIAÇÃO"
                                _CX_CAIXA.CUsuario = usuario.CUsuario
                                _CX_CAIXA.Forma = "DINHEIRO"
                                _CX_CAIXA.Tipo = "CAIXA"
                                ' In the split path the cash movement has destination 0 rather
                                ' than the client code.
                                _CX_CAIXA.CDestino = 0
                                _CX_CAIXA.CCx = dtVendedor.Rows(0).Item("CGru")
                                _CX_CAIXA.HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)
                                _CX_CAIXA.DMOv = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                _CX_CAIXA.DComp = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                _CX_CAIXA.DVenc = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                _CX_CAIXA.CCOnta = dtCoi.Rows(0).Item("CContaC1")
                                AdicionarMovimentoCaixa(_CX_CAIXA, False, "")
                                _CX_RECEBIDAS = New Key.Entidades.CX_RECEBIDAS
                                _CX_RECEBIDAS.Origem1 = txtDoc.Text.Trim
                                If dtPessoa.Rows.Count > 0 Then
                                    _CX_RECEBIDAS.CCliFor = CInt(dtPessoa.Rows(0).Item("CClifor").ToString)
                                    _CX_RECEBIDAS.NCliFor = dtPessoa.Rows(0).Item("NClifor").ToString
                                Else
                                    _CX_RECEBIDAS.CCliFor = cliPadraoCx_Venda
                                    _CX_RECEBIDAS.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
                                End If
                                ' Replaces the name chosen just above, so every cash receipt in
                                ' the split path carries the name CONSUMIDOR while keeping the
                                ' client code.
                                _CX_RECEBIDAS.NCliFor = "CONSUMIDOR"
                                If dtLocalCliente.Rows.Count > 0 Then _CX_RECEBIDAS.CLocal = dtLocalCliente.Rows(0).Item("CLocal")
                                _CX_RECEBIDAS.CConta = dtCoi.Rows(0).Item("CContaC1")
                                _CX_RECEBIDAS.TDoc = "DIN"
                                _CX_RECEBIDAS.Bco = ""
                                _CX_RECEBIDAS.DMov = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                _CX_RECEBIDAS.DEmis = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                _CX_RECEBIDAS.DVenc = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                ' Keyed as document -00, the same suffix used for the whole-total
                                ' cash receipt.
                                _CX_RECEBIDAS.Doc = txtDoc.Text.Trim & "-" & "00"
                                _CX_RECEBIDAS.Valor = isNumero(oFormRecebimento.txtDinheiro.Text.Trim) - isNumero(oFormRecebimento.lblTroco.Text.Trim)
                                _CX_RECEBIDAS.Recebido = isNumero(oFormRecebimento.txtDinheiro.Text.Trim) - isNumero(oFormRecebimento.lblTroco.Text.Trim)
                                _CX_RECEBIDAS.Obs1 = "Recebimento em DINHEIRO do Documento : " & txtDoc.Text.Trim & " " & txtObsDiversas.Text.Trim
                                _CX_RECEBIDAS.CVend = usuario.CCLifor
                                If cboCCusto.Text.Trim = "" Then
                                    _CX_RECEBIDAS.CCusto = 1
                                Else
                                    _CX_RECEBIDAS.CCusto = CInt(ExtencaoSolar.Left(cboCCusto.Text.Trim, 5))
                                End If
                                _CX_RECEBIDAS.TRcbto = "AV"
                                ' The payment condition for the split cash receipt is the text
                                ' 160.
                                _CX_RECEBIDAS.Forma = "160"
                                _CX_RECEBIDAS.NF = txtDoc.Text.Trim
                                AdicionoCX_RECEIDAS(_CX_RECEBIDAS)
                            End If
                            ' A positive credit-card amount becomes a receivable keyed document
                            ' -CC, typed CCC and due thirty days after emission.
                            If isNumero(oFormRecebimento.txtCCredito.Text.Trim) > 0 Then
                                _AReceber = New Key.Entidades.AReceber
                                _AReceber.Bco = ""
                                If dtPessoa.Rows.Count > 0 Then
                                    _AReceber.CCliFor = CInt(dtPessoa.Rows(0).Item("CClifor").ToString)
                                    _AReceber.NCliFor = dtPessoa.Rows(0).Item("NClifor").ToString
                                Else
                                    _AReceber.CCliFor = cliPadraoCx_Venda
                                    _AReceber.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
                                End If
                                _AReceber.CCob = ""
                                _AReceber.CConta = dtCoi.Rows(0).Item("CContaC1").ToString
                                If cboCCusto.Text.Trim = "" Then
                                    _AReceber.CCusto = 1
                                Else
                                    _AReceber.CCusto = CInt(ExtencaoSolar.Left(cboCCusto.Text.Trim, 5))
                                End If
                                If dtLocalCliente.Rows.Count > 0 Then _AReceber.CLocal = dtLocalCliente.Rows(0).Item("CLocal")
                                _AReceber.Doc = txtDoc.Text.Trim & "-" & "CC"
                                _AReceber.CMoeda = 0
                                _AReceber.COutro = 0
                                _AReceber.CPR = ""
                                _AReceber.CVend = usuario.CCLifor
                                _AReceber.DDesc = Nothing
                                _AReceber.DEmis = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                _AReceber.DMov = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                _AReceber.DVenc = FormatDateTime(DateAdd("d", 30, dtEmissao), DateFormat.ShortDate)
                                _AReceber.Forma = 160
                                _AReceber.iDesc = 0
                                _AReceber.Juro = 0
                                _AReceber.multa = 0
                                ' The amount is the credit-card field minus the change from
                                ' lblTroco. For example, 50 with a change of 0 gives 50, and Saldo
                                ' on the following line gets the same value.
                                _AReceber.Valor = isNumero(oFormRecebimento.txtCCredito.Text.Trim) - isNumero(oFormRecebimento.lblTroco.Text.Trim)
                                _AReceber.Desab = False
                                _AReceber.TDoc = "CCC"
                                _AReceber.Saldo = isNumero(oFormRecebimento.txtCCredito.Text.Trim) - isNumero(oFormRecebimento.lblTroco.Text.Trim)
                                _AReceber.Origem1 = txtDoc.Text.Trim
                                _AReceber.Origem2 = ""
                                _AReceber.Obs1 = "Recebimento no Cartão de Crédito referente ao documento. : " & txtDoc.Text.Trim & "-" & "CC" & txtObsDiversas.Text.Trim
                                _AReceber.NNumero = ""
                                _AReceber.NF = txtDoc.Text.Trim
                                ' Each split portion uses its own business object, and ok takes
                                ' the result of whichever portion was inserted last.
                                _AdicionarAReceberBo = New AdicionarAReceberBo
                                _AdicionarAReceberBo._AReceber = _AReceber
                                ok = _AdicionarAReceberBo.AdicionarAReceber
                                ' A failed insert shows a message naming the document and the -CC
                                ' suffix, and the method continues with the next portion.
                                If ok = False Then
                                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " & txtDoc.Text.Trim & "-" & "CC" & " para esta operação.", 2, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()
                                End If
                            End If
                            ' A positive debit-card amount becomes a receivable keyed document -CD
                            ' and typed CDB, built like the credit-card one.
                            If isNumero(oFormRecebimento.txtCDebito.Text.Trim) > 0 Then
                                _AReceber = New Key.Entidades.AReceber
                                _AReceber.Bco = ""
                                If dtPessoa.Rows.Count > 0 Then
                                    _AReceber.CCliFor = CInt(dtPessoa.Rows(0).Item("CClifor").ToString)
                                    _AReceber.NCliFor = dtPessoa.Rows(0).Item("NClifor").ToString
                                Else
                                    _AReceber.CCliFor = cliPadraoCx_Venda
                                    _AReceber.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
                                End If
                                _AReceber.CCob = ""
                                _AReceber.CConta = dtCoi.Rows(0).Item("CContaC1").ToString
                                If cboCCusto.Text.Trim = "" Then
                                    _AReceber.CCusto = 1
                                Else
                                    _AReceber.CCusto = CInt(ExtencaoSolar.Left(cboCCusto.Text.Trim, 5))
                                End If
                                If dtLocalCliente.Rows.Count > 0 Then _AReceber.CLocal = dtLocalCliente.Rows(0).Item("CLocal")
                                _AReceber.Doc = txtDoc.Text.Trim & "-" & "CD"
                                _AReceber.CMoeda = 0
                                _AReceber.COutro = 0
                                _AReceber.CPR = ""
                                _AReceber.CVend = usuario.CCLifor
                                _AReceber.DDesc = Nothing
                                _AReceber.DEmis = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                _AReceber.DMov = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                _AReceber.DVenc = FormatDateTime(DateAdd("d", 30, dtEmissao), DateFormat.ShortDate)
                                _AReceber.Forma = 160
                                _AReceber.iDesc = 0
                                _AReceber.Juro = 0
                                _AReceber.multa = 0
                                ' The debit amount is reduced by the same lblTroco value as the
                                ' other portions.
                                _AReceber.Valor = isNumero(oFormRecebimento.txtCDebito.Text.Trim) - isNumero(oFormRecebimento.lblTroco.Text.Trim)
                                _AReceber.Desab = False
                                _AReceber.TDoc = "CDB"
                                _AReceber.Saldo = isNumero(oFormRecebimento.txtCDebito.Text.Trim) - isNumero(oFormRecebimento.lblTroco.Text.Trim)
                                _AReceber.Origem1 = txtDoc.Text.Trim
                                _AReceber.Origem2 = ""
                                _AReceber.Obs1 = "Recebimento no Cartão de Débito referente ao documento. : " & txtDoc.Text.Trim & "-" & "CD" & txtObsDiversas.Text.Trim
                                _AReceber.NNumero = ""
                                _AReceber.NF = txtDoc.Text.Trim
                                _AdicionarAReceberBo = New AdicionarAReceberBo
                                _AdicionarAReceberBo._AReceber = _AReceber
                                ok = _AdicionarAReceberBo.AdicionarAReceber
                                If ok = False Then
                                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " & txtDoc.Text.Trim & "-" & "CD" & " para esta operação.", 2, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()
                                End If
                            End If
                            ' A positive amount in the other-forms field becomes a receivable
                            ' keyed document -OP and typed OUT, with the same due date and
                            ' condition 160.
                            If isNumero(oFormRecebimento.txtOutros.Text.Trim) > 0 Then
                                _AReceber = New Key.Entidades.AReceber
                                _AReceber.Bco = ""
                                If dtPessoa.Rows.Count > 0 Then
                                    _AReceber.CCliFor = CInt(dtPessoa.Rows(0).Item("CClifor").ToString)
                                    _AReceber.NCliFor = dtPessoa.Rows(0).Item("NClifor").ToString
                                Else
                                    _AReceber.CCliFor = cliPadraoCx_Venda
                                    _AReceber.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
                                End If
                                _AReceber.CCob = ""
                                _AReceber.CConta = dtCoi.Rows(0).Item("CContaC1").ToString
                                If cboCCusto.Text.Trim = "" Then
                                    _AReceber.CCusto = 1
                                Else
                                    _AReceber.CCusto = CInt(ExtencaoSolar.Left(cboCCusto.Text.Trim, 5))
                                End If
                                If dtLocalCliente.Rows.Count > 0 Then _AReceber.CLocal = dtLocalCliente.Rows(0).Item("CLocal")
                                _AReceber.Doc = txtDoc.Text.Trim & "-" & "OP"
                                _AReceber.CMoeda = 0
                                _AReceber.COutro = 0
                                _AReceber.CPR = ""
                                _AReceber.CVend = usuario.CCLifor
                                _AReceber.DDesc = Nothing
                                _AReceber.DEmis = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                _AReceber.DMov = FormatDateTime(dtEmissao, DateFormat.ShortDate)
                                _AReceber.DVenc = FormatDateTime(DateAdd("d", 30, dtEmissao), DateFormat.ShortDate)
                                _AReceber.Forma = 160
                                _AReceber.iDesc = 0
                                _AReceber.Juro = 0
                                _AReceber.multa = 0
                                ' The other-forms amount is also reduced by lblTroco before it is
                                ' stored as both Valor and Saldo.
                                _AReceber.Valor = isNumero(oFormRecebimento.txtOutros.Text.Trim) - isNumero(oFormRecebimento.lblTroco.Text.Trim)
                                _AReceber.Desab = False
                                _AReceber.TDoc = "OUT"
                                _AReceber.Saldo = isNumero(oFormRecebimento.txtOutros.Text.Trim) - isNumero(oFormRecebimento.lblTroco.Text.Trim)
                                _AReceber.Origem1 = txtDoc.Text.Trim
                                _AReceber.Origem2 = ""
                                _AReceber.Obs1 = "Recebimento utilizando outras formas de recebimentos referente ao documento. : " & txtDoc.Text.Trim & "-" & "OP" & txtObsDiversas.Text.Trim
                                _AReceber.NNumero = ""
                                _AReceber.NF = txtDoc.Text.Trim
                                _AdicionarAReceberBo = New AdicionarAReceberBo
                                _AdicionarAReceberBo._AReceber = _AReceber
                                ok = _AdicionarAReceberBo.AdicionarAReceber
                                If ok = False Then
                                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " & txtDoc.Text.Trim & "-" & "OP" & " para esta operação.", 2, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()
                                End If
                            End If
                        End If
                        End If
                    End If
                End If
            End If
        Catch excRec As AdicionarAReceberExceptions
            ' Shows the message carried by the receivable exception in the modal box. The Finally
            ' block still runs afterwards.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", excRec.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The log is written only when the last receivable insert succeeded; cash-only
            ' postings and failed inserts leave ok False.
            If ok = True Then
                _log = New KeyLog
                ' The log file name is built from the user code, the user name and today's short
                ' date passed through PreparaStringNFe with True and True.
                Dim caminho As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                ' Each log line holds the document, the application user, the Windows account name
                ' and the current date and time, separated by pipes.
                msgLog = "Incluiu Contas à Receber pela Operação Documento : " & Me.txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                ' Writes under the LOG folder beneath _pathApp. The logger is released right after
                ' use.
                _log.Log(_pathApp & "\LOG\", msgLog, caminho)
                _log = Nothing
            End If
            ' Clears the form-level entities used by this method on every exit, including after an
            ' error, so the next call starts with fresh objects. _Atualizar_AlterarEstoqueProduto
            ' is cleared too.
            _CX_CAIXA = Nothing
            _AReceber = Nothing
            _CX_RECEBIDAS = Nothing
            _Atualizar_AlterarEstoqueProduto = Nothing
            ' Forces a garbage collection right after the shared entity references are dropped.
            GC.Collect()
        End Try
    End Sub
End Class
