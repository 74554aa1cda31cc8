' Saves the third-party cheque conciliation form in one button handler. It validates the required
' fields and asks for confirmation. It makes sure configuration key 574 holds a company code, then
' looks up the cash records that share the typed origin. When several match and the notice returns
' Cancel, it replaces their cheque records with one combined cheque and updates the cash entry.
' Otherwise it updates the single cash entry, updates or inserts its cheque record, and stores the
' scanned attachments. Each successful write is logged, and the success message and form close
' depend on the shared ok flag in Finally.
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports Loguin.Entidades
Imports Financeiro.BLL
Imports Cadastro.BLL

Imports Transitions
Imports Wait.BLL
Partial Public Class frmConcChequeTerceiros
    Inherits System.Windows.Forms.Form

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        ' Checks run in screen order, and the first empty field stops the save. It shows a warning
        ' and moves focus before anything is written.
        If txtCCor.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Não iremos prosseguir..", "Você precisa mesmo informar a Conta Bancária para prosseguir.!!!", MetroMessageBox.TypeIcon.Exclamation)
            frmModalGlobal.ShowDialog()
            SolarTextBox_1.Focus()
            Exit Sub
        End If
        If txtBanco.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Não iremos prosseguir..", "Você precisa mesmo informar um Banco para prosseguir.!!!", MetroMessageBox.TypeIcon.Exclamation)
            frmModalGlobal.ShowDialog()
            txtBanco.Focus()
            Exit Sub
        End If
        If txtDoc.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Não iremos prosseguir..", "Você precisa mesmo informar O NÚMERO DO CHEQUE para prosseguir.!!!", MetroMessageBox.TypeIcon.Exclamation)
            frmModalGlobal.ShowDialog()
            txtDoc.Focus()
            Exit Sub
        End If
        If txtAgencia.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Não iremos prosseguir..", "Você precisa mesmo informar uma Agência para prosseguir.!!!", MetroMessageBox.TypeIcon.Exclamation)
            frmModalGlobal.ShowDialog()
            txtAgencia.Focus()
            Exit Sub
        End If
        ' The value must come back above zero from isNumero. A blank or zero amount stops here,
        ' just like an empty text field.
        If isNumero(txtValor.Text.Trim) <= 0 Then
            frmModalGlobal = New MetroMessageBox("Não iremos prosseguir..", "Você precisa mesmo informar um Valor para prosseguir.!!!", MetroMessageBox.TypeIcon.Exclamation)
            frmModalGlobal.ShowDialog()
            txtValor.Focus()
            Exit Sub
        End If
        If txtCPort.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Não iremos prosseguir..", "Você precisa mesmo informar um Portador e um Emitente para prosseguir.!!!", MetroMessageBox.TypeIcon.Exclamation)
            frmModalGlobal.ShowDialog()
            txtCPort.Focus()
            Exit Sub
        End If
        If txtCEmit.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Não iremos prosseguir..", "Você precisa mesmo informar um Portador e um Emitente para prosseguir.!!!", MetroMessageBox.TypeIcon.Exclamation)
            frmModalGlobal.ShowDialog()
            txtCEmit.Focus()
            Exit Sub
        End If

        ' Only an explicit No cancels. Any other dialog result continues into the save.
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE prosseguir com esta alteração ?", MetroMessageBox.TypeIcon.Question)
        frmModalGlobal.ShowDialog()
        Dim result As DialogResult = frmModalGlobal.DialogResult
        If result = Windows.Forms.DialogResult.No Then
            Me.Select() : Exit Sub
        End If
        Dim ok As Boolean = False
        Dim _caixaEnt As New CX_CAIXA
        Dim _chequeEnt As New CX_CHEQUE
        _AlterarCX_VENDABo = New AlterarCX_VENDABo
        _AlterarCX_Cheque = New Alterar_CX_CHEQUEBo
        _Adicionar_AnexosBO = New AdicionarAnexosBo
        _AdicionarCX_Cheque = New AdicionarCX_CHEQUEBo
        ' The loop normally runs once and leaves through Exit Do. Continue Do repeats the lookup
        ' of key 574 when the person search still leaves codigopadrao_empresa at zero or below.
        Do
            filtro = "CHAVE = 574"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                ' Takes the company code from the first row whose CHAVE is 574. With no such row,
                ' codigopadrao_empresa keeps its previous value.
                codigopadrao_empresa = Val(dv.Item(0).Row("Dados").ToString)
            End If
            If Val(codigopadrao_empresa) <= 0 Then
                'PEGA E TRAZ O CODIGO DA EMPRESA 
                ChamaFormPesquisaPessoa(0)
                If Val(codigopadrao_empresa) <= 0 Then
                    Continue Do
                End If
                _AlterarChaveKeySys = New AlterarValorKey_SysBo
                ' Writes the company code chosen in the search back to key 574, so later saves
                ' find it without prompting.
                Dim ok1 As Boolean = _AlterarChaveKeySys.AlterarValorKey_Sys(codigopadrao_empresa, 574)
                If ok1 = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Alterar a Chave de Configuração 574", "CÓDIGO DA SUA EMPRESA NO BANCO DE DADOS" + Chr(13) + Chr(10) + "ALTERE MANUALMENTE.", MetroMessageBox.TypeIcon.Exclamation)
                    frmModalGlobal.ShowDialog()
                    Me.Dispose()
                End If
            End If
            Exit Do
        Loop

        Try
            ' The wait window stays open for the whole save. Finally closes it on every exit path,
            ' including the early Exit Sub and exceptions.
            Wait.BLL.Wait.Show("Aguarde enquanto processamos seu lançamento.")
            ' Starts the observation text for the combined cheque. Each related document number is
            ' appended to it later.
            Dim obsCX As String = "REFERENTE DOCUMENTO(s) "
            Dim vlr As Double = 0
            _ObterRelacaoCX_Caixa = New ObterRelacaoCX_CaixaBo()
            ' The first lookup filters by origin, by the movement date (used as both start and
            ' end), and by the bearer code in the first five characters of txtCPort. For example,
            ' "00012-CLIENTE" gives 12.
            dtRelacaoFluxo = _ObterRelacaoCX_Caixa.ObterRelacaoCX_Caixa(txtOrigem.Text.Trim, "", CDate(FormatDateTime(mskDMov.Text, DateFormat.ShortDate)), CDate(FormatDateTime(mskDMov.Text, DateFormat.ShortDate)), 0, "", "", 0, CInt(Val(ExtencaoSolar.Left(txtCPort.Text.Trim, 5))), "", "", 0, "", 0, 0, "", 0, False, False, "", Nothing, False, Nothing, Nothing, "DEmis", "", "", Nothing, False)
            Dim doc1AAlterar As Boolean = False
            ' When exactly one record matches the bearer filter, the lookup is repeated without
            ' the bearer code (0). doc1AAlterar records that this narrower match happened, even if
            ' the wider query returns more rows.
            If dtRelacaoFluxo.Rows.Count = 1 Then
                ' IRÁ ALTERAR SOMENTE ESTE DOCUMENTO QUE ESTA SELECIONADO
                dtRelacaoFluxo = _ObterRelacaoCX_Caixa.ObterRelacaoCX_Caixa(txtOrigem.Text.Trim, "", CDate(FormatDateTime(mskDMov.Text, DateFormat.ShortDate)), CDate(FormatDateTime(mskDMov.Text, DateFormat.ShortDate)), 0, "", "", 0, 0, "", "", 0, "", 0, 0, "", 0, False, False, "", Nothing, False, Nothing, Nothing, "DEmis", "", "", Nothing, False)
                doc1AAlterar = True
            End If

            ' More than one record for the origin leads to the combined conciliation. The notice's
            ' result decides whether it actually runs.
            If dtRelacaoFluxo.Rows.Count > 1 Then
                'IRÁ AVISAR QUE TODOS OS DOCUMENTOS DA ORIGEM SERÃO CONCILIADOS
                frmModalGlobal = New MetroMessageBox("Vários Registros..", "Vimos que existem MAIS de UM REGISTRO que corresponde à Origem " + txtOrigem.Text.Trim + Chr(13) + Chr(10) + "O sistema irá efetuar a CONCILIAÇÃO de todos ELES DE UMA ÚNICA VEZ utilizando os parâmetros BASE desta primeira CONCILIAÇÃO ok.", MetroMessageBox.TypeIcon.Exclamation)
                frmModalGlobal.ShowDialog()
                Dim result2 As DialogResult = frmModalGlobal.DialogResult
                ' Only a Cancel result from the notice runs the multi-document branch. Any other
                ' result falls through to the single-document path below.
                If result2 = Windows.Forms.DialogResult.Cancel Then

                    'ALTERA TODOS OS DOCUMENTOS QUE CONTEM NESTA ORIGEM
                    _ObterRelacaoChequesBo = New ObterRelacaoChequesBo
                    ' Without doc1AAlterar, cheques are fetched by the first record's CCLifor and
                    ' Origem1. With it, they are fetched by Origem1 and a DMov range of the
                    ' on-screen movement date.
                    If doc1AAlterar = False Then
                        'ALTERA TODOS OS DOCUMENTOS QUE CONTEM NESTA ORIGEM
                        dtMovBanco = _ObterRelacaoChequesBo.ObterRelacaoCheques("", "", "", Val(dtRelacaoFluxo.Rows(0).Item("CCLifor").ToString.Trim), "", 0, "", Nothing, "DVenc", Nothing, Nothing, "", "", 0, dtRelacaoFluxo.Rows(0).Item("Origem1").ToString.Trim, Nothing)
                    Else
                        'ALTERA SOMENTE ESTA CONSULTA QUE ESTA EM TELA
                        dtMovBanco = _ObterRelacaoChequesBo.ObterRelacaoCheques("", "", "", "", "", 0, "", Nothing, "Dmov", CDate(FormatDateTime(mskDMov.Text, DateFormat.ShortDate)), CDate(FormatDateTime(mskDMov.Text, DateFormat.ShortDate)), "", "", 0, dtRelacaoFluxo.Rows(0).Item("Origem1").ToString.Trim, Nothing)
                    End If

                    If dtMovBanco.Rows.Count > 0 Then
                        ' Each existing cheque's value is added to vlr, and that cheque is deleted
                        ' by its Venda and CPort before the merged cheque is created. For example,
                        ' cheques of 150.00 and 250.50 leave vlr at 400.50.
                        For Each x As DataRow In dtMovBanco.Rows
                            vlr += x.Item("Valor").ToString.Trim
                            ExcluirRegistro(x.Item("Venda").ToString, Val(x.Item("CPort").ToString))
                        Next
                        Dim QtndeReg As Integer = dtRelacaoFluxo.Rows.Count
                        ' Appends every matched document number after a comma plus a line break.
                        ' For docs A1 and A2 this gives "REFERENTE DOCUMENTO(s) ,A1", a line
                        ' break, then ",A2" and another line break.
                        For i = 0 To QtndeReg - 1
                            obsCX += "," + dtRelacaoFluxo.Rows(i).Item("Doc").ToString.Trim + Chr(13) + Chr(10)
                        Next

                        ' DTE keeps the default Date value when dtEnv does not hold a valid date.
                        ' The new cheque is then saved without a real send date.
                        Dim DTE As Date = Nothing
                        If IsDate(dtEnv.Value) Then
                            DTE = CDate(FormatDateTime(dtEnv.Value, DateFormat.ShortDate))
                        End If
                        _AdicionarChequesTerceiros = New AdicionarChequeTerceirosBo
                        ' The combined cheque takes its bank, account and agency from the form.
                        ' Its dates, issuer and bearer come from the first fetched cheque row. Its
                        ' value is the summed vlr formatted to two decimals.
                        ok = _AdicionarChequesTerceiros.AdicionarChequeTerceiros(txtOrigem.Text.Trim, CDate(FormatDateTime(CDate(dtMovBanco.Rows(0).Item("DMov").ToString.Trim), DateFormat.ShortDate)), CDate(FormatDateTime(CDate(dtMovBanco.Rows(0).Item("DEmis").ToString.Trim), DateFormat.ShortDate)), CDate(FormatDateTime(CDate(dtMovBanco.Rows(0).Item("DVenc").ToString.Trim), DateFormat.ShortDate)), txtBanco.Text.Trim, txtCCor.Text.Trim, txtAgencia.Text.Trim, FormatNumber(CDbl(vlr), 2), txtObs.Text.Trim + Chr(13) + Chr(10) + obsCX, CInt(Val(dtMovBanco.Rows(0).Item("CEmit").ToString.Trim)), dtMovBanco.Rows(0).Item("NEmit").ToString.Trim, CInt(Val(dtMovBanco.Rows(0).Item("CPort").ToString.Trim)), dtMovBanco.Rows(0).Item("NPort").ToString.Trim, 0, "", DTE, txtOrigem.Text.Trim, 0, False, "", obsCX)
                        If ok Then
                            _log = New KeyLog
                            ' Log entries pair a user line (code, name, prepared date) with a
                            ' pipe-separated detail line. The detail line holds the action, the
                            ' application user, the Windows user and a timestamp.
                            Dim textoUsuario As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                            Dim textoInclusao As String = "INCLUIU CHEQUE pelo Documento : " & txtOrigem.Text.Trim & "" & dtRelacaoFluxo.Rows.Count & " documentos foram excluídos para que este fosse gravado." & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                            _log.Log(_pathApp & "\LOG\", textoInclusao, textoUsuario)
                            _log = Nothing

                            ' Doc and CCliFor go on the cash entry only in the branch where
                            ' doc1AAlterar is False.
                            If doc1AAlterar = False Then
                                _caixaEnt.Doc = txtDoc.Text.Trim
                                _caixaEnt.CCliFor = CInt(dtMovBanco.Rows(0).Item("CPort").ToString.Trim)
                            End If

                            'GERA O REGISTRO PARA A CX
                            _caixaEnt.Origem1 = txtOrigem.Text.Trim.Replace("Origem : ", "")
                            _caixaEnt.OBS = obsCX + Chr(13) + Chr(10) + txtObs.Text.Trim
                            _caixaEnt.DComp = CDate(FormatDateTime(mskDMov.Value, DateFormat.ShortDate))
                            Dim texto6 As String = ""
                            ' Choosing CONCILIAR stores CONCILIADO. Any other combo text stores
                            ' CONCILIAÇÃO, and the matching verb goes into the log.
                            If cboStatus.Text = "CONCILIAR" Then
                                _caixaEnt.Status = "CONCILIADO"
                                texto6 = "CONCULIOU"
                            Else
                                _caixaEnt.Status = "CONCILIAÇÃO"
                                texto6 = "DESCONCULIOU"
                            End If
                            ' The movement time is the time part of mskDMov's text, formatted as a
                            ' long time.
                            _caixaEnt.HMOv = FormatDateTime(CDate(mskDMov.Text), DateFormat.LongTime)
                            _caixaEnt.DMOv = CDate(FormatDateTime(mskDMov.Value, DateFormat.ShortDate))
                            _caixaEnt.DVenc = CDate(FormatDateTime(mskDVenc.Value, DateFormat.ShortDate))
                            _caixaEnt.CCOnta = 0
                            _caixaEnt.Id = 999999

                            ' The business object reads the entity from its _CX_CAIXA property.
                            ' The entity must be assigned before AlterarCX_CAIXA is called.
                            _AlterarCX_VENDABo._CX_CAIXA = _caixaEnt
                            ok = _AlterarCX_VENDABo.AlterarCX_CAIXA("")
                            If ok = True Then
                                _log = New KeyLog
                                Dim texto2 As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                                Dim texto3 As String = texto6 & " CAIXA / CHEQUE pelo Documento : " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                _log.Log(_pathApp & "\LOG\", texto3, texto2)
                                _log = Nothing
                            End If
                        End If
                    End If
                    ' Exit Sub ends the combined branch early. Finally still runs, so the success
                    ' message and form close depend on the last ok.
                    _AdicionarChequesTerceiros = Nothing
                    _ObterRelacaoCX_Caixa = Nothing
                    _ObterRelacaoChequesBo = Nothing
                    GC.Collect()
                    Exit Sub
                End If
            End If

            'ALTERA SOMENTE OS DADOS DESTE DOCUMENTO E DE NENHUM OUTRO.
            _caixaEnt.Doc = txtDoc.Text.Trim
            _caixaEnt.Id = CInt(Val(lblID.Text.Trim))
            _caixaEnt.Origem1 = txtOrigem.Text.Trim.Replace("Origem : ", "")
            _caixaEnt.DEmis = CDate(FormatDateTime(dtDTEmis.Value, DateFormat.ShortDate))
            _caixaEnt.OBS = txtObs.Text
            _caixaEnt.DComp = CDate(FormatDateTime(mskDMov.Value, DateFormat.ShortDate))
            Dim texto4 As String = ""
            If cboStatus.Text = "CONCILIAR" Then
                _caixaEnt.Status = "CONCILIADO"
                texto4 = "CONCULIOU"
            Else
                _caixaEnt.Status = "CONCILIAÇÃO"
                texto4 = "DESCONCULIOU"
            End If
            _caixaEnt.HMOv = FormatDateTime(CDate(mskDMov.Text), DateFormat.LongTime)
            _caixaEnt.DMOv = CDate(FormatDateTime(mskDMov.Value, DateFormat.ShortDate))
            _caixaEnt.DVenc = CDate(FormatDateTime(mskDVenc.Value, DateFormat.ShortDate))
            _caixaEnt.CCOnta = 0

            _AlterarCX_VENDABo._CX_CAIXA = _caixaEnt
            ok = _AlterarCX_VENDABo.AlterarCX_CAIXA("")
            If ok = True Then
                _log = New KeyLog
                Dim texto As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                Dim texto1 As String = texto4 & " CAIXA / CHEQUE pelo Documento : " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", texto1, texto)
                _log = Nothing
            End If
            Dim idCx As Integer = 0
            _ObterRelacaoChequesBo = New ObterRelacaoChequesBo
            ' Looks up the cheque by the form's idCheque. A returned row supplies idCx and decides
            ' whether the cheque is updated or inserted.
            dtMovBanco = _ObterRelacaoChequesBo.ObterRelacaoCheques("", "", "", "", "", 0, "", Nothing, "DVenc", Nothing, Nothing, "", "", idCheque, "", Nothing)
            If dtMovBanco.Rows.Count > 0 Then
                idCx = CInt(Val(dtMovBanco.Rows(0).Item("ID").ToString))
                _chequeEnt.ID = idCx
                ' Keeps a comma-separated list of linked documents. If the list holds "101,102"
                ' and the document is 103, the result is "101,102,103". If the list already
                ' contains 102, it stays unchanged.
                If dtMovBanco.Rows(0).Item("DOCS_VINC").ToString.Trim <> "" Then
                    If dtMovBanco.Rows(0).Item("DOCS_VINC").ToString.Trim.Contains(_caixaEnt.Doc) = False Then
                        _chequeEnt.DOCS_VINC = dtMovBanco.Rows(0).Item("DOCS_VINC").ToString.Trim + "," + _caixaEnt.Doc
                    Else
                        _chequeEnt.DOCS_VINC = dtMovBanco.Rows(0).Item("DOCS_VINC").ToString.Trim
                    End If
                Else
                    _chequeEnt.DOCS_VINC = _caixaEnt.Doc
                End If
            Else
                _chequeEnt.DOCS_VINC = _caixaEnt.Doc
            End If
            _ObterRelacaoCX_BancoBo = Nothing
            GC.Collect()

            _chequeEnt.Banco = txtBanco.Text.Trim
            _chequeEnt.OBS = txtObs.Text.Trim
            _chequeEnt.DMov = CDate(FormatDateTime(mskDMov.Value, DateFormat.ShortDate))
            _chequeEnt.DVenc = CDate(FormatDateTime(mskDVenc.Value, DateFormat.ShortDate))
            _chequeEnt.DEmis = CDate(FormatDateTime(dtDTEmis.Value, DateFormat.ShortDate))
            ' Codes come from the first five characters and names from position 7 onward of the
            ' "code-name" text. For example, "00034-EMITENTE" gives CEmit 34 and NEmit "EMITENTE".
            _chequeEnt.CEmit = CInt(Val(ExtencaoSolar.Left(txtCEmit.Text.Trim, 5)))
            _chequeEnt.FOTO = caminhoImagem.Trim
            _chequeEnt.Agencia = txtAgencia.Text.Trim
            _chequeEnt.CCor = txtCCor.Text.Trim
            ' The salesperson code comes from the logged user, cast to IntCClifor.
            _chequeEnt.CVend = CType(usuario, IntCClifor).CCLifor
            _chequeEnt.Doc = txtDoc.Text.Trim
            _chequeEnt.NPort = Mid(txtCPort.Text.Trim, 7, 100)
            _chequeEnt.NEmit = Mid(txtCEmit.Text.Trim, 7, 100)
            _chequeEnt.CPort = CInt(Val(ExtencaoSolar.Left(txtCPort.Text.Trim, 5)))
            _chequeEnt.Venda = _caixaEnt.Origem1
            ' Destination fields are filled only when the send date text parses as a date.
            ' Otherwise the destination name and code are cleared and DEnv is left unset.
            If IsDate(dtEnv.Text) Then
                _chequeEnt.NDest = Mid(txtEnv.Text.Trim, 7, 100)
                _chequeEnt.CDest = CInt(Val(ExtencaoSolar.Left(txtEnv.Text.Trim, 5)))
                _chequeEnt.DEnv = CDate(FormatDateTime(CDate(dtEnv.Text), DateFormat.ShortDate))
            Else
                _chequeEnt.NDest = ""
                _chequeEnt.CDest = 0
            End If
            _chequeEnt.Valor = isNumero(txtValor.Text.Trim)

            ' A positive idCx means a cheque row already exists, so it is updated. Otherwise a new
            ' cheque is inserted whose linked-document list holds only the current document.
            If Val(idCx) > 0 Then
                _AlterarCX_Cheque._CX_CHEQUE = _chequeEnt
                ok = _AlterarCX_Cheque.AlterarCX_CHEQUE
                If ok Then
                    _log = New KeyLog
                    Dim txt As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                    Dim txt2 As String = "Alterou / " & texto4 & " CHEQUE DE TERCEIROS pelo Documento : " & _caixaEnt.Origem1 & " com o CHEQUE : " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", txt2, txt)
                    _log = Nothing
                End If
            Else
                ' The insert path assigns the cheque fields again. It then sets Venda and
                ' DOCS_VINC before handing the entity to the add business object.
                _chequeEnt.Banco = txtBanco.Text.Trim
                _chequeEnt.OBS = txtObs.Text.Trim
                _chequeEnt.DMov = CDate(FormatDateTime(mskDMov.Value, DateFormat.ShortDate))
                _chequeEnt.DVenc = CDate(FormatDateTime(mskDVenc.Value, DateFormat.ShortDate))
                _chequeEnt.DEmis = CDate(FormatDateTime(dtDTEmis.Value, DateFormat.ShortDate))
                _chequeEnt.CEmit = CInt(Val(ExtencaoSolar.Left(txtCEmit.Text.Trim, 5)))
                _chequeEnt.FOTO = caminhoImagem.Trim
                _chequeEnt.Agencia = txtAgencia.Text.Trim
                _chequeEnt.CCor = txtCCor.Text.Trim
                _chequeEnt.CVend = CType(usuario, IntCClifor).CCLifor
                _chequeEnt.Doc = txtDoc.Text.Trim
                _chequeEnt.NPort = Mid(txtCPort.Text.Trim, 7, 100)
                _chequeEnt.NEmit = Mid(txtCEmit.Text.Trim, 7, 100)
                _chequeEnt.CPort = CInt(Val(ExtencaoSolar.Left(txtCPort.Text.Trim, 5)))
                If IsDate(dtEnv.Text) Then
                    _chequeEnt.NDest = Mid(txtEnv.Text.Trim, 7, 100)
                    _chequeEnt.CDest = CInt(Val(ExtencaoSolar.Left(txtEnv.Text.Trim, 5)))
                    _chequeEnt.DEnv = CDate(FormatDateTime(CDate(dtEnv.Text), DateFormat.ShortDate))
                Else
                    _chequeEnt.NDest = ""
                    _chequeEnt.CDest = 0
                End If
                _chequeEnt.Valor = isNumero(txtValor.Text.Trim)
                _chequeEnt.Venda = _caixaEnt.Origem1
                _chequeEnt.DOCS_VINC = _caixaEnt.Doc
                _AdicionarCX_Cheque._CX_CHEQUE = _chequeEnt
                ok = _AdicionarCX_Cheque.AdicionarCX_CHEQUE
                If ok Then
                    _log = New KeyLog
                    Dim txt As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                    Dim txt2 As String = "Adicionou CHEQUE DE TERCEIROS na CONCILIAÇÃO pelo Documento : " & _caixaEnt.Origem1 & " com o CHEQUE : " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", txt2, txt)
                    _log = Nothing
                End If
            End If

            'grava os Anexos 
            For iRowAnexo = 0 To dgvScanner.RowCount - 1
                ' Stops at the first grid row whose DOC cell is Nothing. Later rows are never
                ' saved, even if they hold data.
                If dgvScanner.Rows(iRowAnexo).Cells("DOC").Value Is Nothing Then
                    Exit For
                End If
                Dim codigo_gerado_anexo As String = ""
                ' The attachment code is built from the digits of the current long time string.
                ' The one-second pause makes the next row's time string differ, so each row gets a
                ' new seed.
                codigo_gerado_anexo = Gerar_Codigo_Randonico(PegaNUmerodeumaString(Date.Now.ToLongTimeString.ToString).Trim)
                System.Threading.Thread.Sleep(1000)
                'grava os anexos
                ok = _Adicionar_AnexosBO.AdicionarAnexos(dgvScanner.Rows(iRowAnexo).Cells("DOC").Value.ToString.Trim, AlinT(dgvScanner.Rows(iRowAnexo).Cells("Origem").Value.ToString.Trim, 20) + "-" + codigo_gerado_anexo, dgvScanner.Rows(iRowAnexo).Cells("Caminho").Value.ToString.Trim, CDate(dgvScanner.Rows(iRowAnexo).Cells("DMov").Value.ToString.Trim), dgvScanner.Rows(iRowAnexo).Cells("TipoAnexo").Value.ToString.Trim)

                _log = New KeyLog
                Dim txt As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                Dim txt2 As String = "Adicionou Anexos pelo Documento CHEQUE : " & txtDoc.Text.Trim & "/" & AlinT(dgvScanner.Rows(iRowAnexo).Cells("Origem").Value.ToString.Trim, 20) + "-" + codigo_gerado_anexo & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", txt2, txt)
                _log = Nothing

            Next
        Catch ex As Exception
            ' Any exception shows its message. ok keeps whatever the last completed write set, so
            ' Finally may still report success and close the form.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.TypeIcon.Error)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
            _Adicionar_AnexosBO = Nothing
            _AlterarCX_VENDABo = Nothing
            _caixaEnt = Nothing
            _AlterarCX_Cheque = Nothing
            _chequeEnt = Nothing
            GC.Collect()
            ' A true ok shows the confirmation and closes the form. A false ok leaves the form
            ' open for correction.
            If ok = True Then
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Já efetuamos a alteração solicitada.", MetroMessageBox.TypeIcon.Information)
                frmModalGlobal.ShowDialog()
                Me.Close()
            End If
        End Try
    End Sub


End Class
