' Turns the payment terms of a service order into financial records: paid-now cash parcels become
' a cash movement (CX_CAIXA) plus a received entry (CX_RECEBIDAS), and other parcels become
' receivables (AReceber) saved through AdicionarAReceberBo. Everything is read from form state:
' the first row of dtCOI gives the operation flags and account, dtPessoa the client, dtVendedor
' the cash group, dtLocalCliente the location, indexX the cost center, and oFormRecebimento the
' installment grid. The shared fields _CX_CAIXA, _CX_RECEBIDAS and _Areceber are rebuilt for each
' record and cleared in Finally.
Imports System.Data.SqlClient
Imports Solar.Core
Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports Loguin.BLL
Imports Key.EmpresaBLL
Imports View.Cadastros
Imports Extencoes_Solar.Solar.Extencao
Imports System.Resources
Imports Loguin.Entidades
Imports System.Data.OleDb
Imports ChamaBoleto.BLL
Imports System.Drawing.Imaging

Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses one of three routes. If the receipt form has installment rows, each row is posted
    ''' according to its own terms. Otherwise a document starting with "NC" on a cash operation is
    ''' posted as one cash receipt. Failing that, the operation's AVista flag picks either one cash
    ''' receipt or one single receivable due in 30 days. Only AdicionarAReceberExceptions are caught
    ''' here; any other exception runs Finally and then goes up to the caller.
    ''' </summary>
    Public Sub AdicionarAReceber()
        ' A new business object is created on every call, because Finally sets it to Nothing; its
        ' _AReceber property is loaded before each AdicionarAReceber call.
        _AdicionarAReceberBo = New Global.Financeiro.BLL.AdicionarAReceberBo()
        ' The success log in Finally depends on this flag, which keeps only the result of the last
        ' receivable saved. The cash-only routes set it back to False, so they are never logged as
        ' receivable inclusions.
        Dim retorno As Boolean = False
        Try
            ' Operations that are neither on credit nor cash produce no financial record; the
            ' whole method is then a no-op apart from Finally.
            If (CBool(dtCOI.Rows(0)("AReceber")) OrElse CBool(dtCOI.Rows(0)("AVista"))) Then
                ' Without a credit account (CContaC1) nothing is posted, since every record below
                ' copies this account.
                If Not dtCOI.Rows(0)("CContaC1").ToString() = "" Then
                    Dim AvistaSemParcelamento As Boolean = True
                    ' temDados marks that the user filled the installment grid; each row then
                    ' decides its own posting instead of the whole total.
                    If oFormRecebimento.temDados = True Then

                        With oFormRecebimento.dgParcelas
                            ' Rows are read top to bottom. Filled rows must come first, because
                            ' the first row with an empty Documento ends the loop.
                            For i As Integer = 0 To .RowCount - 1
                                If Not .Rows(i).Cells("Documento").Value.ToString() = "" Then
                                    ' Only a parcel due in 0 days and paid in cash ("Dinheiro") is
                                    ' settled now. Any other combination, such as cash due in 30
                                    ' days or a card due in 0 days, goes to the receivable branch.
                                    If .Rows(i).Cells("Dias").Value.ToString() = "0" AndAlso .Rows(i).Cells("Tipo").Value.ToString() = "Dinheiro" Then

                                        ' The cash movement records money entering the till:
                                        ' nature "C", the whole value as credit, zero debit and
                                        ' zeroed balance fields, with status CONCILIAÇÃO and form
                                        ' DINHEIRO.
                                        _CX_CAIXA = New CX_CAIXA
                                        _CX_CAIXA.Origem1 = txtDoc.Text.Trim()
                                        ' The client code is the first five characters of the
                                        ' client text box; the same cut is used for CDestino and
                                        ' in the received entry.
                                        _CX_CAIXA.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5)
                                        _CX_CAIXA.Doc = txtDoc.Text.Trim()

                                        ' The emission and movement dates come from the emission
                                        ' date control, reduced to the short date format; only the
                                        ' competence and due dates come from the grid row's
                                        ' Vencimento.
                                        _CX_CAIXA.DEmis = FormatDateTime(dtEmissao.Text, DateFormat.ShortDate)


                                        _CX_CAIXA.Natu = "C"
                                        _CX_CAIXA.Debito = 0.0
                                        ' Credit and Valor both take the row value rounded to two
                                        ' decimals; for a 150.5 parcel both receive 150.50.
                                        _CX_CAIXA.Credito = FormatNumber(.Rows(i).Cells("Valor").Value.ToString(), 2)

                                        _CX_CAIXA.Valor = FormatNumber(.Rows(i).Cells("Valor").Value.ToString(), 2)
                                        _CX_CAIXA.OBS = "Recebimento da parcela " & .Rows(i).Cells("Parcela").Value.ToString() & " do Documento : " & txtDoc.Text.Trim()
                                        _CX_CAIXA.Desab = False
                                        _CX_CAIXA.SaldoDisponivelEncerramento = 0.0
                                        _CX_CAIXA.SaldoTotalEncerramento = 0.0
                                        _CX_CAIXA.SaldoAbertura = 0.0
                                        _CX_CAIXA.Status = "CONCILIAÇÃO"
                                        _CX_CAIXA.CUsuario = usuario.CUsuario
                                        _CX_CAIXA.Forma = "DINHEIRO"

                                        _CX_CAIXA.Tipo = "CAIXA"

                                        _CX_CAIXA.CDestino = ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5)
                                        ' The cash box is the CGru of the first dtVendedor row, so
                                        ' a seller row must be loaded before this runs or the
                                        ' indexer fails.
                                        _CX_CAIXA.CCx = dtVendedor.Rows(0)("CGru")
                                        ' HMOv is the only field taken from the clock; all dates
                                        ' follow the document so back-dated orders stay
                                        ' consistent.
                                        _CX_CAIXA.HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)

                                        _CX_CAIXA.DMOv = FormatDateTime(dtEmissao.Text, DateFormat.ShortDate)
                                        _CX_CAIXA.DComp = FormatDateTime(.Rows(i).Cells("Vencimento").Value, DateFormat.ShortDate)
                                        _CX_CAIXA.DVenc = FormatDateTime(.Rows(i).Cells("Vencimento").Value, DateFormat.ShortDate)
                                        _CX_CAIXA.CCOnta = dtCOI.Rows(0)("CContaC1")

                                        ' The cash movement is written before the received entry;
                                        ' both use the same document, client and value.
                                        AdicionarMovimentoCaixa(_CX_CAIXA, False, "")


                                        _CX_RECEBIDAS = New CX_RECEBIDAS
                                        _CX_RECEBIDAS.Origem1 = txtDoc.Text.Trim()
                                        _CX_RECEBIDAS.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5)
                                        ' The client name is everything from character 7 onward,
                                        ' up to 100 characters. For "00012 CLIENTE", Left 5 gives
                                        ' the code "00012" and Mid from 7 gives "CLIENTE".
                                        _CX_RECEBIDAS.NCliFor = Mid(txtCClifor.Text.Trim(), 7, 100)
                                        ' CLocal is only set when the client has a location row;
                                        ' unlike the receivable, no default of 0 is assigned here.
                                        If dtLocalCliente.Rows.Count > 0 Then
                                            _CX_RECEBIDAS.CLocal = dtLocalCliente.Rows(0)("CLocal")
                                        End If

                                        _CX_RECEBIDAS.CConta = dtCOI.Rows(0)("CContaC1")
                                        _CX_RECEBIDAS.TDoc = "DIN"
                                        _CX_RECEBIDAS.Bco = ""

                                        _CX_RECEBIDAS.DMov = FormatDateTime(dtEmissao.Text, DateFormat.ShortDate)
                                        _CX_RECEBIDAS.DEmis = FormatDateTime(dtEmissao.Text, DateFormat.ShortDate)
                                        _CX_RECEBIDAS.DVenc = FormatDateTime(.Rows(i).Cells("Vencimento").Value, DateFormat.ShortDate)

                                        ' The parcel document is the row's Documento, a hyphen,
                                        ' and the parcel number passed through ZeroFill with width
                                        ' 3, so parcels of one order get separate keys.
                                        _CX_RECEBIDAS.Doc = .Rows(i).Cells("Documento").Value.ToString() & "-" & ZeroFill(.Rows(i).Cells("Parcela").Value.ToString(), 3)

                                        _CX_RECEBIDAS.Valor = FormatNumber(.Rows(i).Cells("Valor").Value.ToString(), 2)
                                        ' Recebido equals Valor because this parcel is paid in
                                        ' full at the moment of posting.
                                        _CX_RECEBIDAS.Recebido = FormatNumber(.Rows(i).Cells("Valor").Value.ToString(), 2)


                                        _CX_RECEBIDAS.Obs1 = "Recebimento da parcela " & .Rows(i).Cells("Parcela").Value.ToString() & " do Documento : " & txtDoc.Text.Trim()

                                        ' The seller code comes from the first five characters of
                                        ' the seller box passed through PegaNUmerodeumaString.
                                        _CX_RECEBIDAS.CVend = PegaNUmerodeumaString(ExtencaoSolar.Left(txtCVend.Text.ToString().Trim(), 5))
                                        ' A non-positive indexX means no cost center was chosen,
                                        ' so cost center 1 is used. For example, indexX = 0 gives
                                        ' 1 and indexX = 4 gives 4.
                                        If indexX <= 0 Then
                                            _CX_RECEBIDAS.CCusto = 1
                                        Else
                                            _CX_RECEBIDAS.CCusto = indexX
                                        End If
                                        _CX_RECEBIDAS.TRcbto = "AV"
                                        ' The payment form is the first five characters of the
                                        ' receipt form's txtCParc field. CInt needs them to be
                                        ' numeric; a cast error here is not caught by this
                                        ' method's Catch.
                                        _CX_RECEBIDAS.Forma = CInt(ExtencaoSolar.Left(oFormRecebimento.txtCParc.Text.Trim(), 5))
                                        _CX_RECEBIDAS.NF = txtDoc.Text.Trim()
                                        AdicionoCX_RECEIDAS(_CX_RECEBIDAS)
                                    Else

                                        ' Parcels not settled now become open receivables. Client
                                        ' code and name come from dtPessoa rather than the text
                                        ' box, and the location defaults to 0 when none is loaded.
                                        _Areceber = New AReceber
                                        _Areceber.Bco = ""
                                        _Areceber.CCliFor = dtPessoa.Rows(0)("CCLifor").ToString()
                                        _Areceber.NCliFor = dtPessoa.Rows(0)("NCLifor").ToString()
                                        _Areceber.CCob = ""
                                        _Areceber.CConta = dtCOI.Rows(0)("CContaC1").ToString()
                                        If indexX <= 0 Then
                                            _Areceber.CCusto = 1
                                        Else
                                            _Areceber.CCusto = indexX
                                        End If
                                        _Areceber.CF = ""
                                        If dtLocalCliente.Rows.Count > 0 Then
                                            _Areceber.CLocal = dtLocalCliente.Rows(0)("CLocal")
                                        Else
                                            _Areceber.CLocal = 0
                                        End If

                                        _Areceber.Doc = .Rows(i).Cells("Documento").Value.ToString() & "-" & ZeroFill(.Rows(i).Cells("Parcela").Value.ToString(), 3)
                                        _Areceber.CMoeda = 0
                                        _Areceber.COutro = 0
                                        _Areceber.CPR = ""
                                        _Areceber.CVend = PegaNUmerodeumaString(ExtencaoSolar.Left(txtCVend.Text.ToString().Trim(), 5))
                                        ' No discount date, discount, interest or penalty is set
                                        ' at creation; the receivable starts with only its face
                                        ' value.
                                        _Areceber.DDesc = Nothing
                                        _Areceber.DEmis = FormatDateTime(dtEmissao.Text.Trim(), DateFormat.ShortDate)
                                        _Areceber.DMov = FormatDateTime(dtEmissao.Text.Trim(), DateFormat.ShortDate)
                                        ' The due date is taken from the grid's Vencimento, so
                                        ' each parcel keeps the date the user set in the receipt
                                        ' form.
                                        _Areceber.DVenc = FormatDateTime(.Rows(i).Cells("Vencimento").Value.ToString(), DateFormat.ShortDate)
                                        _Areceber.Forma = ExtencaoSolar.Left(oFormRecebimento.txtCParc.Text.Trim(), 5)
                                        _Areceber.iDesc = 0.0
                                        _Areceber.Juro = 0.0
                                        _Areceber.multa = 0.0
                                        _Areceber.Valor = FormatNumber(.Rows(i).Cells("Valor").Value.ToString(), 2)
                                        _Areceber.Desab = False

                                        ' Maps the grid's payment-type label to the document type
                                        ' code. Both card kinds give CCD, and Contrato gives OUT.
                                        ' A label matching no case leaves TDoc unassigned.
                                        Select Case .Rows(i).Cells("Tipo").Value.ToString()
                                            Case "Dinheiro"
                                                _Areceber.TDoc = "DIN"
                                            Case "Transf.Bancária"
                                                _Areceber.TDoc = "BCO"
                                            Case "Cheque"
                                                _Areceber.TDoc = "CHQ"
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

                                        ' Saldo starts equal to Valor: nothing has been paid on a
                                        ' new receivable yet.
                                        _Areceber.Saldo = FormatNumber(.Rows(i).Cells("Valor").Value.ToString(), 2)
                                        _Areceber.Origem1 = txtDoc.Text.Trim()
                                        _Areceber.Origem2 = ""
                                        ' The receivable observation is the order's free-text
                                        ' note, not the generated "Recebimento da parcela" text
                                        ' used on cash records.
                                        _Areceber.Obs1 = txtObsDiversas_1.Text.Trim()
                                        _Areceber.NNumero = ""
                                        _Areceber.NF = txtDoc.Text.Trim()

                                        _AdicionarAReceberBo._AReceber = _Areceber

                                        ' The business object receives the filled entity and
                                        ' reports success as a Boolean; failures it reports by
                                        ' exception are handled by the Catch below.
                                        retorno = _AdicionarAReceberBo.AdicionarAReceber()

                                        ' A failed parcel only shows a message. The loop goes on
                                        ' with the next row, so earlier parcels stay saved.
                                        If retorno = False Then
                                            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " & .Rows(i).Cells("Documento").Value.ToString() & "-" & .Rows(i).Cells("Parcela").Value.ToString() & " para esta operação.", MetroMessageBox.Tipo.Vermelho, 0, "", "", False, False, "")
                                            frmModalGlobal.ShowDialog()
                                        End If

                                    End If

                                Else
                                    Exit For
                                End If
                            Next

                        End With

                    Else

                        ' Without grid data, a document whose first two characters are "NC" on a
                        ' cash operation posts the whole order total as one cash receipt, parcel
                        ' "00".
                        If ExtencaoSolar.Left(txtDoc.Text.Trim(), 2) = "NC" AndAlso CBool(dtCOI.Rows(0)("AVIsta")) Then

                            _CX_CAIXA = New CX_CAIXA
                            _CX_CAIXA.Origem1 = txtDoc.Text.Trim()
                            _CX_CAIXA.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5)
                            _CX_CAIXA.Doc = txtDoc.Text.Trim()

                            _CX_CAIXA.DEmis = FormatDateTime(dtEmissao.Text, DateFormat.ShortDate)
                            _CX_CAIXA.Natu = "C"
                            _CX_CAIXA.Debito = 0.0
                            ' The total comes from txtVTotal rounded to two decimals and is used
                            ' for credit, value and the received amount alike.
                            _CX_CAIXA.Credito = FormatNumber(txtVTotal.Text.ToString(), 2)

                            _CX_CAIXA.Valor = FormatNumber(txtVTotal.Text.ToString(), 2)
                            _CX_CAIXA.OBS = "Recebimento da parcela 00 do Documento : " & txtDoc.Text.Trim()
                            _CX_CAIXA.Desab = False
                            _CX_CAIXA.SaldoDisponivelEncerramento = 0.0
                            _CX_CAIXA.SaldoTotalEncerramento = 0.0
                            _CX_CAIXA.SaldoAbertura = 0.0
                            _CX_CAIXA.Status = "CONCILIAÇÃO"
                            _CX_CAIXA.CUsuario = usuario.CUsuario
                            _CX_CAIXA.Forma = "DINHEIRO"

                            _CX_CAIXA.Tipo = "CAIXA"

                            _CX_CAIXA.CDestino = ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5)
                            _CX_CAIXA.CCx = dtVendedor.Rows(0)("CGru")
                            _CX_CAIXA.HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)

                            _CX_CAIXA.DMOv = FormatDateTime(dtEmissao.Text, DateFormat.ShortDate)
                            _CX_CAIXA.DComp = FormatDateTime(dtEmissao.Text, DateFormat.ShortDate)
                            ' With no grid there are no parcel dates, so competence and due dates
                            ' both fall on the emission date.
                            _CX_CAIXA.DVenc = FormatDateTime(dtEmissao.Text, DateFormat.ShortDate)
                            _CX_CAIXA.CCOnta = dtCOI.Rows(0)("CContaC1")

                            AdicionarMovimentoCaixa(_CX_CAIXA, False, "")


                            _CX_RECEBIDAS = New CX_RECEBIDAS
                            _CX_RECEBIDAS.Origem1 = txtDoc.Text.Trim()
                            _CX_RECEBIDAS.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5)
                            _CX_RECEBIDAS.NCliFor = Mid(txtCClifor.Text.Trim(), 7, 100)
                            If dtLocalCliente.Rows.Count > 0 Then
                                _CX_RECEBIDAS.CLocal = dtLocalCliente.Rows(0)("CLocal")
                            End If

                            _CX_RECEBIDAS.CConta = dtCOI.Rows(0)("CContaC1")
                            _CX_RECEBIDAS.TDoc = "DIN"
                            _CX_RECEBIDAS.Bco = ""

                            _CX_RECEBIDAS.DMov = FormatDateTime(dtEmissao.Text, DateFormat.ShortDate)
                            _CX_RECEBIDAS.DEmis = FormatDateTime(dtEmissao.Text, DateFormat.ShortDate)
                            _CX_RECEBIDAS.DVenc = FormatDateTime(dtEmissao.Text, DateFormat.ShortDate)

                            ' The single cash receipt uses the document number plus "-00" as its
                            ' key, matching the "parcela 00" text.
                            _CX_RECEBIDAS.Doc = txtDoc.Text.Trim() & "-00"

                            _CX_RECEBIDAS.Valor = FormatNumber(txtVTotal.Text.ToString(), 2)
                            _CX_RECEBIDAS.Recebido = FormatNumber(txtVTotal.Text.ToString(), 2)


                            _CX_RECEBIDAS.Obs1 = "Recebimento da parcela 00 do Documento : " & txtDoc.Text.Trim()

                            _CX_RECEBIDAS.CVend = PegaNUmerodeumaString(ExtencaoSolar.Left(txtCVend.Text.ToString().Trim(), 5))
                            If indexX <= 0 Then
                                _CX_RECEBIDAS.CCusto = 1
                            Else
                                _CX_RECEBIDAS.CCusto = indexX
                            End If
                            _CX_RECEBIDAS.TRcbto = "AV"
                            ' No grid selection exists on this route, so the fixed form code "161"
                            ' is written instead of the txtCParc value.
                            _CX_RECEBIDAS.Forma = "161"
                            _CX_RECEBIDAS.NF = txtDoc.Text.Trim()
                            AdicionoCX_RECEIDAS(_CX_RECEBIDAS)
                            ' Reset so Finally does not log a receivable inclusion for a cash-only
                            ' posting.
                            retorno = False
                        Else

                            ' For other documents the AVista flag alone decides: cash posts the
                            ' same single "-00" receipt as above, and credit creates one
                            ' receivable.
                            If CBool(dtCOI.Rows(0)("AVista")) Then
                                _CX_CAIXA = New CX_CAIXA
                                _CX_CAIXA.Origem1 = txtDoc.Text.Trim()
                                _CX_CAIXA.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5)
                                _CX_CAIXA.Doc = txtDoc.Text.Trim()

                                _CX_CAIXA.DEmis = FormatDateTime(dtEmissao.Text, DateFormat.ShortDate)
                                _CX_CAIXA.Natu = "C"
                                _CX_CAIXA.Debito = 0.0
                                _CX_CAIXA.Credito = FormatNumber(txtVTotal.Text.ToString(), 2)

                                _CX_CAIXA.Valor = FormatNumber(txtVTotal.Text.ToString(), 2)
                                _CX_CAIXA.OBS = "Recebimento da parcela 00 do Documento : " & txtDoc.Text.Trim()
                                _CX_CAIXA.Desab = False
                                _CX_CAIXA.SaldoDisponivelEncerramento = 0.0
                                _CX_CAIXA.SaldoTotalEncerramento = 0.0
                                _CX_CAIXA.SaldoAbertura = 0.0
                                _CX_CAIXA.Status = "CONCILIAÇÃO"
                                _CX_CAIXA.CUsuario = usuario.CUsuario
                                _CX_CAIXA.Forma = "DINHEIRO"

                                _CX_CAIXA.Tipo = "CAIXA"

                                _CX_CAIXA.CDestino = ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5)
                                _CX_CAIXA.CCx = dtVendedor.Rows(0)("CGru")
                                _CX_CAIXA.HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)

                                _CX_CAIXA.DMOv = FormatDateTime(dtEmissao.Text, DateFormat.ShortDate)
                                _CX_CAIXA.DComp = FormatDateTime(dtEmissao.Text, DateFormat.ShortDate)
                                _CX_CAIXA.DVenc = FormatDateTime(dtEmissao.Text, DateFormat.ShortDate)
                                _CX_CAIXA.CCOnta = dtCOI.Rows(0)("CContaC1")

                                AdicionarMovimentoCaixa(_CX_CAIXA, False, "")


                                _CX_RECEBIDAS = New CX_RECEBIDAS
                                _CX_RECEBIDAS.Origem1 = txtDoc.Text.Trim()
                                _CX_RECEBIDAS.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5)
                                _CX_RECEBIDAS.NCliFor = Mid(txtCClifor.Text.Trim(), 7, 100)
                                If dtLocalCliente.Rows.Count > 0 Then
                                    _CX_RECEBIDAS.CLocal = dtLocalCliente.Rows(0)("CLocal")
                                End If

                                _CX_RECEBIDAS.CConta = dtCOI.Rows(0)("CContaC1")
                                _CX_RECEBIDAS.TDoc = "DIN"
                                _CX_RECEBIDAS.Bco = ""

                                _CX_RECEBIDAS.DMov = FormatDateTime(dtEmissao.Text, DateFormat.ShortDate)
                                _CX_RECEBIDAS.DEmis = FormatDateTime(dtEmissao.Text, DateFormat.ShortDate)
                                _CX_RECEBIDAS.DVenc = FormatDateTime(dtEmissao.Text, DateFormat.ShortDate)

                                _CX_RECEBIDAS.Doc = txtDoc.Text.Trim() & "-00"

                                _CX_RECEBIDAS.Valor = FormatNumber(txtVTotal.Text.ToString(), 2)
                                _CX_RECEBIDAS.Recebido = FormatNumber(txtVTotal.Text.ToString(), 2)

                                _CX_RECEBIDAS.Obs1 = "Recebimento da parcela 00 do Documento : " & txtDoc.Text.Trim()

                                _CX_RECEBIDAS.CVend = PegaNUmerodeumaString(ExtencaoSolar.Left(txtCVend.Text.ToString().Trim(), 5))
                                If indexX <= 0 Then
                                    _CX_RECEBIDAS.CCusto = 1
                                Else
                                    _CX_RECEBIDAS.CCusto = indexX
                                End If
                                _CX_RECEBIDAS.TRcbto = "AV"
                                _CX_RECEBIDAS.Forma = "161"
                                _CX_RECEBIDAS.NF = txtDoc.Text.Trim()
                                AdicionoCX_RECEIDAS(_CX_RECEBIDAS)
                                ' As on the "NC" route, the cash receipt does not count as a
                                ' receivable for the success log.
                                retorno = False
                            Else


                                ' A credit operation without grid data becomes one receivable for
                                ' the whole total, keyed with the suffix "-01" and typed CAR.
                                _Areceber = New AReceber
                                _Areceber.Bco = ""
                                _Areceber.CCliFor = dtPessoa.Rows(0)("CCLifor").ToString()
                                _Areceber.NCliFor = dtPessoa.Rows(0)("NCLifor").ToString()
                                _Areceber.CCob = ""
                                _Areceber.CConta = dtCOI.Rows(0)("CContaC1").ToString()
                                If indexX <= 0 Then
                                    _Areceber.CCusto = 1
                                Else
                                    _Areceber.CCusto = indexX
                                End If
                                _Areceber.CF = ""
                                If dtLocalCliente.Rows.Count > 0 Then
                                    _Areceber.CLocal = dtLocalCliente.Rows(0)("CLocal")
                                Else
                                    _Areceber.CLocal = 0
                                End If

                                _Areceber.Doc = txtDoc.Text.Trim() & "-01"
                                _Areceber.CMoeda = 0
                                _Areceber.COutro = 0
                                _Areceber.CPR = ""
                                _Areceber.CVend = PegaNUmerodeumaString(ExtencaoSolar.Left(txtCVend.Text.ToString().Trim(), 5))
                                _Areceber.DDesc = Nothing
                                _Areceber.DEmis = FormatDateTime(dtEmissao.Text.Trim(), DateFormat.ShortDate)
                                _Areceber.DMov = FormatDateTime(dtEmissao.Text.Trim(), DateFormat.ShortDate)
                                ' The due date is 30 days after the emission date entered on the
                                ' form.
                                _Areceber.DVenc = FormatDateTime(DateAdd("d", 30, dtEmissao.Text.Trim()), DateFormat.ShortDate)

                                ' Uses the receipt form's payment form when it has data and
                                ' idFormaParcelamentoPadrao otherwise.
                                If oFormRecebimento.temDados = True Then
                                    _Areceber.Forma = ExtencaoSolar.Left(oFormRecebimento.txtCParc.Text.Trim(), 5)
                                Else
                                    _Areceber.Forma = idFormaParcelamentoPadrao
                                End If

                                _Areceber.iDesc = 0.0
                                _Areceber.Juro = 0.0
                                _Areceber.multa = 0.0
                                _Areceber.Valor = FormatNumber(txtVTotal.Text.ToString().Trim, 2)
                                _Areceber.Desab = False

                                _Areceber.TDoc = "CAR"
                                _Areceber.Saldo = FormatNumber(txtVTotal.Text.ToString().Trim(), 2)
                                _Areceber.Origem1 = txtDoc.Text.Trim()
                                _Areceber.Origem2 = ""
                                _Areceber.Obs1 = txtObsDiversas_1.Text.Trim()
                                _Areceber.NNumero = ""
                                _Areceber.NF = txtDoc.Text.Trim()

                                _AdicionarAReceberBo._AReceber = _Areceber

                                ' The result is kept in retorno, so a successful save here
                                ' triggers the inclusion log in Finally.
                                retorno = _AdicionarAReceberBo.AdicionarAReceber()

                                If retorno = False Then
                                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " & txtDoc.Text.Trim() & " para esta operação.", MetroMessageBox.Tipo.Vermelho, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()
                                End If
                            End If

                        End If

                    End If

                End If
            End If
        Catch exec As Global.Financeiro.BLL.AdicionarAReceberExceptions

            ' The error log entry holds the exception message and stack trace followed by user
            ' code and name, Windows user and timestamp, separated by "|", and is written under
            ' the application's LOG folder.
            _log = New KeyLog()
            Dim msgErro As String = "Erros View.Fiscal_Fatura"
            msgLog = "Erro Origem AdicionaAReceber" & ControlChars.NewLine & exec.Message & ControlChars.NewLine & exec.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, msgErro)
            _log = Nothing

            ' The collection is forced before the error dialog is shown; the error message itself
            ' is then displayed to the user.
            GC.Collect()

            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", exec.Message, MetroMessageBox.Tipo.Vermelho, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' Runs after success, handled failure or unhandled exception alike. The inclusion log
            ' is written only when the last receivable saved returned True.
            If retorno = True Then
                _log = New KeyLog()
                ' The third argument to Log is built from user code, user name and the current
                ' short date passed through PreparaStringNFe.
                Dim msgErro As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True, True)
                msgLog = "Incluiu Contas à Receber pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, msgErro)
                _log = Nothing
            End If
            ' The shared entity and business-object fields are cleared so the next call starts
            ' fresh. This includes _Atualizar_AlterarEstoqueProduto, which this method never sets.
            _CX_CAIXA = Nothing
            _Areceber = Nothing
            _CX_RECEBIDAS = Nothing
            _AdicionarAReceberBo = Nothing
            _Atualizar_AlterarEstoqueProduto = Nothing
            GC.Collect()
        End Try
    End Sub

End Class
