' Code-behind logic for the third-party cheque form. RelacaoVendedor looks up the employee linked
' to a person code and stores its group code in codigoCaixa. DadosCX_CX_XA uses that value when it
' builds a cash movement from the form fields. GravarDados validates the form, posts that cash
' movement, then inserts or updates the cheque through business objects and writes a log line. It
' inserts when btnNovo.Tag is "sim" and updates otherwise, and LimparControles resets every tag to
' "nao". RelacionaBancos fills dtBancos and, unless asked only for the variable, the bank combo.
Imports Cadastro.BLL
Imports Key.Entidades
Imports System.IO
Imports Solar.Core
Imports Key.BLL
Imports Key.LOG
Imports Key.Delegates.Propriedades
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar

Partial Public Class frmChequesdeTerceiros
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets codigoCaixa from the first row returned for the person as an employee. When no row
    ''' comes back, configuration key 572 in dv decides whether the query is retried or an error is
    ''' shown.
    ''' </summary>
    Public Sub RelacaoVendedor(ByVal CClifor As Integer)
        Try
            ' Zero or negative codes leave codigoCaixa untouched and skip the lookup entirely.
            If Val(CClifor) <= 0 Then Exit Sub
            _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo
            _Pessoa = New Key.Entidades.Pessoa
            _Cliente = New Key.Entidades.Cliente
            _Funcionario = New Key.Entidades.Funcionario
            _Fornecedor = New Key.Entidades.Fornecedor

            _Pessoa.IdClifor = CClifor
            ' "FUN" asks the relation query for the employee side of the person; the other three
            ' entities are passed empty.
            _Pessoa.Tipo = "FUN"
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            dtVendedor = _ObterRelacaoPessoas.ObterRelacaoClientes

            ' A Nothing result is routed to the specific catch below, which shows a support
            ' message instead of the raw error.
            If dtVendedor Is Nothing Then Throw New ObterRelacaoClientesExceptions
            If dtVendedor.Rows.Count > 0 Then
                ' Only the first row is used; for example, a CGru of 3 makes codigoCaixa "3" as
                ' text.
                codigoCaixa = dtVendedor.Rows(0).Item("CGru").ToString
            Else
                ' Replaces any existing filter on dv, so after this call dv is left showing only
                ' key 572.
                filtro = "CHAVE = 572"
                dv.RowFilter = filtro
                If dv.Count > 0 Then
                    ' Dados must parse as an integer; a non-numeric value makes CInt throw, and
                    ' the general catch shows that message.
                    If CInt(dv(0).Row.Item("Dados").ToString) = 1 Then
                        ' Repeats the same query with the same parameters. If key 572 exists but
                        ' Dados is not 1, neither branch runs and codigoCaixa keeps its previous
                        ' value.
                        dtVendedor = _ObterRelacaoPessoas.ObterRelacaoClientes()
                        If dtVendedor.Rows.Count > 0 Then
                            codigoCaixa = dtVendedor.Rows(0).Item("CGru").ToString
                        Else
                            Throw New Exception("Você precisa vincular o usuario : " & usuario.NUsuario & ", à um cadastro de Funcionário no módulo Cadastro de Pessoas antes de prosseguir." & vbNewLine & "Você também poderá definir uma chave de configuração para o vendedor padrão alterando a chave : 572")
                        End If
                    End If
                Else
                    Throw New Exception("Você precisa vincular o usuario : " & usuario.NUsuario & ", à um cadastro de Funcionário no módulo Cadastro de Pessoas antes de prosseguir." & vbNewLine & "Você também poderá definir uma chave de configuração para o vendedor padrão alterando a chave : 572")
                End If
            End If
        Catch bc As ObterRelacaoClientesExceptions
            ' Errors are shown to the user and not rethrown, so callers cannot tell from the
            ' return whether codigoCaixa was set.
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Vendedor.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & _
                                          "Informe o problema ao Suporte.", 2)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on every path, so these shared fields are Nothing after each call and must be
            ' rebuilt before the next use.
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            _ObterRelacaoPessoas = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Builds a credit cash entry from the form and hands it to AdicionarMovimentoCaixa. It returns
    ''' the document number used as origin, or Nothing on the early exit or on error.
    ''' </summary>
    Public Function DadosCX_CX_XA(Optional ByVal alterar As Boolean = False, Optional ByVal tipo As String = "CHEQUE", Optional sdoc As String = "") As String
        Try
            ' When several rows are selected in dtNCM, an update call (alterar True) posts
            ' nothing; an insert call still proceeds.
            If dtNCM.Rows.Count > 1 Then
                If alterar Then Exit Function
            End If
            _CX_CAIXA = New CX_CAIXA
            _CX_CAIXA.Origem1 = txtDoc.text.trim
            ' The text holds a code in its first five characters; for example, "00012-JOAO" gives
            ' Left "00012" and Val 12, and the name starts at character 7.
            _CX_CAIXA.CCliFor = Val(ExtencaoSolar.Left(txtCPort.Text.Trim, 5))
            _CX_CAIXA.Doc = sdoc
            ' The emission date is always today, while the movement and due dates come from the
            ' pickers.
            _CX_CAIXA.DEmis = FormatDateTime(System.DateTime.Now, DateFormat.ShortDate)
            _CX_CAIXA.Natu = "C"
            _CX_CAIXA.Credito = isNumero(txtValor.Text.Trim)
            _CX_CAIXA.Debito = 0
            _CX_CAIXA.Valor = isNumero(txtValor.Text.Trim)
            _CX_CAIXA.OBS = txtObs.text.trim
            _CX_CAIXA.Desab = False
            _CX_CAIXA.SaldoDisponivelEncerramento = 0
            _CX_CAIXA.SaldoTotalEncerramento = 0
            _CX_CAIXA.SaldoAbertura = 0
            _CX_CAIXA.Status = "CONCILIAÇÃO"
            _CX_CAIXA.CUsuario = usuario.CUsuario
            _CX_CAIXA.Forma = "LANÇAMENTO AVULSO"
            _CX_CAIXA.Tipo = tipo 'CHEQUE//BANCO
            _CX_CAIXA.CDestino = Val(ExtencaoSolar.Left(txtCDest.Text.Trim, 5))
            ' Depends on RelacaoVendedor having run beforehand; otherwise the value from an
            ' earlier call, or the field's initial value, is used.
            _CX_CAIXA.CCx = codigoCaixa
            _CX_CAIXA.HMOv = FormatDateTime(System.DateTime.Now, DateFormat.ShortTime)
            _CX_CAIXA.DMOv = FormatDateTime(mskDMov.Value, DateFormat.ShortDate)
            _CX_CAIXA.DVenc = FormatDateTime(mskDVenc.Value, DateFormat.ShortDate)
            _CX_CAIXA.CCOnta = 0
            ' origem is a shared field, so after this call it also holds the last document posted.
            origem = _CX_CAIXA.Origem1
            AdicionarMovimentoCaixa(_CX_CAIXA, tipo, sdoc)
            Return origem
        Catch ex As Exception
            ' The error is shown to the user and swallowed, so the function returns Nothing to the
            ' caller.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _CX_CAIXA = Nothing
            GC.Collect()
        End Try
    End Function
    ''' <summary>
    ''' Returns retorno, True only when the business object reports success. Both insert and update
    ''' post a cash movement before the cheque row is written.
    ''' </summary>
    Public Function GravarDados()
        retorno = False
        Try
            ' Checks only text boxes placed directly on pnCadastros; controls nested inside child
            ' containers are not visited.
            For Each ctrl As Control In pnCadastros.Controls
                If TypeOf ctrl Is Solar.Core.SolarTextBox_ Then
                    Dim MeusControles As Solar.Core.SolarTextBox_ = DirectCast(ctrl, Solar.Core.SolarTextBox_)
                    If MeusControles.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim Then
                        If DirectCast(MeusControles, TextBox).Text.Trim = "" Then
                            Throw New AdicionarANPExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                        End If
                    End If
                End If
            Next
            ' A path to a missing image file is sent as an empty string instead.
            If Not (System.IO.File.Exists(caminhoImagem)) Then caminhoImagem = ""

            ' "sim" marks insert mode; any other tag value, including the "nao" set by
            ' LimparControles, takes the update path.
            If btnNovo.Tag = "sim" Then
                ' The cash entry uses the cheque number both as origin and as document.
                DadosCX_CX_XA(False, "CHEQUE", txtDoc.text.trim)
                _AdicionarChequesTerceiros = New Cadastro.BLL.AdicionarChequeTerceirosBo
                ' On insert, the destination, send date and bank document are sent as 0, "",
                ' Nothing and "". Desab is True only when the first combo item is selected.
                retorno = _AdicionarChequesTerceiros.AdicionarChequeTerceiros(txtDoc.text.trim, _
                                                                         FormatDateTime(mskDMov.Value, DateFormat.ShortDate), _
                                                                         FormatDateTime(mskDEmis.Value, DateFormat.ShortDate), _
                                                                         FormatDateTime(mskDVenc.Value, DateFormat.ShortDate), _
                                                                         txtBanco.text.trim, _
                                                                         txtCCor.text.Trim, _
                                                                         txtAgencia.text.Trim, _
                                                                         FormatNumber(isNumero(txtValor.Text.Trim), 2), _
                                                                         txtObs.text.trim, _
                                                                         Val(ExtencaoSolar.Left(txtCEmit.Text.Trim, 5)), _
                                                                         Mid(txtCEmit.Text.Trim, 7, 100), _
                                                                         Val(ExtencaoSolar.Left(txtCPort.Text.Trim, 5)), _
                                                                         Mid(txtCPort.Text.Trim, 7, 100), _
                                                                         0, "", _
                                                                         Nothing, "", 0, _
                                                                         If((cboDesab.SelectedIndex = 0), True, False), caminhoImagem)
            Else
                ' An update needs exactly zero or one selected row; two or more are refused before
                ' anything is posted.
                If dtNCM.Rows.Count > 1 Then Throw New AdicionarANPExceptions("Não conseguimos completar a operação !!!." & vbNewLine & "Apenas UM DOCUMENTO deve ser selecionado.")
                If dtNCM.Rows.Count = 1 Then
                    ' A row whose DEnv parses as a date counts as already sent to the bank and
                    ' cannot be changed.
                    If IsDate(dtNCM.Rows(0).Item("DEnv").ToString.Trim) Then Throw New AdicionarANPExceptions("Não conseguimos completar a operação !!!." & vbNewLine & "Este CHEQUE já foi ENVIADO ao banco.")
                End If

                ' A BANCO cash entry is posted only when both a send date and a bank document are
                ' filled in.
                If IsDate(mskDEnv.Text) AndAlso txtDocBanco.text.trim <> "" Then DadosCX_CX_XA(True, "BANCO", txtDocBanco.text.trim)

                ' Stays Nothing when the send-date text is blank or not a date, so the update
                ' clears or omits the date.
                Dim varDEnv As Date? = Nothing
                If mskDEnv.Text.Trim <> "" Then
                    If IsDate(mskDEnv.Text) Then
                        varDEnv = FormatDateTime(mskDEnv.Value, DateFormat.ShortDate)
                    End If
                End If
                _AlterarChequesTerceiros = New Cadastro.BLL.AlterarChequeTerceirosBo
                ' The record id is the number taken from the last five characters of lblID;
                ' "Cadastro Código :00000" yields "00000". The bank document is sent only when a
                ' destination is filled in.
                retorno = _AlterarChequesTerceiros.AlterarChequeTerceiros(txtDoc.text.trim, _
                                                                         FormatDateTime(mskDMov.Value, DateFormat.ShortDate), _
                                                                         FormatDateTime(mskDEmis.Value, DateFormat.ShortDate), _
                                                                         FormatDateTime(mskDVenc.Value, DateFormat.ShortDate), _
                                                                         txtBanco.text.trim, _
                                                                         txtCCor.text.trim, _
                                                                         txtAgencia.text.trim, _
                                                                         FormatNumber(isNumero(txtValor.Text.Trim), 2), _
                                                                         txtObs.text.trim, _
                                                                         Val(ExtencaoSolar.Left(txtCEmit.Text.Trim, 5)), _
                                                                         Mid(txtCEmit.Text.Trim, 7, 100), _
                                                                         Val(ExtencaoSolar.Left(txtCPort.Text.Trim, 5)), _
                                                                         Mid(txtCPort.Text.Trim, 7, 100), _
                                                                         Val(ExtencaoSolar.Left(txtCDest.Text.Trim, 5)), _
                                                                         Mid(txtCDest.Text.Trim, 7, 100), _
                                                                          If(Not IsDate(varDEnv) = True, Nothing, varDEnv), _
                                                                          If(txtCDest.Text.Trim = "", "", txtDocBanco.text.trim), _
                                                                         usuario.CUsuario, _
                                                                         If((cboDesab.SelectedIndex = 0), True, False), _
                                                                         PegaNUmerodeumaString(ExtencaoSolar.Right(lblID.Text.trim, 5)), _
                                                                          caminhoImagem)
            End If

            ' A False result from either business object is turned into an error here, so no log
            ' line is written for it.
            If retorno = False Then Throw New AdicionarANPExceptions("Não conseguimos completar a operação !!!.")

            If btnNovo.Tag = "sim" Then
                _log = New KeyLog
                ' The user string combines code, name and today's date prepared by
                ' PreparaStringNFe. It is passed to KeyLog together with the message and the path
                ' under _pathApp.
                Dim dadosUsuario As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(System.DateTime.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu novo Cheque de Terceiros " & txtDoc.text.trim & "--" & txtBanco.text.trim & "--" & txtCPort.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(System.DateTime.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, dadosUsuario)
                _log = Nothing
                GC.Collect()


            Else
                _log = New KeyLog
                Dim dadosUsuario As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(System.DateTime.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Alterou cheque de Terceiros " & txtDoc.text.trim & "--" & txtBanco.text.trim & "--" & txtCPort.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(System.DateTime.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, dadosUsuario)
                _log = Nothing
                GC.Collect()
            End If

        Catch ex As AdicionarNCMExceptions
            ' Messages are shown to the user and not rethrown; the caller only sees retorno.
            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, 6)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _AdicionarChequesTerceiros = Nothing
            _AlterarChequesTerceiros = Nothing
            GC.Collect()
        End Try
        ' retorno was set to False at entry, so any failure before the business call returns
        ' False.
        Return retorno
    End Function
    ''' <summary>
    ''' Restores the form to its browse state. Text boxes and check boxes are cleared only when
    ''' Limpar is True, and pagina selects the tab page.
    ''' </summary>
    Public Sub LimparControles(Optional ByVal Limpar As Boolean = False, Optional ByVal pagina As Int32 = 0)
        If Limpar = True Then

            ' Like the validation loop, this clears only controls placed directly on pnCadastros.
            For Each ctrl As Control In pnCadastros.Controls
                If TypeOf ctrl Is Solar.Core.SolarTextBox_ Then
                    Dim MeusControles As Solar.Core.SolarTextBox_ = DirectCast(ctrl, Solar.Core.SolarTextBox_)
                    If Limpar = True Then MeusControles.Text = ""
                End If
            Next
            For Each ctrl As Control In pnCadastros.Controls
                If TypeOf ctrl Is CheckBox Then
                    Dim MeusControles As CheckBox = DirectCast(ctrl, CheckBox)
                    If Limpar = True Then MeusControles.Checked = False
                End If
            Next

        End If

        ' Index 1 is the default, which GravarDados sends as Desab False.
        cboDesab.SelectedIndex = 1
        cboFiltro.SelectedIndex = 0

        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"
        btnNovo.Enabled = True
        btnEditar.Enabled = False
        btnPesquisar.Enabled = True
        btnExcluir.Enabled = False


        lblID.Text = "Cadastro Código :00000"

        ' Tags are reset to "nao", which sends the next GravarDados call down the update path
        ' until btnNovo.Tag is set to "sim" again.
        btnNovo.Tag = "nao"
        btnEditar.Tag = "nao"
        btnPesquisar.Tag = "nao"
        btnExcluir.Tag = "nao"

        optPortador.Checked = True
        optTodos.Checked = True
        txtParametro.text = ""

        txtBanco.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtBanco.AutoCompleteSource = AutoCompleteSource.CustomSource
        mskDMov.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
        mskDEmis.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
        mskDVenc.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
        ' A single-space custom format makes the send-date picker display as blank while keeping a
        ' value.
        mskDEnv.CustomFormat = " "
        ' The search range runs from the date given by PrimeiroDiaAno to the date given by
        ' UltimoDiaMes, both for today.
        dtInicio.Value = FormatDateTime(PrimeiroDiaAno(Date.Now), DateFormat.ShortDate)
        dtFim.Value = FormatDateTime(UltimoDiaMes(Date.Now), DateFormat.ShortDate)
        TabCheques.SelectedIndex = pagina
    End Sub
    ''' <summary>
    ''' Loads bank accounts into dtBancos, filtered by cBanco. With apenasVariavel True only the
    ''' table is filled, and the combo is left alone.
    ''' </summary>
    Public Sub RelacionaBancos(Optional ByVal apenasVariavel As Boolean = False, Optional ByVal cBanco As Int32 = 0)
        Try
            dtBancos = New DataTable
            _ObterRelacaobancos = New Financeiro.BLL.ObterRelacaobancosBo
            Dim joga As Control = New Control
            joga = txtBanco
            ' Passing Nothing instead of txtBanco keeps the business object away from the text box
            ' when only the table is wanted.
            If apenasVariavel = True Then joga = Nothing
            ' The blank arguments keep the method's default values; the 0 and the control fill the
            ' later parameters.
            dtBancos = _ObterRelacaobancos.ObterRelacaobancos(cBanco,,,,,, 0, joga)

            If apenasVariavel = True Then Exit Sub

            ' Items are appended without clearing, so the placeholder is index 0 only when the
            ' combo starts empty.
            cboBanco.Items.Add("NÂO DEFINIDO")
            If dtBancos.Rows.Count > 0 Then
                For Each linha As DataRow In dtBancos.Rows
                    ' Each entry joins the bank code padded by ZeroFill to two digits, the name
                    ' and account passed through AlinT, and the account digit.
                    Dim x As String = String.Format("{0}-{1} | {2}-{3} ", ZeroFill(linha("CBco").ToString, 2), AlinT(linha("NBco").ToString, 30), AlinT(linha("CCor").ToString, 8), linha("digCC").ToString)
                    cboBanco.Items.Add(x)
                Next
            End If
            ' Selects the placeholder so no bank is chosen by default.
            cboBanco.SelectedIndex = 0
        Catch ex As ObterRelacaoNCMExceptions
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de Agências / Contas Bancárias", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            ' Only ObterRelacaoNCMExceptions is caught here; other exceptions reach the caller
            ' after this cleanup runs.
            _ObterRelacaobancos = Nothing
        End Try
    End Sub
End Class
