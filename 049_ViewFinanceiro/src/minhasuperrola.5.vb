' Records a payable or paid entry for the document typed on the form and returns whether the last
' write succeeded. When the parcels form has rows, each grid row with a document becomes either a
' cash movement plus a paid record (zero days, Dinheiro) or an open payable. Without parcel data,
' the due date against the movement date decides whether the user is asked to pay now or an open
' payable is written from txtValor. Shared fields such as retorno, _Apagar, _CX_CAIXA and
' _CX_PAGAS carry each record into the BLL calls. On success, the person's data may be updated,
' and oFormParcelas is disposed at the end.
Imports Key.Entidades
Imports Financeiro.BLL
Imports Cadastro.BLL
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core

Partial Public Class minhasuperrola
    Inherits Form


    ''' <summary>
    ''' aOrigem1 defaults to "AVULSO"; any other value is stored as Origem1 on grid-based cash rows
    ''' and marks the observations as renegotiated. The Boolean result is the shared retorno, so it
    ''' reflects the last write attempted, not all of them.
    ''' </summary>
    Public Function GravaAPagar(Optional aOrigem1 As String = "AVULSO") As Boolean
        ' A blank document stops everything before any record is built, because every record below
        ' uses this text as its Doc or Origem1 key.
        If txtDocumento.Text.Trim() = "" OrElse String.IsNullOrEmpty(txtDocumento.Text.Trim()) Then
            frmModalGlobal = New MetroMessageBox("Erro ESPERADO. !!!", "Precisa informar um código de DOCUMENTO para ter um CONTAS A PAGAR.", _
                                                 2)
            frmModalGlobal.ShowDialog()
            txtDocumento.Focus()
            Return False
        End If

        Dim strRenegociado As String = ""

        ' Only non-AVULSO origins get the renegotiation note, which is appended to the
        ' observations of grid-based cash, paid and payable records.
        If aOrigem1.Trim() <> "AVULSO" Then
            strRenegociado = ", Este documento FOI alvo de RENEGOCIAÇÃO."
        End If

        Try
            Dim m As Integer = 0

            ' The grid path runs only when the parcels form exists and reports data; otherwise the
            ' single-amount path below uses txtValor and dtVenc instead of grid cells.
            If oFormParcelas IsNot Nothing AndAlso oFormParcelas.temDados = True Then

                With oFormParcelas.dgParcelas
                    ' Rows are handled in grid order, and each row writes its own records
                    ' immediately, so a failure part-way leaves earlier rows already stored.
                    For i As Integer = 0 To .RowCount - 1 Step 1
                        m = i

                        ' The first row with an empty Documento ends the loop (Exit For below), so
                        ' rows after a blank one are never recorded.
                        If .Rows(m).Cells("Documento").Value.ToString() <> "" Then

                            ' Não especificou dias, grava como se fosse pago totalmente.
                            ' Se for a vista, grava 100% Fornecedor e 100% Conta Caixa ou Banco (Conta Corrente) caso
                            ' se o Forma Pagamento seja dinheiro, se for outro, então não e gerado movimento
                            ' no caixa pois presume-se que for Cartao é automático
                            ' e por transferencia, quer dizer que ja ocorreu a baixa pelo banco (efetivar baixa no banco)
                            ' As caixas não são geradas para os demais tipos de pagamento a vista, pois obviamente isso seria feito
                            ' por aonde aconteceu a baixa.
                            If .Rows(m).Cells("Dias").Value.ToString() = "0" AndAlso
                                .Rows(m).Cells("Tipo").Value.ToString() = "Dinheiro" Then

                                ' Only Dias "0" with Tipo "Dinheiro" reaches this branch; a
                                ' zero-day row with any other Tipo, or any row with days, goes to
                                ' the payable branch instead. Example: rows (0, Dinheiro) and (30,
                                ' Dinheiro) give one cash movement and one open payable.
                                _CX_CAIXA = New CX_CAIXA()

                                'Gravar o CAIXA - _CX_CAIXA
                                _CX_CAIXA.Origem1 = aOrigem1
                                ' The supplier code is the leading part of txtCClifor from
                                ' ExtencaoSolar.Left with length 5, converted with CInt; text that
                                ' does not start with a number makes CInt throw, which lands in
                                ' the outer Catch.
                                _CX_CAIXA.CCliFor = CInt(ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5))
                                _CX_CAIXA.Doc = txtDocumento.Text.Trim()
                                _CX_CAIXA.DEmis = FormatDateTime(dtMov.Value,
                                                                DateFormat.ShortDate)

                                _CX_CAIXA.Natu = "D"
                                ' FormatNumber yields a string with two decimals, so the row value
                                ' is rounded to cents before it is stored as both Debito and
                                ' Valor; Natu "D" with Credito 0 makes this an outgoing movement.
                                _CX_CAIXA.Debito = FormatNumber(.Rows(m).Cells("Valor").Value.ToString(),
                                                                                 2)

                                _CX_CAIXA.Credito = 0

                                _CX_CAIXA.Valor = FormatNumber(.Rows(m).Cells("Valor").Value.ToString(),
                                                            2)
                                ' The observation joins the form note, the parcel number, the
                                ' document and the renegotiation note, then uppercases it all for
                                ' the cash record.
                                _CX_CAIXA.OBS =
                                    (txtObs.Text.Trim() & vbCrLf &
                                     "Pagamento da parcela " & .Rows(m).Cells("Parcela").Value.ToString() &
                                     " do Documento : " & txtDocumento.Text.Trim() & " " & strRenegociado).ToUpper()
                                _CX_CAIXA.Desab = False
                                _CX_CAIXA.SaldoDisponivelEncerramento = 0
                                _CX_CAIXA.SaldoTotalEncerramento = 0
                                _CX_CAIXA.SaldoAbertura = 0
                                _CX_CAIXA.Status = "CONCILIAÇÃO"
                                _CX_CAIXA.CUsuario = usuario.CUsuario
                                _CX_CAIXA.Forma =
                                    "DINHEIRO"
                                _CX_CAIXA.Tipo =
                                    "CAIXA"

                                ' The destination of the cash movement is the same supplier code
                                ' as CCliFor.
                                _CX_CAIXA.CDestino = _CX_CAIXA.CCliFor

                                ' dtPessoa is read right after this call, so it must run first;
                                ' the lookup uses the logged user's code, not the supplier's.
                                DadosPessoa(usuario.CCLifor, "", "")
                                Dim intCodGrupoPessoa As Integer = 0


                                ' The cash register code starts from the user's group: a CGru
                                ' above zero is used, zero or below falls back to the user's code,
                                ' an empty CGru leaves 0, and no rows gives the user's code.
                                If dtPessoa.Rows.Count > 0 Then
                                    If Not String.IsNullOrEmpty(dtPessoa.Rows(0)("CGru").ToString()) Then
                                        If CInt(dtPessoa.Rows(0)("CGru").ToString()) > 0 Then
                                            intCodGrupoPessoa = CInt(dtPessoa.Rows(0)("CGru").ToString())
                                        Else
                                            intCodGrupoPessoa = usuario.CCLifor
                                        End If
                                    End If
                                Else
                                    intCodGrupoPessoa = usuario.CCLifor
                                End If

                                ' The group is used only when bytVincularUsuarioAOCaixaVenda is 1
                                ' and the group is positive. Example: CGru 7 with the flag 1 gives
                                ' CCx 7; with the flag 0 it gives usuario.CCLifor.
                                If bytVincularUsuarioAOCaixaVenda = 1 AndAlso intCodGrupoPessoa > 0 Then
                                    _CX_CAIXA.CCx =
                                        intCodGrupoPessoa
                                Else
                                    _CX_CAIXA.CCx =
                                        usuario.CCLifor
                                End If

                                ' A final guard so a zero register code never reaches the cash
                                ' movement; it falls back to the user's code.
                                If Val(_CX_CAIXA.CCx) = 0 Then
                                    _CX_CAIXA.CCx = usuario.CCLifor
                                End If


                                ' The time is taken from the clock at save, while the movement
                                ' date comes from dtMov, so the two can refer to different days.
                                _CX_CAIXA.HMOv =
                                    FormatDateTime(Date.Now,
                                                   DateFormat.LongTime)

                                _CX_CAIXA.DMOv =
                                    FormatDateTime(dtMov.Value,
                                                   DateFormat.ShortDate)
                                ' The competence and due dates of the cash movement both come from
                                ' the row's Vencimento, not from dtMov.
                                _CX_CAIXA.DComp =
                                    FormatDateTime(.Rows(m).Cells("Vencimento").Value,
                                                   DateFormat.ShortDate)
                                _CX_CAIXA.DVenc =
                                    FormatDateTime(.Rows(m).Cells("Vencimento").Value,
                                                   DateFormat.ShortDate)

                                ' Val is used here instead of CInt, so a non-numeric account
                                ' prefix gives 0 instead of throwing.
                                _CX_CAIXA.CCOnta = Val(
                                    ExtencaoSolar.Left(txtCConta.Text.Trim(), 5))

                                ' The result goes into retorno, but the paid record below is
                                ' written next in either case and overwrites retorno.
                                retorno = AdicionarMovimentoCaixa(_CX_CAIXA,
                                                                      txtDocumento.Text.Trim())


                                'Gravar o CX_PAGASs - _CX_PAGAS 
                                _CX_PAGAS = New _
                                    CX_PAGAS()

                                _CX_PAGAS.Origem1 = aOrigem1
                                _CX_PAGAS.CCliFor =
                                    CInt(ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5))
                                ' Mid starts at character 7, skipping the code and separator.
                                ' Example: "00012 FORNECEDOR X" gives "FORNECEDOR X".
                                _CX_PAGAS.NCliFor =
                                    (Mid(txtCClifor.Text.Trim(), 7, 100))
                                _CX_PAGAS.CConta =
                                    CInt(ExtencaoSolar.Left(txtCConta.Text.Trim(),
                                               5))
                                _CX_PAGAS.TDoc = "DIN"
                                _CX_PAGAS.Bco = ""

                                _CX_PAGAS.DMov =
                                    FormatDateTime(dtMov.Value,
                                                   DateFormat.ShortDate)
                                _CX_PAGAS.DEmis =
                                    FormatDateTime(
                                        (dtMov.Value),
                                        DateFormat.ShortDate)
                                _CX_PAGAS.DVenc =
                                    FormatDateTime(.Rows(m).Cells("Vencimento").Value,
                                                   DateFormat.ShortDate)

                                ' The paid record's Doc first joins the row's Documento, a hyphen
                                ' and the parcel number passed through ZeroFill with width 3.
                                _CX_PAGAS.Doc =
                                    .Rows(m).Cells("Documento").Value.ToString() & "-" &
                                    ZeroFill(.Rows(m).Cells("Parcela").Value.ToString(),
                                                  3)
                                _CX_PAGAS.Valor =
                                    FormatNumber(.Rows(m).Cells("Valor").Value.ToString(),
                                                 2)
                                _CX_PAGAS.Pago =
                                    FormatNumber(.Rows(m).Cells("Valor").Value.ToString(),
                                                 2)
                                _CX_PAGAS.Obs1 =
                                    txtObs.Text.Trim() & vbCrLf &
                                    "Pagamento da parcela " &
                                    .Rows(m).Cells("Parcela").Value.ToString() &
                                    " do Documento : " & txtDocumento.Text.Trim() & " " & strRenegociado

                                _CX_PAGAS.CVend =
                                    usuario.CCLifor

                                _CX_PAGAS.Obs2 = ""

                                ' An empty cost-centre combo gives cost centre 1; otherwise its
                                ' leading code is converted with CInt.
                                If cboCCusto.Text.Trim() = "" Then
                                    _CX_PAGAS.CCusto = 1
                                Else
                                    _CX_PAGAS.CCusto = CInt(ExtencaoSolar.Left(cboCCusto.Text.Trim(),
                                                                      5))
                                End If

                                _CX_PAGAS.TPgto = "AV"

                                ' The payment form code comes from the parcels form's txtCParc,
                                ' converted to an integer and then back to a string.
                                _CX_PAGAS.Forma =
                                    CStr(CInt(ExtencaoSolar.Left(oFormParcelas.txtCParc.Text.Trim(), 5)))

                                _CX_PAGAS.Doc =
                                     txtDocumento.Text.Trim()

                                ' retorno here is what the loop keeps for this row; no message is
                                ' shown on this branch when it is False.
                                retorno = AdicionoCX_PAGAS(_CX_PAGAS,
                                                               txtDocumento.Text.Trim())

                            Else
                                'Gravar o CONTAS A PAGAS - Apagar  
                                _Apagar = New Apagar()

                                ' Rows with days, or with a non-cash zero-day Tipo, become open
                                ' payables whose balance equals the full value, with no discount,
                                ' interest or fine.
                                _Apagar.Bco = ""
                                _Apagar.CCliFor = CInt(ExtencaoSolar.Left(txtCClifor.Text.Trim(),
                                                                 5))
                                _Apagar.NCliFor = (Mid(txtCClifor.Text.Trim(), 7, 100))
                                _Apagar.CConta = CInt(ExtencaoSolar.Left(txtCConta.Text.Trim(),
                                                              5))

                                If cboCCusto.Text.Trim() = "" Then
                                    _Apagar.CCusto = 1
                                Else
                                    _Apagar.CCusto = CInt(ExtencaoSolar.Left(cboCCusto.Text.Trim(),
                                                                       5))
                                End If
                                _Apagar.COutro = 0
                                ' Each payable carries its own key made of the document, a hyphen
                                ' and the parcel number passed through ZeroFill with width 3, so
                                ' the parcels of one document are told apart.
                                _Apagar.Doc = .Rows(m).Cells("Documento").Value.ToString() & "-" &
                                    ZeroFill(.Rows(m).Cells("Parcela").Value.ToString(),
                                                3)
                                _Apagar.CMoeda = 0
                                _Apagar.COutro = 0
                                _Apagar.CVend = usuario.CCLifor
                                _Apagar.DDesc = Nothing

                                _Apagar.DEmis =
                                    FormatDateTime(dtMov.Value,
                                                   DateFormat.ShortDate)

                                _Apagar.DMov =
                                    FormatDateTime(dtMov.Value,
                                                   DateFormat.ShortDate)

                                ' Here Vencimento goes through CDate on its string form before
                                ' formatting, so a cell text that cannot be read as a date throws
                                ' into the outer Catch.
                                _Apagar.DVenc =
                                    FormatDateTime(CDate(.Rows(m).Cells("Vencimento").Value.ToString()),
                                                   DateFormat.ShortDate)

                                _Apagar.Forma =
                                     CStr(CInt(ExtencaoSolar.Left(oFormParcelas.txtCParc.Text.Trim(), 5)))
                                _Apagar.iDesc = 0
                                _Apagar.Juro = 0
                                _Apagar.Multa = 0

                                _Apagar.Valor =
                                    FormatNumber(.Rows(m).Cells("Valor").Value.ToString(),
                                                 2)
                                _Apagar.Desab = False
                                _Apagar.TDoc =
                                    cboTipo2.Text.Trim()

                                ' Saldo starts equal to Valor, so a new payable is fully open.
                                _Apagar.Saldo =
                                    FormatNumber(.Rows(m).Cells("Valor").Value.ToString(),
                                                 2)

                                ' Origin uses the typed document when present and falls back to
                                ' the row's Documento.
                                If txtDocumento.Text.Trim() <> "" Then
                                    _Apagar.Origem1 = txtDocumento.Text.Trim()
                                Else
                                    _Apagar.Origem1 = .Rows(m).Cells("Documento").Value.ToString()
                                End If

                                _Apagar.Origem2 = ""

                                _Apagar.Obs1 = txtObs.Text.Trim() & " " & strRenegociado

                                ' A fresh business object is created per row and handed the entity
                                ' through its _APagar field before AdicionarAPagar writes it.
                                _AdicionarPagarBo = New AdicionarPagarBo()
                                _AdicionarPagarBo._APagar = _Apagar

                                retorno = _AdicionarPagarBo.AdicionarAPagar()

                                ' A failed row only shows a message; the loop carries on to the
                                ' next row, and retorno keeps the last row's outcome.
                                If retorno = False Then
                                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", _
                        "Não conseguimos incluir a parcela no Contas À Pagar :  " & .Rows(m).Cells("Documento").Value.ToString() & "-" & .Rows(m).Cells("Parcela").Value.ToString() & " para esta operação.",
                        2)
                                    frmModalGlobal.ShowDialog()
                                Else
                                    _log = New KeyLog()

                                    ' The log file name is user code, user name and the current
                                    ' short date passed through PreparaStringNFe, so each user
                                    ' gets one log file per day.
                                    Dim strArquivoLog As String = usuario.CUsuario & "-" & _
                                    usuario.NUsuario & "-" & _
                                    PreparaStringNFe(
                                        FormatDateTime(Date.Now, DateFormat.ShortDate).ToString())

                                    ' The log line uses pipe-separated fields: action with
                                    ' document and parcel, user code and name, the Windows account
                                    ' name, and the full timestamp.
                                    msgLog = "" & _
"Incluiu Contas a Pagar pela Operação Documento : " & .Rows(m).Cells("Documento").Value.ToString() & "-" & .Rows(m).Cells("Parcela").Value.ToString() & "|" & usuario.CUsuario & "-" & _
                usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                                    _log.Log(_pathApp & "\LOG\", msgLog, strArquivoLog)

                                    _log = Nothing
                                End If
                            End If
                        Else
                            ' A blank Documento is treated as the end of the parcels.
                            Exit For
                        End If
                    Next
                End With
            Else
                ' Se o vencimento for de hoje pra tras, pergunteme se ja foi paga ?
                If (Date.Compare(DateValue(CStr(dtVenc.Value)), DateValue(FormatDateTime(dtMov.Value, DateFormat.ShortDate)))) > 0 Then

                Else
                    ' This is reached when the due date from dtVenc is on or before the movement
                    ' date. A due date after dtMov skips this block and records only an open
                    ' payable at PulaDocumento.
                    frmModalGlobal = New MetroMessageBox("Preste ATENÇÃO !!!", _
                         "Deseja Gerar Contas PAGAS para este lançamento ?" & vbCrLf & _
                        "Estou te perguntando isso porque esta conta está VENCIDA ou VENCE HOJE.",
                         5, 1, "Contas Pagas", "Contas a Pagar")
                    frmModalGlobal.ShowDialog()

                    ' Declared here because the grid branch's variable of the same name is scoped
                    ' to that loop body.
                    Dim intCodGrupoPessoa As Integer

                    ' A Yes result jumps past the cash and paid writes to record only an open
                    ' payable; any other result records the payment now.
                    If frmModalGlobal.DialogResult = DialogResult.Yes Then
                        GoTo PulaDocumento
                    End If

                    ' The single-amount cash movement always uses origin "AVULSO", whatever
                    ' aOrigem1 was.
                    _CX_CAIXA = New CX_CAIXA()

                    'Gravar o CAIXA - _CX_CAIXA
                    _CX_CAIXA.Origem1 = "AVULSO"
                    _CX_CAIXA.CCliFor = CInt(ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5))
                    _CX_CAIXA.Doc = txtDocumento.Text.Trim()
                    _CX_CAIXA.DEmis = FormatDateTime(dtMov.Value,
                                                    DateFormat.ShortDate)

                    _CX_CAIXA.Natu = "D"
                    ' isNumero turns txtValor into the number that FormatNumber rounds to two
                    ' decimals; the same value feeds Debito, Valor, Pago and the payable amounts.
                    _CX_CAIXA.Debito = FormatNumber(isNumero(txtValor.Text.Trim()),
                                                                     2)

                    _CX_CAIXA.Credito = 0

                    _CX_CAIXA.Valor = FormatNumber(isNumero(txtValor.Text.Trim()),
                                                   2)
                    ' Parcel 0 marks a one-off payment that has no parcel grid.
                    _CX_CAIXA.OBS = (
                        "Pagamento da parcela 0 do Documento : " & txtDocumento.Text.Trim()).ToUpper()
                    _CX_CAIXA.Desab = False
                    _CX_CAIXA.SaldoDisponivelEncerramento = 0
                    _CX_CAIXA.SaldoTotalEncerramento = 0
                    _CX_CAIXA.SaldoAbertura = 0
                    _CX_CAIXA.Status = "CONCILIAÇÃO"
                    _CX_CAIXA.CUsuario = usuario.CUsuario
                    _CX_CAIXA.Forma =
                        "DINHEIRO"
                    _CX_CAIXA.Tipo =
                        "CAIXA"

                    _CX_CAIXA.CDestino = _CX_CAIXA.CCliFor

                    ' The same register-code rules as in the grid branch apply, again based on the
                    ' logged user's group.
                    DadosPessoa(usuario.CCLifor, "", "")
                    intCodGrupoPessoa = 0


                    If dtPessoa.Rows.Count > 0 Then
                        If Not String.IsNullOrEmpty(dtPessoa.Rows(0)("CGru").ToString()) Then
                            If CInt(dtPessoa.Rows(0)("CGru").ToString()) > 0 Then
                                intCodGrupoPessoa = CInt(dtPessoa.Rows(0)("CGru").ToString())
                            Else
                                intCodGrupoPessoa = usuario.CCLifor
                            End If
                        End If
                    Else
                        intCodGrupoPessoa = usuario.CCLifor
                    End If

                    If bytVincularUsuarioAOCaixaVenda = 1 AndAlso intCodGrupoPessoa > 0 Then
                        _CX_CAIXA.CCx =
                            intCodGrupoPessoa
                    Else
                        _CX_CAIXA.CCx =
                            usuario.CCLifor
                    End If

                    If Val(_CX_CAIXA.CCx) = 0 Then
                        _CX_CAIXA.CCx = usuario.CCLifor
                    End If


                    _CX_CAIXA.HMOv =
                        FormatDateTime(Date.Now,
                                       DateFormat.LongTime)

                    _CX_CAIXA.DMOv =
                        FormatDateTime(dtMov.Value,
                                       DateFormat.ShortDate)
                    ' On this path the competence and due dates come from dtVenc on the form.
                    _CX_CAIXA.DComp =
                        FormatDateTime(dtVenc.Value,
                                       DateFormat.ShortDate)
                    _CX_CAIXA.DVenc =
                        FormatDateTime(dtVenc.Value,
                                       DateFormat.ShortDate)

                    _CX_CAIXA.CCOnta = Val(
                        ExtencaoSolar.Left(txtCConta.Text.Trim(), 5))

                    ' The cash result is overwritten by the paid record write below; only the paid
                    ' record's outcome shows a message.
                    retorno = AdicionarMovimentoCaixa(_CX_CAIXA,
                                                          txtDocumento.Text.Trim())


                    'Gravar o CX_PAGASs - _CX_PAGAS 
                    _CX_PAGAS = New _
                        CX_PAGAS()

                    ' The paid record also gets a fixed "AVULSO" origin, TDoc "DIN" and TPgto
                    ' "AV".
                    _CX_PAGAS.Origem1 = "AVULSO"
                    _CX_PAGAS.CCliFor =
                        CInt(ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5))
                    _CX_PAGAS.NCliFor =
                        (Mid(txtCClifor.Text.Trim(), 7, 100))
                    _CX_PAGAS.CConta =
                        CInt(ExtencaoSolar.Left(txtCConta.Text.Trim(),
                                   5))
                    _CX_PAGAS.TDoc = "DIN"
                    _CX_PAGAS.Bco = ""

                    _CX_PAGAS.DMov =
                        FormatDateTime(dtMov.Value,
                                       DateFormat.ShortDate)
                    _CX_PAGAS.DEmis =
                        FormatDateTime(
                            (dtMov.Value),
                            DateFormat.ShortDate)
                    _CX_PAGAS.DVenc =
                        FormatDateTime(dtVenc.Value,
                                       DateFormat.ShortDate)

                    _CX_PAGAS.Doc =
                    txtDocumento.Text.Trim()
                    _CX_PAGAS.Valor =
                        FormatNumber(isNumero(txtValor.Text.Trim()),
                                     2)
                    _CX_PAGAS.Pago =
                        FormatNumber(isNumero(txtValor.Text.Trim()),
                                     2)
                    ' Only the form note is stored here, without the parcel or renegotiation text
                    ' used on the grid path.
                    _CX_PAGAS.Obs1 =
                        txtObs.Text.Trim()

                    _CX_PAGAS.CVend =
                        usuario.CCLifor


                    If cboCCusto.Text.Trim() = "" Then
                        _CX_PAGAS.CCusto = 1
                    Else
                        _CX_PAGAS.CCusto = CInt(ExtencaoSolar.Left(cboCCusto.Text.Trim(),
                                                          5))
                    End If

                    _CX_PAGAS.TPgto = "AV"

                    ' Without a parcels form, the default parcelling form code
                    ' oFormadeParcelamentoPadrao is used instead of txtCParc.
                    If oFormParcelas Is Nothing Then
                        _CX_PAGAS.Forma = CStr(oFormadeParcelamentoPadrao)
                    Else
                        _CX_PAGAS.Forma = CStr(CInt(ExtencaoSolar.Left(oFormParcelas.txtCParc.Text.Trim(), 5)))
                    End If

                    _CX_PAGAS.Doc = txtDocumento.Text.Trim()
                    retorno = AdicionoCX_PAGAS(_CX_PAGAS,
                                               txtDocumento.Text.Trim())

                    If retorno = False Then
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", _
                "Não conseguimos incluir o Contas Pagas para o Documento. :  " & txtDocumento.Text.Trim() & " nesta operação.",
                2)
                        frmModalGlobal.ShowDialog()
                    End If

                    ' Returning here skips the payable block, the default-account update and the
                    ' disposal of oFormParcelas below; only the Finally clause still runs.
                    Return retorno
                End If

' Reached by falling through when the due date is after dtMov, or by the jump when the user
' answered Yes.
PulaDocumento:
                _Apagar = New Apagar()

                _Apagar.Bco = ""
                _Apagar.CCliFor = CInt(ExtencaoSolar.Left(txtCClifor.Text.Trim(), 5))
                _Apagar.NCliFor = (Mid(txtCClifor.Text.Trim(), 7, 100))
                _Apagar.CConta = CInt(ExtencaoSolar.Left(txtCConta.Text.Trim(),
                                              5))

                If cboCCusto.Text.Trim() = "" Then
                    _Apagar.CCusto = 1
                Else
                    _Apagar.CCusto = CInt(ExtencaoSolar.Left(cboCCusto.Text.Trim(),
                                                       5))
                End If

                ' The single payable uses the bare document as both Doc and Origem1, with no
                ' parcel suffix.
                _Apagar.Doc = txtDocumento.Text.Trim()
                _Apagar.CMoeda = 0
                _Apagar.COutro = 0
                _Apagar.CVend = usuario.CCLifor
                _Apagar.DDesc = Nothing
                _Apagar.DEmis = FormatDateTime(dtMov.Value, DateFormat.ShortDate)
                _Apagar.DMov = FormatDateTime(dtMov.Value, DateFormat.ShortDate)
                _Apagar.DVenc = FormatDateTime(dtVenc.Value, DateFormat.ShortDate)
                ' The same choice between the default form and txtCParc as on the paid record
                ' above.
                If oFormParcelas Is Nothing Then
                    _Apagar.Forma = CStr(CInt(oFormadeParcelamentoPadrao))
                Else
                    _Apagar.Forma = CStr(CInt(ExtencaoSolar.Left(oFormParcelas.txtCParc.Text.Trim(), 5)))
                End If

                _Apagar.iDesc = 0
                _Apagar.Juro = 0
                _Apagar.Multa = 0
                ' Saldo below gets the same rounded amount, so the payable is fully open.
                _Apagar.Valor = FormatNumber(isNumero(txtValor.Text.Trim()),
                                                          2)
                _Apagar.Desab = False
                _Apagar.TDoc = cboTipo2.Text.Trim()
                _Apagar.Saldo = FormatNumber(isNumero(txtValor.Text.Trim()),
                                                           2)
                _Apagar.Origem1 = txtDocumento.Text.Trim()
                _Apagar.Origem2 = ""
                _Apagar.Obs1 = txtObs.Text.Trim()

                _AdicionarPagarBo = New AdicionarPagarBo()
                _AdicionarPagarBo._APagar = _Apagar

                ' retorno from this call decides both the message and whether the default-account
                ' update runs.
                retorno = _AdicionarPagarBo.AdicionarAPagar()

                If retorno = False Then
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", _
"Não conseguimos incluir a parcela no Contas À Pagar :  " & txtDocumento.Text.Trim() & " para esta operação.",
2)
                    frmModalGlobal.ShowDialog()
                Else
                    _log = New KeyLog()

                    ' Same daily per-user log file naming as in the grid loop.
                    Dim strArquivoLog As String = usuario.CUsuario & "-" & _
                    usuario.NUsuario & "-" & _
                    PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString())
                    msgLog = "" & _
                    "Incluiu Contas a Pagar pela Operação Documento : " & txtDocumento.Text.Trim().ToString() & "|" & usuario.CUsuario & "-" & _
                    usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                    _log.Log(_pathApp & "\LOG\", msgLog, strArquivoLog)

                    _log = Nothing
                End If
            End If

            ' The default-account update runs only after a successful last write and only when
            ' temContaPadrao is False.
            If retorno Then
                If temContaPadrao = False Then
                    'Atualizar a Conta Padrão caso ela não exista no cadastro da pessoa.
                    Try
                        ' Only _Pessoa and _Cliente receive values; the employee and supplier
                        ' entities are passed empty to the selective update.
                        _AlterarDadosSeletivosPessoa = New AlterarDadosSeletivosPessoaBo
                        _Pessoa = New Key.Entidades.Pessoa
                        _Cliente = New Key.Entidades.Cliente
                        _Funcionario = New Key.Entidades.Funcionario
                        _Fornecedor = New Key.Entidades.Fornecedor

                        ' Val before CInt makes a non-numeric prefix give 0 instead of throwing.
                        _Pessoa.IdClifor = CInt(Val(ExtencaoSolar.Left(txtCClifor.Text.Trim(),
                                                              5)))
                        ' The full account text from txtCConta, not only its code, goes into the
                        ' CidPlaca field of the client entity.
                        _Cliente.CidPlaca = txtCConta.Text.Trim()

                        _AlterarDadosSeletivosPessoa._Cliente = _Cliente
                        _AlterarDadosSeletivosPessoa._Funcionario = _Funcionario
                        _AlterarDadosSeletivosPessoa._Fornecedor = _Fornecedor
                        _AlterarDadosSeletivosPessoa._Pessoa = _Pessoa

                        ' This overwrites retorno, so when this update runs, GravaAPagar returns
                        ' its result instead of that of the payable write.
                        retorno = _AlterarDadosSeletivosPessoa.AlterarDadosSeletivosPessoa()

                        ' The change is logged only on success, in the same per-user daily log
                        ' file.
                        If retorno Then
                            _log = New KeyLog()

                            Dim strArquivoLog As String = usuario.CUsuario & "-" & _
                                usuario.NUsuario & "-" & _
                                PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString())
                            Dim strMensagemLog As String = "Alterou Informações Seletivas da PESSOA : " & _
                            txtCClifor.Text.Trim() & "|" & usuario.CUsuario & "-" & _
                            usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                            _log.Log(_pathApp & "\LOG\", strMensagemLog, strArquivoLog)

                            _log = Nothing

                        End If
                    Catch ex As Exception
                        ' Errors from the update are shown here and not passed to the outer Catch;
                        ' retorno keeps its last value.
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", _
   ex.Message,
   2)
                        frmModalGlobal.ShowDialog()

                    End Try
                End If
            End If

        Catch ex As Exception
            ' Any exception from the grid or single-amount paths ends up here, and retorno keeps
            ' whatever the last completed write set.
            frmModalGlobal = New MetroMessageBox("Erro.", _
                   ex.Message,
                   2)
            frmModalGlobal.ShowDialog()
        Finally
            ' The Finally clause also runs on the early Return, releasing the payable business
            ' object and forcing a collection.
            _AdicionarPagarBo = Nothing
            GC.Collect()
        End Try
        ' The parcels form is disposed and cleared after each save; the surrounding Try absorbs
        ' any exception, including when oFormParcelas is Nothing.
        Try
            oFormParcelas.Dispose()
            oFormParcelas = Nothing
        Catch ex As Exception

        End Try
        GC.Collect()
        ' Returns the shared retorno, which holds the outcome of whichever write or update ran
        ' last.
        Return retorno
    End Function

End Class
