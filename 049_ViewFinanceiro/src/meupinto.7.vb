' Records a receivable document for the chosen client, either as one entry built from txtValor and
' dtVenc or as one entry per row of the installment grid in oFormParcelas. Items treated as paid
' now go to the cash book through AdicionarMovimentoCaixa and to received records through
' AdicionoCX_RECEIDAS. The others become open receivables saved by AdicionarAReceberBo, and each
' successful one is logged under _pathApp. Outcomes pass through the shared field retorno, and
' when it ends True with temContaPadrao at 0 the typed account is also stored on the client
' record.
Imports Cadastro.BLL
Imports Solar.Core
Imports Key.Entidades
Imports Financeiro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Loguin.Entidades
Imports Key.LOG

Partial Public Class meupinto
   Inherits Form

   ''' <summary>
   ''' Returns False at once when no document code is typed; otherwise returns retorno as left by
   ''' the last save or update. aOrigem1 fills Origem1 of the grid path's cash entries, and any
   ''' value other than AVULSO adds a renegotiation note to that path's observations.
   ''' </summary>
   Public Function GravaAReceber(Optional ByVal aOrigem1 As String = "AVULSO") As Boolean
      ' The check runs before anything is written, so an empty document aborts with a warning and
      ' puts focus back on the field.
      If txtDocumento.Text.Trim = "" OrElse String.IsNullOrEmpty(txtDocumento.Text.Trim) Then
         frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ESPERADO. !!!", "Precisa informar um código de DOCUMENTO para ter um CONTAS A RECEBER.", MetroMessageBoxIcon.Alerta, MetroMessageBoxButtons.OK, "", "", False, False, "")
         frmModalGlobal.ShowDialog()
         txtDocumento.Focus()
         Return False
      End If
      Dim strMsgParaLongo As String = ""
      ' The note in strMsgParaLongo is used only by the grid path; the single-entry branch never
      ' appends it.
      If aOrigem1.Trim <> "AVULSO" Then
         strMsgParaLongo = ", Este documento FOI alvo de RENEGOCIAÇÃO."
      End If
      Try
         Dim i As Integer = 0
         ' A filled installment form drives everything. Otherwise the single-entry branch uses
         ' txtValor and dtVenc.
         If oFormParcelas IsNot Nothing AndAlso oFormParcelas.temDados Then
            With oFormParcelas.dgParcelas
               ' Rows are read in order, and the loop stops at the first row with an empty
               ' Documento, so rows after a blank one are never saved. retorno is overwritten for
               ' each row, so only the last processed row's result reaches the final check.
               For i = 0 To .RowCount - 1
                  If .Rows(i).Cells("Documento").Value.ToString <> "" Then
                     ' Only an installment with Dias "0" and Tipo "Dinheiro" counts as paid now:
                     ' it gets a cash-book credit plus a received record. Any other row, such as
                     ' Dias 30 or another Tipo, becomes an open receivable.
                     If .Rows(i).Cells("Dias").Value.ToString = "0" AndAlso .Rows(i).Cells("Tipo").Value.ToString = "Dinheiro" Then
                        'Registrar no caixa em contas a receber
                        _CX_CAIXA = New CX_CAIXA
                        _CX_CAIXA.Origem1 = aOrigem1
                        ' The client box holds a code, a separator and a name. Left takes the
                        ' first five characters as the code, and Mid from position 7 takes the
                        ' name, so "00012-CLIENTE" yields "00012" and "CLIENTE".
                        _CX_CAIXA.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                        _CX_CAIXA.Doc = txtDocumento.Text.Trim
                        _CX_CAIXA.DEmis = FormatDateTime(CDate(dtMov.Value), DateFormat.ShortDate)
                        _CX_CAIXA.Natu = "C"
                        _CX_CAIXA.Debito = 0
                        ' Credito and Valor both carry the row value formatted to two decimals
                        ' while Debito stays 0, consistent with Natu "C" for a credit movement.
                        _CX_CAIXA.Credito = FormatNumber(.Rows(i).Cells("Valor").Value.ToString, 2)
                        _CX_CAIXA.Valor = FormatNumber(.Rows(i).Cells("Valor").Value.ToString, 2)
                        _CX_CAIXA.OBS = txtObs.Text.Trim & ControlChars.NewLine & "Recebimento da parcela " & .Rows(i).Cells("Parcela").Value.ToString & " do Documento : " & txtDocumento.Text.Trim & " " & strMsgParaLongo
                        _CX_CAIXA.Desab = 0
                        _CX_CAIXA.SaldoDisponivelEncerramento = 0
                        _CX_CAIXA.SaldoTotalEncerramento = 0
                        _CX_CAIXA.SaldoAbertura = 0
                        ' Status CONCILIAÇÃO, Forma DINHEIRO and Tipo CAIXA are the same fixed
                        ' values used by the single-entry branch's cash entry.
                        _CX_CAIXA.Status = "CONCILIAÇÃO"
                        _CX_CAIXA.CUsuario = usuario.CUsuario
                        _CX_CAIXA.Forma = "DINHEIRO"
                        _CX_CAIXA.Tipo = "CAIXA"
                        _CX_CAIXA.CDestino = sngCliforCX
                        ' DadosPessoa fills dtPessoa for the logged-in user. Its CGru column
                        ' decides which cash box CCx receives the movement.
                        DadosPessoa(usuario.CCLifor, "", "")
                        Dim iGrupo1 As Integer = 0
                        ' Resolution works like this: CGru "7" gives 7; CGru "0" or an empty table
                        ' gives usuario.CCLifor; an empty CGru leaves 0. A non-numeric CGru makes
                        ' CInt throw, which is caught by the outer handler.
                        If dtPessoa.Rows.Count > 0 Then
                           If Not IsNothing(dtPessoa.Rows(0)("CGru").ToString) AndAlso dtPessoa.Rows(0)("CGru").ToString <> "" Then
                              If CInt(dtPessoa.Rows(0)("CGru").ToString) > 0 Then
                                 iGrupo1 = CInt(dtPessoa.Rows(0)("CGru").ToString)
                              Else
                                 iGrupo1 = usuario.CCLifor
                              End If
                           End If
                        Else
                           iGrupo1 = usuario.CCLifor
                        End If
                        ' The group is used only when bytVincularUsuarioAOCaixaVenda is 1 and a
                        ' positive group was found. For example, flag 0 with group 7 still posts
                        ' to usuario.CCLifor.
                        If bytVincularUsuarioAOCaixaVenda = 1 AndAlso iGrupo1 > 0 Then
                           _CX_CAIXA.CCx = iGrupo1
                        Else
                           _CX_CAIXA.CCx = usuario.CCLifor
                        End If
                        ' Falls back to the user's code when the chosen cash box evaluates to
                        ' zero.
                        If Val(_CX_CAIXA.CCx) = 0 Then
                           _CX_CAIXA.CCx = usuario.CCLifor
                        End If
                        ' The grid path stamps the current clock time. DMOv comes from dtMov,
                        ' while DComp and DVenc come from the row's Vencimento.
                        _CX_CAIXA.HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)
                        _CX_CAIXA.DMOv = FormatDateTime(CDate(dtMov.Value), DateFormat.ShortDate)
                        _CX_CAIXA.DComp = FormatDateTime(CDate(.Rows(i).Cells("Vencimento").Value), DateFormat.ShortDate)
                        _CX_CAIXA.DVenc = FormatDateTime(CDate(.Rows(i).Cells("Vencimento").Value), DateFormat.ShortDate)
                        _CX_CAIXA.CCOnta = Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5))
                        ' This result is overwritten by the received-record save just below, so
                        ' the cash movement's outcome alone does not decide what the row leaves in
                        ' retorno.
                        retorno = AdicionarMovimentoCaixa(_CX_CAIXA, txtDocumento.Text.Trim)
                        'Registrar no contas a receber
                        _CX_RECEBIDAS = New CX_RECEBIDAS
                        ' The received record mirrors the cash entry for the same row: TDoc DIN,
                        ' TRcbto AV and the full value marked as Recebido.
                        _CX_RECEBIDAS.Origem1 = aOrigem1
                        _CX_RECEBIDAS.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                        _CX_RECEBIDAS.NCliFor = Mid(txtCClifor.Text.Trim, 7, 100)
                        _CX_RECEBIDAS.CLocal = 0
                        _CX_RECEBIDAS.CConta = ExtencaoSolar.Left(txtCConta.Text.Trim, 5)
                        _CX_RECEBIDAS.TDoc = "DIN"
                        _CX_RECEBIDAS.Bco = ""
                        _CX_RECEBIDAS.DMov = FormatDateTime(CDate(dtMov.Value), DateFormat.ShortDate)
                        _CX_RECEBIDAS.DEmis = FormatDateTime(CDate(dtMov.Value), DateFormat.ShortDate)
                        _CX_RECEBIDAS.DVenc = FormatDateTime(CDate(.Rows(i).Cells("Vencimento").Value), DateFormat.ShortDate)
                        ' Each installment gets its own key: the row's Documento, a dash, and the
                        ' Parcela value passed through ZeroFill with width 3. This is the same
                        ' shape as the fixed "-001" suffix of the single-entry branch.
                        _CX_RECEBIDAS.Doc = .Rows(i).Cells("Documento").Value.ToString & "-" & ZeroFill(.Rows(i).Cells("Parcela").Value.ToString, 3)
                        _CX_RECEBIDAS.Valor = FormatNumber(.Rows(i).Cells("Valor").Value.ToString, 2)
                        _CX_RECEBIDAS.Recebido = FormatNumber(.Rows(i).Cells("Valor").Value.ToString, 2)
                        _CX_RECEBIDAS.Obs1 = txtObs.Text.Trim & ControlChars.NewLine & "Recebimento da parcela " & .Rows(i).Cells("Parcela").Value.ToString & " do Documento : " & txtDocumento.Text.Trim & " " & strMsgParaLongo
                        _CX_RECEBIDAS.CVend = usuario.CCLifor
                        ' An empty cost-centre box defaults to centre 1; otherwise its first five
                        ' characters are taken as the code.
                        If cboCCusto.Text.Trim = "" Then
                           _CX_RECEBIDAS.CCusto = 1
                        Else
                           _CX_RECEBIDAS.CCusto = ExtencaoSolar.Left(cboCCusto.Text.Trim, 5)
                        End If
                        _CX_RECEBIDAS.TRcbto = "AV"
                        ' The payment-form code comes from the installment form's txtCParc, which
                        ' is available because this branch runs only when oFormParcelas is set.
                        _CX_RECEBIDAS.Forma = CInt(ExtencaoSolar.Left(oFormParcelas.txtCParc.Text.Trim, 5))
                        _CX_RECEBIDAS.NF = txtDocumento.Text.Trim
                        ' No failure message is shown for this save in the grid path; its result
                        ' is only stored in retorno.
                        retorno = AdicionoCX_RECEIDAS(_CX_RECEBIDAS, txtDocumento.Text.Trim)
                     Else
                        'Contas a Receber
                        _Areceber = New AReceber
                        ' An open receivable for a row not paid now: Saldo starts equal to Valor,
                        ' interest, fine and discount are zero, and DDesc is left empty.
                        _Areceber.Bco = ""
                        _Areceber.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                        _Areceber.NCliFor = Mid(txtCClifor.Text.Trim, 7, 100)
                        _Areceber.CCob = ""
                        _Areceber.CConta = ExtencaoSolar.Left(txtCConta.Text.Trim, 5)
                        If cboCCusto.Text.Trim = "" Then
                           _Areceber.CCusto = 1
                        Else
                           _Areceber.CCusto = ExtencaoSolar.Left(cboCCusto.Text.Trim, 5)
                        End If
                        _Areceber.CF = ""
                        _Areceber.CLocal = 0
                        _Areceber.Doc = .Rows(i).Cells("Documento").Value.ToString & "-" & ZeroFill(.Rows(i).Cells("Parcela").Value.ToString, 3)
                        _Areceber.CMoeda = 0
                        _Areceber.COutro = 0
                        _Areceber.CPR = ""
                        _Areceber.CVend = usuario.CCLifor
                        _Areceber.DDesc = Nothing
                        _Areceber.DEmis = FormatDateTime(CDate(dtMov.Value), DateFormat.ShortDate)
                        _Areceber.DMov = FormatDateTime(CDate(dtMov.Value), DateFormat.ShortDate)
                        _Areceber.DVenc = FormatDateTime(CDate(.Rows(i).Cells("Vencimento").Value.ToString), DateFormat.ShortDate)
                        _Areceber.Forma = CInt(ExtencaoSolar.Left(oFormParcelas.txtCParc.Text.Trim, 5))
                        _Areceber.iDesc = 0
                        _Areceber.Juro = 0
                        _Areceber.multa = 0
                        _Areceber.Valor = FormatNumber(.Rows(i).Cells("Valor").Value.ToString, 2)
                        _Areceber.Desab = 0
                        _Areceber.TDoc = cboTipo2.Text.Trim
                        _Areceber.Saldo = FormatNumber(.Rows(i).Cells("Valor").Value.ToString, 2)
                        If txtDocumento.Text.Trim <> "" Then
                           _Areceber.Origem1 = txtDocumento.Text.Trim
                        Else
                           _Areceber.Origem1 = .Rows(i).Cells("Documento").Value.ToString()
                        End If
                        ' Origem2 carries anovaOrigem2doDoc when it has text and is blank
                        ' otherwise.
                        If anovaOrigem2doDoc.Trim <> "" Then
                           _Areceber.Origem2 = anovaOrigem2doDoc.Trim()
                        Else
                           _Areceber.Origem2 = ""
                        End If
                        _Areceber.Obs1 = txtObs.Text.Trim & " " & strMsgParaLongo
                        _Areceber.NNumero = ""
                        _Areceber.NF = txtDocumento.Text.Trim
                        _AdicionarAReceberBo = New AdicionarAReceberBo
                        _AdicionarAReceberBo._AReceber = _Areceber
                        retorno = _AdicionarAReceberBo.AdicionarAReceber()
                        ' A failed save shows a warning naming the document-parcel pair but does
                        ' not stop the loop, so later rows are still attempted.
                        If retorno = False Then
                           frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " & .Rows(i).Cells("Documento").Value.ToString() & "-" & .Rows(i).Cells("Parcela").Value.ToString() & " para esta operação.", MetroMessageBoxIcon.Alerta, MetroMessageBoxButtons.OK, "", "", False, False, "")
                           frmModalGlobal.ShowDialog()
                        Else
                           ' On success, a pipe-separated line goes to the LOG folder with the
                           ' document-parcel pair, user code and name, Windows user and timestamp.
                           ' The user plus the prepared date string is passed as the third
                           ' argument.
                           _log = New KeyLog
                           Dim data As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                           msgLog = "Incluiu Contas a Receber pela Operação Documento : " & .Rows(i).Cells("Documento").Value.ToString() & "-" & .Rows(i).Cells("Parcela").Value.ToString() & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, vbGeneralDate)
                           _log.Log(_pathApp & "\LOG\", msgLog, data)
                           _log = Nothing
                        End If
                     End If
                  Else
                     Exit For
                  End If
               Next
            End With
         Else
            ' In the single-entry branch, the user is asked only when the due date is on or before
            ' the movement date. For example, movement and due date both on the 10th asks; a due
            ' date on the 11th goes straight to the receivable below.
            If DateValue(dtVenc.Value) <= DateValue(FormatDateTime(dtMov.Value, DateFormat.ShortDate)) Then
               frmModalGlobal = New MetroMessageBox("Preste ATENÇÃO !!!", "Deseja Gerar Contas RECEBIDAS para este lançamento ?" & ControlChars.NewLine & "Estou te perguntando isso porque esta conta está VENCIDA ou VENCE HOJE.", MetroMessageBoxIcon.Pergunta, MetroMessageBoxButtons.YesNo, "Contas Recebidas", "Contas a Receber", False, False, "")
               frmModalGlobal.ShowDialog()
               ' A Yes answer leaves the Select and falls through to the open receivable below.
               ' Any other result records cash and a received entry and returns here without
               ' creating the receivable.
               Select Case frmModalGlobal.DialogResult
                  Case DialogResult.Yes
                  Case Else
                     'Registrar no caixa em contas a receber
                     _CX_CAIXA = New CX_CAIXA
                     ' Origin is fixed to AVULSO here regardless of aOrigem1, and the observation
                     ' always names parcel 0.
                     _CX_CAIXA.Origem1 = "AVULSO"
                     _CX_CAIXA.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                     _CX_CAIXA.Doc = txtDocumento.Text.Trim
                     _CX_CAIXA.DEmis = FormatDateTime(CDate(dtMov.Value), DateFormat.ShortDate)
                     _CX_CAIXA.Natu = "C"
                     _CX_CAIXA.Debito = 0
                     _CX_CAIXA.Credito = FormatNumber(isNumero(txtValor.Text.Trim), 2)
                     _CX_CAIXA.Valor = FormatNumber(isNumero(txtValor.Text.Trim), 2)
                     _CX_CAIXA.OBS = "Recebimento da parcela 0 do Documento : " & txtDocumento.Text.Trim
                     _CX_CAIXA.Desab = 0
                     _CX_CAIXA.SaldoDisponivelEncerramento = 0
                     _CX_CAIXA.SaldoTotalEncerramento = 0
                     _CX_CAIXA.SaldoAbertura = 0
                     _CX_CAIXA.Status = "CONCILIAÇÃO"
                     _CX_CAIXA.CUsuario = usuario.CUsuario
                     _CX_CAIXA.Forma = "DINHEIRO"
                     _CX_CAIXA.Tipo = "CAIXA"
                     _CX_CAIXA.CDestino = sngCliforCX
                     DadosPessoa(usuario.CCLifor, "", "")
                     Dim iGrupo As Integer = 0
                     If dtPessoa.Rows.Count > 0 Then
                        If Not IsNothing(dtPessoa.Rows(0)("CGru").ToString) AndAlso dtPessoa.Rows(0)("CGru").ToString <> "" Then
                           If CInt(dtPessoa.Rows(0)("CGru").ToString) > 0 Then
                              iGrupo = CInt(dtPessoa.Rows(0)("CGru").ToString)
                           Else
                              iGrupo = usuario.CCLifor
                           End If
                        End If
                     Else
                        iGrupo = usuario.CCLifor
                     End If
                     If bytVincularUsuarioAOCaixaVenda = 1 AndAlso iGrupo > 0 Then
                        _CX_CAIXA.CCx = iGrupo
                     Else
                        _CX_CAIXA.CCx = usuario.CCLifor
                     End If
                     If Val(_CX_CAIXA.CCx) = 0 Then
                        _CX_CAIXA.CCx = usuario.CCLifor
                     End If
                     ' Unlike the grid path, the time here comes from dtMov rather than the
                     ' current clock.
                     _CX_CAIXA.HMOv = FormatDateTime(dtMov.Value, DateFormat.LongTime)
                     _CX_CAIXA.DMOv = FormatDateTime(CDate(dtMov.Value), DateFormat.ShortDate)
                     _CX_CAIXA.DComp = FormatDateTime(CDate(dtVenc.Value), DateFormat.ShortDate)
                     _CX_CAIXA.DVenc = FormatDateTime(CDate(dtVenc.Value), DateFormat.ShortDate)
                     _CX_CAIXA.CCOnta = Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5))
                     retorno = AdicionarMovimentoCaixa(_CX_CAIXA, txtDocumento.Text.Trim)
                     'Registrar no contas a receber
                     _CX_RECEBIDAS = New CX_RECEBIDAS
                     _CX_RECEBIDAS.Origem1 = "AVULSO"
                     _CX_RECEBIDAS.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                     _CX_RECEBIDAS.NCliFor = Mid(txtCClifor.Text.Trim, 7, 100)
                     _CX_RECEBIDAS.CLocal = 0
                     _CX_RECEBIDAS.CConta = ExtencaoSolar.Left(txtCConta.Text.Trim, 5)
                     _CX_RECEBIDAS.TDoc = "DIN"
                     _CX_RECEBIDAS.Bco = ""
                     _CX_RECEBIDAS.DMov = FormatDateTime(CDate(dtMov.Value), DateFormat.ShortDate)
                     _CX_RECEBIDAS.DEmis = FormatDateTime(CDate(dtMov.Value), DateFormat.ShortDate)
                     _CX_RECEBIDAS.DVenc = FormatDateTime(CDate(dtVenc.Value), DateFormat.ShortDate)
                     _CX_RECEBIDAS.Doc = txtDocumento.Text.Trim
                     _CX_RECEBIDAS.Valor = FormatNumber(isNumero(txtValor.Text.Trim), 2)
                     _CX_RECEBIDAS.Recebido = FormatNumber(isNumero(txtValor.Text.Trim), 2)
                     _CX_RECEBIDAS.Obs1 = txtObs.Text.Trim
                     _CX_RECEBIDAS.CVend = usuario.CCLifor
                     If cboCCusto.Text.Trim = "" Then
                        _CX_RECEBIDAS.CCusto = 1
                     Else
                        _CX_RECEBIDAS.CCusto = ExtencaoSolar.Left(cboCCusto.Text.Trim, 5)
                     End If
                     _CX_RECEBIDAS.TRcbto = "AV"
                     ' Without an installment form, the default oFormadeParcelamentoPadrao
                     ' supplies the payment-form code.
                     If oFormParcelas Is Nothing Then
                        _CX_RECEBIDAS.Forma = oFormadeParcelamentoPadrao
                     Else
                        _CX_RECEBIDAS.Forma = CInt(ExtencaoSolar.Left(oFormParcelas.txtCParc.Text.Trim, 5))
                     End If
                     _CX_RECEBIDAS.NF = txtDocumento.Text.Trim
                     retorno = AdicionoCX_RECEIDAS(_CX_RECEBIDAS, txtDocumento.Text.Trim)
                     ' Only the received-record result is checked before returning; the cash
                     ' movement's result was overwritten.
                     If retorno = False Then
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o Contas Recebidas para o Documento. :  " & txtDocumento.Text.Trim() & " nesta operação.", MetroMessageBoxIcon.Alerta, MetroMessageBoxButtons.OK, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                     End If
                     ' Returning from inside the Try still runs the Finally block, but it skips
                     ' the default-account update and the disposal of oFormParcelas further down.
                     Return retorno
               End Select
            End If
            'Contas a Receber
            _Areceber = New AReceber
            ' Reached when no installment grid has data and either the due date is later than the
            ' movement date or the user answered Yes: one receivable for the whole txtValor.
            _Areceber.Bco = ""
            _Areceber.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
            _Areceber.NCliFor = Mid(txtCClifor.Text.Trim, 7, 100)
            _Areceber.CCob = ""
            _Areceber.CConta = ExtencaoSolar.Left(txtCConta.Text.Trim, 5)
            If cboCCusto.Text.Trim = "" Then
               _Areceber.CCusto = 1
            Else
               _Areceber.CCusto = ExtencaoSolar.Left(cboCCusto.Text.Trim, 5)
            End If
            _Areceber.CF = ""
            _Areceber.CLocal = 0
            ' A single entry always uses the suffix -001, so its key matches the per-installment
            ' format of the grid path.
            _Areceber.Doc = txtDocumento.Text.Trim & "-001"
            _Areceber.CMoeda = 0
            _Areceber.COutro = 0
            _Areceber.CPR = ""
            _Areceber.CVend = usuario.CCLifor
            _Areceber.DDesc = Nothing
            _Areceber.DEmis = FormatDateTime(CDate(dtMov.Value), DateFormat.ShortDate)
            _Areceber.DMov = FormatDateTime(CDate(dtMov.Value), DateFormat.ShortDate)
            _Areceber.DVenc = FormatDateTime(CDate(dtVenc.Value), DateFormat.ShortDate)
            If oFormParcelas Is Nothing Then
               _Areceber.Forma = oFormadeParcelamentoPadrao
            Else
               _Areceber.Forma = CInt(ExtencaoSolar.Left(oFormParcelas.txtCParc.Text.Trim, 5))
            End If
            _Areceber.iDesc = 0
            _Areceber.Juro = 0
            _Areceber.multa = 0
            ' The typed value passes through isNumero and is formatted to two decimals, and Valor
            ' and Saldo start equal.
            _Areceber.Valor = FormatNumber(isNumero(txtValor.Text.Trim), 2)
            _Areceber.Desab = 0
            _Areceber.TDoc = cboTipo2.Text.Trim
            _Areceber.Saldo = FormatNumber(isNumero(txtValor.Text.Trim), 2)
            _Areceber.Origem1 = txtDocumento.Text.Trim
            If anovaOrigem2doDoc.Trim <> "" Then
               _Areceber.Origem2 = anovaOrigem2doDoc.Trim()
            Else
               _Areceber.Origem2 = ""
            End If
            _Areceber.Obs1 = txtObs.Text.Trim
            _Areceber.NNumero = ""
            _Areceber.NF = txtDocumento.Text.Trim
            _AdicionarAReceberBo = New AdicionarAReceberBo
            _AdicionarAReceberBo._AReceber = _Areceber
            retorno = _AdicionarAReceberBo.AdicionarAReceber()
            If retorno = False Then
               frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " & txtDocumento.Text.Trim() & " para esta operação.", MetroMessageBoxIcon.Alerta, MetroMessageBoxButtons.OK, "", "", False, False, "")
               frmModalGlobal.ShowDialog()
            Else
               _log = New KeyLog
               Dim data As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
               msgLog = "Incluiu Contas a Receber pela Operação Documento : " & txtDocumento.Text.Trim().ToString() & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, vbGeneralDate)
               _log.Log(_pathApp & "\LOG\", msgLog, data)
               _log = Nothing
            End If
         End If
         'Se Tem valor 
         If retorno Then
            'Grava conta padrao caso seja nula
            If temContaPadrao = 0 Then
               ' Runs only after a successful save and when temContaPadrao is 0. The typed account
               ' text is stored as the client's CidPlaca through AlterarDadosSeletivosPessoaBo,
               ' with empty Funcionario and Fornecedor objects passed alongside.
               Try
                  _AlterarDadosSeletivosPessoa = New AlterarDadosSeletivosPessoaBo
                  _Pessoa = New Pessoa
                  _Cliente = New Cliente
                  _Funcionario = New Funcionario
                  _Fornecedor = New Fornecedor
                  _Pessoa.IdClifor = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                  _Cliente.CidPlaca = txtCConta.Text.Trim
                  _AlterarDadosSeletivosPessoa._Cliente = _Cliente
                  _AlterarDadosSeletivosPessoa._Funcionario = _Funcionario
                  _AlterarDadosSeletivosPessoa._Fornecedor = _Fornecedor
                  _AlterarDadosSeletivosPessoa._Pessoa = _Pessoa
                  ' retorno now takes this update's result, so the method returns False if the
                  ' update fails even though the receivable entries were already saved.
                  retorno = _AlterarDadosSeletivosPessoa.AlterarDadosSeletivosPessoa()
                  If retorno Then
                     _log = New KeyLog
                     Dim data As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                     Dim mensagem As String = "Alterou Informações Seletivas da PESSOA : " & txtCClifor.Text.Trim() & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, vbGeneralDate)
                     _log.Log(_pathApp & "\LOG\", mensagem, data)
                     _log = Nothing
                  End If
               Catch ex As Exception
                  ' Errors here are shown but contained by this inner Try, so retorno keeps its
                  ' last value.
                  frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxIcon.Alerta, MetroMessageBoxButtons.OK, "", "", False, False, "")
                  frmModalGlobal.ShowDialog()
               End Try
            End If
         End If
      Catch ex As Exception
         ' Any exception from the steps above, such as a failed CInt or CDate conversion, ends
         ' processing and is shown. Entries saved before the exception remain saved.
         frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Alerta, MetroMessageBoxButtons.OK, "", "", False, False, "")
         frmModalGlobal.ShowDialog()
      Finally
         ' Finally runs on every exit from the Try, including the early Return in the single-entry
         ' branch.
         _AdicionarAReceberBo = Nothing
         GC.Collect() 'force garbage collection immediately
      End Try
      Try
         ' After disposal the field is Nothing, so the next call uses the single-entry branch
         ' unless the form is set again. If oFormParcelas is already Nothing, the resulting
         ' exception is swallowed by the empty Catch.
         oFormParcelas.Dispose()
         oFormParcelas = Nothing
      Catch ex As Exception
      End Try
      GC.Collect() 'force garbage collection immediately
      ' The returned value reflects the last save or update performed, not every step taken.
      Return retorno
   End Function
End Class
