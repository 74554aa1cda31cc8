' Event handlers for an accounts-receivable form that lists documents in dvDocumentos, lets the
' user tick rows, and creates, edits, deletes or settles receivables. Each action first checks one
' permission column in the first row of permissaoUsuario, and the New, Edit and Delete buttons
' switch between an idle and an active mode through the "nao"/"sim" values of their Tag. Timer2
' works as a deferred reset: when it ticks it loads default search dates from configuration key
' 623, empties the grid and the entry fields, and calls Relaciona(False). Saving and deleting go
' through GravaAReceber, AlrerarContas and ExcluirAreceber, whose Boolean result decides whether
' the form is cleared and a success message shown.
Imports View.Cadastros
Imports Key.BLL
Imports Key.Entidades
Imports System.Data.SqlClient
Imports DirectX.Capture
Imports Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Loguin.Entidades
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Solar.Core
Imports Loguin.BLL
Imports Wait.BLL
Imports Solar.Form.Base.FormularioBase


Partial Public Class meupinto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The total in txtBaixar is what decides whether anything is selected, so this relies on
    ''' CheckBox1_CheckedChanged or other code keeping it in step with the ticked rows; a zero or
    ''' non-numeric total leads to the warning in the Else branch.
    ''' </summary>
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        If isNumero(txtBaixar.Text.Trim) > 0.0 Then

            ' Only the first row of permissaoUsuario is read; without Permis07 the handler stops
            ' before any form or data is built.
            If Not CBool(permissaoUsuario.Rows(0)("Permis07")) Then
                frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", MetroMessageBoxIcon.Error, Nothing)
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            ' The settlement form gets the same connection, user, company and configuration
            ' objects this form holds, so it works against the same session.
            Dim Fm As New frmBaixaAR
            frmBaixaAR.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            Fm.dtConfigGeral = dtConfigGeral
            Fm._pathApp = _pathApp
            Fm.executavelUninfe = executavelUninfe
            Fm.permissaoUsuario = permissaoUsuario
            Fm.usuario = usuario
            Fm.DadosEmpresaLogada = DadosEmpresaLogada
            Fm.LinhaConexao = LinhaConexao
            Fm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

            ' Builds a one-table DataSet whose columns copy the grid's column names in grid order;
            ' the columns are created without a type, so they default to String.
            Dim dtSaida As New DataSet
            Dim dColumSaida As DataColumn
            dtSaida.Tables.Add("Contas")

            For Each colm As DataGridViewColumn In dvDocumentos.Columns
                dColumSaida = New DataColumn(colm.Name)
                dtSaida.Tables("Contas").Columns.Add(dColumSaida)
            Next
            Dim linhasSaida As DataRow

            Dim numColuns As Integer = dvDocumentos.Columns.Count - 1
            For i As Integer = 0 To dvDocumentos.Rows.Count - 1
                ' Each row's Selecionar cell is implicitly converted to Boolean, so every row,
                ' including a trailing blank one, must hold a value that converts.
                Dim sel As Boolean = dvDocumentos.Rows(i).Cells("Selecionar").Value
                If sel Then
                    linhasSaida = dtSaida.Tables("Contas").Rows.Add
                    For Each colm As DataGridViewColumn In dvDocumentos.Columns
                        ' Values are copied by column index, which matches because the table's
                        ' columns were added in the same order as the grid's; for example, with
                        ' rows 0 and 2 ticked out of three, the table ends with two rows.
                        linhasSaida.Item(colm.Index) = dvDocumentos.Rows(i).Cells(colm.Index).Value
                    Next

                End If

            Next

            ' The wait indicator is closed before the modal dialog opens, so it does not stay on
            ' screen while the user works in the settlement form.
            Wait.BLL.Wait.Close()
            Dim dtSAIDAGridAreceber As New DataTable
            ' The new DataTable created on the previous line is replaced at once by the "Contas"
            ' table, which is the one handed over.
            dtSAIDAGridAreceber = dtSaida.Tables(0)

            Fm.dtAreceber = dtSAIDAGridAreceber
            Fm.ShowInTaskbar = True
            Fm.ShowDialog()

            ' Runs only after the modal settlement form has closed; enabling Timer2 schedules the
            ' reset in Timer2_Tick, so the grid and the dates are reloaded once control returns to
            ' the message loop.
            Timer2.Enabled = True

        Else
            frmModalGlobal = New MetroMessageBox("Mais Atenção.", "Você precisa selecionar pelo menos um documento para continuar.", MetroMessageBoxIcon.Error, Nothing)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If



    End Sub

    ''' <summary>
    ''' Disables itself first, so the reset runs once each time the timer is enabled.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False

        ' Default range is the current month, for example the first and last day of whatever month
        ' Date.Now falls in; key 623 can override it below.
        dtInicio.Value = PrimeiroDiaMes(Date.Now)
        dtFim.Value = PegaUltimoDiaMes(Now)

        ' Narrows the shared view dv to configuration key 623; the filter stays on dv after this
        ' handler.
        filtro = "CHAVE = 623"
        dv.RowFilter = filtro
        ' When the key does not exist yet, it is created with empty data and the default-dates
        ' checkbox is cleared, so the month range above stays in effect.
        If dv.Count = 0 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo()
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(623, "USAR DATAS DE BUSCA CONTAS A RECEBER COMO PADRÃO", "", False)
                ' A False return only tells the user to add the key by hand; the reset below still
                ' continues.
                If retorno = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 623", "USAR DATAS DE BUSCA CONTAS A RECEBER COMO PADRÃO" & vbCrLf & "INCLUA MANUALMENTE.", MetroMessageBoxIcon.Error, Nothing)
                    frmModalGlobal.ShowDialog()
                End If
                CHKTORNARPADRAO.Checked = False
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxIcon.Exclamation, Nothing)
                frmModalGlobal.ShowDialog()
            Finally
                ' The business object is dropped and a collection forced whether the insert
                ' succeeded or threw.
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try

        Else

            ' Dados is expected to hold two ten-character dates: the first ten characters are the
            ' start and the last ten the end, with anything between them ignored.
            If Trim(dv.Item(0).Row("Dados").ToString()) <> "" Then
                CHKTORNARPADRAO.Checked = True
                'Separa as data aqui e coloca nos datetimeepicker 
                Dim strData1 As String = ExtencaoSolar.Left(dv.Item(0).Row("Dados").ToString.Trim, 10)
                Dim strData2 As String = ExtencaoSolar.Right(dv.Item(0).Row("Dados").ToString.Trim, 10)
                ' The start date is checked before either date is applied; when it fails, the
                ' month range set above stays.
                If IsDate(strData1) Then

                    ' FormatDateTime gives a short-date string that is converted back on
                    ' assignment, so the pickers get the date with no time part.
                    Me.dtInicio.Value = FormatDateTime(CDate(strData1), DateFormat.ShortDate)
                    Me.dtFim.Value = FormatDateTime(CDate(strData2), DateFormat.ShortDate)


                End If

            Else
                CHKTORNARPADRAO.Checked = False

            End If

        End If

        ' Puts every filter combo back on its first entry, so the next search starts from the
        ' default choices.
        cboFiltrarTipo.SelectedIndex = 0
        cboFiltrar.SelectedIndex = 0
        cboTipo.SelectedIndex = 0
        cboSutuacao.SelectedIndex = 0

        ' Binding the grid to a fresh empty table removes the documents shown before until a new
        ' search fills it.
        dtAreceber = Nothing
        dtAreceber = New DataTable
        dvDocumentos.DataSource = dtAreceber
        dvDocumentos.Refresh()

        lblID.Text = ""

        ' Setting every Tag to "nao" returns New, Edit and Delete to their idle mode, which the
        ' click handlers test.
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
        ' Index 5 is the same fixed choice restored after a save or a delete.
        cboTipo2.SelectedIndex = 5

        ' Disabling the panel locks the entry fields until New or Edit enables it again.
        SolarPanel4.Enabled = False

        Relaciona(False)

    End Sub

    ''' <summary>
    ''' Ticks or unticks every filled row, then adds up the Saldo of the ticked rows into txtBaixar,
    ''' the total that btnGravar_Click checks.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Dim v4 As Double = 0.0
        txtBaixar.Text = "0,00"

        'quandp selecionar todos entrar nesse if 

        If CheckBox1.Checked = True Then
            For t = 0 To dvDocumentos.RowCount - 1

                ' Stops at the first row whose Doc is empty, so filled rows are assumed to come
                ' first, ahead of any blank trailing row.
                If dvDocumentos.Rows(t).Cells("Doc").Value.ToString.Trim <> "" Then
                    dvDocumentos.Rows(t).Cells("Selecionar").Value = True
                Else
                    Exit For
                End If

            Next
        Else
            For t = 0 To dvDocumentos.RowCount - 1

                If dvDocumentos.Rows(t).Cells("Doc").Value.ToString.Trim <> "" Then
                    dvDocumentos.Rows(t).Cells("Selecionar").Value = False
                Else
                    Exit For
                End If

            Next
        End If

        Dim numlinhas As Integer = 0

        For i = 0 To dvDocumentos.RowCount - 1
            ' The total also stops at the first row without a positive ID; for example, ticked
            ' rows with Saldo 100,00 and 50,50 give 150,50.
            If Val(dvDocumentos.Rows(i).Cells("ID").Value) > 0 Then
                If dvDocumentos.Rows(i).Cells("Selecionar").Value Then
                    v4 = v4 + ExtencaoSolar.isNumero(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString)
                    numlinhas = numlinhas + 1

                End If
            Else
                Exit For
            End If
        Next
        'ajusta memória
        GC.Collect()
        ' FormatNumber follows the current culture, so the decimal separator matches the "0,00"
        ' written at the start of this handler.
        txtBaixar.Text = FormatNumber(v4, 2)
    End Sub

    ''' <summary>
    ''' Works in two clicks: with Tag "nao" and a record loaded into lblID it enters edit mode; with
    ''' Tag "sim" it saves through AlrerarContas.
    ''' </summary>
    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click

        If Not CBool(permissaoUsuario.Rows(0)("Permis03")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", MetroMessageBoxIcon.Error, Nothing)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' Is compares string references; it matches because every Tag assignment uses a string
        ' literal, and the runtime interns literals, so a Tag set from a computed string equal to
        ' "nao" would not match.
        If btnEditar.Tag Is "nao" Then
            If lblID.Text = "" Then
                ' With no record loaded into lblID there is nothing to edit, so the click does
                ' nothing.
                Exit Sub
            Else

                btnEditar.Tag = "sim"
                btnExcluir.Tag = "nao"
                btnNovo.Tag = "nao"
                SolarPanel4.Enabled = True
                ' Timer3 moves focus to txtCClifor on its next tick, after the panel has been
                ' enabled.
                Timer3.Enabled = True
                btnDatas.Enabled = False
                btnNovo.Text = "&Novo"
                btnNovo.Enabled = False
                btnExcluir.Enabled = False
                btnEditar.Text = "&Salvar"


            End If

        Else
            If btnEditar.Tag Is "sim" Then
                Dim BOOFLAG As Boolean = False
                ' Only a True result clears the form; on False the form stays in edit mode with
                ' the user's values, so they can be corrected and saved again.
                BOOFLAG = AlrerarContas()
                If BOOFLAG = True Then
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

                    SolarPanel4.Enabled = False

                    Relaciona(False)

                    lblID.Text = ""
                    dtMov.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)

                    frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "O Registro selecionado foi Alterado com Sucesso.", MetroMessageBoxIcon.Success, Nothing)
                    frmModalGlobal.ShowDialog()

                    ' Any exception from disposing oFormParcelas is swallowed, including the
                    ' NullReferenceException raised when it was never created.
                    Try
                        oFormParcelas.Dispose()

                        oFormParcelas = Nothing
                    Catch ex As Exception

                    End Try


                    'ajusta memória'
                    GC.Collect()

                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation in a loop, then deletes either the single ticked record or each ticked
    ''' row in turn through ExcluirAreceber.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        'PESSOAS QUE TÊM PERMISSÃO AQUI SÃO AS MESMAS PESSOAS QUE
        'PODEM EXCLUIR UMA BAIXA DE CONTAS RECEBIDAS


        If Not CBool(permissaoUsuario.Rows(0)("Permis05")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", MetroMessageBoxIcon.Error, Nothing)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If


        ' Counts failed attempts in the confirmation dialog; the fifth failure ends the handler.
        Dim muita As Integer = 0

' Jump target for showing the confirmation dialog again after a failed attempt.
IsFff:

        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Lançamento ?", MetroMessageBoxIcon.Question, MetroMessageBoxButtons.YesNo, "", "", False, True, "")
        frmModalGlobal.ShowDialog()

        ' Only No leaves; Yes and any other result carry on to the checks below.
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.Yes

            Case Windows.Forms.DialogResult.No
                btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub

        End Select

        btnExcluir.Tag = "sim"

        ' When the dialog's Text comes back as this marker value, the attempt counts as failed:
        ' attempts one to four show the dialog again, and the fifth sets retorno to False and
        ' leaves.
        If frmModalGlobal.Text = "FDP" Then

            frmModalGlobal = New MetroMessageBox("Ops!!.", "Aparentemente você não acertou as combinações de letras e terá de refazer o procedimento.", MetroMessageBoxIcon.Error, Nothing)
            frmModalGlobal.ShowDialog()

            muita = muita + 1
            If muita = 5 Then
                frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Você ultrapassou o LIMITE de tentativas.", MetroMessageBoxIcon.Exclamation, Nothing)
                frmModalGlobal.ShowDialog()

                retorno = False
                Exit Sub
            Else
                GoTo IsFff
            End If


        End If


        If btnExcluir.Tag Is "sim" Then
            Dim boflag As Boolean = False
            Dim ValorSelecionados As Integer = 0


            ' Counts the ticked rows, stopping at the first row whose ID is empty.
            For i = 0 To dvDocumentos.Rows.Count - 1

                If dvDocumentos.Rows(i).Cells("ID").Value.ToString = "" Then
                    Exit For
                End If

                Dim sel As Boolean = dvDocumentos.Rows(i).Cells("Selecionar").Value

                If sel Then
                    'documento selecionado
                    ValorSelecionados = ValorSelecionados + 1

                End If


            Next


            If ValorSelecionados <= 0 Then
                frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Você precisa selecionar pelo menos uma conta para prosseguir MARCANCO o checkbox.", MetroMessageBoxIcon.Exclamation, Nothing)
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
            Dim boo As Boolean = False

            ' With one ticked row, ExcluirAreceber is called on whatever record lblID and
            ' txtDocumento already hold; only the multi-row branch loads them from the grid.
            If ValorSelecionados = 1 Then
                boo = ExcluirAreceber()

            Else

                ' For several rows, each ticked row's Doc and ID are written into txtDocumento and
                ' lblID before each call, which is how each row is passed to ExcluirAreceber.
                Wait.BLL.Wait.Show("Aguarde enquanto processamos seu pedido.")
                For i = 0 To dvDocumentos.Rows.Count - 1

                    If dvDocumentos.Rows(i).Cells("ID").Value.ToString = "" Then
                        Exit For
                    End If

                    Dim sel As Boolean = dvDocumentos.Rows(i).Cells("Selecionar").Value

                    If sel Then
                        'documento selecionado


                        txtDocumento.Text = dvDocumentos.Rows(i).Cells("Doc").Value.ToString
                        lblID.Text = dvDocumentos.Rows(i).Cells("ID").Value.ToString
                        ' boo is overwritten on each call, so only the result of the last deleted
                        ' row decides whether the form is cleared and success is shown.
                        boo = ExcluirAreceber()


                    End If


                Next

            End If

            ' Also runs on the single-row path, where the wait indicator was never shown.
            Wait.BLL.Wait.Close()


            If boo = True Then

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

                Relaciona(False)
                lblID.Text = ""
                dtMov.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "O Registro selecionado foi Excluído com Sucesso.", MetroMessageBoxIcon.Success, Nothing)
                frmModalGlobal.ShowDialog()
            End If


        End If


    End Sub

    ''' <summary>
    ''' Works in two clicks: with Tag "nao" it clears the fields and opens the panel for a new
    ''' entry; with Tag "sim" it saves through GravaAReceber.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click

        If Not CBool(permissaoUsuario.Rows(0)("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", MetroMessageBoxIcon.Error, Nothing)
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

            ' The due date defaults to one day after today through DateAdd with the "d" interval.
            dtVenc.Value = FormatDateTime(DateAdd("d", 1, Date.Now), DateFormat.ShortDate)

            ' Edit and Delete are disabled while a new entry is being typed, so only the Save
            ' caption on this button stays active.
            btnEditar.Enabled = False
            btnExcluir.Enabled = False
            cboTipo2.SelectedIndex = 5
        Else

            Dim boflag As Boolean = False
            ' On False the form keeps its values and stays in Save mode, so the entry can be
            ' corrected and saved again.
            boflag = GravaAReceber("AVULSO")
            If boflag = True Then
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
                Relaciona(False)

                Try
                    oFormParcelas.Dispose()

                    oFormParcelas = Nothing
                Catch ex As Exception

                End Try
                'ajusta memória'
                GC.Collect()

                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "O Registro foi Adicionado com Sucesso.", MetroMessageBoxIcon.Success, Nothing)
                frmModalGlobal.ShowDialog()
            End If
        End If


    End Sub

    ''' <summary>
    ''' One-shot timer: it disables itself and moves focus, giving the panel time to become enabled
    ''' before the focus call.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Enabled = False

        txtCClifor.Focus()


    End Sub

    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click
        txtParametro.Focus()
    End Sub

    ''' <summary>
    ''' Opens the people form without a modal dialog, handing it the same session objects, so the
    ''' wait indicator closes as soon as the form is shown.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape2.Click


        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim Fm As New frmPessoas
        frmPessoas.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        Fm.dtConfigGeral = dtConfigGeral
        Fm._pathApp = _pathApp
        Fm.executavelUninfe = executavelUninfe
        Fm.permissaoUsuario = permissaoUsuario
        Fm.usuario = usuario
        Fm.DadosEmpresaLogada = DadosEmpresaLogada
        Fm.LinhaConexao = LinhaConexao
        Fm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        Fm.ShowInTaskbar = True

        Fm.Show()
        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' Same pattern as the people button, for the account plan form: non-modal, with the session
    ''' objects copied in.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim Fm As New frmPlanoDeContaGerencial
        frmPlanoDeContaGerencial.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        Fm.dtConfigGeral = dtConfigGeral
        Fm._pathApp = _pathApp
        Fm.executavelUninfe = executavelUninfe
        Fm.permissaoUsuario = permissaoUsuario
        Fm.usuario = usuario
        Fm.DadosEmpresaLogada = DadosEmpresaLogada
        Fm.LinhaConexao = LinhaConexao
        Fm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        Fm.ShowInTaskbar = True
        Fm.Show()
        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' On Enter (key code 13), the first five characters are read as a code, for example "00012
    ''' ..." gives 12, and DadosDoSacaco loads that person; a non-numeric code or an empty box opens
    ''' the search form instead.
    ''' </summary>
    Private Sub txtCClifor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCClifor.KeyDown
        If e.KeyCode = 13 Then
            If txtCClifor.MEUBloqueiaDigitacao <> 0 Then


                If txtCClifor.Text.Trim() <> "" Then
                    Try

                        If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                            DadosDoSacaco(Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)))

                        Else

                            ' The text is read again right after the search form, so a choice made
                            ' there must have been written back into txtCClifor.
                            ChamaFormPesquisaPessoa()

                            If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                                DadosDoSacaco(Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)))
                            Else
                                frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma PESSOA.", MetroMessageBoxIcon.Error, Nothing)
                                frmModalGlobal.ShowDialog()

                            End If


                        End If

                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Exclamation, Nothing)
                        frmModalGlobal.ShowDialog()

                    End Try


                Else
                    ChamaFormPesquisaPessoa()

                    If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                        DadosDoSacaco(Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)))
                    Else
                        frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma PESSOA.", MetroMessageBoxIcon.Error, Nothing)
                        frmModalGlobal.ShowDialog()

                    End If
                End If


                ' When the loaded person has a CidPlaca value, its first five characters are
                ' checked through RelacaoContas, and only a match fills txtCConta and sets
                ' temContaPadrao.
                If dtPessoa IsNot Nothing Then
                    If dtPessoa.Rows.Count > 0 Then
                        If dtPessoa.Rows(0)("CidPlaca").ToString.Trim() <> "" Then
                            Dim strConta As String = ExtencaoSolar.Left(dtPessoa.Rows(0)("CidPlaca").ToString.Trim(), 5)
                            RelacaoContas(strConta, False)
                            If dtContas.Rows.Count > 0 Then
                                txtCConta.Text = dtPessoa.Rows(0)("CidPlaca").ToString.Trim()
                                temContaPadrao = True
                            Else
                                txtCConta.Text = ""
                            End If

                        End If
                    End If
                End If

            End If
        End If
    End Sub


    ''' <summary>
    ''' On Enter, a positive five-character code is looked up through RelacaoContas; a match
    ''' rewrites the box as the zero-filled code plus the account name, for example 7 becomes
    ''' "00007" and the name, then moves focus to txtValor.
    ''' </summary>
    Private Sub txtCConta_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCConta.KeyDown

        ' The outer Try swallows any exception with no message; only errors inside the inner block
        ' are shown to the user.
        Try
            If e.KeyCode = 13 Then
                If txtCConta.MEUBloqueiaDigitacao <> 0 Then


                    If txtCConta.Text.Trim <> "" Then
                        Try
                            If Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                                RelacaoContas(Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5)), True)
                                If dtContas.Rows.Count > 0 Then
                                    txtCConta.Text = ZeroFill(dtContas.Rows(0)("CCOnta").ToString, 5) & " " & dtContas.Rows(0)("NConta").ToString
                                    txtValor.Focus()
                                End If

                            Else

                                If Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                                    ChamaFormPesquisaContas(1)
                                Else
                                    frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Conta Gerencial.", MetroMessageBoxIcon.Error, Nothing)
                                    frmModalGlobal.ShowDialog()

                                End If


                            End If


                        Catch ex As Exception
                            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Exclamation, Nothing)
                            frmModalGlobal.ShowDialog()

                        End Try

                    Else
                        ' An empty box opens the account search form directly.
                        ChamaFormPesquisaContas(1)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' On Enter in the notes box, focus goes to the button of the current mode: Save for a new
    ''' entry, otherwise Edit.
    ''' </summary>
    Private Sub txtObs_KeyDown(sender As Object, e As KeyEventArgs) Handles txtObs.KeyDown
        If e.KeyCode = 13 Then
            If btnNovo.Tag Is "sim" Then
                btnNovo.Focus()
            Else
                btnEditar.Focus()
            End If

        End If
    End Sub


End Class
