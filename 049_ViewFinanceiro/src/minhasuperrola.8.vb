' Runs the accounts-payable screen's buttons, grid selection and entry fields, with the grid
' dvDocumentos as the shared state. The checkbox handler marks grid rows and totals their balances
' into txtBaixar. The pay button copies the marked rows into a table for a modal payment form.
' Delete walks the same marked rows. New and Edit each take two clicks, toggled by the buttons'
' Tag values "nao" and "sim": the first click enables SolarPanel4 and the second saves through
' GravaAPagar or AlterarContas. The pay, new, edit and delete actions first check a permission
' column in row 0 of permissaoUsuario, and a successful action ends by clearing the entry fields
' and calling Relaciona.
Imports Key.BLL.Core.Extencoes
Imports Key.Entidades
Imports Solar.Core
Imports Solar.Form.Base
Partial Public Class minhasuperrola
    Inherits System.Windows.Forms.Form

    Public WithEvents cboSutuacao As Solar.Core.SolarComboBox_
    ''' <summary>
    ''' Grid of payable documents. The handlers here read its columns "Selecionar", "Doc", "ID" and
    ''' "Saldo" by name, and treat rows as filled only up to the first row whose Doc or ID is blank.
    ''' </summary>
    Public WithEvents dvDocumentos As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Opens the payment form for every checked row. It runs only when the total in txtBaixar, as
    ''' read by isNumero, is above zero, and that total is filled in by CheckBox1_CheckedChanged.
    ''' </summary>
    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click

        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtBaixar.Text.Trim) > 0 Then

            ' Permission column Permis07 of the first row gates payment. Without it the user only
            ' sees a warning.
            If Not CBool(permissaoUsuario.Rows(0).Item("Permis07")) Then
                frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            ' The new form gets the same session context (company, configuration, paths, user,
            ' connection) that this form holds.
            Dim formBaixa As New frmBaixaAP
            formBaixa.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            formBaixa.dtConfigGeral = dtConfigGeral
            formBaixa._pathApp = _pathApp
            formBaixa.executavelUninfe = executavelUninfe
            formBaixa.permissaoUsuario = permissaoUsuario
            formBaixa.usuario = usuario
            formBaixa.DadosEmpresaLogada = DadosEmpresaLogada
            formBaixa.LinhaConexao = LinhaConexao
            formBaixa.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
            Dim dsContas As New DataSet
            dsContas.Tables.Add("Contas")

            ' Each grid column becomes a DataColumn with the same name, so the copied table keeps
            ' the grid's column names and positions for index-based copying below.
            For Each columns As DataGridViewColumn In dvDocumentos.Columns
                Dim column As New DataColumn(columns.Name)
                dsContas.Tables("Contas").Columns.Add(column)
            Next
            Dim maxCol As Integer = dvDocumentos.Columns.Count - 1

            For Rows As Integer = 0 To dvDocumentos.Rows.Count - 1

                ' Only checked rows are copied; unchecked rows, and rows with an empty Selecionar
                ' cell that CBool reads as False, are skipped.
                Dim estaMarcadoParaApagar As Boolean = CBool(dvDocumentos.Rows(Rows).Cells("Selecionar").Value)

                If estaMarcadoParaApagar = True Then
                    Dim linhaConta As DataRow
                    linhaConta = dsContas.Tables("Contas").Rows.Add()
                    For Each columns As DataGridViewColumn In dvDocumentos.Columns
                        ' Values are copied by column index, which matches because the table
                        ' columns were added in grid column order.
                        linhaConta(columns.Index) = dvDocumentos.Rows(Rows).Cells(columns.Index).Value
                    Next
                End If

            Next
            ' The wait window is closed before the modal dialog opens, so it does not sit over the
            ' payment form.
            Wait.BLL.Wait.Close()
            Dim dt As New DataTable

            dt = dsContas.Tables(0)

            formBaixa.dtAPagar = dt
            formBaixa.ShowInTaskbar = True
            ' ShowDialog blocks until the payment form closes. Only then is Timer2 enabled, so the
            ' screen reset happens on its next tick.
            formBaixa.ShowDialog()
            Timer2.Enabled = True
        Else

            frmModalGlobal = New MetroMessageBox("Mais Atenção.", "Você precisa selecionar pelo menos um documento para continuar.", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' One-shot reset. It disables itself first so it runs once per enable, then puts the dates
    ''' back to the current month, selects the first item in each filter, empties the grid and calls
    ''' Relaciona to reload.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False

        dtInicio.Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PrimeiroDiaMes(Date.Now)
        dtFim.Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaUltimoDiaMes(Date.Now)

        cboFiltrarTipo.SelectedIndex = 0
        cboFiltrar.SelectedIndex = 0
        cboTipo.SelectedIndex = 0
        cboSutuacao.SelectedIndex = 0

        ' The grid is bound to a fresh empty table, dropping the rows that were just sent for
        ' payment before Relaciona runs.
        dtApagar = Nothing
        dtApagar = New DataTable
        dvDocumentos.DataSource = dtApagar
        dvDocumentos.Refresh()

        lblID.Text = ""
        ' Tags back to "nao" put New, Edit and Delete back into their first-click state.
        btnExcluir.Tag = "nao"
        btnEditar.Tag = "nao"
        btnNovo.Text = "&Novo"
        btnNovo.Tag = "nao"

        txtCClifor.Text = ""
        txtCConta.Text = ""
        txtValor.Text = ""
        txtObs.Text = ""
        dtVenc.Value = Date.Now
        txtDocumento.Text = ""
        ' Index 5 is the default selection for cboTipo2 used throughout this form.
        cboTipo2.SelectedIndex = 5
        SolarPanel4.Enabled = False

        Relaciona()
    End Sub

    ''' <summary>
    ''' Checks or unchecks every filled row, then recomputes the selected total. The marking loop
    ''' stops at the first row with an empty Doc, and the summing loop stops at the first row whose
    ''' ID is not above zero.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim saldoSelecionado As Double = 0.0
        Dim texto As String = ""
        ' The total is reset before recounting, so an empty or fully unchecked grid shows zero.
        txtBaixar.Text = "0,00"

        If CheckBox1.Checked = True Then
            For Rows As Integer = 0 To dvDocumentos.RowCount - 1
                texto = dvDocumentos.Rows(Rows).Cells("Doc").Value.ToString().Trim
                If texto <> "" Then

                    dvDocumentos.Rows(Rows).Cells("Selecionar").Value = True
                Else
                    Exit For
                End If
            Next
        Else
            For Rows As Integer = 0 To dvDocumentos.RowCount - 1
                texto = dvDocumentos.Rows(Rows).Cells("Doc").Value.ToString().Trim
                If texto <> "" Then

                    dvDocumentos.Rows(Rows).Cells("Selecionar").Value = False
                Else

                    Exit For
                End If
            Next
        End If
        Dim contador As Integer = 0
        For Rows As Integer = 0 To dvDocumentos.RowCount - 1
            If Val(dvDocumentos.Rows(Rows).Cells("ID").Value) > 0 Then
                If CBool(dvDocumentos.Rows(Rows).Cells("Selecionar").Value) Then
                    ' Example: two checked rows with Saldo 100,00 and 50,50 give 150,5, which
                    ' FormatNumber shows with two decimals as 150,50 under a comma-decimal
                    ' culture.
                    saldoSelecionado += Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dvDocumentos.Rows(Rows).Cells("Saldo").Value.ToString())
                    contador += 1
                End If

            Else
                Exit For
            End If

        Next
        GC.Collect()
        txtBaixar.Text = FormatNumber(saldoSelecionado, 2)
    End Sub

    ''' <summary>
    ''' Two-click edit. The first click (Tag "nao" with a record loaded in lblID) unlocks the entry
    ''' panel and relabels the button Salvar. The second click (Tag "sim") saves through
    ''' AlterarContas.
    ''' </summary>
    Private Sub btnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditar.Click
        ' Edit is gated by permission column Permis03.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' Without an ID in lblID the first click does nothing, so a record must be selected before
        ' editing.
        If btnEditar.Tag Is "nao" AndAlso Not lblID.Text = "" Then

            btnEditar.Tag = "sim"
            btnExcluir.Tag = "nao"
            btnNovo.Tag = "nao"
            ' Timer3 moves focus to txtCClifor once the panel is enabled. New and Delete are
            ' disabled so only the edit can be finished.
            SolarPanel4.Enabled = True
            Timer3.Enabled = True
            btnDatas.Enabled = False
            btnNovo.Text = "&Novo"
            btnNovo.Enabled = False
            btnExcluir.Enabled = False
            btnEditar.Text = "&Salvar"

            Exit Sub

        ElseIf btnEditar.Tag Is "sim" Then
            Dim result As Boolean = False
            result = AlterarContas()
            ' On a failed save the button stays in Salvar mode with the fields intact, so the user
            ' can correct and retry.
            If result Then

                btnExcluir.Tag = "nao"
                btnEditar.Text = "&Editar"
                btnEditar.Tag = "nao"
                btnNovo.Text = "&Novo"
                btnNovo.Tag = "nao"

                txtCClifor.Text = ""
                txtCConta.Text = ""
                txtValor.Text = ""
                txtObs.Text = ""
                dtVenc.Value = Date.Now
                txtDocumento.Text = ""
                cboTipo2.SelectedIndex = 5
                SolarPanel4.Enabled = False

                Relaciona()
                lblID.Text = ""
                dtMov.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "O Registro selecionado foi Alterado com Sucesso.", 0)
                frmModalGlobal.ShowDialog()

                ' Any exception from disposing oFormParcelas, including when it is Nothing, is
                ' swallowed so the success path finishes.
                Try
                    oFormParcelas.Dispose()
                    oFormParcelas = Nothing
                Catch ex As Exception

                End Try
                GC.Collect()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Deletes the checked rows after a confirmation dialog. One checked row goes straight to
    ''' ExcluirApagar; several rows are deleted one at a time under a wait window.
    ''' </summary>
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click

        ' Delete is gated by permission column Permis05.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis05")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Dim iteracoes As Integer = 0
Inicio:
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Lançamento ?", 5, 1, "", "", False, True)
        frmModalGlobal.ShowDialog()
        ' Only an explicit No cancels. Any other dialog result marks the delete as confirmed.
        Select Case frmModalGlobal.DialogResult

            Case System.Windows.Forms.DialogResult.No
                btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub
            Case Else
                btnExcluir.Tag = "sim"
        End Select

        ' The dialog reports a mismatched confirmation code through its Text. The confirmation
        ' repeats up to five failed attempts, then gives up without deleting.
        If frmModalGlobal.Text = "FDP" Then
            frmModalGlobal = New MetroMessageBox("Ops!!.", "Aparentemente você não acertou as combinações de letras e terá de refazer o procedimento.", 6)
            frmModalGlobal.ShowDialog()
            iteracoes += 1
            If iteracoes = 5 Then
                frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Você ultrapassou o LIMITE de tentativas.", 2)
                frmModalGlobal.ShowDialog()
                retorno = False
                Exit Sub
            End If
            GoTo Inicio
        End If

        If btnExcluir.Tag Is "sim" Then

            Dim excluir As Boolean = False
            Dim maxRows As Integer = dvDocumentos.Rows.Count - 1
            Dim contador As Integer = 0
            ' Counts checked rows up to the first row with an empty ID.
            For Rows As Integer = 0 To maxRows
                If dvDocumentos.Rows(Rows).Cells("ID").Value.ToString() = "" Then
                    Exit For
                Else
                    If CBool(dvDocumentos.Rows(Rows).Cells("Selecionar").Value) = True Then

                        contador += 1
                    End If
                End If
            Next
            If contador <= 0 Then
                frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Você precisa selecionar pelo menos uma conta para prosseguir MARCANCO o checkbox.", 2)
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If

            Dim sucesso As Boolean = False

            ' With one checked row, ExcluirApagar is called without loading that row into
            ' txtDocumento and lblID. It works with whatever those fields already hold.
            If contador = 1 Then
                sucesso = ExcluirApagar()
            Else

                Wait.BLL.Wait.Show("Aguarde enquanto processamos seu pedido.")

                For Rows As Integer = 0 To maxRows

                    If dvDocumentos.Rows(Rows).Cells("ID").Value.ToString() = "" Then
                        Exit For
                    ElseIf CBool(dvDocumentos.Rows(Rows).Cells("Selecionar").Value) = True Then
                        ' Before each call, the row's Doc and ID are written into txtDocumento and
                        ' lblID, so each ExcluirApagar call sees that row's values.
                        txtDocumento.Text = dvDocumentos.Rows(Rows).Cells("Doc").Value.ToString
                        lblID.Text = dvDocumentos.Rows(Rows).Cells("ID").Value.ToString

                        ' sucesso is overwritten on each pass, so after the loop it reflects only
                        ' the last deletion.
                        sucesso = ExcluirApagar()

                    End If

                Next
            End If
            Wait.BLL.Wait.Close()
            If sucesso Then
                btnEditar.Text = "&Editar"
                btnEditar.Tag = "nao"
                btnNovo.Text = "&Novo"
                btnNovo.Tag = "nao"
                txtCClifor.Text = ""
                txtCConta.Text = ""
                txtValor.Text = ""
                txtObs.Text = ""
                dtVenc.Value = Date.Now
                txtDocumento.Text = ""
                cboTipo2.SelectedIndex = 5
                SolarPanel4.Enabled = False

                Relaciona()
                lblID.Text = ""
                dtMov.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)

                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "O Registro selecionado foi Excluído com Sucesso.", 0)
                frmModalGlobal.ShowDialog()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Two-click insert. The first click (Tag "nao") clears and unlocks the entry panel. The second
    ''' click saves an "AVULSO" entry through GravaAPagar.
    ''' </summary>
    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click

        ' Insert is gated by permission column Permis02.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        If btnNovo.Tag Is "nao" Then
            btnDatas.Enabled = True
            lblID.Text = ""
            txtCClifor.Text = ""
            txtCConta.Text = ""
            txtValor.Text = ""
            txtObs.Text = ""
            dtVenc.Value = Date.Now
            txtDocumento.Text = ""
            btnExcluir.Tag = "nao"
            btnNovo.Tag = "sim"
            SolarPanel4.Enabled = True
            Timer3.Enabled = True
            dtMov.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
            btnNovo.Text = "&Salvar"
            ' This overrides the due date set a few lines above. A new entry starts due one day
            ' after today, while the movement date is today.
            dtVenc.Value = FormatDateTime(DateAdd("d", 1, Date.Now), DateFormat.ShortDate)
            ' Edit and Delete stay disabled while an insert is pending.
            btnEditar.Enabled = False
            btnExcluir.Enabled = False
            cboTipo2.SelectedIndex = 5
        Else
            Dim result As Boolean = False
            result = GravaAPagar("AVULSO")

            ' On failure nothing is reset, so the Salvar state and typed values remain.
            If result Then
                lblID.Text = ""
                btnExcluir.Tag = "nao"
                btnEditar.Tag = "nao"
                btnNovo.Text = "&Novo"
                btnNovo.Tag = "nao"

                txtCClifor.Text = ""
                txtCConta.Text = ""
                txtValor.Text = ""
                txtObs.Text = ""
                dtVenc.Value = Date.Now
                txtDocumento.Text = ""
                cboTipo2.SelectedIndex = 5
                SolarPanel4.Enabled = False
                dtMov.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)

                Relaciona()

                Try
                    oFormParcelas.Dispose()
                    oFormParcelas = Nothing
                Catch ex As Exception

                End Try
                GC.Collect()
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "O Registro foi Adicionado com Sucesso.", 0)
                frmModalGlobal.ShowDialog()

            End If

        End If

    End Sub

    ''' <summary>
    ''' One-shot focus helper. It disables itself, then moves focus into the person code field after
    ''' the panel is unlocked.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Timer3.Enabled = False
        txtCClifor.Focus()
    End Sub

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click

        txtParametro.Focus()

    End Sub

    ''' <summary>
    ''' Opens the people registration form without blocking, handing it the same session context as
    ''' this form.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolarUIButtonRodape2.Click

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim formPessoas As New VIew.Cadastros.frmPessoas
        formPessoas.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        formPessoas.dtConfigGeral = dtConfigGeral
        formPessoas._pathApp = _pathApp
        formPessoas.executavelUninfe = executavelUninfe
        formPessoas.permissaoUsuario = permissaoUsuario
        formPessoas.usuario = usuario
        formPessoas.DadosEmpresaLogada = DadosEmpresaLogada
        formPessoas.LinhaConexao = LinhaConexao
        formPessoas.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        formPessoas.ShowInTaskbar = True
        formPessoas.Show()
        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' Opens the chart of accounts form without blocking, with the same session context.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolarUIButtonRodape1.Click

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim formPlano As New VIew.Cadastros.frmPlanoDeContaGerencial
        formPlano.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        formPlano.dtConfigGeral = dtConfigGeral
        formPlano._pathApp = _pathApp
        formPlano.executavelUninfe = executavelUninfe
        formPlano.permissaoUsuario = permissaoUsuario
        formPlano.usuario = usuario
        formPlano.DadosEmpresaLogada = DadosEmpresaLogada
        formPlano.LinhaConexao = LinhaConexao
        formPlano.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        formPlano.ShowInTaskbar = True
        formPlano.Show()
        Wait.BLL.Wait.Close()

    End Sub

    ''' <summary>
    ''' On Enter, resolves the person from the first five characters of txtCClifor, or opens the
    ''' person search when those do not give a positive number.
    ''' </summary>
    Private Sub txtCClifor_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCClifor.KeyDown
        If e.KeyCode = 13 Then

            ' When typing is blocked on this box, Enter does nothing.
            If txtCClifor.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Sim Then Exit Sub

            If Not txtCClifor.Text.Trim = "" Then
                Try
                    ' Example: "00042 ..." gives Left 5 = "00042", Val 42, so DadosDoSacaco(42) is
                    ' called. Text starting with letters gives 0 and goes to the search.
                    If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                        DadosDoSacaco(CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))))
                    Else
                        'Chamar Form de Pessoa
                        ChamaFormPesquisaPessoa()

                        ' After the search returns, the box is read again. If it still has no
                        ' positive code, the user is told to pick a person.
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                            DadosDoSacaco(CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))))
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma PESSOA.", 6)
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End Try

            Else
                'Chamar Form de Pessoa
                ChamaFormPesquisaPessoa()

                If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                    DadosDoSacaco(CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))))
                Else
                    frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma PESSOA.", 6)
                    frmModalGlobal.ShowDialog()
                End If


            End If

            ' If the loaded person has a non-empty CidPlaca, its first five characters are used as
            ' an account code. The full CidPlaca text goes into txtCConta only when RelacaoContas
            ' finds that account in dtContas; then temContaPadrao is set.
            If Not dtPessoa Is Nothing Then
                If dtPessoa.Rows.Count > 0 Then
                    If Not dtPessoa.Rows(0).Item("CidPlaca").ToString().Trim() = "" Then
                        Dim contapadrao As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(dtPessoa.Rows(0).Item("CidPlaca").ToString().Trim(), 5)
                        RelacaoContas(CInt(contapadrao), False)

                        If dtContas.Rows.Count > 0 Then
                            txtCConta.Text = dtPessoa.Rows(0).Item("CidPlaca").ToString().Trim()
                            temContaPadrao = True

                        Else
                            txtCConta.Text = ""
                        End If


                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' On Enter, resolves the account typed in txtCConta, or opens the account search when the box
    ''' is empty. The outer Try discards any exception that escapes.
    ''' </summary>
    Private Sub txtCConta_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCConta.KeyDown
        Try

            If e.KeyCode = 13 Then
                If txtCConta.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Sim Then
                    Exit Sub
                End If
                If Not txtCConta.Text.Trim = "" Then
                    Try
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                            RelacaoContas(CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCConta.Text.Trim, 5))), True)
                            If dtContas.Rows.Count > 0 Then
                                ' Example: CCOnta 7 with NConta "Aluguel" is shown as "00007
                                ' Aluguel", then focus moves on to the value field.
                                txtCConta.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtContas.Rows(0).Item("CCOnta").ToString(), 5) & " " & dtContas.Rows(0).Item("NConta").ToString()
                                txtValor.Focus()
                            End If

                        Else

                            If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                                ChamaFormPesquisaContas(1)
                            Else
                                ' When the first five characters do not give a positive number,
                                ' the user is asked to pick an account.
                                frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Conta Gerencial.", 6)
                                frmModalGlobal.ShowDialog()

                            End If
                        End If

                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                        frmModalGlobal.ShowDialog()
                    End Try
                Else

                    ' An empty box goes straight to the account search with argument 1.
                    ChamaFormPesquisaContas(1)
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills txtDocumento with a number from ObterNumeroRandonico for "APAGAR". Errors are shown in
    ''' a dialog and leave the field as it was.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim result As String = String.Empty

        Dim Ver As New Global.Financeiro.BLL.VerificarSeoNumeroOrigemEstaUsadoBo
        Try
            Dim oDoc As String = ""
            oDoc = Ver.ObterNumeroRandonico("APAGAR")
            txtDocumento.Text = oDoc
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            Ver = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' On Enter in the notes box, moves focus to the button that will save: New while an insert is
    ''' pending (Tag "sim"), otherwise Edit.
    ''' </summary>
    Private Sub txtObs_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtObs.KeyDown
        If e.KeyCode = 13 Then
            If btnNovo.Tag Is "sim" Then
                btnNovo.Focus()
            Else
                btnEditar.Focus()
            End If
        End If
    End Sub

End Class
