' Saves a bank reconciliation for the record or records shown on this form. It checks that a bank
' account was typed and asks the user to confirm. It makes sure configuration key 574 holds the
' company's person code. It then queries cash movements that match the form's origin. If more than
' one row comes back, every row is handled in a batch: the cash record, the bank movement, the
' cheque sheet and the paid or received accounts. Otherwise the single record is saved from the
' form fields, its bank movement is found or inserted, and the scanned attachments are stored.
' State comes from form-level fields filled elsewhere: dv, dtTalao, dtPessoa, mecheucomData,
' _cBCO_CX_BANCO and listaArquivosDeletar.
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Financeiro.BLL
Imports Cadastro.BLL
Imports Solar.Core

Partial Public Class frmConcBanco
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' There are two exclusive paths, batch or single, chosen by procuraraiz. In both, the shared
    ''' result variable holds only the outcome of the most recent business call. That value alone
    ''' decides whether the success message, the deletion of pending files and the closing of the
    ''' form happen.
    ''' </summary>
    Private Sub btnGravar_Click(sender As System.Object, e As System.EventArgs) Handles btnGravar.Click
        ' The current time is stamped here, before any validation, because this masked text is
        ' copied later into HMOv of every cash record saved in this click.
        mskHora.Text = FormatDateTime(Date.Now, DateFormat.LongTime)
        ' The account text is required because later steps parse codes from its start: Val of its
        ' first 2 characters gives CBco, and Val of its first 5 gives the account code passed to
        ' the paid and received updates.
        If SolarTextBox_1.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Não iremos prosseguir..", "Você precisa mesmo informar a Conta Bancária para prosseguir.!!!", 6)
            frmModalGlobal.ShowDialog()
            SolarTextBox_1.Focus()
            Exit Sub
        End If

        ' Only an explicit No aborts; any other dialog result, including a closed dialog, lets the
        ' save continue.
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE prosseguir com esta alteração ?", 5)
        frmModalGlobal.ShowDialog()
        Dim TemCerteza As DialogResult = frmModalGlobal.DialogResult
        If TemCerteza = Windows.Forms.DialogResult.No Then
            Me.Select()
            Exit Sub
        End If


        ' result is overwritten by each save call in turn, so a later success replaces the value
        ' left by an earlier failure.
        Dim result As Boolean = False
        ' One bank entity and one cash entity are created per click and reused for every row in
        ' batch mode. A field that a row does not assign keeps the value set by the previous row.
        Dim CX_BANCO As New Key.Entidades.CX_BANCO()
        Dim _CX_CAIXA As New Key.Entidades.CX_CAIXA

        ' The business objects are created once here and shared by both paths. The single-record
        ' path sets several of them to Nothing in its Finally block.
        _AlterarCX_VENDABo = New AlterarCX_VENDABo()
        _AlterarCX_BancoBo = New AlterarCX_BancoBo()
        _Adicionar_AnexosBO = New AdicionarAnexosBo()
        _AdicionarCX_BANCOBo = New AdicionarCX_BancoBO()
        _AlterarCX_PAGAS = New AlterarCX_PAGASBo()
        _AlterarCX_RECEBIDAS = New AlterarCX_RECEBIDASBo()

