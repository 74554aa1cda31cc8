' Posts the money side of a purchase-order document: depending on the operation's flags in dtCOI
' it records cash received now (a cash-register movement plus a received-payment record) or
' creates receivable installments. The installment plan comes from the receipt form's grid when
' that form holds data; otherwise the whole txtVTotal is posted as a single entry. Each record is
' filled from the form's text boxes, dtPessoa, dtLocalCliente, dtVendedor and the grid row, then
' handed to its own save routine. The shared fields _CX_CAIXA, _CX_RECEBIDAS, _Areceber and
' _AdicionarAReceberBo are only meant to live for one call and are cleared in Finally.
Imports View.Cadastros
Imports Key.Entidades
Imports Key.DAL
Imports Extencoes_Solar.Solar.Extencao
Imports Key.ICMS.NFeControlador
Imports Key.EmpresaBLL
Imports Key.NotaFiscalEletronica
Imports Loguin
Imports ImportacaoXML
Imports Wait.BLL
Imports View.Fiscal.Documentos
Imports View.Financeiro
Imports View.Fiscal
Imports Extencoes_Solar.Solar
Imports Financeiro.BLL

Partial Public Class frmPedidoDeCompras

    'Inicio dos Eventos de Contas à Receber 
    Public Sub AdicionarAReceber()
        ' A new business object is created on every call, because Finally sets it to Nothing.
        ' dtCOI, dtPessoa and dtVendedor must each already hold at least one row, since row 0 is
        ' read without a count check.
        _AdicionarAReceberBo = New AdicionarAReceberBo
        ' bSucesso ends up holding only the result of the last receivable insert. Cash postings
        ' never set it, so when it is still True in Finally, the audit log records a receivable
        ' inclusion.
        Dim bSucesso As Boolean = False

        Try
            ' Nothing is posted unless the operation is marked as a receivable or as a cash sale.
            ' Both flags are read through CBool, so a DBNull value in either column would throw
            ' here.
            If CBool(dtCOI.Rows(0).Item("AReceber")) = True OrElse CBool(dtCOI.Rows(0).Item("AVista")) = True Then
                ' Without a target account in CContaC1 the whole method does nothing, because
                ' every record below uses that account.
                If dtCOI.Rows(0).Item("CContaC1").ToString <> "" Then

                    Dim bAdicionaVista As Boolean = True

                    ' When the receipt form holds data, each grid row becomes its own entry.
                    ' Otherwise the else branch posts the full txtVTotal at once.
                    If oFormRecebimento.temDados Then
                        With oFormRecebimento.dgParcelas
                            For l = 0 To .RowCount - 1
                                ' The first row with an empty Documento ends the loop, so the grid
                                ' is treated as filled from the top. Rows after a blank one are
                                ' never posted.
                                If .Rows(l).Cells("Documento").Value.ToString <> "" Then
                                    ' Only a row due in zero days and paid in cash counts as
                                    ' received on the spot. The test compares text, so a Dias
                                    ' value such as "00" goes to the receivable branch instead.
                                    If .Rows(l).Cells("Dias").Value.ToString = "0" AndAlso .Rows(l).Cells("Tipo").Value.ToString = "Dinheiro" Then
                                        ' A credit-nature cash movement for this installment's
                                        ' value. Debito is zero and the opening and closing
                                        ' balance fields are zeroed, because this is a movement
                                        ' line rather than a register closing.
                                        _CX_CAIXA = New CX_CAIXA
                                        _CX_CAIXA.Origem1 = txtDoc.Text.Trim
                                        _CX_CAIXA.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                        _CX_CAIXA.Doc = txtDoc.Text.Trim
                                        _CX_CAIXA.DEmis = FormatDateTime(CDate(dtEmissao.Text), DateFormat.ShortDate)
                                        _CX_CAIXA.Natu = "C"
                                        _CX_CAIXA.Debito = 0
                                        _CX_CAIXA.Credito = FormatNumber(.Rows(l).Cells("Valor").Value.ToString, 2)
                                        _CX_CAIXA.Valor = FormatNumber(.Rows(l).Cells("Valor").Value.ToString, 2)
                                        _CX_CAIXA.OBS = "Recebimento da parcela " & .Rows(l).Cells("Parcela").Value.ToString & " do Documento : " & txtDoc.Text.Trim
                                        _CX_CAIXA.Desab = False
                                        _CX_CAIXA.SaldoDisponivelEncerramento = 0
                                        _CX_CAIXA.SaldoTotalEncerramento = 0
                                        _CX_CAIXA.SaldoAbertura = 0
                                        _CX_CAIXA.Status = "CONCILIAÇÃO"
                                        _CX_CAIXA.CUsuario = Loguin.Entidades.usuario.CUsuario
                                        _CX_CAIXA.Forma = "DINHEIRO"
                                        _CX_CAIXA.Tipo = "CAIXA"
                                        _CX_CAIXA.CDestino = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                        ' The cash register is taken from the CGru column of the
                                        ' first dtVendedor row.
                                        _CX_CAIXA.CCx = dtVendedor.Rows(0).Item("CGru")
                                        _CX_CAIXA.HMOv = FormatDateTime(DateTime.Now, DateFormat.LongTime)
                                        _CX_CAIXA.DMOv = FormatDateTime(CDate(dtEmissao.Text), DateFormat.ShortDate)
                                        ' Both the competence date and the due date come from the
                                        ' installment's Vencimento, while the movement date is the
                                        ' document's emission date.
                                        _CX_CAIXA.DComp = FormatDateTime(CDate(.Rows(l).Cells("Vencimento").Value), DateFormat.ShortDate)
                                        _CX_CAIXA.DVenc = FormatDateTime(CDate(.Rows(l).Cells("Vencimento").Value), DateFormat.ShortDate)
                                        _CX_CAIXA.CCOnta = dtCOI.Rows(0).Item("CContaC1")
                                        AdicionarMovimentoCaixa(_CX_CAIXA, False, "")

                                        ' A received-payment record that pairs with the cash
                                        ' movement above, with TRcbto "AV" and TDoc "DIN".
                                        _CX_RECEBIDAS = New CX_RECEBIDAS
                                        _CX_RECEBIDAS.Origem1 = txtDoc.Text.Trim
                                        _CX_RECEBIDAS.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                        _CX_RECEBIDAS.NCliFor = Mid(txtCClifor.Text.Trim, 7, 100)
                                        ' CLocal is set only when the customer has a location row;
                                        ' otherwise it keeps the record's default. The receivable
                                        ' branch instead falls back to 0.
                                        If dtLocalCliente.Rows.Count > 0 Then _CX_RECEBIDAS.CLocal = dtLocalCliente.Rows(0).Item("CLocal")
                                        _CX_RECEBIDAS.CConta = dtCOI.Rows(0).Item("CContaC1")
                                        _CX_RECEBIDAS.TDoc = "DIN"
                                        _CX_RECEBIDAS.Bco = ""
                                        _CX_RECEBIDAS.DMov = FormatDateTime(CDate(dtEmissao.Text), DateFormat.ShortDate)
                                        _CX_RECEBIDAS.DEmis = FormatDateTime(CDate(dtEmissao.Text), DateFormat.ShortDate)
                                        _CX_RECEBIDAS.DVenc = FormatDateTime(CDate(.Rows(l).Cells("Vencimento").Value), DateFormat.ShortDate)
                                        _CX_RECEBIDAS.Doc = .Rows(l).Cells("Documento").Value.ToString & "-" & ZeroFill(.Rows(l).Cells("Parcela").Value.ToString, 3)
                                        _CX_RECEBIDAS.Valor = FormatNumber(.Rows(l).Cells("Valor").Value.ToString, 2)
                                        _CX_RECEBIDAS.Recebido = FormatNumber(.Rows(l).Cells("Valor").Value.ToString, 2)
                                        _CX_RECEBIDAS.Obs1 = "Recebimento da parcela " & .Rows(l).Cells("Parcela").Value.ToString & " do Documento : " & txtDoc.Text.Trim
                                        _CX_RECEBIDAS.CVend = PegaNUmerodeumaString(ExtencaoSolar.Left(txtCVend.Text.ToString.Trim, 5))
                                        ' An empty cost-center combo gives cost center 1.
                                        ' Otherwise the first five characters of the combo text
                                        ' are used.
                                        _CX_RECEBIDAS.CCusto = If(cboCCusto.Text.Trim = "", 1, ExtencaoSolar.Left(cboCCusto.Text.Trim, 5))
                                        _CX_RECEBIDAS.TRcbto = "AV"
                                        ' The payment plan code is the first five characters of
                                        ' the receipt form's txtCParc, converted with CInt. Text
                                        ' that is not numeric throws here, and that exception is
                                        ' not the type caught below.
                                        _CX_RECEBIDAS.Forma = CInt(ExtencaoSolar.Left(oFormRecebimento.txtCParc.Text.Trim, 5))
                                        _CX_RECEBIDAS.NF = txtDoc.Text.Trim
                                        AdicionoCX_RECEIDAS(_CX_RECEBIDAS)
                                    Else

                                        ' A receivable for an installment that is not cash due
                                        ' today. Saldo starts equal to Valor, and discount,
                                        ' interest and fine start at zero.
                                        _Areceber = New AReceber
                                        _Areceber.Bco = ""
                                        _Areceber.CCliFor = dtPessoa.Rows(0).Item("CCLifor").ToString
                                        _Areceber.NCliFor = dtPessoa.Rows(0).Item("NCLifor").ToString
                                        _Areceber.CCob = ""
                                        _Areceber.CConta = dtCOI.Rows(0).Item("CContaC1").ToString
                                        _Areceber.CCusto = If(cboCCusto.Text.Trim = "", 1, ExtencaoSolar.Left(cboCCusto.Text.Trim, 5))
                                        _Areceber.CF = ""
                                        _Areceber.CLocal = If(dtLocalCliente.Rows.Count > 0, dtLocalCliente.Rows(0).Item("CLocal"), 0)
                                        _Areceber.Doc = .Rows(l).Cells("Documento").Value.ToString & "-" & ZeroFill(.Rows(l).Cells("Parcela").Value.ToString, 3)
                                        _Areceber.CMoeda = 0
                                        _Areceber.COutro = 0
                                        _Areceber.CPR = ""
                                        _Areceber.CVend = PegaNUmerodeumaString(ExtencaoSolar.Left(txtCVend.Text.ToString.Trim, 5))
                                        _Areceber.DDesc = Nothing
                                        _Areceber.DEmis = FormatDateTime(CDate(dtEmissao.Text.Trim), DateFormat.ShortDate)
                                        _Areceber.DMov = FormatDateTime(CDate(dtEmissao.Text.Trim), DateFormat.ShortDate)
                                        _Areceber.DVenc = FormatDateTime(CDate(.Rows(l).Cells("Vencimento").Value.ToString), DateFormat.ShortDate)
                                        _Areceber.Forma = ExtencaoSolar.Left(oFormRecebimento.txtCParc.Text.Trim, 5)
                                        _Areceber.iDesc = 0
                                        _Areceber.Juro = 0
                                        _Areceber.multa = 0
                                        _Areceber.Valor = FormatNumber(.Rows(l).Cells("Valor").Value.ToString, 2)
                                        _Areceber.Desab = False

                                        ' The grid's payment type is mapped to a document type
                                        ' code. Both card types share CCD and Contrato maps to
                                        ' OUT. A Tipo that does not match one of these literals
                                        ' exactly, including trailing spaces, leaves TDoc
                                        ' unassigned.
                                        Select Case .Rows(l).Cells("Tipo").Value.ToString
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

                                        _Areceber.Saldo = FormatNumber(.Rows(l).Cells("Valor").Value.ToString, 2)
                                        _Areceber.Origem1 = txtDoc.Text.Trim
                                        _Areceber.Origem2 = ""
                                        ' Free-text notes from the observations form are copied
                                        ' only when that form reports data.
                                        If oFormOBS.temDados = True Then
                                            _Areceber.Obs1 = oFormOBS.txtObsDiversas.Text.Trim
                                        Else
                                            _Areceber.Obs1 = ""
                                        End If
                                        _Areceber.NNumero = ""
                                        _Areceber.NF = txtDoc.Text.Trim

                                        ' The business object saves whatever entity is assigned to
                                        ' _AReceber, so this assignment must come before the call.
                                        _AdicionarAReceberBo._AReceber = _Areceber
                                        bSucesso = _AdicionarAReceberBo.AdicionarAReceber

                                        ' A failed insert is reported per installment and the loop
                                        ' continues with the next row. Installments already saved
                                        ' stay saved.
                                        If bSucesso = False Then
                                            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " & .Rows(l).Cells("Documento").Value.ToString & "-" & .Rows(l).Cells("Parcela").Value.ToString & " para esta operação.", 2, 0, "", "", False, False, "")
                                            frmModalGlobal.ShowDialog()
                                        End If
                                    End If
                                Else
                                    Exit For
                                End If
                            Next
                        End With


                    Else

                        ' Because of the final OrElse, this branch is taken whenever AVista is
                        ' true, whatever the document prefix. A cash sale with no installment plan
                        ' is posted as one immediate receipt.
                        If (ExtencaoSolar.Left(txtDoc.Text.Trim, 2) = "NC" AndAlso CBool(dtCOI.Rows(0).Item("AVIsta"))) OrElse CBool(dtCOI.Rows(0).Item("AVista")) Then


                            ' The whole total is credited to the register with the emission date
                            ' as the movement, competence and due date.
                            _CX_CAIXA = New CX_CAIXA With {
                                .Origem1 = txtDoc.Text.Trim,
                                .CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5),
                                .Doc = txtDoc.Text.Trim,
                                .DEmis = FormatDateTime(CDate(dtEmissao.Text), DateFormat.ShortDate),
                                .Natu = "C",
                                .Debito = 0,
                                .Credito = FormatNumber(txtVTotal.Text.ToString, 2),
                                .Valor = FormatNumber(txtVTotal.Text.ToString, 2),
                                .OBS = "Recebimento da parcela 00 do Documento : " & txtDoc.Text.Trim,
                                .Desab = False,
                                .SaldoDisponivelEncerramento = 0,
                                .SaldoTotalEncerramento = 0,
                                .SaldoAbertura = 0,
                                .Status = "CONCILIAÇÃO",
                                .CUsuario = Loguin.Entidades.usuario.CUsuario,
                                .Forma = "DINHEIRO",
                                .Tipo = "CAIXA",
                                .CDestino = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5),
                                .CCx = dtVendedor.Rows(0).Item("CGru"),
                                .HMOv = FormatDateTime(DateTime.Now, DateFormat.LongTime),
                                .DMOv = FormatDateTime(CDate(dtEmissao.Text), DateFormat.ShortDate),
                                .DComp = FormatDateTime(CDate(dtEmissao.Text), DateFormat.ShortDate),
                                .DVenc = FormatDateTime(CDate(dtEmissao.Text), DateFormat.ShortDate),
                                .CCOnta = dtCOI.Rows(0).Item("CContaC1")
                            }
                            ' The cash movement is saved before its matching received-payment
                            ' record is built.
                            AdicionarMovimentoCaixa(_CX_CAIXA, False, "")

                            ' CCliFor and NCliFor use the same five-character and
                            ' seventh-character split of txtCClifor as the per-installment branch.
                            _CX_RECEBIDAS = New CX_RECEBIDAS With {
                                .Origem1 = txtDoc.Text.Trim,
                                .CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5),
                                .NCliFor = Mid(txtCClifor.Text.Trim, 7, 100)
                            }
                            If dtLocalCliente.Rows.Count > 0 Then _CX_RECEBIDAS.CLocal = dtLocalCliente.Rows(0).Item("CLocal")
                            With _CX_RECEBIDAS
                                .CConta = dtCOI.Rows(0).Item("CContaC1")
                                .TDoc = "DIN"
                                .Bco = ""
                                .DMov = FormatDateTime(CDate(dtEmissao.Text), DateFormat.ShortDate)
                                .DEmis = FormatDateTime(CDate(dtEmissao.Text), DateFormat.ShortDate)
                                .DVenc = FormatDateTime(CDate(dtEmissao.Text), DateFormat.ShortDate)
                                ' The single receipt uses the suffix "-00", while the single
                                ' receivable below uses "-01".
                                .Doc = txtDoc.Text.Trim & "-00"
                                .Valor = FormatNumber(txtVTotal.Text.ToString, 2)
                                .Recebido = FormatNumber(txtVTotal.Text.ToString, 2)
                                .Obs1 = "Recebimento da parcela 00 do Documento : " & txtDoc.Text.Trim
                                .CVend = PegaNUmerodeumaString(ExtencaoSolar.Left(txtCVend.Text.ToString.Trim, 5))
                                .CCusto = If(cboCCusto.Text.Trim = "", 1, ExtencaoSolar.Left(cboCCusto.Text.Trim, 5))
                                .TRcbto = "AV"
                                ' This branch always uses the fixed plan code "161" rather than a
                                ' code read from the receipt form.
                                .Forma = "161"
                                .NF = txtDoc.Text.Trim
                            End With
                            AdicionoCX_RECEIDAS(_CX_RECEBIDAS)

                            ' Setting bSucesso to False stops Finally from logging a receivable
                            ' inclusion after a cash-only posting.
                            bSucesso = False

                        Else
                            ' With no plan and no cash flag, the total becomes one credit-sale
                            ' receivable (TDoc "CAR") due 30 days after emission. For example, an
                            ' emission on 15/01 gives a due date of 14/02. Forma falls back to
                            ' idFormaParcelamentoPadrao when the receipt form has no data.
                            _Areceber = New AReceber With {
                                .Bco = "",
                                .CCliFor = dtPessoa.Rows(0).Item("CCLifor").ToString,
                                .NCliFor = dtPessoa.Rows(0).Item("NCLifor").ToString,
                                .CCob = "",
                                .CConta = dtCOI.Rows(0).Item("CContaC1").ToString,
                                .CCusto = If(cboCCusto.Text.Trim = "", 1, ExtencaoSolar.Left(cboCCusto.Text.Trim, 5)),
                                .CF = "",
                                .CLocal = If(dtLocalCliente.Rows.Count > 0, dtLocalCliente.Rows(0).Item("CLocal"), 0),
                                .Doc = txtDoc.Text.Trim & "-01",
                                .CMoeda = 0,
                                .COutro = 0,
                                .CPR = "",
                                .CVend = PegaNUmerodeumaString(ExtencaoSolar.Left(txtCVend.Text.ToString.Trim, 5)),
                                .DDesc = Nothing,
                                .DEmis = FormatDateTime(CDate(dtEmissao.Text.Trim), DateFormat.ShortDate),
                                .DMov = FormatDateTime(CDate(dtEmissao.Text.Trim), DateFormat.ShortDate),
                                .DVenc = FormatDateTime(DateAdd("d", 30, dtEmissao.Text.Trim), DateFormat.ShortDate),
                                .Forma = If(oFormRecebimento.temDados, ExtencaoSolar.Left(oFormRecebimento.txtCParc.Text.Trim, 5), idFormaParcelamentoPadrao),
                                .iDesc = 0,
                                .Juro = 0,
                                .multa = 0,
                                .Valor = FormatNumber(txtVTotal.Text.ToString.Trim, 2),
                                .Desab = False,
                                .TDoc = "CAR",
                                .Saldo = FormatNumber(txtVTotal.Text.ToString.Trim, 2),
                                .Origem1 = txtDoc.Text.Trim,
                                .Origem2 = "",
                                .Obs1 = If(oFormOBS.temDados = True, oFormOBS.txtObsDiversas.Text.Trim, ""),
                                .NNumero = "",
                                .NF = txtDoc.Text.Trim
                            }

                            _AdicionarAReceberBo._AReceber = _Areceber
                            bSucesso = _AdicionarAReceberBo.AdicionarAReceber

                            ' On failure the user sees the document number. There is no
                            ' installment suffix, since only one entry exists.
                            If bSucesso = False Then
                                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " & txtDoc.Text.Trim & " para esta operação.", 2, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If
                        End If
                    End If
                End If
            End If

        Catch ex As AdicionarAReceberExceptions
            ' Only AdicionarAReceberExceptions is caught here. Any other exception propagates to
            ' the caller after Finally runs.
            _log = New KeyLog

            Dim cNomeRotina As String = "Erros View.Fiscal_Fatura"
            ' The log entry combines the exception message and stack trace with the application
            ' user, the Windows user name and a timestamp, separated by "|".
            msgLog = "Erro Origem AdicionaAReceber" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, cNomeRotina)

            _log = Nothing
            GC.Collect()

            ' After logging, the same exception message is shown to the user in a modal dialog.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Successful receivable inserts get an audit entry. The routine name passed to the
            ' logger combines the user's code and name with today's date passed through
            ' PreparaStringNFe.
            If bSucesso Then
                Dim cNomeRotina As String

                _log = New KeyLog
                cNomeRotina = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu Contas à Receber pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, cNomeRotina)

                _log = Nothing
            End If

            ' All per-call entities and the business object are released whatever the outcome, so
            ' the next call starts from fresh instances. _Atualizar_AlterarEstoqueProduto is
            ' cleared here as well, even though this method never assigns it.
            _CX_CAIXA = Nothing
            _Areceber = Nothing
            _CX_RECEBIDAS = Nothing
            _AdicionarAReceberBo = Nothing
            _Atualizar_AlterarEstoqueProduto = Nothing
            GC.Collect()
        End Try
    End Sub

End Class
