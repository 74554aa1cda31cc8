' Records the receivables for the current fiscal document, but only when the first operation row
' in dtCOI is flagged AReceber or AVista and has an account in CContaC1. When the installments
' form has data, each grid row up to the first blank Documento becomes one of two things. A
' zero-day Dinheiro row becomes a cash movement plus a received entry. Any other row becomes an
' open AReceber title. Without installment data, one AReceber title is built from the Totais
' screen for the total minus retentions. Form-level fields (_CX_CAIXA, _Areceber, _CX_RECEBIDAS
' and the business objects) are filled here and reset to Nothing in Finally.
Imports Solar.Core
Imports Key.Entidades
Imports Key.LOG
Imports Loguin.Entidades
Imports Financeiro.BLL
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmNFSe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads its inputs from form state: dtCOI, dtPessoa, dtLocalCliente and dtVendedor, the text
    ''' boxes, and the oFormParcelas, oFormOBS and oFormConverter sub-forms. Those tables must
    ''' already hold the rows indexed with (0) before it is called.
    ''' </summary>
    Public Sub AdicionarAReceber()
        ' Holds the result of the most recent AdicionarAReceber call only. Finally uses it to
        ' decide whether to log, so a run where every row is a zero-day Dinheiro row leaves it
        ' False and writes no log.
        Dim gerou As Boolean = False
        Try
            ' Reads row 0 directly, so an empty dtCOI raises an exception here. Only
            ' AdicionarAReceberExceptions is caught below; other exceptions leave the method after
            ' Finally runs.
            If CBool(dtCOI.Rows(0).Item("AReceber")) OrElse CBool(dtCOI.Rows(0).Item("AVista")) Then
                ' With no account in CContaC1, nothing is generated, even when a flag is set.
                If Not dtCOI.Rows(0).Item("CContaC1").ToString = "" Then
                    ' Fresh business objects on every call, so nothing from a previous run is kept
                    ' in them.
                    _AdicionarAReceberBo = New AdicionarAReceberBo
                    _ObterInformacaoPosicaoDoCaixaBo = New ObterInformacaoPosicaoDoCaixaBo
                    '-----------Verifico se existe parcelas--------------------
                    If oFormParcelas.temDados = True Then
                        ' Walks the installments grid in row order; each row produces its own
                        ' records.
                        With oFormParcelas.dgParcelas
                            For cont As Integer = 0 To .RowCount - 1
                                ' The first row with a blank Documento ends the loop, so any rows
                                ' after it are ignored even if filled.
                                If Not .Rows(cont).Cells("Documento").Value.ToString = "" Then
                                    '---------No caso de 0 dia e tipo dinheiro gera uma linha no movimento do caixa.
                                    If .Rows(cont).Cells("Dias").Value.ToString = "0" AndAlso .Rows(cont).Cells("Tipo").Value.ToString = "Dinheiro" Then
                                        ' An installment with Dias "0" and Tipo "Dinheiro" counts
                                        ' as already paid. It is posted as a credit cash movement
                                        ' and a received entry instead of an open title.
                                        _CX_CAIXA = New CX_CAIXA
                                        _CX_CAIXA.Origem1 = txtDOC.Text.Trim
                                        _CX_CAIXA.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                        _CX_CAIXA.Doc = txtDOC.Text.Trim
                                        _CX_CAIXA.DEmis = FormatDateTime(CDate(dtEmissao.Text), DateFormat.ShortDate)
                                        _CX_CAIXA.Natu = "C"
                                        _CX_CAIXA.Debito = 0.0
                                        ' Credito and Valor both come from the grid Valor cell,
                                        ' converted by isNumero and formatted to 2 decimals;
                                        ' Debito stays 0 because Natu is "C".
                                        _CX_CAIXA.Credito = FormatNumber(ExtencaoSolar.isNumero(.Rows(cont).Cells("Valor").Value.ToString), 2)
                                        _CX_CAIXA.Valor = FormatNumber(ExtencaoSolar.isNumero(.Rows(cont).Cells("Valor").Value.ToString), 2)
                                        _CX_CAIXA.OBS = "Recebimento da parcela " + .Rows(cont).Cells("Parcela").Value.ToString + " do Documento : " + txtDOC.Text.Trim
                                        _CX_CAIXA.Desab = False
                                        _CX_CAIXA.SaldoDisponivelEncerramento = 0.0
                                        _CX_CAIXA.SaldoTotalEncerramento = 0.0
                                        _CX_CAIXA.SaldoAbertura = 0.0
                                        _CX_CAIXA.Status = "CONCILIAÇÃO"
                                        _CX_CAIXA.CUsuario = usuario.CUsuario
                                        _CX_CAIXA.Forma = "DINHEIRO"
                                        _CX_CAIXA.Tipo = "CAIXA"
                                        _CX_CAIXA.CDestino = 0
                                        ' The cash register code comes from dtVendedor row 0, so
                                        ' that table must have a row when a cash installment
                                        ' exists.
                                        _CX_CAIXA.CCx = dtVendedor.Rows(0).Item("CGru")
                                        _CX_CAIXA.HMOv = FormatDateTime(DateTime.Now, DateFormat.LongTime)
                                        _CX_CAIXA.DMOv = FormatDateTime(CDate(dtEmissao.Text), DateFormat.ShortDate)
                                        ' The competence date and due date both take the
                                        ' installment's Vencimento, while the movement and
                                        ' emission dates take the document's emission date.
                                        _CX_CAIXA.DComp = FormatDateTime(CDate(.Rows(cont).Cells("Vencimento").Value), DateFormat.ShortDate)
                                        _CX_CAIXA.DVenc = FormatDateTime(CDate(.Rows(cont).Cells("Vencimento").Value), DateFormat.ShortDate)
                                        _CX_CAIXA.CCOnta = dtCOI.Rows(0).Item("CContaC1")
                                        ' The outcome of this call does not affect gerou.
                                        AdicionarMovimentoCaixa(_CX_CAIXA)
                                        '-------GERAR DADOS PARA CX_RECEIDAS-------
                                        _CX_RECEBIDAS = New CX_RECEBIDAS
                                        _CX_RECEBIDAS.Origem1 = txtDOC.Text.Trim
                                        _CX_RECEBIDAS.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                        _CX_RECEBIDAS.NCliFor = Mid(txtCClifor.Text.Trim, 7, 100)
                                        ' Unlike the AReceber branches, CLocal is left unassigned
                                        ' here when the client has no location row, instead of
                                        ' being set to 0.
                                        If dtLocalCliente.Rows.Count > 0 Then
                                            _CX_RECEBIDAS.CLocal = dtLocalCliente.Rows(0).Item("CLocal")
                                        End If
                                        _CX_RECEBIDAS.CConta = dtCOI.Rows(0).Item("CContaC1")
                                        _CX_RECEBIDAS.TDoc = "DIN"
                                        _CX_RECEBIDAS.Bco = ""
                                        _CX_RECEBIDAS.DMov = FormatDateTime(CDate(dtEmissao.Text), DateFormat.ShortDate)
                                        _CX_RECEBIDAS.DEmis = FormatDateTime(CDate(dtEmissao.Text), DateFormat.ShortDate)
                                        _CX_RECEBIDAS.DVenc = FormatDateTime(CDate(.Rows(cont).Cells("Vencimento").Value), DateFormat.ShortDate)
                                        ' The title key is Documento, a hyphen, then Parcela
                                        ' passed through ZeroFill with width 3. Installments of
                                        ' the same document therefore get distinct Doc values by
                                        ' parcel number.
                                        _CX_RECEBIDAS.Doc = .Rows(cont).Cells("Documento").Value.ToString + "-" + ExtencaoSolar.ZeroFill(.Rows(cont).Cells("Parcela").Value.ToString, 3)
                                        _CX_RECEBIDAS.Valor = FormatNumber(ExtencaoSolar.isNumero(.Rows(cont).Cells("Valor").Value.ToString), 2)
                                        _CX_RECEBIDAS.Recebido = FormatNumber(ExtencaoSolar.isNumero(.Rows(cont).Cells("Valor").Value.ToString), 2)
                                        _CX_RECEBIDAS.Obs1 = "Recebimento da parcela " + .Rows(cont).Cells("Parcela").Value.ToString + " do Documento : " + txtDOC.Text.Trim
                                        ' When the conversion form has data, its note is appended
                                        ' on a new line to the observation.
                                        If oFormConverter.temDados = True Then _CX_RECEBIDAS.Obs1 += vbNewLine + obsConversao
                                        ' Takes the first five characters of the seller box, then
                                        ' keeps only the number that PegaNUmerodeumaString
                                        ' extracts from them.
                                        _CX_RECEBIDAS.CVend = ExtencaoSolar.PegaNUmerodeumaString(ExtencaoSolar.Left(txtCVend.Text.ToString.Trim, 5))
                                        ' An empty cost-center combo falls back to cost center 1;
                                        ' otherwise its first five characters are used.
                                        If Not cboCCusto.Text.Trim = "" Then
                                            _CX_RECEBIDAS.CCusto = ExtencaoSolar.Left(cboCCusto.Text.Trim, 5)
                                        Else
                                            _CX_RECEBIDAS.CCusto = 1
                                        End If
                                        _CX_RECEBIDAS.TRcbto = "AV"
                                        ' CInt on the first five characters of txtCParc throws if
                                        ' they are not numeric, and that exception is not the one
                                        ' caught below.
                                        _CX_RECEBIDAS.Forma = CInt(ExtencaoSolar.Left(oFormParcelas.txtCParc.Text.Trim, 5))
                                        _CX_RECEBIDAS.NF = txtDOC.Text.Trim
                                        AdicionoCX_RECEIDAS(_CX_RECEBIDAS)
                                    Else
                                        '-----------------A Receber no caso de tipo crediario----------------------

                                        _Areceber = New AReceber
                                        _Areceber.Bco = ""
                                        ' Open titles take the client code and name from dtPessoa
                                        ' row 0, not from the txtCClifor text used by the cash
                                        ' path.
                                        _Areceber.CCliFor = dtPessoa.Rows(0).Item("CCLifor").ToString
                                        _Areceber.NCliFor = dtPessoa.Rows(0).Item("NCLifor").ToString
                                        _Areceber.CCob = ""
                                        _Areceber.CConta = dtCOI.Rows(0).Item("CContaC1").ToString
                                        If Not cboCCusto.Text.Trim = "" Then
                                            _Areceber.CCusto = ExtencaoSolar.Left(cboCCusto.Text.Trim, 5)
                                        Else
                                            _Areceber.CCusto = 1
                                        End If
                                        _Areceber.CF = ""
                                        ' A client without a location row gets CLocal 0.
                                        If dtLocalCliente.Rows.Count > 0 Then
                                            _Areceber.CLocal = dtLocalCliente.Rows(0).Item("CLocal")
                                        Else
                                            _Areceber.CLocal = 0
                                        End If
                                        ' Uses the same Documento-Parcela key format as the
                                        ' received entry, so both kinds of record share one
                                        ' numbering scheme.
                                        _Areceber.Doc = .Rows(cont).Cells("Documento").Value.ToString + "-" + ExtencaoSolar.ZeroFill(.Rows(cont).Cells("Parcela").Value.ToString, 3)
                                        _Areceber.CMoeda = 0
                                        _Areceber.COutro = 0
                                        _Areceber.CPR = ""
                                        _Areceber.CVend = ExtencaoSolar.PegaNUmerodeumaString(ExtencaoSolar.Left(txtCVend.Text.ToString.Trim, 5))
                                        _Areceber.DDesc = Nothing
                                        ' DEmis and DMov both come from the emission date; only
                                        ' DVenc varies per installment.
                                        _Areceber.DEmis = FormatDateTime(CDate(dtEmissao.Text.Trim), DateFormat.ShortDate)
                                        _Areceber.DMov = FormatDateTime(CDate(dtEmissao.Text.Trim), DateFormat.ShortDate)
                                        _Areceber.DVenc = FormatDateTime(CDate(.Rows(cont).Cells("Vencimento").Value.ToString), DateFormat.ShortDate)
                                        _Areceber.Forma = ExtencaoSolar.Left(oFormParcelas.txtCParc.Text.Trim, 5)
                                        _Areceber.iDesc = 0
                                        _Areceber.Juro = 0
                                        _Areceber.multa = 0
                                        ' Valor and Saldo are both set to the full installment
                                        ' value, so the title starts completely open.
                                        _Areceber.Valor = FormatNumber(ExtencaoSolar.isNumero(.Rows(cont).Cells("Valor").Value.ToString), 2)
                                        _Areceber.Desab = False
                                        '-----------Definição do Tipo do Área-----------------------------------
                                        Select Case .Rows(cont).Cells("Tipo").Value.ToString
                                            Case "Dinheiro"
                                                _Areceber.TDoc = "DIN"
                                            Case "Transf.Bancária"
                                                _Areceber.TDoc = "BCO"
                                            Case "Cheque"
                                                _Areceber.TDoc = "CHQ"
                                            Case "Cartão de Crédito", "Cartão de Débito"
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
                                        _Areceber.Saldo = FormatNumber(ExtencaoSolar.isNumero(.Rows(cont).Cells("Valor").Value.ToString), 2)
                                        _Areceber.Origem1 = txtDOC.Text.Trim
                                        _Areceber.Origem2 = ""
                                        ' The general observation from the OBS form goes on each
                                        ' title; otherwise Obs1 is empty.
                                        If oFormOBS.temDados = True Then
                                            _Areceber.Obs1 = oFormOBS.txtObsDiversas.Text.Trim
                                        Else
                                            _Areceber.Obs1 = ""
                                        End If
                                        _Areceber.NNumero = ""
                                        _Areceber.NF = txtDOC.Text.Trim
                                        _AdicionarAReceberBo._AReceber = _Areceber
                                        ' gerou is overwritten on every row. After the loop it
                                        ' reflects only the last open title, not whether all of
                                        ' them were saved.
                                        gerou = _AdicionarAReceberBo.AdicionarAReceber()
                                        ' A failed row shows a modal message and the loop goes on
                                        ' to the next installment, so some titles can be saved
                                        ' while others are not.
                                        If gerou = False Then
                                            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " + .Rows(cont).Cells("Documento").Value.ToString + "-" + .Rows(cont).Cells("Parcela").Value.ToString + " para esta operação.", MetroMessageBoxButtons.OK, 0, "", "", False, False, "")
                                            frmModalGlobal.ShowDialog()
                                        End If
                                    End If
                                Else
                                    Exit For
                                End If
                            Next
                        End With
                    Else
                        '-----------Gero pela Tela Totais-------------------------------------------------------------------
                        _Areceber = New AReceber
                        _Areceber.Bco = ""
                        _Areceber.CCliFor = dtPessoa.Rows(0).Item("CCLifor").ToString
                        _Areceber.NCliFor = dtPessoa.Rows(0).Item("NCLifor").ToString
                        _Areceber.CCob = ""
                        _Areceber.CConta = dtCOI.Rows(0).Item("CContaC1").ToString
                        If Not cboCCusto.Text.Trim = "" Then
                            _Areceber.CCusto = ExtencaoSolar.Left(cboCCusto.Text.Trim, 5)
                        Else
                            _Areceber.CCusto = 1
                        End If
                        _Areceber.CF = ""
                        If dtLocalCliente.Rows.Count > 0 Then
                            _Areceber.CLocal = dtLocalCliente.Rows(0).Item("CLocal")
                        Else
                            _Areceber.CLocal = 0
                        End If
                        ' The single title always gets the suffix "-01" on the document number.
                        _Areceber.Doc = txtDOC.Text.Trim + "-01"
                        _Areceber.CMoeda = 0
                        _Areceber.COutro = 0
                        _Areceber.CPR = ""
                        _Areceber.CVend = ExtencaoSolar.PegaNUmerodeumaString(ExtencaoSolar.Left(txtCVend.Text.ToString.Trim, 5))
                        _Areceber.DDesc = Nothing
                        _Areceber.DEmis = FormatDateTime(CDate(dtEmissao.Text.Trim), DateFormat.ShortDate)
                        _Areceber.DMov = FormatDateTime(CDate(dtEmissao.Text.Trim), DateFormat.ShortDate)
                        ' The due date is 30 calendar days after the emission date, added with
                        ' DateAdd and interval "d".
                        _Areceber.DVenc = FormatDateTime(DateAdd("d", 30.0, dtEmissao.Text.Trim), DateFormat.ShortDate)
                        ' Forma uses the installment form's code when it has data; otherwise it
                        ' falls back to idFormaParcelamentoPadrao.
                        If oFormParcelas.temDados = True Then
                            _Areceber.Forma = ExtencaoSolar.Left(oFormParcelas.txtCParc.Text.Trim, 5)
                        Else
                            _Areceber.Forma = idFormaParcelamentoPadrao
                        End If
                        _Areceber.iDesc = 0
                        _Areceber.Juro = 0
                        _Areceber.multa = 0

                        ' The amount is the total minus retentions. For example, a total of
                        ' 1000.00 with 150.00 in retentions gives a Valor and Saldo of 850.00.
                        _Areceber.Valor = FormatNumber(ExtencaoSolar.isNumero(txtVTotal.Text.ToString.Trim) - ExtencaoSolar.isNumero(txtTotalRetencoes.Text.ToString.Trim), 2)
                        _Areceber.Desab = False
                        ' The single title is always typed "CAR", whatever payment type the
                        ' document has.
                        _Areceber.TDoc = "CAR"
                        _Areceber.Saldo = FormatNumber(ExtencaoSolar.isNumero(txtVTotal.Text.ToString.Trim) - ExtencaoSolar.isNumero(txtTotalRetencoes.Text.ToString.Trim), 2)
                        _Areceber.Origem1 = txtDOC.Text.Trim
                        _Areceber.Origem2 = ""
                        If oFormOBS.temDados = True Then
                            _Areceber.Obs1 = oFormOBS.txtObsDiversas.Text.Trim
                        Else
                            _Areceber.Obs1 = ""
                        End If
                        _Areceber.NNumero = ""
                        _Areceber.NF = txtDOC.Text.Trim
                        _AdicionarAReceberBo._AReceber = _Areceber
                        gerou = _AdicionarAReceberBo.AdicionarAReceber()
                        If gerou = False Then
                            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " + txtDOC.Text.Trim + " para esta operação.", MetroMessageBoxButtons.OK, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                End If
            End If
        Catch ex As AdicionarAReceberExceptions
            ' Only this exception type is shown to the user here; the Finally block still runs
            ' afterwards.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxButtons.OK, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' A log entry is written only when the last AReceber insertion succeeded.
            If gerou = True Then
                _log = New KeyLog
                ' dr joins the user code, the user name and the short date passed through
                ' PreparaStringNFe, and goes as the third argument to KeyLog.Log.
                Dim dr = usuario.CUsuario & "-" + usuario.NUsuario + "-" + ExtencaoSolar.PreparaStringNFe(FormatDateTime(DateTime.Now, DateFormat.ShortDate).ToString, True, True)
                ' The message joins the document, the application user, the operating-system user
                ' and the timestamp, separated by "|".
                msgLog = "Incluiu Contas à Receber pela Operação Documento : " + txtDOC.Text + "|" + usuario.CUsuario & "-" + usuario.NUsuario + "|" + Environment.UserName + "|" + FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp + "\LOG\", msgLog, dr)
                _log = Nothing
            End If

            ' Clears the shared form fields so the next call starts with no leftover records.
            _CX_CAIXA = Nothing
            _Areceber = Nothing
            _CX_RECEBIDAS = Nothing
            _ObterInformacaoPosicaoDoCaixaBo = Nothing
            ' Forces a garbage collection after the references are released.
            GC.Collect()
        End Try
    End Sub

End Class