' Target of the GoTo jumps below. The configured company code is re-read each time, so the check
' repeats until key 574 yields a positive number.
Valid_Chave_576:

        ' dv is a view over the general configuration table; filtering on CHAVE 574 leaves at most
        ' the rows for that key. If none match, codigopadrao_empresa keeps its previous value.
        filtro = "CHAVE = 574"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            codigopadrao_empresa = dv(0).Row.Item("Dados").ToString
        End If

        ' Val of an empty or non-numeric string is 0, so a missing or blank key also triggers the
        ' person search, which is expected to set codigopadrao_empresa.
        If Val(codigopadrao_empresa) <= 0 Then
            ChamaFormPesquisaPessoa(0)
            If Val(codigopadrao_empresa) > 0 Then
                _AlterarChaveKeySys = New Key.BLL.AlterarValorKey_SysBo()
                ' The chosen code is written back to key 574. If that write fails, the form is
                ' disposed and nothing else in this click is saved.
                If _AlterarChaveKeySys.AlterarValorKey_Sys(codigopadrao_empresa, 574) = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Alterar a Chave de Configuração 574", "CÓDIGO DA SUA EMPRESA NO BANCO DE DADOS" & vbCrLf &
                                                        "ALTERE MANUALMENTE.", 6)
                    frmModalGlobal.ShowDialog()

                    Me.Dispose()
                    Exit Sub
                Else
                    ' After a successful write, the configuration table is reloaded into a new dv
                    ' so that the jump back reads the stored value rather than the old cached one.
                    Dim _ObterValorChaveConfigBo As New ObterValorChaveConfigBo()
                    dtConfigGeral = New DataTable
                    dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave()
                    dv = New DataView(dtConfigGeral)
                    _ObterValorChaveConfigBo = Nothing
                    _AlterarChaveKeySys = Nothing
                    GC.Collect()
                    GoTo Valid_Chave_576
                End If
            Else
                ' If no person was chosen, the jump repeats the read and reopens the search. The
                ' user cannot get past this point without choosing a company code.
                GoTo Valid_Chave_576
            End If
        End If

        ' origembanco is filled only when exactly one cash row matches. It serves later as the
        ' alternate origin for the second pass of the bank-movement search.
        Dim origembanco As String = ""
        Dim dtMovRegistros As New DataTable()
        _ObterRelacaoCX_Caixa = New ObterRelacaoCX_CaixaBo()
        Dim dtMovCaixa As New DataTable()

        Dim procuraraiz As Boolean = False
        Dim validouBanco As Boolean = False
        ' BOLETO, CARTÃO and BANCO all set validouBanco. That makes the query below filter by
        ' txtOrigem through its bank-origin argument. CHEQUE passes txtOrigem as the first
        ' argument instead, and any other type passes no origin at all.
        If Me.tipo_.Trim = "BOLETO" Or Me.tipo_.Trim = "CARTÃO" Then
            validouBanco = True
        Else
            If Me.tipo_.Trim = "BANCO" Then
                validouBanco = True
            End If
        End If
        Try
            ' The emission date from lblDTEmis is used as both range bounds, with "DMov" as the
            ' date mode, plus nature and type. If the label is not a valid date, CDate throws. The
            ' Catch then shows the message but does not exit, so the single-record path still
            ' runs.
            dtMovCaixa = _ObterRelacaoCX_Caixa.ObterRelacaoCX_Caixa(If(Me.tipo_.Trim = "CHEQUE", Me.txtOrigem.Text.Trim, ""), "", CDate(Me.lblDTEmis.Text.Trim), CDate(Me.lblDTEmis.Text.Trim), 0, "", Me.txtNatu.Text.Trim, 0, 0, "", "", 0, "", 0, 0, "", 0, False, False, Me.tipo_, Nothing, False, If(validouBanco = True, True, Nothing), Nothing, "DMov", If(validouBanco = True, Me.txtOrigem.Text.Trim, ""), "", True, True)
            If dtMovCaixa.Rows.Count = 1 Then
                origembanco = dtMovCaixa.Rows(0)("Origem1").ToString.Trim
            End If

            ' With several matching rows, batch mode is switched on. dtMovRegistros keeps a
            ' reference to the same table, so clearing dtMovCaixa in Finally does not lose the
            ' rows.
            If dtMovCaixa.Rows.Count > 1 Then
                frmModalGlobal = New MetroMessageBox("Vários Registros..", "Vimos que existem MAIS de UM REGISTRO que corresponde à Origem " & Me.txtOrigem.Text.Trim & vbCrLf &
                                                     "O sistema irá efetuar a CONCILIAÇÃO de todos ELES DE UMA ÚNICA VEZ utilizando os parâmetros BASE desta primeira CONCILIAÇÃO ok.",
                                                     6)
                frmModalGlobal.ShowDialog()
                procuraraiz = True
                dtMovRegistros = dtMovCaixa

            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Não iremos prosseguir..", ex.Message, 2)
            frmModalGlobal.ShowDialog()

        Finally
            _ObterRelacaoCX_Caixa = Nothing
            dtMovCaixa = Nothing
            GC.Collect()
        End Try

        ' These two accumulate over all rows when cheques are combined into one bank movement.
        ' Because they are declared outside the loop, they are filled only once per click.
        Dim totalvalorcheque As Double = 0
        Dim verobs As String = ""

        ' controle starts True and turns False after a combined cheque movement has been inserted.
        ' Later rows that reach the insert branch are then skipped.
        Dim controle As Boolean = True
        If procuraraiz = True Then
            ' Batch path: each matching cash row is reconciled with the form's dates, status and
            ' time.
            Wait.BLL.Wait.Show("Aguarde enquanto processamos seu lançamento.")

            Try

                For Each row As DataRow In dtMovRegistros.Rows
                    ' Only the Id changes per row; the other cash fields come from the form, so
                    ' all rows get identical dates and status.
                    _CX_CAIXA.Id = Val(row("id"))
                    ' DComp is assigned only when the compensation picker text parses as a date.
                    ' Otherwise the entity keeps whatever value it already had.
                    If IsDate(Me.dtDComp.Text) Then
                        _CX_CAIXA.DComp = CDate(FormatDateTime(Me.dtDComp.Value, DateFormat.ShortDate))
                    End If

                    Dim txt_status As String = ""
                    ' The text "CONCILIAR" marks the record as reconciled; any other status text
                    ' sets it back to pending reconciliation. txt_status feeds only the log
                    ' messages.
                    If Me.cboStatus.Text = "CONCILIAR" Then
                        _CX_CAIXA.Status = "CONCILIADO"
                        txt_status = "CONCULIOU"
                    Else
                        _CX_CAIXA.Status = "CONCILIAÇÃO"
                        txt_status = "DESCONCULIOU"
                    End If

                    _CX_CAIXA.HMOv = FormatDateTime(mskHora.Text, DateFormat.LongTime)

                    _CX_CAIXA.DMOv = CDate(FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate))
                    _CX_CAIXA.DVenc = CDate(FormatDateTime(Me.dtVenc.Value, DateFormat.ShortDate))
                    ' CCOnta is reset to 0 on every save of a cash record.
                    _CX_CAIXA.CCOnta = 0
                    _AlterarCX_VENDABo._CX_CAIXA = _CX_CAIXA
                    ' In batch mode a failed update is only not logged; the loop carries on with
                    ' the next row.
                    result = _AlterarCX_VENDABo.AlterarCX_CAIXA()
                    If result = True Then
                        _log = New KeyLog()
                        ' The log detail is the user code, the user name and the short date,
                        ' passed through PreparaStringNFe.
                        Dim detalhe_OLD As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                        Dim obs_ As String = txt_status & " CAIXA / BANCO pelo Documento : " & row("dOC").ToString.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        _log.Log(_pathApp & "\LOG\", obs_, detalhe_OLD)
                        _log = Nothing
                    End If

                    ' idCaixabanco is read inside a Try that swallows errors. If the column is
                    ' missing or not positive, CX_BANCO.Id keeps the value from the previous row.
                    Try
                        If Val(row("idCaixabanco").ToString.Trim) > 0 Then
                            CX_BANCO.Id = Val(row("idCaixabanco").ToString.Trim)
                        End If
                    Catch ex As Exception

                    End Try
                    ' Val reads leading digits and stops at the first non-digit, so only the
                    ' numeric start of the first two characters becomes the bank code.
                    CX_BANCO.CBco = Val(ExtencaoSolar.Left(SolarTextBox_1.Text.Trim, 2))

                    If IsDate(Me.dtDComp.Text) Then
                        CX_BANCO.DComp = CDate(FormatDateTime(Me.dtDComp.Value, DateFormat.ShortDate))
                    Else
                        CX_BANCO.DComp = Nothing
                    End If
                    ' When a cheque sheet is loaded in dtTalao, the bank movement's Venda becomes
                    ' "CH" plus the sheet number zero-filled by ZeroFill. The sheet itself is
                    ' updated with destination, observation, movement date and origin.
                    If dtTalao.Rows.Count > 0 Then
                        CX_BANCO.Venda = "CH" & ZeroFill(dtTalao.Rows(0)("Folha").ToString, 5)

                        _AlterarTaloes = New AlterarTaloesBo()
                        ' The destination code is Val of the first 5 characters of txtCDestino.
                        ' The observation saved on the sheet is the form's observation followed by
                        ' " DOC : " and the document number.
                        result = _AlterarTaloes.AlterarTTaloes(Val(dtTalao.Rows(0)("ID").ToString.Trim), 0, 0, 0, Val(ExtencaoSolar.Left(txtCDestino.Text.Trim, 5)), Me.txtObs.Text.Trim & " DOC : " & Me.txtDoc.Text.Trim, CDate(FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate)),
                                                               True, _CX_CAIXA.Origem1.Trim, Nothing)
                        _AlterarTaloes = Nothing
                        GC.Collect()
                        If result = True Then
                            _log = New KeyLog()
                            Dim detalhEK As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                            Dim obs_ As String = "Alterou Folha Talão ID" & Val(dtTalao.Rows(0)("ID").ToString) & "--  Talão: " & dtTalao.Rows(0)("NBloco").ToString &
                                "--" & dtTalao.Rows(0)("CBanco").ToString & "-- Folha :" & Val(dtTalao.Rows(0)("Folha").ToString) & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                            _log.Log(_pathApp & "\LOG\", obs_, detalhEK)
                            _log = Nothing
                            GC.Collect()
                        End If
                    End If
                    ' A positive Id means a bank movement already exists for this row, so it is
                    ' updated; otherwise a new one is inserted below.
                    If Val(CX_BANCO.ID) > 0 Then
                        'atualizar 

                        CX_BANCO.Origem = Me.txtOrigem.Text.Trim
                        _AlterarCX_BancoBo._CX_BANCO = CX_BANCO
                        result = _AlterarCX_BancoBo.AlterarCX_Banco()
                        If result = True Then
                            _log = New KeyLog()
                            Dim detalhe_OLD As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                            Dim obs_ As String = "Alterou / " & txt_status & " MOVIMENTO BANCÁRIO pelo Documento : " & row("Doc").ToString.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                            _log.Log(_pathApp & "\LOG\", obs_, detalhe_OLD)
                            _log = Nothing
                        End If
                        ' mecheucomData chooses between two updates of the paid or received
                        ' accounts. When set, they receive the form's movement date; when not,
                        ' they receive Nothing for the date. Both are keyed by lblOrigem and the
                        ' 5-character account code.
                        If mecheucomData = True Then

                            ' Nature "D" (debit) goes to paid accounts; any other nature goes to
                            ' received accounts.
                            If Me.txtNatu.Text.Trim = "D" Then
                                _AlterarCX_PAGAS = New AlterarCX_PAGASBo()
                                result = _AlterarCX_PAGAS.AlterarCX_PAGAS(0, CDate(FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate)), Me.lblOrigem.Text.Trim, Val(ExtencaoSolar.Left(SolarTextBox_1.Text.Trim, 5)))
                                If result = True Then
                                    _log = New KeyLog()
                                    Dim detalhe_old As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                                    Dim obs_ As String = "Alterou DATA DE MOVIMENTO E EMISSÃO DE CONTAS PAGAS na CONCILIAÇÃO pelo Documento : " & row("Doc").ToString.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                    _log.Log(_pathApp & "\LOG\", obs_, detalhe_old)
                                    _log = Nothing


                                End If

                            Else
                                _AlterarCX_RECEBIDAS = New AlterarCX_RECEBIDASBo()
                                result = _AlterarCX_RECEBIDAS.AlterarCX_RECEBIDAS(0, CDate(FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate)), Me.lblOrigem.Text.Trim, Val(ExtencaoSolar.Left(SolarTextBox_1.Text.Trim, 5)))
                                If result = True Then
                                    _log = New KeyLog()
                                    Dim detalhe_old As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                                    Dim obs_ As String = "Alterou  DATA DE MOVIMENTO E EMISSÃO DE CONTAS RECEBIDAS na CONCILIAÇÃO pelo Documento : " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                    _log.Log(_pathApp & "\LOG\", obs_, detalhe_old)
                                    _log = Nothing

                                End If

                            End If
                        Else
                            ' Same dispatch on nature as above, but Nothing is passed in place of
                            ' the movement date.
                            If Me.txtNatu.Text.Trim = "D" Then
                                _AlterarCX_PAGAS = New AlterarCX_PAGASBo()
                                result = _AlterarCX_PAGAS.AlterarCX_PAGAS(0, Nothing, Me.lblOrigem.Text.Trim, Val(ExtencaoSolar.Left(SolarTextBox_1.Text.Trim, 5)))
                                If result = True Then
                                    _log = New KeyLog()
                                    Dim detalhe_old As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                                    Dim obs_ As String = "Alterou  CONTAS PAGAS na CONCILIAÇÃO pelo Documento : " & row("Doc").ToString.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                    _log.Log(_pathApp & "\LOG\", obs_, detalhe_old)
                                    _log = Nothing


                                End If
                            Else
                                _AlterarCX_RECEBIDAS = New AlterarCX_RECEBIDASBo()
                                result = _AlterarCX_RECEBIDAS.AlterarCX_RECEBIDAS(0, Nothing, Me.lblOrigem.Text.Trim, Val(ExtencaoSolar.Left(SolarTextBox_1.Text.Trim, 5)))
                                If result = True Then
                                    _log = New KeyLog()
                                    Dim detalhe_old As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                                    Dim obs_ As String = "Alterou  CONTAS RECEBIDAS na CONCILIAÇÃO pelo Documento : " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                    _log.Log(_pathApp & "\LOG\", obs_, detalhe_old)
                                    _log = Nothing

                                End If
                            End If
                        End If

                    Else
                        'adicionar

                        Dim verticalbanco As Integer = 0
                        ' The totals are built only while controle is True. For a cheque-paid
                        ' cheque type, every row's value is summed, the rows are counted and their
                        ' notes are collected. The form's document number is then replaced by the
                        ' origin label.
                        If controle = True Then
                            If Me.porem_ = "CHEQUE" And Me.tipo_ = "CHEQUE" Then
                                'total do valor 
                                For Each rowsingle As DataRow In dtMovRegistros.Rows
                                    ' The string value is added to a Double by implicit
                                    ' conversion. For example, rows with values 100 and 250 leave
                                    ' totalvalorcheque at 350 and verticalbanco at 2.
                                    totalvalorcheque += rowsingle("Valor").ToString.Trim
                                    verticalbanco += 1
                                Next
                                Dim controleobs As Integer = dtMovRegistros.Rows.Count
                                For contobs As Integer = 0 To controleobs - 1

                                    ' Each entry is written as a comma, the document, " - ", the
                                    ' note and a line break, so the combined text starts with a
                                    ' comma.
                                    verobs += "," & dtMovRegistros.Rows(contobs)("Doc").ToString.Trim & " - " & dtMovRegistros.Rows(contobs)("Obs").ToString.Trim & vbCrLf
                                Next
                            End If
                            Me.txtDoc.Text = Me.lblOrigem.Text.Trim
                        End If
                        ' When more than one cheque is combined, the current row's Obs is replaced
                        ' with the joined list, so the single inserted movement names every
                        ' document.
                        If verticalbanco > 1 Then
                            row("Obs") = verobs
                        End If

                        ' Once the combined movement has been inserted, later rows skip the insert
                        ' and the paid and received updates.
                        If controle = False Then
                            Continue For
                        End If

                        ' For origins that start with "CH", the first CHEQUE management account is
                        ' used, but only if its name contains "CHEQ". If the lookup returns no
                        ' rows, CConta keeps its previous value.
                        If ExtencaoSolar.Left(Me.lblOrigem.Text.Trim, 2) = "CH" Then
                            Dim _ObterRelacaoContaGerencialBo As New ObterRelacaoContaGerencialBo()
                            Dim dtRelaCConta As New DataTable
                            dtRelaCConta = _ObterRelacaoContaGerencialBo.ObterRelacaoContaGerencial(0, 0, "CHEQUE")

                            If dtRelaCConta.Rows.Count > 0 Then
                                If dtRelaCConta.Rows(0)("NConta").ToString.Contains("CHEQ") = True Then
                                    CX_BANCO.CConta = CInt(dtRelaCConta.Rows(0)("CConta").ToString)
                                Else
                                    CX_BANCO.CConta = 0
                                End If
                            End If
                        Else
                            CX_BANCO.CConta = 0
                        End If


                        CX_BANCO.Doc = row("Doc").ToString.Trim
                        CX_BANCO.OBS = row("Obs").ToString.Trim
                        ' Each date is parsed from the row's text, cut to the short date and
                        ' parsed again, which drops the time part. A non-date value throws and
                        ' ends the batch in the Catch.
                        CX_BANCO.DMov = CDate(FormatDateTime(CDate(row("DMov").ToString.Trim), DateFormat.ShortDate))
                        CX_BANCO.DVenc = CDate(FormatDateTime(CDate(row("DVenc").ToString.Trim), DateFormat.ShortDate))
                        CX_BANCO.DEmis = CDate(FormatDateTime(CDate(row("DEmis").ToString.Trim), DateFormat.ShortDate))
                        CX_BANCO.Natu = row("Natu").ToString.Trim
                        CX_BANCO.Venda = Me.txtOrigem.Text.Trim
                        ' Credit: the company is the destination and the row's CDestino is the
                        ' origin. Each name comes from dtPessoa row 0, which DadosPessoa fills, so
                        ' the person must exist or the indexing throws. When cheques are combined,
                        ' credit and due date use the total and the form's due date.
                        If row("Natu").ToString.Trim = "C" Then
                            CX_BANCO.CDestino = codigopadrao_empresa
                            DadosPessoa(CX_BANCO.CDestino, 0)
                            CX_BANCO.NDestino = dtPessoa.Rows(0)("NClifor").ToString
                            CX_BANCO.COrigem = Val(row("CDestino").ToString.Trim)
                            DadosPessoa(CX_BANCO.COrigem, 0)
                            CX_BANCO.NOrigem = dtPessoa.Rows(0)("NClifor").ToString
                            CX_BANCO.Credito = isNumero(row("Valor").ToString.Trim)
                            CX_BANCO.Debito = 0
                            If verticalbanco > 1 Then
                                CX_BANCO.Credito = totalvalorcheque
                                CX_BANCO.DVenc = CDate(FormatDateTime(Me.dtVenc.Value, DateFormat.ShortDate))
                            End If
                            CX_BANCO.Valor = totalvalorcheque
                        Else
                            ' Debit mirrors the credit case: the row's CDestino is the destination
                            ' and the company is the origin, with the same override by the
                            ' combined total.
                            CX_BANCO.CDestino = Val(row("CDestino").ToString.Trim)
                            DadosPessoa(CX_BANCO.CDestino, 0)
                            CX_BANCO.NDestino = dtPessoa.Rows(0)("NClifor").ToString
                            CX_BANCO.COrigem = codigopadrao_empresa
                            DadosPessoa(codigopadrao_empresa, 0)
                            CX_BANCO.NOrigem = dtPessoa.Rows(0)("NClifor").ToString
                            CX_BANCO.Credito = 0
                            CX_BANCO.Debito = isNumero(row("Valor").ToString.Trim)
                            CX_BANCO.Valor = isNumero(row("Valor").ToString.Trim)
                            If verticalbanco > 1 Then
                                CX_BANCO.Debito = totalvalorcheque
                                CX_BANCO.DVenc = CDate(FormatDateTime(Me.dtVenc.Value, DateFormat.ShortDate))
                            End If
                            CX_BANCO.Valor = totalvalorcheque
                        End If
                        CX_BANCO.Origem = Me.txtOrigem.Text.Trim
                        _AdicionarCX_BANCOBo._CX_BANCO = CX_BANCO
                        ' The insert result overwrites result; a success is written to the log
                        ' with the row's document.
                        result = _AdicionarCX_BANCOBo.AdicionarCX_BANCO()
                        If result = True Then
                            _log = New KeyLog()
                            Dim detalhe_OLD As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                            Dim obs_ As String = "Adicionou MOVIMENTO BANCÁRIO na CONCILIAÇÃO pelo Documento : " & row("Doc").ToString.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                            _log.Log(_pathApp & "\LOG\", obs_, detalhe_OLD)
                            _log = Nothing
                        End If
                        ' The same paid or received update as in the update branch runs after each
                        ' insert, so each inserted row also touches those accounts.
                        If mecheucomData = True Then

                            If Me.txtNatu.Text.Trim = "D" Then
                                _AlterarCX_PAGAS = New AlterarCX_PAGASBo()
                                result = _AlterarCX_PAGAS.AlterarCX_PAGAS(0, CDate(FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate)), Me.lblOrigem.Text.Trim, Val(ExtencaoSolar.Left(SolarTextBox_1.Text.Trim, 5)))
                                If result = True Then
                                    _log = New KeyLog()
                                    Dim detalhe_old As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                                    Dim obs_ As String = "Alterou DATA DE MOVIMENTO E EMISSÃO DE CONTAS PAGAS na CONCILIAÇÃO pelo Documento : " & row("Doc").ToString.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                    _log.Log(_pathApp & "\LOG\", obs_, detalhe_old)
                                    _log = Nothing


                                End If

                            Else
                                _AlterarCX_RECEBIDAS = New AlterarCX_RECEBIDASBo()
                                result = _AlterarCX_RECEBIDAS.AlterarCX_RECEBIDAS(0, CDate(FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate)), Me.lblOrigem.Text.Trim, Val(ExtencaoSolar.Left(SolarTextBox_1.Text.Trim, 5)))
                                If result = True Then
                                    _log = New KeyLog()
                                    Dim detalhe_old As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                                    Dim obs_ As String = "Alterou DATA DE MOVIMENTO E EMISSÃO DE CONTAS RECEBIDAS na CONCILIAÇÃO pelo Documento : " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                    _log.Log(_pathApp & "\LOG\", obs_, detalhe_old)
                                    _log = Nothing

                                End If

                            End If
                        Else
                            If Me.txtNatu.Text.Trim = "D" Then
                                _AlterarCX_PAGAS = New AlterarCX_PAGASBo()
                                result = _AlterarCX_PAGAS.AlterarCX_PAGAS(0, Nothing, Me.lblOrigem.Text.Trim, Val(ExtencaoSolar.Left(SolarTextBox_1.Text.Trim, 5)))
                                If result = True Then
                                    _log = New KeyLog()
                                    Dim detalhe_old As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                                    Dim obs_ As String = "Alterou  CONTAS PAGAS na CONCILIAÇÃO pelo Documento : " & row("Doc").ToString.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                    _log.Log(_pathApp & "\LOG\", obs_, detalhe_old)
                                    _log = Nothing


                                End If
                            Else
                                _AlterarCX_RECEBIDAS = New AlterarCX_RECEBIDASBo()
                                result = _AlterarCX_RECEBIDAS.AlterarCX_RECEBIDAS(0, Nothing, Me.lblOrigem.Text.Trim, Val(ExtencaoSolar.Left(SolarTextBox_1.Text.Trim, 5)))
                                If result = True Then
                                    _log = New KeyLog()
                                    Dim detalhe_old As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                                    Dim obs_ As String = "Alterou  CONTAS RECEBIDAS na CONCILIAÇÃO pelo Documento : " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                    _log.Log(_pathApp & "\LOG\", obs_, detalhe_old)
                                    _log = Nothing

                                End If
                            End If
                        End If
                        ' verticalbanco is reset to 0 for each row because it is declared inside
                        ' the branch. Only a row that actually built a combined total of more than
                        ' one cheque blocks further inserts.
                        If verticalbanco > 1 Then
                            controle = False
                        End If

                    End If
                Next


            Catch ex As Exception
                ' The wait window is closed here and again in Finally, so the error message is not
                ' hidden behind it.
                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Erro Inesperado..", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                Wait.BLL.Wait.Close()
            End Try

            ' The batch path ends here whatever happens. The success message, the file deletion
            ' and the closing of the form depend only on the last result value.
            If result = True Then
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Já efetuamos a alteração solicitada.", 0)
                frmModalGlobal.ShowDialog()
                Try
                    ' Paths in listaArquivosDeletar are deleted if they still exist. Any error
                    ' while deleting is ignored.
                    For Each linha As String In listaArquivosDeletar
                        Dim caminho As String = linha.ToString.Trim
                        If System.IO.File.Exists(caminho) = True Then
                            System.IO.File.Delete(caminho)
                        End If
                    Next
                Catch ex As Exception

                End Try
                Me.Close()
            End If
            Exit Sub
        Else
            'CASO JA TENHA ESCOLHIDO U M FAVOR CONCILIACAO PARA UM REGISTRO
            Try
                Wait.BLL.Wait.Show("Aguarde enquanto processamos seu lançamento.")
                ' Single path: the cash record is rebuilt from the form. Its origin is the
                ' txtOrigem text with the "Origem : " prefix removed, so "Origem : VD1" becomes
                ' "VD1".
                _CX_CAIXA.Id = Val(Me.lblID.Text.Trim)
                _CX_CAIXA.Origem1 = Me.txtOrigem.Text.Trim.Replace("Origem : ", "")

                _CX_CAIXA.Doc = Me.txtDoc.Text.Trim
                _CX_CAIXA.DEmis = CDate(FormatDateTime(dtDTEmis.Value, DateFormat.ShortDate))
                _CX_CAIXA.OBS = Me.txtObs.Text

                If IsDate(Me.dtDComp.Text) Then
                    _CX_CAIXA.DComp = CDate(FormatDateTime(Me.dtDComp.Value, DateFormat.ShortDate))
                End If
                Dim txt_status As String = ""
                If Me.cboStatus.Text = "CONCILIAR" Then
                    _CX_CAIXA.Status = "CONCILIADO"
                    txt_status = "CONCULIOU"
                Else
                    _CX_CAIXA.Status = "CONCILIAÇÃO"
                    txt_status = "DESCONCULIOU"
                End If
                _CX_CAIXA.HMOv = FormatDateTime(mskHora.Text, DateFormat.LongTime)

                _CX_CAIXA.DMOv = CDate(FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate))
                _CX_CAIXA.DVenc = CDate(FormatDateTime(Me.dtVenc.Value, DateFormat.ShortDate))

                _CX_CAIXA.CCOnta = 0
                _AlterarCX_VENDABo._CX_CAIXA = _CX_CAIXA
                ' The cash update result is logged under the form's document number.
                result = _AlterarCX_VENDABo.AlterarCX_CAIXA()
                If result = True Then
                    _log = New KeyLog()
                    Dim detalhe_OLD As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                    Dim obs_ As String = txt_status & " CAIXA / BANCO pelo Documento : " & Me.txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", obs_, detalhe_OLD)
                    _log = Nothing
                End If

                ' Same dispatch as in the batch path: a movement date or Nothing, and paid or
                ' received accounts by nature.
                If mecheucomData = True Then
                    If Me.txtNatu.Text.Trim = "D" Then
                        _AlterarCX_PAGAS = New AlterarCX_PAGASBo()
                        result = _AlterarCX_PAGAS.AlterarCX_PAGAS(0, CDate(FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate)), Me.lblOrigem.Text.Trim, Val(ExtencaoSolar.Left(SolarTextBox_1.Text.Trim, 5)))
                        If result = True Then
                            _log = New KeyLog()
                            Dim detalhe_old As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                            Dim obs_ As String = "Alterou DATA DE MOVIMENTO E EMISSÃO DE CONTAS PAGAS na CONCILIAÇÃO pelo Documento : " & txtDoc.Text.Trim.ToString.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                            _log.Log(_pathApp & "\LOG\", obs_, detalhe_old)
                            _log = Nothing


                        End If

                    Else
                        _AlterarCX_RECEBIDAS = New AlterarCX_RECEBIDASBo()
                        result = _AlterarCX_RECEBIDAS.AlterarCX_RECEBIDAS(0, CDate(FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate)), Me.lblOrigem.Text.Trim, Val(ExtencaoSolar.Left(SolarTextBox_1.Text.Trim, 5)))
                        If result = True Then
                            _log = New KeyLog()
                            Dim detalhe_old As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                            Dim obs_ As String = "Alterou DATA DE MOVIMENTO E EMISSÃO DE CONTAS RECEBIDAS na CONCILIAÇÃO pelo Documento : " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                            _log.Log(_pathApp & "\LOG\", obs_, detalhe_old)
                            _log = Nothing

                        End If

                    End If
                Else
                    If Me.txtNatu.Text.Trim = "D" Then
                        _AlterarCX_PAGAS = New AlterarCX_PAGASBo()
                        result = _AlterarCX_PAGAS.AlterarCX_PAGAS(0, Nothing, Me.lblOrigem.Text.Trim, Val(ExtencaoSolar.Left(SolarTextBox_1.Text.Trim, 5)))
                        If result = True Then
                            _log = New KeyLog()
                            Dim detalhe_old As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                            Dim obs_ As String = "Alterou  CONTAS PAGAS na CONCILIAÇÃO pelo Documento : " & Me.txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                            _log.Log(_pathApp & "\LOG\", obs_, detalhe_old)
                            _log = Nothing


                        End If
                    Else
                        _AlterarCX_RECEBIDAS = New AlterarCX_RECEBIDASBo()
                        result = _AlterarCX_RECEBIDAS.AlterarCX_RECEBIDAS(0, Nothing, Me.lblOrigem.Text.Trim, Val(ExtencaoSolar.Left(SolarTextBox_1.Text.Trim, 5)))
                        If result = True Then
                            _log = New KeyLog()
                            Dim detalhe_old As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                            Dim obs_ As String = "Alterou  CONTAS RECEBIDAS na CONCILIAÇÃO pelo Documento : " & Me.txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                            _log.Log(_pathApp & "\LOG\", obs_, detalhe_old)
                            _log = Nothing

                        End If
                    End If
                End If

                ' A preset bank-movement Id from _cBCO_CX_BANCO skips the search, and that
                ' movement is updated.
                If _cBCO_CX_BANCO > 0 Then
                    CX_BANCO.ID = _cBCO_CX_BANCO
                Else
                    ' The search runs at most two passes: first with the cash origin, then with
                    ' origembanco. Inside a pass, up to six queries are tried in order and the
                    ' first one that returns rows wins.
                    Dim rodouinvertida As Integer = 0
                    Dim origeminvertida As String = _CX_CAIXA.Origem1

                    Do
                        ' parcelaAS stays Nothing unless the compensation picker text is a date.
                        ' The first two queries then search by compensation date in the "CHANA"
                        ' mode.
                        Dim parcelaAS As Date? = Nothing
                        If IsDate(Me.dtDComp.Text.Trim) Then
                            parcelaAS = CDate(FormatDateTime(Me.dtDComp.Value, DateFormat.ShortDate))
                        End If
                        _ObterRelacaoCX_BancoBo = New ObterRelacaoCX_BancoBo()
                        ' The first two queries differ only in their trailing arguments. The next
                        ' two use the movement date in "DMov" mode with the same two argument
                        ' shapes, and the last two repeat those with an empty origin. CDbl throws
                        ' on a non-numeric txtValor, which ends in the Catch.
                        dtMovBanco = _ObterRelacaoCX_BancoBo.ObterRelacaoCX_Banco(_CX_CAIXA.Origem1,
                                                                                  Nothing, _CX_CAIXA.Doc, parcelaAS, parcelaAS, If(IsDate(Me.dtDComp.Value), "CHANA", ""),
                                                                                  Nothing, "", Me.txtNatu.Text.Trim, CDbl(Me.txtValor.Text.Trim),
                                                                                  0, "", DEMONIOCCLIFOR, "")

                        If dtMovBanco.Rows.Count = 0 Then
                            dtMovBanco = _ObterRelacaoCX_BancoBo.ObterRelacaoCX_Banco(_CX_CAIXA.Origem1,
                                                                                    Nothing, _CX_CAIXA.Doc, parcelaAS, parcelaAS, If(IsDate(Me.dtDComp.Value), "CHANA", ""), Nothing, "", Me.txtNatu.Text.Trim, CDbl(Me.txtValor.Text.Trim), DEMONIOCCLIFOR)

                        End If
                        If dtMovBanco.Rows.Count = 0 Then
                            dtMovBanco = _ObterRelacaoCX_BancoBo.ObterRelacaoCX_Banco(_CX_CAIXA.Origem1, Nothing, _CX_CAIXA.Doc, CDate(FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate)), CDate(FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate)), "DMov", Nothing, "", Me.txtNatu.Text.Trim, CDbl(Me.txtValor.Text.Trim),
                                                                                    0, "", DEMONIOCCLIFOR)
                        End If
                        If dtMovBanco.Rows.Count = 0 Then
                            dtMovBanco = _ObterRelacaoCX_BancoBo.ObterRelacaoCX_Banco(_CX_CAIXA.Origem1, Nothing, _CX_CAIXA.Doc, CDate(FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate)), CDate(FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate)), "DMov", Nothing, "", Me.txtNatu.Text.Trim, CDbl(Me.txtValor.Text.Trim),
                                                                                    DEMONIOCCLIFOR)
                        End If
                        If dtMovBanco.Rows.Count = 0 Then
                            dtMovBanco = _ObterRelacaoCX_BancoBo.ObterRelacaoCX_Banco("", Nothing, _CX_CAIXA.Doc, CDate(FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate)), CDate(FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate)), "DMov", Nothing, "", Me.txtNatu.Text.Trim, CDbl(Me.txtValor.Text.Trim),
                                                                                    DEMONIOCCLIFOR)
                        End If
                        If dtMovBanco.Rows.Count = 0 Then
                            dtMovBanco = _ObterRelacaoCX_BancoBo.ObterRelacaoCX_Banco("", Nothing, _CX_CAIXA.Doc, CDate(FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate)), CDate(FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate)), "DMov", Nothing, "", Me.txtNatu.Text.Trim, CDbl(Me.txtValor.Text.Trim),
                                                                                    0, "", DEMONIOCCLIFOR)
                        End If

                        ' The pass counter is checked before the row count, so the second pass
                        ' always ends the loop even when it finds nothing.
                        If rodouinvertida <> 0 Then Exit Do
                        If dtMovBanco.Rows.Count <> 0 Then Exit Do
                        rodouinvertida += 1
                        ' Swapping to origembanco makes the second pass search by the origin taken
                        ' from the single earlier cash match. That origin is empty when there was
                        ' no single match.
                        _CX_CAIXA.Origem1 = origembanco
                    Loop

                    ' The cash origin is restored whichever pass found the movement, so the fields
                    ' below use the form's origin.
                    _CX_CAIXA.Origem1 = origeminvertida

                    If dtMovBanco.Rows.Count > 0 Then
                        ' When only the swapped origin matched, the cash record is saved again and
                        ' the bank movement's Origem is set to the form's origin.
                        If rodouinvertida = 1 Then
                            _CX_CAIXA.Id = Val(Me.lblID.Text.Trim)
                            _AlterarCX_VENDABo._CX_CAIXA = _CX_CAIXA
                            result = _AlterarCX_VENDABo.AlterarCX_CAIXA()

                            CX_BANCO.Origem = origeminvertida
                        End If

                        ' The first matching row's "CX_BANCO.ID" column, read as text, becomes the
                        ' Id, which sends the code into the update branch below.
                        CX_BANCO.ID = dtMovBanco.Rows(0)("CX_BANCO.ID").ToString

                    End If

                    _ObterRelacaoCX_BancoBo = Nothing
                    GC.Collect()
                End If
                CX_BANCO.CBco = Val(ExtencaoSolar.Left(SolarTextBox_1.Text.Trim, 2))
                CX_BANCO.OBS = Me.txtObs.Text.Trim
                CX_BANCO.DMov = CDate(FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate))
                CX_BANCO.DVenc = CDate(FormatDateTime(Me.dtVenc.Value, DateFormat.ShortDate))
                If IsDate(Me.dtDComp.Text) Then
                    CX_BANCO.DComp = CDate(FormatDateTime(Me.dtDComp.Value, DateFormat.ShortDate))
                Else
                    CX_BANCO.DComp = Nothing
                End If
                CX_BANCO.DEmis = CDate(FormatDateTime(Me.dtDTEmis.Value, DateFormat.ShortDate))
                ' Venda defaults to the cash origin but is replaced by the "CH" sheet code when a
                ' cheque sheet is loaded.
                CX_BANCO.Venda = _CX_CAIXA.Origem1
                ' Same CHEQUE management-account lookup as in the batch path. With no rows
                ' returned, CConta stays at its default.
                If ExtencaoSolar.Left(Me.lblOrigem.Text.Trim, 2) = "CH" Then
                    Dim _ObterRelacaoContaGerencialBo As New ObterRelacaoContaGerencialBo()
                    Dim dtRelaCConta As New DataTable
                    dtRelaCConta = _ObterRelacaoContaGerencialBo.ObterRelacaoContaGerencial(0, 0, "CHEQUE")

                    If dtRelaCConta.Rows.Count > 0 Then
                        If dtRelaCConta.Rows(0)("NConta").ToString.Contains("CHEQ") = True Then
                            CX_BANCO.CConta = CInt(dtRelaCConta.Rows(0)("CConta").ToString)
                        Else
                            CX_BANCO.CConta = 0
                        End If
                    End If


                Else
                    CX_BANCO.CConta = 0

                End If
                CX_BANCO.Doc = _CX_CAIXA.Doc

                If dtTalao.Rows.Count > 0 Then
                    CX_BANCO.Venda = "CH" & ZeroFill(dtTalao.Rows(0)("Folha").ToString, 5)

                    _AlterarTaloes = New AlterarTaloesBo()
                    result = _AlterarTaloes.AlterarTTaloes(Val(dtTalao.Rows(0)("ID").ToString.Trim), 0, 0, 0, Val(ExtencaoSolar.Left(txtCDestino.Text.Trim, 5)), Me.txtObs.Text.Trim & " DOC : " & Me.txtDoc.Text.Trim, CDate(FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate)),
                                                           True, _CX_CAIXA.Origem1.Trim, Nothing)
                    _AlterarTaloes = Nothing
                    GC.Collect()
                    If result = True Then
                        _log = New KeyLog()
                        Dim detalhEK As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                        Dim obs_ As String = "Alterou Folha Talão ID" & Val(dtTalao.Rows(0)("ID").ToString) & "--  Talão: " & dtTalao.Rows(0)("NBloco").ToString &
                            "--" & dtTalao.Rows(0)("CBanco").ToString & "-- Folha :" & Val(dtTalao.Rows(0)("Folha").ToString) & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        _log.Log(_pathApp & "\LOG\", obs_, detalhEK)
                        _log = Nothing
                        GC.Collect()
                    End If
                End If
                ' The Id is positive when it was preset or found by the search; otherwise a new
                ' movement is inserted.
                If Val(CX_BANCO.ID) > 0 Then
                    'atualizar 

                    _AlterarCX_BancoBo._CX_BANCO = CX_BANCO
                    result = _AlterarCX_BancoBo.AlterarCX_Banco()
                    If result = True Then
                        _log = New KeyLog()
                        Dim detalhe_OLD As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                        Dim obs_ As String = "Alterou / " & txt_status & " MOVIMENTO BANCÁRIO pelo Documento : " & Me.txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        _log.Log(_pathApp & "\LOG\", obs_, detalhe_OLD)
                        _log = Nothing
                    End If

                Else
                    'adicionar
                    CX_BANCO.Natu = Me.txtNatu.Text.Trim
                    ' The code is Val of the first 5 characters of the text box and the name is
                    ' read from the 7th character onward. For example, "00012 NOME" gives code 12
                    ' and name "NOME".
                    If Me.txtNatu.Text.Trim = "C" Then
                        CX_BANCO.CDestino = Val(ExtencaoSolar.Left(Me.txtCDestino.Text.Trim, 5))
                        CX_BANCO.NDestino = Mid(Me.txtCDestino.Text.Trim, 7, 100)
                        CX_BANCO.COrigem = Val(ExtencaoSolar.Left(Me.txtCClifor.Text.Trim, 5))
                        CX_BANCO.NOrigem = Mid(Me.txtCClifor.Text.Trim, 7, 100)
                        CX_BANCO.Credito = isNumero(Me.txtValor.Text.Trim)
                        CX_BANCO.Debito = 0
                    Else
                        CX_BANCO.CDestino = Val(ExtencaoSolar.Left(Me.txtCDestino.Text.Trim, 5))
                        CX_BANCO.NDestino = Mid(Me.txtCDestino.Text.Trim, 7, 100)
                        ' On debit the company is the origin. The origin name, however, still
                        ' comes from txtCClifor, not from dtPessoa.
                        CX_BANCO.COrigem = codigopadrao_empresa
                        DadosPessoa(codigopadrao_empresa, 0)
                        CX_BANCO.NOrigem = Mid(Me.txtCClifor.Text.Trim, 7, 100)
                        CX_BANCO.Credito = 0
                        CX_BANCO.Debito = isNumero(Me.txtValor.Text.Trim)
                    End If
                    ' Valor is always the form value here, parsed by isNumero, for both natures.
                    CX_BANCO.Valor = isNumero(Me.txtValor.Text.Trim)
                    CX_BANCO.Origem = _CX_CAIXA.Origem1
                    _AdicionarCX_BANCOBo._CX_BANCO = CX_BANCO
                    result = _AdicionarCX_BANCOBo.AdicionarCX_BANCO()
                    If result = True Then
                        _log = New KeyLog()
                        Dim detalhe_OLD As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                        Dim obs_ As String = "Adicionou MOVIMENTO BANCÁRIO na CONCILIAÇÃO pelo Documento : " & CX_BANCO.Doc.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        _log.Log(_pathApp & "\LOG\", obs_, detalhe_OLD)
                        _log = Nothing
                    End If
                End If


                'AdicionarAnexos

                For fileTextB As Integer = 0 To Me.dgvScanner.RowCount - 1

                    ' Grid rows are read until the first one without a DOC value, such as the
                    ' empty new-row line at the end.
                    If Me.dgvScanner.Rows(fileTextB).Cells("DOC").Value Is Nothing Then
                        Exit For
                    End If
                    Dim pranonovonome As String = ""

                    ' Each attachment gets a new name: the origin aligned to 20 characters by
                    ' AlinT, a hyphen, and a code from Gerar_Codigo_Randonico built from the
                    ' digits of the current time.
                    pranonovonome = Gerar_Codigo_Randonico(PegaNUmerodeumaString(Date.Now.ToLongTimeString.ToString).Trim)

                    ' The one-second pause makes the time string change between rows, so
                    ' consecutive attachments do not get the same input for their generated names.
                    Threading.Thread.Sleep(1000)

                    ' The attachment result overwrites result, so the last attachment saved
                    ' decides the final success check. The log line below is written whether or
                    ' not the save succeeded.
                    result = _Adicionar_AnexosBO.AdicionarAnexos(Me.dgvScanner.Rows(fileTextB).Cells("DOC").Value.ToString.Trim,
                                                         AlinT(Me.dgvScanner.Rows(fileTextB).Cells("Origem").Value.ToString.Trim, 20) & "-" & pranonovonome, Me.dgvScanner.Rows(fileTextB).Cells("Caminho").Value.ToString.Trim,
                                                         CDate(Me.dgvScanner.Rows(fileTextB).Cells("DMov").Value.ToString.Trim), Me.dgvScanner.Rows(fileTextB).Cells("TipoAnexo").Value.ToString.Trim)

                    _log = New KeyLog()
                    Dim detalhe_OLD As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(, True)
                    Dim obs_ As String = "Adicionou Anexos pelo Documento : " & Me.txtDoc.Text.Trim & "/" & AlinT(Me.dgvScanner.Rows(fileTextB).Cells("Origem").Value.ToString.Trim, 20) & "-" & pranonovonome & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", obs_, detalhe_OLD)
                    _log = Nothing


                Next


            Catch ex As Exception

                ' The wait window is closed before the error dialog; Finally closes it again.
                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                ' The cleanup and the success check in Finally run even after an exception, using
                ' whatever result value was last assigned.
                Wait.BLL.Wait.Close()
                _Adicionar_AnexosBO = Nothing

                _AlterarCX_VENDABo = Nothing
                _CX_CAIXA = Nothing
                _AlterarCX_BancoBo = Nothing
                CX_BANCO = Nothing
                GC.Collect()
                ' On success the user is told, the pending files are deleted (errors ignored) and
                ' the form closes. On failure the form stays open with its data.
                If result = True Then
                    frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Já efetuamos a alteração solicitada.", 0)
                    frmModalGlobal.ShowDialog()
                    Try
                        For Each linha As String In listaArquivosDeletar
                            Dim caminho As String = linha.ToString.Trim
                            If System.IO.File.Exists(caminho) = True Then
                                System.IO.File.Delete(caminho)
                            End If
                        Next
                    Catch ex As Exception

                    End Try
                    Me.Close()
                End If

            End Try

        End If


    End Sub


End Class
