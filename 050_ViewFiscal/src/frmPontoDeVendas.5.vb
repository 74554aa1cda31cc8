' Posts the payment split of a point-of-sale document to the financial records once the receipt
' form has been filled in. The cash portion becomes a cash-box movement plus a matching received
' entry. The credit card, debit card and "other" portions each become a separate receivable due 30
' days after emission. Everything is read from state already on the form: the first row of dtCOI
' gates the whole routine, oFormRecebimento supplies the amounts, and txtDoc, dtEmis, dtPessoa,
' dtVendedor and usuario fill the records. The shared entity fields are rebuilt on each call and
' cleared in the Finally block, and a log line is written only when the last receivable insert
' succeeded.
Imports System.Windows.Forms
Imports Key.Entidades
Imports View.Fiscal.frmRecebimentoPDV
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Key.LOG
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmPontoDeVendas
    Inherits System.Windows.Forms.Form

#Region "Atributos"

#End Region

#Region "Metodos"

    ''' <summary>
    ''' Each payment method is handled by its own independent If block, so any combination of cash,
    ''' credit, debit and other can be posted for one document. A failure in one block shows a
    ''' message but does not stop the later blocks or undo the earlier ones.
    ''' </summary>
    Public Sub AdicionarAReceber()
        ' Only the receivable inserts assign this flag, so a cash-only sale leaves it False and
        ' the Finally block writes no log for it. With several card or other portions, the result
        ' of the last insert decides whether the log is written.
        Dim res As Boolean = False
        Try

            'validação do CLIFOR FATURA OPERAÇÂO DE SAÍDA POSSUI CONDIÇÃO PADRÂO E TEM CONTA_CONTABIL
            If CBool(dtCOI.Rows(0)("AReceber")) OrElse CBool(dtCOI.Rows(0)("AVista")) Then
                ' The account code is later converted with CInt in every branch, so an empty value
                ' skips all posting instead of failing the conversion.
                If dtCOI.Rows(0)("CContaC1").ToString <> "" Then

                    'caso seja vendas no Dinheiro lançar em Cx  POG
                    If isNumero(oFormRecebimento.txtDinheiro.Text.Trim) > 0 Then
                        'pode conter Pagamento no dinheiro
                        _CX_CAIXA = New CX_CAIXA
                        _CX_CAIXA.Origem1 = txtDoc.Text.Trim
                        _CX_CAIXA.CCliFor = cliPadraoCx_Venda
                        _CX_CAIXA.Doc = txtDoc.Text.Trim
                        ' Dates are stored as short-date strings produced by FormatDateTime, so
                        ' their text follows the current culture's date format.
                        _CX_CAIXA.DEmis = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
                        _CX_CAIXA.Natu = "C"
                        _CX_CAIXA.Debito = 0
                        ' The net cash is what was handed over minus the change. For example, 100
                        ' typed and 20 in lblTroco gives a credit and value of 80.
                        _CX_CAIXA.Credito = isNumero(oFormRecebimento.txtDinheiro.Text.Trim) - isNumero(oFormRecebimento.lblTroco.Text.Trim)
                        _CX_CAIXA.Valor = isNumero(oFormRecebimento.txtDinheiro.Text.Trim) - isNumero(oFormRecebimento.lblTroco.Text.Trim)
                        _CX_CAIXA.OBS = "Recebimento em DINHEIRO do Documento : " & txtDoc.Text.Trim
                        _CX_CAIXA.Desab = False
                        _CX_CAIXA.SaldoDisponivelEncerramento = 0
                        _CX_CAIXA.SaldoTotalEncerramento = 0
                        _CX_CAIXA.SaldoAbertura = 0
                        _CX_CAIXA.Status = "CONCILIAÇÃO"
                        _CX_CAIXA.CUsuario = usuario.CUsuario
                        _CX_CAIXA.Forma = "DINHEIRO"
                        _CX_CAIXA.Tipo = "CAIXA"
                        '>>>>>>>>>>>>CUIDADO NÃO PODE SER ESTE PADRÃO...somente no PDV

                        _CX_CAIXA.CDestino = codCliforPadraoCX_VENDA


                        _CX_CAIXA.CCx = CInt(dtVendedor.Rows(0)("CGru")) 'CCx = Codigo do Ponto de Venda
                        ' The movement time is the wall-clock time of posting, while every date
                        ' field uses the emission date chosen on the form.
                        _CX_CAIXA.HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)
                        _CX_CAIXA.DMOv = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
                        _CX_CAIXA.DComp = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
                        _CX_CAIXA.DVenc = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
                        ' Throws if CContaC1 is not an integer string. The exception is not
                        ' AdicionarAReceberExceptions, so it escapes this method after the Finally
                        ' block runs.
                        _CX_CAIXA.CCOnta = CInt(dtCOI.Rows(0)("CContaC1"))
                        'incluir movimento de caixa com save.
                        AdicionarMovimentoCaixa(_CX_CAIXA, False, "")
                        'add tb ao CX_RECEBIDAS

                        '>>>>Edificar p/ criar o mov. em CX_Recebidas
                        _CX_RECEBIDAS = New CX_RECEBIDAS
                        _CX_RECEBIDAS.Origem1 = txtDoc.Text.Trim
                        _CX_RECEBIDAS.CCliFor = cliPadraoCx_Venda
                        _CX_RECEBIDAS.NCliFor = "CONSUMIDOR"
                        _CX_RECEBIDAS.CLocal = 0 'não achei no save o complemento
                        _CX_RECEBIDAS.CConta = CInt(dtCOI.Rows(0)("CContaC1"))
                        _CX_RECEBIDAS.TDoc = "DIN"
                        _CX_RECEBIDAS.Bco = "" 'recebeu em dinheiro por que teria banco?
                        _CX_RECEBIDAS.DMov = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
                        _CX_RECEBIDAS.DEmis = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
                        _CX_RECEBIDAS.DVenc = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
                        ' The "-00" suffix, like "-CC", "-CD" and "-OP" below, keeps the entries
                        ' from one document apart while Origem1 and NF keep the bare document
                        ' number.
                        _CX_RECEBIDAS.Doc = txtDoc.Text.Trim & "-00"
                        _CX_RECEBIDAS.Valor = isNumero(oFormRecebimento.txtDinheiro.Text.Trim) - isNumero(oFormRecebimento.lblTroco.Text.Trim)
                        _CX_RECEBIDAS.Recebido = isNumero(oFormRecebimento.txtDinheiro.Text.Trim) - isNumero(oFormRecebimento.lblTroco.Text.Trim)
                        _CX_RECEBIDAS.Obs1 = "Recebimento em DINHEIRO do Documento : " & txtDoc.Text.Trim

                        ' Throws InvalidCastException if the logged-in user object does not
                        ' implement IntCClifor. The same cast is repeated in each receivable
                        ' branch.
                        _CX_RECEBIDAS.CVend = CType(usuario, IntCClifor).CCLifor

                        ' The same cost-center lookup is repeated in every branch. With no row
                        ' matching the filter the cost center is 1; otherwise it is the first
                        ' match's Dados column converted to Integer, which throws if that text is
                        ' not numeric.
                        filtro = "CHAVE = 215" ' Parâmetro para saber se é comissionado ou não
                        dv.RowFilter = filtro
                        If dv.Count = 0 Then
                            _CX_RECEBIDAS.CCusto = 1
                        Else
                            _CX_RECEBIDAS.CCusto = CInt(dv.Item(0).Row("Dados").ToString)
                        End If
                        _CX_RECEBIDAS.TRcbto = "AV"
                        _CX_RECEBIDAS.Forma = "160" 'DINHEIRO no RE.
                        _CX_RECEBIDAS.NF = txtDoc.Text.Trim
                        ' Unlike the receivable branches, no result is checked here, so this
                        ' insert never affects the res flag or the log.
                        AdicionoCX_RECEIDAS(_CX_RECEBIDAS)
                    End If

                    ' The credit card portion goes to accounts receivable instead of the cash box,
                    ' with the sale's customer when one is loaded.
                    If isNumero(oFormRecebimento.txtCCredito.Text.Trim) > 0 Then
                        _AReceber = New AReceber
                        _AReceber.Bco = ""
                        ' A person row that fails to convert falls back to the default client
                        ' named "CONSUMIDOR". An empty person table uses the same client code but
                        ' the name "CONSUMIDOR NÃO IDENTIFICADO", so the two names tell the cases
                        ' apart.
                        Try
                            If dtPessoa.Rows.Count > 0 Then
                                _AReceber.CCliFor = CInt(dtPessoa.Rows(0)("CClifor").ToString)
                                _AReceber.NCliFor = dtPessoa.Rows(0)("NClifor").ToString
                            Else
                                _AReceber.CCliFor = cliPadraoCx_Venda
                                _AReceber.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
                            End If

                        Catch ex As Exception
                            _AReceber.CCliFor = cliPadraoCx_Venda
                            _AReceber.NCliFor = "CONSUMIDOR"
                        End Try

                        _AReceber.CCob = ""
                        _AReceber.CConta = CInt(dtCOI.Rows(0)("CContaC1").ToString)

                        filtro = "CHAVE = 215" ' Parâmetro para saber se é comissionado ou não
                        dv.RowFilter = filtro
                        If dv.Count = 0 Then
                            _AReceber.CCusto = 1
                        Else
                            _AReceber.CCusto = CInt(dv.Item(0).Row("Dados").ToString)
                        End If
                        _AReceber.CLocal = 0
                        _AReceber.Doc = txtDoc.Text.Trim & "-CC"
                        _AReceber.CMoeda = 0
                        _AReceber.COutro = 0
                        _AReceber.CPR = ""
                        _AReceber.CVend = CType(usuario, IntCClifor).CCLifor
                        _AReceber.DDesc = Nothing
                        _AReceber.DEmis = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
                        _AReceber.DMov = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
                        ' The due date is the emission day plus 30 calendar days. An emission on
                        ' the 10th of a 31-day month therefore comes due on the 9th of the next
                        ' month.
                        _AReceber.DVenc = FormatDateTime(DateAdd("d", 30, dtEmis.Value), DateFormat.ShortDate)
                        _AReceber.Forma = 160
                        _AReceber.iDesc = 0
                        _AReceber.Juro = 0
                        _AReceber.multa = 0
                        ' The change is subtracted here as well. A card amount of 50 with 20 in
                        ' lblTroco records 30 as both Valor and Saldo, so the balance starts equal
                        ' to the full amount.
                        _AReceber.Valor = isNumero(oFormRecebimento.txtCCredito.Text.Trim) - isNumero(oFormRecebimento.lblTroco.Text.Trim)
                        _AReceber.Desab = False
                        _AReceber.TDoc = "CCC"
                        _AReceber.Saldo = isNumero(oFormRecebimento.txtCCredito.Text.Trim) - isNumero(oFormRecebimento.lblTroco.Text.Trim)
                        _AReceber.Origem1 = txtDoc.Text.Trim
                        _AReceber.Origem2 = ""
                        _AReceber.Obs1 = "Recebimento no Cartão de Crédito referente ao documento. : " & txtDoc.Text.Trim & "-CC"
                        _AReceber.NNumero = ""
                        _AReceber.NF = txtDoc.Text.Trim

                        _AdicionarAReceberBo = New AdicionarAReceberBo
                        _AdicionarAReceberBo._AReceber = _AReceber
                        ' The business object returns False when it cannot insert. Its own
                        ' exception type is caught by the outer Catch, which ends the routine and
                        ' skips any branches not yet run.
                        res = _AdicionarAReceberBo.AdicionarAReceber
                        If res = False Then
                            ' The dialog is modal, so posting pauses until the operator closes it
                            ' and then continues with the next payment method.
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " & txtDoc.Text.Trim & "-CC para esta operação.", 2, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If

                    End If

                    ' The debit card branch mirrors the credit branch, differing only in the "-CD"
                    ' suffix, the CDB document type and the source field.
                    If isNumero(oFormRecebimento.txtCDebito.Text.Trim) > 0 Then
                        _AReceber = New AReceber
                        _AReceber.Bco = ""
                        Try
                            If dtPessoa.Rows.Count > 0 Then
                                _AReceber.CCliFor = CInt(dtPessoa.Rows(0)("CClifor").ToString)
                                _AReceber.NCliFor = dtPessoa.Rows(0)("NClifor").ToString
                            Else
                                _AReceber.CCliFor = cliPadraoCx_Venda
                                _AReceber.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
                            End If
                        Catch ex As Exception
                            _AReceber.CCliFor = cliPadraoCx_Venda
                            _AReceber.NCliFor = "CONSUMIDOR"
                        End Try

                        _AReceber.CCob = ""
                        _AReceber.CConta = CInt(dtCOI.Rows(0)("CContaC1").ToString)
                        filtro = "CHAVE = 215" ' Parâmetro para saber se é comissionado ou não
                        dv.RowFilter = filtro
                        If dv.Count = 0 Then
                            _AReceber.CCusto = 1
                        Else
                            _AReceber.CCusto = CInt(dv.Item(0).Row("Dados").ToString)
                        End If
                        _AReceber.CLocal = 0 'Depende de quando o sistema der esta empresa ação de usar este campo.
                        _AReceber.Doc = txtDoc.Text.Trim & "-CD"
                        _AReceber.CMoeda = 0
                        _AReceber.COutro = 0
                        _AReceber.CPR = ""
                        _AReceber.CVend = CType(usuario, IntCClifor).CCLifor
                        _AReceber.DDesc = Nothing
                        _AReceber.DEmis = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
                        _AReceber.DMov = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
                        _AReceber.DVenc = FormatDateTime(DateAdd("d", 30, dtEmis.Value), DateFormat.ShortDate)
                        _AReceber.Forma = 160
                        _AReceber.iDesc = 0
                        _AReceber.Juro = 0
                        _AReceber.multa = 0
                        _AReceber.Valor = isNumero(oFormRecebimento.txtCDebito.Text.Trim) - isNumero(oFormRecebimento.lblTroco.Text.Trim)
                        _AReceber.Desab = False
                        _AReceber.TDoc = "CDB"
                        _AReceber.Saldo = isNumero(oFormRecebimento.txtCDebito.Text.Trim) - isNumero(oFormRecebimento.lblTroco.Text.Trim)
                        _AReceber.Origem1 = txtDoc.Text.Trim
                        _AReceber.Origem2 = ""
                        _AReceber.Obs1 = "Recebimento no Cartão de Débito referente ao documento. : " & txtDoc.Text.Trim & "-CD"
                        _AReceber.NNumero = ""
                        _AReceber.NF = txtDoc.Text.Trim

                        _AdicionarAReceberBo = New AdicionarAReceberBo
                        _AdicionarAReceberBo._AReceber = _AReceber
                        res = _AdicionarAReceberBo.AdicionarAReceber
                        If res = False Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " & txtDoc.Text.Trim & "-CD para esta operação.", 2, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If

                    End If

                    ' Other payment methods follow the same pattern with the "-OP" suffix and the
                    ' OUT document type.
                    If isNumero(oFormRecebimento.txtOutros.Text.Trim) > 0 Then
                        _AReceber = New AReceber
                        _AReceber.Bco = ""
                        Try
                            If dtPessoa.Rows.Count > 0 Then
                                _AReceber.CCliFor = CInt(dtPessoa.Rows(0)("CClifor").ToString)
                                _AReceber.NCliFor = dtPessoa.Rows(0)("NClifor").ToString
                            Else
                                _AReceber.CCliFor = cliPadraoCx_Venda
                                _AReceber.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
                            End If
                        Catch ex As Exception
                            _AReceber.CCliFor = cliPadraoCx_Venda
                            _AReceber.NCliFor = "CONSUMIDOR"
                        End Try

                        _AReceber.CCob = ""
                        _AReceber.CConta = CInt(dtCOI.Rows(0)("CContaC1").ToString)
                        filtro = "CHAVE = 215" ' Parâmetro para saber se é comissionado ou não
                        dv.RowFilter = filtro
                        If dv.Count = 0 Then
                            _AReceber.CCusto = 1
                        Else
                            _AReceber.CCusto = CInt(dv.Item(0).Row("Dados").ToString)
                        End If
                        _AReceber.CLocal = 0
                        _AReceber.Doc = txtDoc.Text.Trim & "-OP"
                        _AReceber.CMoeda = 0
                        _AReceber.COutro = 0
                        _AReceber.CPR = ""
                        _AReceber.CVend = CType(usuario, IntCClifor).CCLifor
                        _AReceber.DDesc = Nothing
                        _AReceber.DEmis = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
                        _AReceber.DMov = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
                        _AReceber.DVenc = FormatDateTime(DateAdd("d", 30, dtEmis.Value), DateFormat.ShortDate)
                        _AReceber.Forma = 160
                        _AReceber.iDesc = 0
                        _AReceber.Juro = 0
                        _AReceber.multa = 0
                        _AReceber.Valor = isNumero(oFormRecebimento.txtOutros.Text.Trim) - isNumero(oFormRecebimento.lblTroco.Text.Trim)
                        _AReceber.Desab = False
                        _AReceber.TDoc = "OUT"
                        _AReceber.Saldo = isNumero(oFormRecebimento.txtOutros.Text.Trim) - isNumero(oFormRecebimento.lblTroco.Text.Trim)
                        _AReceber.Origem1 = txtDoc.Text.Trim
                        _AReceber.Origem2 = ""
                        _AReceber.Obs1 = "Recebimento utilizando outras formas de recebimentos referente ao documento. : " & txtDoc.Text.Trim & "-OP"
                        _AReceber.NNumero = ""
                        _AReceber.NF = txtDoc.Text.Trim

                        _AdicionarAReceberBo = New AdicionarAReceberBo
                        _AdicionarAReceberBo._AReceber = _AReceber
                        res = _AdicionarAReceberBo.AdicionarAReceber
                        If res = False Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " & txtDoc.Text.Trim & "-OP para esta operação.", 2, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If

                    End If

                End If

            End If

        Catch ex As AdicionarAReceberExceptions
            ' Only AdicionarAReceberExceptions is reported here. Any other exception, such as a
            ' failed CInt, propagates to the caller after the Finally block.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            'GERAR LOG
            If res = True Then
                _log = New KeyLog
                ' The log file name is built from the user code, the user name and the current
                ' short date passed through PreparaStringNFe, so entries for the same user on one
                ' day go to the same name.
                Dim username As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                ' The message pairs the application user with the Windows account from
                ' Environment.UserName and a full timestamp.
                msgLog = "Incluiu Contas à Receber pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & (FormatDateTime(Date.Now, DateFormat.GeneralDate))
                ' Log files are written under a LOG folder beneath _pathApp.
                _log.Log(_pathApp & "\LOG\", msgLog, username)
                _log = Nothing
            End If

            ' These entity fields are shared across the form's methods, so clearing them here
            ' means no later call sees this sale's records. _Atualizar_AlterarEstoqueProduto is
            ' cleared as well, although this method never assigns it.
            _CX_CAIXA = Nothing
            _AReceber = Nothing
            _CX_RECEBIDAS = Nothing
            _Atualizar_AlterarEstoqueProduto = Nothing
            ' A full garbage collection is forced on every call, including when nothing was
            ' posted.
            GC.Collect()
        End Try
    End Sub

#End Region

End Class
