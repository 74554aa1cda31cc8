' Handlers for a financial entry form. A quick registration asks for a person's name and warns
' about similar existing records before registering and logging. A grid double-click loads a title
' into the edit fields. Leaving the document field warns when that document number is already in
' use. Form-level fields such as dtPessoa, dtSacado, dtContas, retorno and frmModalGlobal carry
' results between calls, so each lookup must run before its table is read.
Imports Key.Entidades
Imports Key.BLL
Imports Loguin.Entidades
Imports Solar.Core
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Extencoes_Solar.Solar.Extencao
Partial Public Class minhasuperrola
    Inherits System.Windows.Forms.Form

    Private Sub btnCadastroRapido_Click(sender As System.Object, e As System.EventArgs) Handles btnCadastroRapido.Click
        ' Only the first row of permissaoUsuario is checked. An empty table throws here, outside
        ' the Try below.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
            Return
        End If
        ' Only No stops the flow; Yes and any other dialog result fall through and continue.
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Fazer este Cadastro Rápido ?", 5)
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.Yes
            Case Windows.Forms.DialogResult.No
                Me.Select()
                Exit Sub
        End Select

        Try

            ' jj counts blank answers. After the sixth blank answer jj reaches 6 and the method
            ' leaves without a message (0→1…→6 > 5).
            Dim jj = 0
            Dim t As String
            Do
                t = ""
                Dim frmI10 As System.Windows.Forms.Form = New MetroImputBox("Informe o nome da Pessoa  ", " para novo Cadastro.")
                frmI10.ShowDialog()
                ' The input form returns the typed name through its own Text property.
                If frmI10.Text.Trim <> "" Then
                    t = frmI10.Text.Trim
                End If  'If frmI10.Text.Trim <> "" Then
                If t.Trim <> "" Then Exit Do
                jj += 1
                If jj > 5 Then Exit Sub
            Loop
            ' The first lookup passes the name as the second argument of DadosPessoa, and only the
            ' first match found is shown. The second lookup, with the name as the third argument,
            ' runs only when this one found something and the user chose to continue.
            DadosPessoa(0, t, "")
            If dtPessoa.Rows.Count > 0 Then
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Encontramos um cadastro que se parece com o que está prestes a incluir com os seguintes dados..: " + vbNewLine +
                                                     ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString.Trim, 5) + "-" + dtPessoa.Rows(0).Item("NClifor").ToString.Trim + " " + dtPessoa.Rows(0).Item("Fant").ToString.Trim + vbNewLine + " Deseja mesmo continuar.?", 5)
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.Yes
                    Case Windows.Forms.DialogResult.No
                        Exit Sub
                End Select
                DadosPessoa(0, "", t)
                If dtPessoa.Rows.Count > 0 Then
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Encontramos um cadastro que se parece com o que está prestes a incluir com os seguintes dados..: " + vbNewLine +
                                                         ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString.Trim, 5) + "-" + dtPessoa.Rows(0).Item("NClifor").ToString.Trim + " " + dtPessoa.Rows(0).Item("Fant").ToString.Trim + vbNewLine + " Deseja mesmo continuar.?", 5)
                    frmModalGlobal.ShowDialog()
                    Select Case frmModalGlobal.DialogResult
                        Case Windows.Forms.DialogResult.Yes
                        Case Windows.Forms.DialogResult.No
                            Exit Sub
                    End Select
                Else

                End If 'If dtPessoa.Rows.Count > 0 Then
            Else
            End If  'If dtPessoa.Rows.Count > 0 Then

            ' CadastrarPessoa reports success through the form field retorno, not a return value.
            ' When it is False, nothing is logged and no message is shown.
            CadastrarPessoa(t)
            If retorno = True Then

                _log = New Key.LOG.KeyLog
                ' cUsuLog joins user code, user name and today's short date run through
                ' PreparaStringNFe. msgLog is pipe-separated: new name, user, Windows user name
                ' and timestamp.
                Dim cUsuLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Now(), DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu nova pessoa " & t & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName() & "|" & FormatDateTime(Now(), DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, cUsuLog)
                _log = Nothing
                ' Forces a full collection on the UI thread after every successful registration.
                GC.Collect()

                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Já efetuamos o cadastro rápido." + vbNewLine + "Agora é hora de você prosseguir com seu lançamento." + vbNewLine + "Digite o nome da pessoa que você acabou de cadastrar e prossiga  !!!")
                frmModalGlobal.ShowDialog()

                ' The search form opens last, so the user can pick the record just created.
                ChamaFormPesquisaPessoa()
            End If 'If retorno = True Then

        Catch ex As Exception

            ' Errors from the prompt, lookups, registration or logging all end here as a message.
            ' The permission check and first confirmation are outside this Try.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, 2)
            frmModalGlobal.ShowDialog()

        End Try

    End Sub

    Private Sub picCalc1_MouseLeave(sender As System.Object, e As System.EventArgs) Handles picCalc1.MouseLeave
        ' The picture swaps on hover and is restored on leave; the same pattern is used for
        ' picFluxo.
        picCalc1.Image = My.Resources.calculadora128Vermelho
    End Sub

    Private Sub picCalc1_MouseHover(sender As Object, e As System.EventArgs) Handles picCalc1.MouseHover
        picCalc1.Image = My.Resources.calculadora128Verde
    End Sub
    Private Sub picCalc1_Click(sender As System.Object, e As System.EventArgs) Handles picCalc1.Click
        ' Shell starts the calculator without waiting for it to close.
        Shell("calc.exe")
    End Sub

    Private Sub picFluxo_MouseLeave(sender As System.Object, e As System.EventArgs) Handles picFluxo.MouseLeave
        picFluxo.Image = My.Resources.fluxxoAzul32
    End Sub
    Private Sub picFluxo_MouseHover(sender As Object, e As System.EventArgs) Handles picFluxo.MouseHover
        picFluxo.Image = My.Resources.fluxoVermelho32
    End Sub
    Private Sub picFluxo_Click(sender As System.Object, e As System.EventArgs) Handles picFluxo.Click
        ' The wait dialog covers only building and setting up the new form. It closes right after
        ' Show, not when the form closes.
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm = New frmFluxoFinanceiro
        frmFluxoFinanceiro.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        ' Session state (configuration, path, permissions, user, company, connection) is set
        ' before Show, so it is in place when the new form's Load event runs.
        frm.executavelUninfe = executavelUninfe
        frm.dtConfigGeral = dtConfigGeral
        frm._pathApp = _pathApp
        frm.permissaoUsuario = permissaoUsuario
        frm.usuario = usuario
        frm.DadosEmpresaLogada = DadosEmpresaLogada
        frm.LinhaConexao = LinhaConexao
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frm.Show()
        Wait.BLL.Wait.Close()
    End Sub

    Private Sub dtVenc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtVenc.KeyDown
        ' Enter in the due-date picker jumps to txtObs; other keys keep their default behaviour.
        If e.KeyCode = Keys.Enter Then

            txtObs.Focus()

        End If
    End Sub

    Private Sub dvDocumentos_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvDocumentos.CellContentClick

    End Sub

    ''' <summary>
    ''' Handling DataError stops the grid's default error dialog, and the empty Try discards the
    ''' error, so bad cell values pass silently.
    ''' </summary>
    Private Sub dvDocumentos_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dvDocumentos.DataError
        Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picHP_Click(sender As System.Object, e As System.EventArgs) Handles picHP.Click
        ' The person code is read from the first 5 characters of txtCClifor, which is filled as
        ' zero-filled code, space, name. For example, "00042 …" gives Left "00042" and Val 42, so
        ' the form opens. Blank or non-numeric text gives 0, and nothing happens.
        If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
            Dim frm As New frmContasPagas
            frm.putodeCliente = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
            frm.dtConfigGeral = dtConfigGeral
            frm._pathApp = _pathApp
            frm.permissaoUsuario = permissaoUsuario
            frm.usuario = usuario
            frm.DadosEmpresaLogada = DadosEmpresaLogada
            frm.LinhaConexao = LinhaConexao
            frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
            frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
            frm.Show()
            Return
        End If
    End Sub

    Private Sub BackgroundWorker3_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        ' VerificaDadosDataGrid runs on the worker's thread-pool thread, not the UI thread.
        VerificaDadosDataGrid()
    End Sub
    Private Sub dvDocumentos_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvDocumentos.CellDoubleClick

        ' Header cells (index -1) and the grid's new-row placeholder are ignored.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse dvDocumentos.Rows(e.RowIndex).IsNewRow Then Exit Sub
        ' The fields are reset first. If a read in the Try fails, they stay blank or zero instead
        ' of keeping the previous title's values, and btnEditar stays disabled.
        btnEditar.Enabled = False
        txtDocumento.Text = ""
        txtObs.Text = ""
        txtValor.Text = FormatNumber(0, 2)
        dtVenc.Value = FormatDateTime(Now(), DateFormat.ShortDate)
        lblID.Text = ""
        txtCClifor.Text = ""
        txtCConta.Text = ""
        cboTipo2.Text = dvDocumentos.Rows(e.RowIndex).Cells("TDoc").Value.ToString
        Dim valorIndexNaTag As Integer = 1
        ' The dv row with CHAVE 215 supplies a default cost centre. Its zero-filled 5-digit value
        ' is matched against the start of the cboCCusto items, and the title's own CCusto
        ' overrides it later. FindString returns -1 when nothing matches, which clears the
        ' selection. The filter stays set on dv afterwards.
        filtro = "CHAVE = 215"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            valorIndexNaTag = Me.cboCCusto.FindString(ZeroFill(dv(0).Row("Dados").ToString, 5))
            Me.cboCCusto.SelectedIndex = valorIndexNaTag
        End If

        Try
            txtDocumento.Text = dvDocumentos.Rows(e.RowIndex).Cells("Doc").Value.ToString
            txtObs.Text = dvDocumentos.Rows(e.RowIndex).Cells("Obs1").Value.ToString
            ' The amount loaded for editing is Saldo, not Valor, formatted with 2 decimals.
            txtValor.Text = FormatNumber(dvDocumentos.Rows(e.RowIndex).Cells("Saldo").Value.ToString, 2)
            dtVenc.Value = FormatDateTime(dvDocumentos.Rows(e.RowIndex).Cells("DVenc").Value.ToString, DateFormat.ShortDate)
            lblID.Text = dvDocumentos.Rows(e.RowIndex).Cells("ID").Value.ToString
            dtMov.Value = FormatDateTime(dvDocumentos.Rows(e.RowIndex).Cells("DMov").Value.ToString, DateFormat.ShortDate)
            ' DadosDoSacaco fills dtSacado, and its row 0 is read without a count check. If the
            ' person is not found, control goes to the Catch and the later fields stay as reset.
            DadosDoSacaco(CInt(dvDocumentos.Rows(e.RowIndex).Cells("CClifor").Value.ToString))
            txtCClifor.Text = ZeroFill(dtSacado.Rows(0).Item("CClifor").ToString, 5) & " " & dtSacado.Rows(0).Item("NClifor").ToString
            ' RelacaoContas fills dtContas, and the account text is set only when a row came back.
            RelacaoContas(Val(dvDocumentos.Rows(e.RowIndex).Cells("CCOnta").Value.ToString), True)
            If dtContas.Rows.Count > 0 Then
                txtCConta.Text = ZeroFill(dtContas.Rows(0).Item("CCOnta").ToString, 5) & " " & dtContas.Rows(0).Item("NConta").ToString
            End If
            cboTipo2.Text = dvDocumentos.Rows(e.RowIndex).Cells("TDoc").Value.ToString
            valorIndexNaTag = Me.cboCCusto.FindString(ZeroFill(dvDocumentos.Rows(e.RowIndex).Cells("CCusto").Value.ToString, 5))
            Me.cboCCusto.SelectedIndex = valorIndexNaTag
            ' The Tag values "sim"/"nao" are flags kept on the buttons. After a load, Novo is
            ' disabled and its caption reset, while Editar and Excluir are enabled.
            btnPesquisar.Tag = "sim"
            btnNovo.Enabled = False
            btnNovo.Text = "&Novo"
            btnNovo.Tag = "nao"
            btnEditar.Tag = "nao"
            btnExcluir.Tag = "sim"
            btnEditar.Enabled = True
            btnExcluir.Enabled = True
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()

        End Try

    End Sub
    Private Sub txtDocumento_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDocumento.TextChanged


    End Sub

    ''' <summary>
    ''' Checks run only when both the document and the person are filled. The first query looks for
    ''' this document under this person's code, with the last argument False. Only when it finds
    ''' nothing, a second query with code 0 and the last argument True looks at other people.
    ''' </summary>
    Private Sub txtDocumento_Leave(sender As System.Object, e As System.EventArgs) Handles txtDocumento.Leave
        Try
            If txtDocumento.Text.Trim <> "" AndAlso txtCClifor.Text.Trim <> "" Then
                Dim obterRelacaoContasAPagarBll As New Global.Financeiro.BLL.ObterRelacaoContasAPagarBo()
                Dim result As System.Data.DataTable = obterRelacaoContasAPagarBll.ObterRelacaoContasAPagar(Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)), "", txtDocumento.Text.Trim, Nothing, Nothing, 0, "", "", Nothing, Nothing, Nothing, 0, "", "", "", "", "", 0, "DVenc", 0, Nothing, 0, "", False, "", "", True, 0, False)
                If result.Rows.Count > 0 Then
                    frmModalGlobal = New MetroMessageBox("Necessário atenção.", "Este número de documento já foi usado " & CStr(result.Rows.Count) & " vezes para esta pessoa, por favor adicione nele algum diferencial como numero da parcela para evitar problemas com duplicidades.", 6)
                    frmModalGlobal.ShowDialog()
                    obterRelacaoContasAPagarBll = Nothing
                    ' The warning does not keep focus in the field. Button5_Click is then called
                    ' directly with Nothing for sender and e, so that handler must not rely on
                    ' them.
                    Button5_Click(Nothing, Nothing)
                End If 'If result.Rows.Count > 0 Then
                ' Because the first query found nothing, the second warning appears only for a
                ' document not yet used for this person. result is reused for the second query.
                If result.Rows.Count = 0 Then
                    obterRelacaoContasAPagarBll = New Global.Financeiro.BLL.ObterRelacaoContasAPagarBo()
                    result = obterRelacaoContasAPagarBll.ObterRelacaoContasAPagar(0, "", txtDocumento.Text.Trim, Nothing, Nothing, 0, "", "", Nothing, Nothing, Nothing, 0, "", "", "", "", "", 0, "DVenc", 0, Nothing, 0, "", False, "", "", True, 0, True)
                    If result.Rows.Count > 0 Then
                        frmModalGlobal = New MetroMessageBox("Só um Aviso.", "Este número de documento já foi usado " & CStr(result.Rows.Count) & " vezes em outros lançamentos para outras pessoas (clientes/fornecedores), por favor adicione nele algum diferencial como numero da parcela para evitar problemas com duplicidades.", 6)
                        frmModalGlobal.ShowDialog()
                        Button5_Click(Nothing, Nothing)

                    End If
                    obterRelacaoContasAPagarBll = Nothing
                End If 'If result.Rows.Count = 0 Then
            End If
        Catch ex As Exception

        End Try
    End Sub


End Class
