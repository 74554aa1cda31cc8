' Turns a sales order's payment into financial records: immediate cash payments become a
' cash-register movement plus a received entry, and deferred payments become receivable titles.
' AdicionarAReceber reads the operation settings in the first row of dtCOI, the installment grid
' on oFormRecebimento, the customer, seller and location tables, and text fields on the form. It
' fills the form-level fields _CX_CAIXA, _CX_RECEBIDAS, _Areceber and _AdicionarAReceberBo, passes
' them to AdicionarMovimentoCaixa, AdicionoCX_RECEIDAS or the receivable business object, and
' clears them all in Finally. dtCOI, dtVendedor and dtPessoa need at least one row before the
' call. Failed receivables are reported in a modal box, and successful ones are written to a log
' under _pathApp.
Imports System.Data.SqlClient
Imports Solar
Imports Solar.Core
Imports Solar.Html
Imports Key.Entidades
Imports Key.DAL
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Key.EmpresaBLL
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Key.Reports
Imports Key.LOG
Imports Key.BLL


Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks one of three paths: one record per grid installment when the payment form has data, a
    ''' single cash receipt for "NC" documents or cash-only operations, or else a single receivable
    ''' for the order total.
    ''' </summary>
    Public Sub AdicionarAReceber()

        ' A new business object is made on each call and set to Nothing in Finally, so no state
        ' carries over between calls.
        _AdicionarAReceberBo = New Financeiro.BLL.AdicionarAReceberBo
        ' Set only by the receivable business object. Cash-only paths leave it False, so Finally
        ' writes no success audit line for them.
        Dim vRetornoAReceber As Boolean = False

        ' The operation must allow either deferred (AReceber) or immediate (AVista) payment. The
        ' first two branches are empty on purpose and only let execution continue.
        Try

            '***** Calcular AReceber *****

            If CBool(dtCOI.Rows(0).Item("AReceber")) Then

            ElseIf CBool(dtCOI.Rows(0).Item("AVista")) Then

            Else

                ' Neither payment flag is set, so the operation creates no financial record at
                ' all.
                Exit Sub

            End If

            ' With no account code there is nothing to post against, so the method leaves before
            ' touching the grid.
            If dtCOI.Rows(0).Item("CContaC1").ToString = "" Then

                Exit Sub

            End If

            Dim vBoolean As Boolean = True

            ' The payment form holds the installment plan chosen for this order. Each grid row
            ' becomes its own cash or receivable record.
            If oFormRecebimento.temDados = True Then


                With oFormRecebimento.dgParcelas

                    ' Rows are read in order. The first row with an empty Documento ends the loop,
                    ' so later rows are ignored even if filled.
                    For cont As Integer = 0 To .RowCount - 1


                        If Not .Rows(cont).Cells("Documento").Value.ToString = "" Then

                            ' A row whose Dias text is exactly "0" and whose Tipo is "Dinheiro"
                            ' counts as a down payment received now. The comparison is on text, so
                            ' "00" would fall to the receivable branch.
                            If .Rows(cont).Cells("Dias").Value.ToString = "0" AndAlso .Rows(cont).Cells("Tipo").Value.ToString = "Dinheiro" Then '***** ENTRADA *****'

                                _CX_CAIXA = New CX_CAIXA

                                _CX_CAIXA.Origem1 = txtDoc.Text.Trim
                                ' The customer field combines code and name. The first five
                                ' characters are the code, so for text such as "00012 CLIENT"
                                ' CCliFor is "00012".
                                _CX_CAIXA.CCliFor = Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                _CX_CAIXA.Doc = txtDoc.Text.Trim
                                ' FormatDateTime with 2 gives the short date. With 3, as used for
                                ' HMOv, it gives the long time of the current moment.
                                _CX_CAIXA.DEmis = FormatDateTime(dtEmissao.Text, 2)
                                _CX_CAIXA.Natu = "C"
                                _CX_CAIXA.Debito = 0.0
                                ' Credit and Valor both take the installment value rounded to two
                                ' decimals by FormatNumber, and Debito stays 0, so the entry is a
                                ' pure credit.
                                _CX_CAIXA.Credito = FormatNumber(.Rows(cont).Cells("Valor").Value.ToString, 2)
                                _CX_CAIXA.Valor = FormatNumber(.Rows(cont).Cells("Valor").Value.ToString, 2)
                                _CX_CAIXA.OBS = "Recebimento da parcela " & .Rows(cont).Cells("Parcela").Value.ToString & " do Documento : " & txtDoc.Text.Trim
                                _CX_CAIXA.Desab = False
                                _CX_CAIXA.SaldoDisponivelEncerramento = 0.0
                                _CX_CAIXA.SaldoTotalEncerramento = 0.0
                                _CX_CAIXA.SaldoAbertura = 0.0
                                ' New movements start with this status and zero balances. The
                                ' balance fields are left for cash closing to fill.
                                _CX_CAIXA.Status = "CONCILIAÇÃO"
                                _CX_CAIXA.CUsuario = usuario.CUsuario
                                _CX_CAIXA.Forma = "DINHEIRO"
                                _CX_CAIXA.Tipo = "CAIXA"
                                _CX_CAIXA.CDestino = Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                ' The cash register code comes from the CGru column of the seller
                                ' table's first row.
                                _CX_CAIXA.CCx = dtVendedor.Rows(0).Item("CGru")
                                _CX_CAIXA.HMOv = FormatDateTime(Date.Now, 3)
                                _CX_CAIXA.DMOv = FormatDateTime(dtEmissao.Text, 2)
                                ' The competence and due dates both take the installment's due
                                ' date, not the emission date.
                                _CX_CAIXA.DComp = FormatDateTime(.Rows(cont).Cells("Vencimento").Value, 2)
                                _CX_CAIXA.DVenc = FormatDateTime(.Rows(cont).Cells("Vencimento").Value, 2)
                                _CX_CAIXA.CCOnta = dtCOI.Rows(0).Item("CContaC1")

                                ' The cash movement is posted first, then the matching received
                                ' entry is built from the same row.
                                AdicionarMovimentoCaixa(_CX_CAIXA, False, "")

                                _CX_RECEBIDAS = New CX_RECEBIDAS

                                _CX_RECEBIDAS.Origem1 = txtDoc.Text.Trim
                                _CX_RECEBIDAS.CCliFor = Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                ' The name is read from the seventh character on, so for "00012
                                ' CLIENT" NCliFor is "CLIENT".
                                _CX_RECEBIDAS.NCliFor = Mid(txtCClifor.Text.Trim, 7, 100)
                                ' Without a customer location row, CLocal keeps whatever value the
                                ' new object starts with.
                                If dtLocalCliente.Rows.Count > 0 Then
                                    _CX_RECEBIDAS.CLocal = dtLocalCliente.Rows(0).Item("CLocal")
                                End If
                                _CX_RECEBIDAS.CConta = dtCOI.Rows(0).Item("CContaC1")
                                _CX_RECEBIDAS.TDoc = "DIN"
                                _CX_RECEBIDAS.Bco = ""
                                _CX_RECEBIDAS.DMov = FormatDateTime(dtEmissao.Text, 2)
                                _CX_RECEBIDAS.DEmis = FormatDateTime(dtEmissao.Text, 2)
                                _CX_RECEBIDAS.DVenc = FormatDateTime(.Rows(cont).Cells("Vencimento").Value, 2)
                                ' The document key joins the grid's Documento, a hyphen and the
                                ' parcel number passed through ZeroFill with width 3, so each
                                ' installment gets its own key.
                                _CX_RECEBIDAS.Doc = .Rows(cont).Cells("Documento").Value.ToString & "-" & Extencao.ExtencaoSolar.ZeroFill(.Rows(cont).Cells("Parcela").Value.ToString, 3)
                                _CX_RECEBIDAS.Valor = FormatNumber(.Rows(cont).Cells("Valor").Value.ToString, 2)
                                _CX_RECEBIDAS.Recebido = FormatNumber(.Rows(cont).Cells("Valor").Value.ToString, 2)
                                _CX_RECEBIDAS.Obs1 = "Recebimento da parcela " & .Rows(cont).Cells("Parcela").Value.ToString & " do Documento : " & txtDoc.Text.Trim
                                ' The seller code is the first five characters of the seller field
                                ' passed through PegaNUmerodeumaString.
                                _CX_RECEBIDAS.CVend = Extencao.ExtencaoSolar.PegaNUmerodeumaString(Extencao.ExtencaoSolar.Left(txtCVend.Text.ToString.Trim, 5))
                                ' An empty cost-center combo falls back to cost center 1.
                                ' Otherwise its first five characters are used.
                                If cboCCusto.Text.Trim = "" Then
                                    _CX_RECEBIDAS.CCusto = 1
                                Else
                                    _CX_RECEBIDAS.CCusto = Extencao.ExtencaoSolar.Left(cboCCusto.Text.Trim, 5)
                                End If
                                ' Both received-entry paths mark the receipt type "AV".
                                _CX_RECEBIDAS.TRcbto = "AV"
                                ' The payment plan code is the first five characters of the plan
                                ' field on the payment form, converted with CInt. Non-numeric text
                                ' there throws an exception.
                                _CX_RECEBIDAS.Forma = CInt(Extencao.ExtencaoSolar.Left(oFormRecebimento.txtCParc.Text.Trim, 5))
                                _CX_RECEBIDAS.NF = txtDoc.Text.Trim

                                ' The received entry is written right away, per installment, so
                                ' earlier rows stay recorded even if a later row fails.
                                AdicionoCX_RECEIDAS(_CX_RECEBIDAS)

                            Else  '***** AReceber *****'

                                ' Every installment that is not a cash down payment becomes a
                                ' receivable title, whether it is a card, cheque, slip or other
                                ' type.
                                _Areceber = New AReceber
                                _Areceber.Bco = ""
                                ' Customer code and name come from dtPessoa here, while the cash
                                ' branch reads them from the text field.
                                _Areceber.CCliFor = dtPessoa.Rows(0).Item("CCLifor").ToString
                                _Areceber.NCliFor = dtPessoa.Rows(0).Item("NCLifor").ToString
                                _Areceber.CCob = ""
                                _Areceber.CConta = dtCOI.Rows(0).Item("CContaC1").ToString
                                If cboCCusto.Text.Trim = "" Then
                                    _Areceber.CCusto = 1
                                Else
                                    _Areceber.CCusto = Extencao.ExtencaoSolar.Left(cboCCusto.Text.Trim, 5)
                                End If
                                _Areceber.CF = ""
                                ' Unlike the received entry, a missing location sets CLocal
                                ' explicitly to 0.
                                If dtLocalCliente.Rows.Count > 0 Then
                                    _Areceber.CLocal = dtLocalCliente.Rows(0).Item("CLocal")
                                Else
                                    _Areceber.CLocal = 0
                                End If
                                _Areceber.Doc = .Rows(cont).Cells("Documento").Value.ToString & "-" & Extencao.ExtencaoSolar.ZeroFill(.Rows(cont).Cells("Parcela").Value.ToString, 3)
                                _Areceber.CMoeda = 0
                                _Areceber.COutro = 0
                                _Areceber.CPR = ""
                                _Areceber.CVend = Extencao.ExtencaoSolar.PegaNUmerodeumaString(Extencao.ExtencaoSolar.Left(txtCVend.Text.ToString.Trim, 5))
                                _Areceber.DDesc = Nothing
                                _Areceber.DEmis = FormatDateTime(dtEmissao.Text.Trim, 2)
                                _Areceber.DMov = FormatDateTime(dtEmissao.Text.Trim, 2)
                                ' The receivable is due on the installment's own due date, and its
                                ' Saldo below starts equal to its full value.
                                _Areceber.DVenc = FormatDateTime(.Rows(cont).Cells("Vencimento").Value.ToString, 2)
                                _Areceber.Forma = CInt(Extencao.ExtencaoSolar.Left(oFormRecebimento.txtCParc.Text.Trim, 5))
                                _Areceber.iDesc = 0.0
                                _Areceber.Juro = 0.0
                                _Areceber.multa = 0.0
                                _Areceber.Valor = FormatNumber(.Rows(cont).Cells("Valor").Value.ToString, 2)
                                _Areceber.Desab = False
                                ' Maps the grid's payment type text to a document type code. Text
                                ' not listed here leaves TDoc as the new object sets it.
                                Select Case .Rows(cont).Cells("Tipo").Value.ToString
                                    Case "Dinheiro"
                                        _Areceber.TDoc = "DIN"
                                    Case "Transf.Bancária"
                                        _Areceber.TDoc = "BCO"
                                    Case "Cheque"
                                        _Areceber.TDoc = "CHQ"
                                    ' Credit and debit card installments share the same code.
                                    Case "Cartão de Crédito"
                                        _Areceber.TDoc = "CCD"
                                    Case "Cartão de Débito"
                                        _Areceber.TDoc = "CCD"
                                    Case "Boleto "
                                        _Areceber.TDoc = "BOL"
                                    Case "Crediário"
                                        _Areceber.TDoc = "CAR"
                                    Case "Duplicata"
                                        _Areceber.TDoc = "DUP"
                                    Case "Contrato"
                                        _Areceber.TDoc = "OUT"

                                End Select
                                _Areceber.Saldo = FormatNumber(.Rows(cont).Cells("Valor").Value.ToString, 2)
                                _Areceber.Origem1 = txtDoc.Text.Trim
                                _Areceber.Origem2 = ""
                                ' The order's free-text note is copied only when the notes form
                                ' reports data.
                                If oFormOBS.temDados Then
                                    _Areceber.Obs1 = txtObsDiversas_1.Text
                                Else
                                    _Areceber.Obs1 = ""
                                End If
                                _Areceber.NNumero = ""
                                _Areceber.NF = txtDoc.Text.Trim

                                ' The business object reads the title from its _AReceber field, so
                                ' that field must be set before AdicionarAReceber is called.
                                _AdicionarAReceberBo._AReceber = _Areceber
                                vRetornoAReceber = _AdicionarAReceberBo.AdicionarAReceber()
                                ' For a Boolean, Nothing is False, so this check fires when the
                                ' business object returns False. An exception goes to Catch
                                ' instead, and the loop keeps going with the next row.
                                If vRetornoAReceber = Nothing Then
                                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " & .Rows(cont).Cells("Documento").Value.ToString & "-" & .Rows(cont).Cells("Parcela").Value.ToString & " para esta operação.", 2, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()
                                End If
                            End If
                        Else
                            ' An empty Documento marks the end of the filled installments.
                            Exit For
                        End If
                    Next

                End With

            ElseIf Extencao.ExtencaoSolar.Left(txtDoc.Text.Trim, 2) = "NC" AndAlso CBool(dtCOI.Rows(0).Item("AVIsta")) Then

                '***** NCL - Ajustado para a Versão de Novembro de 2016 *****'

                _CX_CAIXA = New CX_CAIXA

                ' Reached when the payment form has no data, the document starts with "NC" and the
                ' operation allows cash. The whole order total becomes one cash receipt dated on
                ' the emission date.
                _CX_CAIXA.Origem1 = txtDoc.Text.Trim
                _CX_CAIXA.CCliFor = Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                _CX_CAIXA.Doc = txtDoc.Text.Trim
                _CX_CAIXA.DEmis = FormatDateTime(dtEmissao.Text, 2)
                _CX_CAIXA.Natu = "C"
                _CX_CAIXA.Debito = 0.0
                ' The amount is the order total from txtVTotal, rounded to two decimals.
                _CX_CAIXA.Credito = FormatNumber(txtVTotal.Text.ToString, 2)
                _CX_CAIXA.Valor = FormatNumber(txtVTotal.Text.ToString, 2)
                ' A single cash receipt is labelled as parcel 00.
                _CX_CAIXA.OBS = "Recebimento da parcela 00 do Documento : " & txtDoc.Text.Trim
                _CX_CAIXA.Desab = False
                _CX_CAIXA.SaldoDisponivelEncerramento = 0.0
                _CX_CAIXA.SaldoTotalEncerramento = 0.0
                _CX_CAIXA.SaldoAbertura = 0.0
                _CX_CAIXA.Status = "CONCILIAÇÃO"
                _CX_CAIXA.CUsuario = usuario.CUsuario
                _CX_CAIXA.Forma = "DINHEIRO"
                _CX_CAIXA.Tipo = "CAIXA"
                _CX_CAIXA.CDestino = Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                _CX_CAIXA.CCx = dtVendedor.Rows(0).Item("CGru")
                _CX_CAIXA.HMOv = FormatDateTime(Date.Now, 3)
                _CX_CAIXA.DMOv = FormatDateTime(dtEmissao.Text, 2)
                _CX_CAIXA.DComp = FormatDateTime(dtEmissao.Text, 2)
                _CX_CAIXA.DVenc = FormatDateTime(dtEmissao.Text, 2)
                _CX_CAIXA.CCOnta = dtCOI.Rows(0).Item("CContaC1")
                AdicionarMovimentoCaixa(_CX_CAIXA, False, "")

                _CX_RECEBIDAS = New CX_RECEBIDAS

                _CX_RECEBIDAS.Origem1 = txtDoc.Text.Trim
                _CX_RECEBIDAS.CCliFor = Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                _CX_RECEBIDAS.NCliFor = Mid(txtCClifor.Text.Trim, 7, 100)

                If dtLocalCliente.Rows.Count > 0 Then
                    _CX_RECEBIDAS.CLocal = dtLocalCliente.Rows(0).Item("CLocal")
                End If

                _CX_RECEBIDAS.CConta = dtCOI.Rows(0).Item("CContaC1")
                _CX_RECEBIDAS.TDoc = "DIN"
                _CX_RECEBIDAS.Bco = ""
                _CX_RECEBIDAS.DMov = FormatDateTime(dtEmissao.Text, 2)
                _CX_RECEBIDAS.DEmis = FormatDateTime(dtEmissao.Text, 2)
                _CX_RECEBIDAS.DVenc = FormatDateTime(dtEmissao.Text, 2)
                ' A single receipt uses the suffix "-00", while the single receivable path below
                ' uses "-01".
                _CX_RECEBIDAS.Doc = txtDoc.Text.Trim & "-00"
                _CX_RECEBIDAS.Valor = FormatNumber(txtVTotal.Text.ToString, 2)
                _CX_RECEBIDAS.Recebido = FormatNumber(txtVTotal.Text.ToString, 2)
                _CX_RECEBIDAS.Obs1 = "Recebimento da parcela 00 do Documento : " & txtDoc.Text.Trim
                _CX_RECEBIDAS.CVend = Extencao.ExtencaoSolar.PegaNUmerodeumaString(Extencao.ExtencaoSolar.Left(txtCVend.Text.ToString.Trim, 5))
                If cboCCusto.Text.Trim = "" Then
                    _CX_RECEBIDAS.CCusto = 1
                Else
                    _CX_RECEBIDAS.CCusto = Extencao.ExtencaoSolar.Left(cboCCusto.Text.Trim, 5)
                End If
                _CX_RECEBIDAS.TRcbto = "AV"
                ' Without installment data there is no plan code to read, so a fixed code is
                ' stored.
                _CX_RECEBIDAS.Forma = "161"
                _CX_RECEBIDAS.NF = txtDoc.Text.Trim
                AdicionoCX_RECEIDAS(_CX_RECEBIDAS)
                ' Cash-only receipts make no receivable, so the success audit in Finally is
                ' skipped.
                vRetornoAReceber = False

            Else

                ' Same single cash receipt as the "NC" path, for any cash-enabled operation when
                ' the payment form has no data.
                If CBool(dtCOI.Rows(0).Item("AVista")) Then

                    _CX_CAIXA = New CX_CAIXA
                    _CX_CAIXA.Origem1 = txtDoc.Text.Trim
                    _CX_CAIXA.CCliFor = Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                    _CX_CAIXA.Doc = txtDoc.Text.Trim
                    _CX_CAIXA.DEmis = FormatDateTime(dtEmissao.Text, 2)
                    _CX_CAIXA.Natu = "C"
                    _CX_CAIXA.Debito = 0.0
                    _CX_CAIXA.Credito = FormatNumber(txtVTotal.Text.ToString, 2)
                    _CX_CAIXA.Valor = FormatNumber(txtVTotal.Text.ToString, 2)
                    _CX_CAIXA.OBS = "Recebimento da parcela 00 do Documento : " & txtDoc.Text.Trim
                    _CX_CAIXA.Desab = False
                    _CX_CAIXA.SaldoDisponivelEncerramento = 0.0
                    _CX_CAIXA.SaldoTotalEncerramento = 0.0
                    _CX_CAIXA.SaldoAbertura = 0.0
                    _CX_CAIXA.Status = "CONCILIAÇÃO"
                    _CX_CAIXA.CUsuario = usuario.CUsuario
                    _CX_CAIXA.Forma = "DINHEIRO"
                    _CX_CAIXA.Tipo = "CAIXA"
                    _CX_CAIXA.CDestino = Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                    _CX_CAIXA.CCx = dtVendedor.Rows(0).Item("CGru")
                    _CX_CAIXA.HMOv = FormatDateTime(Date.Now, 3)
                    _CX_CAIXA.DMOv = FormatDateTime(dtEmissao.Text, 2)
                    _CX_CAIXA.DComp = FormatDateTime(dtEmissao.Text, 2)
                    _CX_CAIXA.DVenc = FormatDateTime(dtEmissao.Text, 2)
                    _CX_CAIXA.CCOnta = dtCOI.Rows(0).Item("CContaC1")
                    AdicionarMovimentoCaixa(_CX_CAIXA, False, "")

                    _CX_RECEBIDAS = New CX_RECEBIDAS

                    _CX_RECEBIDAS.Origem1 = txtDoc.Text.Trim
                    _CX_RECEBIDAS.CCliFor = Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                    _CX_RECEBIDAS.NCliFor = Mid(txtCClifor.Text.Trim, 7, 100)

                    If dtLocalCliente.Rows.Count > 0 Then
                        _CX_RECEBIDAS.CLocal = dtLocalCliente.Rows(0).Item("CLocal")
                    End If

                    _CX_RECEBIDAS.CConta = dtCOI.Rows(0).Item("CContaC1")
                    _CX_RECEBIDAS.TDoc = "DIN"
                    _CX_RECEBIDAS.Bco = ""
                    _CX_RECEBIDAS.DMov = FormatDateTime(dtEmissao.Text, 2)
                    _CX_RECEBIDAS.DEmis = FormatDateTime(dtEmissao.Text, 2)
                    _CX_RECEBIDAS.DVenc = FormatDateTime(dtEmissao.Text, 2)
                    ' The received entry mirrors the cash movement: same total, emission date and
                    ' "-00" suffix.
                    _CX_RECEBIDAS.Doc = txtDoc.Text.Trim & "-00"
                    _CX_RECEBIDAS.Valor = FormatNumber(txtVTotal.Text.ToString, 2)
                    _CX_RECEBIDAS.Recebido = FormatNumber(txtVTotal.Text.ToString, 2)
                    _CX_RECEBIDAS.Obs1 = "Recebimento da parcela 00 do Documento : " & txtDoc.Text.Trim
                    _CX_RECEBIDAS.CVend = Extencao.ExtencaoSolar.PegaNUmerodeumaString(Extencao.ExtencaoSolar.Left(txtCVend.Text.ToString.Trim, 5))
                    If cboCCusto.Text.Trim = "" Then
                        _CX_RECEBIDAS.CCusto = 1
                    Else
                        _CX_RECEBIDAS.CCusto = Extencao.ExtencaoSolar.Left(cboCCusto.Text.Trim, 5)
                    End If
                    _CX_RECEBIDAS.TRcbto = "AV"
                    _CX_RECEBIDAS.Forma = "161"
                    _CX_RECEBIDAS.NF = txtDoc.Text.Trim

                    AdicionoCX_RECEIDAS(_CX_RECEBIDAS)
                    ' Kept False so that only receivable titles produce the success audit entry.
                    vRetornoAReceber = False

                Else

                    ' The operation allows only deferred payment and there is no installment plan,
                    ' so the whole total becomes one store-credit receivable.
                    _Areceber = New AReceber
                    _Areceber.Bco = ""
                    _Areceber.CCliFor = dtPessoa.Rows(0).Item("CCLifor").ToString
                    _Areceber.NCliFor = dtPessoa.Rows(0).Item("NCLifor").ToString
                    _Areceber.CCob = ""
                    _Areceber.CConta = dtCOI.Rows(0).Item("CContaC1").ToString
                    If cboCCusto.Text.Trim = "" Then
                        _Areceber.CCusto = 1
                    Else
                        _Areceber.CCusto = Extencao.ExtencaoSolar.Left(cboCCusto.Text.Trim, 5)
                    End If
                    _Areceber.CF = ""
                    If dtLocalCliente.Rows.Count > 0 Then
                        _Areceber.CLocal = dtLocalCliente.Rows(0).Item("CLocal")
                    Else
                        _Areceber.CLocal = 0
                    End If
                    ' The single title is numbered as installment 01 of the document.
                    _Areceber.Doc = txtDoc.Text.Trim & "-01"
                    _Areceber.CMoeda = 0
                    _Areceber.COutro = 0
                    _Areceber.CPR = ""
                    _Areceber.CVend = Extencao.ExtencaoSolar.PegaNUmerodeumaString(Extencao.ExtencaoSolar.Left(txtCVend.Text.ToString.Trim, 5))
                    _Areceber.DDesc = Nothing
                    _Areceber.DEmis = FormatDateTime(dtEmissao.Text.Trim, 2)
                    _Areceber.DMov = FormatDateTime(dtEmissao.Text.Trim, 2)
                    ' Due 30 days after emission. For example, an emission on 1 March gives 31
                    ' March.
                    _Areceber.DVenc = FormatDateTime(DateAdd("d", 30, dtEmissao.Text.Trim), 2)
                    If oFormRecebimento.temDados = True Then
                        _Areceber.Forma = CInt(Extencao.ExtencaoSolar.Left(oFormRecebimento.txtCParc.Text.Trim, 5))
                    Else
                        ' Default installment plan used when the payment form holds no data.
                        _Areceber.Forma = idFormaParcelamentoPadrao
                    End If
                    _Areceber.iDesc = 0.0
                    _Areceber.Juro = 0.0
                    _Areceber.multa = 0.0
                    _Areceber.Valor = FormatNumber(txtVTotal.Text.ToString.Trim, 2)
                    _Areceber.Desab = False
                    ' Always store credit, since there is no grid row to take a payment type from.
                    _Areceber.TDoc = "CAR"
                    _Areceber.Saldo = FormatNumber(txtVTotal.Text.ToString.Trim, 2)
                    _Areceber.Origem1 = txtDoc.Text.Trim
                    _Areceber.Origem2 = ""
                    If oFormOBS.temDados Then
                        _Areceber.Obs1 = txtObsDiversas_1.Text
                    Else
                        _Areceber.Obs1 = ""
                    End If

                    _Areceber.NNumero = ""
                    _Areceber.NF = txtDoc.Text.Trim

                    _AdicionarAReceberBo._AReceber = _Areceber
                    ' The result feeds both the error box below and the audit log in Finally.
                    vRetornoAReceber = _AdicionarAReceberBo.AdicionarAReceber()
                    ' Nothing is False for a Boolean, so a False return shows this message with
                    ' the bare document number.
                    If vRetornoAReceber = Nothing Then
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " & txtDoc.Text.Trim & " para esta operação.", 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If
                End If
            End If

        Catch ex As AdicionarAReceberExceptions

            ' Only the receivable business object's own exception type is caught. Any other
            ' exception goes to the caller after Finally runs.
            _log = New KeyLog
            Dim local As String = "Erros View.Fiscal_Fatura"
            ' The log text holds the message, stack trace, application user, operating-system user
            ' and the general date-time, separated by pipes.
            msgLog = "Erro Origem AdicionaAReceber" & vbCrLf & ex.Message & vbCrLf & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, 0)
            ' Written under the LOG folder of the application path, with "Erros
            ' View.Fiscal_Fatura" as the log name.
            _log.Log(_pathApp & "\LOG\", msgLog, local)
            _log = Nothing
            ' Forces a garbage collection before the error modal is shown.
            GC.Collect()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' Inside the grid loop this holds only the last receivable's result, and cash rows do
            ' not change it. So if the last receivable fails after an earlier one succeeded, no
            ' audit line is written.
            If vRetornoAReceber = True Then
                _log = New KeyLog
                ' The audit log name is built from the user code, the user name and today's short
                ' date passed through PreparaStringNFe.
                Dim local As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString, True, True)
                msgLog = "Incluiu Contas à Receber pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, 0)
                _log.Log(_pathApp & "\LOG\", msgLog, local)
                _log = Nothing
            End If
            ' These are form-level fields shared with other methods. Clearing them here means no
            ' caller can read the last records built by this method after it returns.
            _CX_CAIXA = Nothing
            _Areceber = Nothing
            _CX_RECEBIDAS = Nothing
            _AdicionarAReceberBo = Nothing
            ' Cleared here even though this method never sets it.
            _Atualizar_AlterarEstoqueProduto = Nothing
            ' Runs on every exit, including the early Exit Sub paths inside Try, forcing a garbage
            ' collection after each call.
            GC.Collect()

        End Try

    End Sub

End Class
