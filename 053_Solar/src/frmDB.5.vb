' Loads, validates and saves aldeia, aldeão and lançamento records for a form whose group boxes
' slide in and out with Transition animations. The selection methods query a business object by
' id, copy the first returned row into the edit controls and store the ids in the shared fields
' iODAldeiA, iODAldeaO and oIDLancamento. The save methods then read those fields, treating zero
' as a new record and any other value as an update. Because the selection methods reset those ids
' to zero before querying, a failed or empty lookup leaves the form in insert mode. The load and
' save methods report errors through a modal MetroMessageBox instead of rethrowing, and the Load
' handler sizes, hides and fills the panels first.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Threading.Thread
Imports Cadastro.BLL.REL
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Transitions
Imports System.Web.HttpUtility
Imports Key.Dtb
Imports System.Drawing.Drawing2D
Imports System.Math
Imports Cadastro.BLL.Classes
Imports Solar.BaixaProduto.BLL

Partial Public Class frmDB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the lançamento on the Lançamento tab and returns retorno, which is True only when the
    ''' business call succeeded. oIDLancamento decides the operation: 0 inserts through
    ''' AdicionarLancamentoBo, and any other value set by ObterDadosLinhaSelecionadaLancamentoALC
    ''' updates that record, so 12 leads to AlterarLancamento(12, ...). The aldeia and aldeão ids
    ''' come from the shared fields, not from the text boxes, so a selection method must have filled
    ''' them first.
    ''' </summary>
    Public Function GravaDadosLancamentos(Optional ByVal id As Integer = 0) As Object
        Try
            ' Reset first so that any exception below, including a failed required-field check,
            ' yields False from the Return after the Finally block.
            Me.retorno = False
            ' Only direct children of TabDados are visited, so a SolarTextBox_ inside a nested
            ' container is not checked. The first empty required field aborts the whole save with
            ' a message and nothing is written.
            For Each ctl As Control In Me.TabDados.Controls
                If TypeOf ctl Is SolarTextBox_ Then
                    Dim txtCampo As SolarTextBox_ = ctl
                    If txtCampo.MEUObrigatorio = SolarTextBox_.Obrigatorio.Sim Then

                        If CType(txtCampo, TextBox).Text.Trim = "" Then

                            Throw New AdicionarCentroDeCustoExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                        End If

                    End If
                End If
            Next

            ' txtPeriodoALC is required whatever its own MEUObrigatorio setting is.
            If txtPeriodoALC.Text.Trim = "" Then
                Throw New AdicionarCentroDeCustoExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
            End If


            Dim dt As New System.Nullable(Of Date)
            dtLancamentoALC.CustomFormat = "dd/MM/yyyy"

            ' FormatDateTime with ShortDate yields a date-only string, and converting it back to a
            ' Date drops the time, so a picker value of 14:35 on some day is passed on as midnight
            ' of that day.
            dt = FormatDateTime(dtLancamentoALC.Value, DateFormat.ShortDate)

            If Me.oIDLancamento = 0 Then

                Me._AdicionarLancamento = New AdicionarLancamentoBo
                ' The value is passed as FormatNumber(text, 2), a string with two decimals in the
                ' current culture: "1500" becomes "1,500.00" under an English culture or
                ' "1.500,00" under a Brazilian one. Text that is not numeric throws and ends in
                ' the Catch.
                Me.retorno = Me._AdicionarLancamento.AdicionarLancamento(Me.iODAldeiA, Me.iODAldeaO, dt.Value, txtPeriodoALC.Text.Trim, FormatNumber(CType(txtValorALC, TextBox).Text.Trim, 2), CType(txtobsALC, TextBox).Text.Trim)
                If Me.retorno = True Then
                    Me.frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Dados incluídos com Sucesso !!!" & vbNewLine & _
                                                                        "Vamos preparar seu RECIBO.", 0, 0, "", "", False, False, "")
                    Me.frmModalGlobal.ShowDialog()
                    ' PreparaImpressao runs only after the user dismisses the success message,
                    ' because ShowDialog blocks until the modal closes.
                    PreparaImpressao()
                Else
                    ' A False result is turned into an exception so that it goes through the same
                    ' critical message box as every other failure.
                    Throw New Exception("Não conseguimos concluir a operação !!!")
                End If
            Else

                Me._AlterarLancamento = New AlterarLancamentoBo
                Me.retorno = Me._AlterarLancamento.AlterarLancamento(Me.oIDLancamento, Me.iODAldeiA, Me.iODAldeaO, dt.Value, txtPeriodoALC.Text.Trim, FormatNumber(CType(txtValorALC, TextBox).Text.Trim, 2), CType(txtobsALC, TextBox).Text.Trim)
                If Me.retorno = True Then
                    Me.frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Dados alterados com Sucesso !!!" & vbNewLine & _
                                                                        "Vamos preparar seu RECIBO.", 0, 0, "", "", False, False, "")
                    Me.frmModalGlobal.ShowDialog()
                    PreparaImpressao()
                Else
                    Throw New Exception("Não conseguimos concluir a operação !!!")
                End If
            End If

        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, TipoModalMensagem.Critica, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            ' The business objects are released on every path, and each save creates fresh ones.
            Me._AdicionarLancamento = Nothing
            Me._AlterarLancamento = Nothing
        End Try
        Return Me.retorno

    End Function

    ''' <summary>
    ''' Saves the aldeia on TabCadAldeia with the same validate, insert-or-update and message flow
    ''' as GravaDadosLancamentos, but without a print step. iODAldeiA = 0 inserts a new aldeia, and
    ''' a nonzero id updates that aldeia. The aldeão and lançamento pickers also write iODAldeiA, so
    ''' whichever of those methods ran last decides which aldeia an update targets.
    ''' </summary>
    Public Function GravaDadosAldeia(Optional ByVal id As Integer = 0) As Object
        Try
            Me.retorno = False
            ' Same check as in GravaDadosLancamentos, here over the direct children of
            ' TabCadAldeia only.
            For Each ctl As Control In Me.TabCadAldeia.Controls
                If TypeOf ctl Is SolarTextBox_ Then
                    Dim txtCampo As SolarTextBox_ = ctl
                    If txtCampo.MEUObrigatorio = SolarTextBox_.Obrigatorio.Sim Then

                        If CType(txtCampo, TextBox).Text.Trim = "" Then

                            Throw New AdicionarCentroDeCustoExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                        End If

                    End If
                End If
            Next

            If Me.iODAldeiA = 0 Then

                Me._IncluirAldeia = New IncluirAldeiaBo
                Me.retorno = Me._IncluirAldeia.IncluirAldeia(txtNomeAldeia.Text.Trim, txtObsAldeia.Text.Trim)
                If Me.retorno = True Then
                    Me.frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Dados incluidos com Sucesso !!!", 0, 0, "", "", False, False, "")
                    Me.frmModalGlobal.ShowDialog()

                Else
                    Throw New Exception("Não conseguimos concluir a operação !!!")
                End If
            Else

                Me._AlterarAldeia = New AlterarAldeiaBo
                Me.retorno = Me._AlterarAldeia.AlterarAldeia(Me.iODAldeiA, txtNomeAldeia.Text.Trim, txtObsAldeia.Text.Trim)
                If Me.retorno = True Then
                    Me.frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Dados alterados com Sucesso !!!", 0, 0, "", "", False, False, "")
                    Me.frmModalGlobal.ShowDialog()

                Else
                    Throw New Exception("Não conseguimos concluir a operação !!!")
                End If
            End If

        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, TipoModalMensagem.Critica, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            Me._IncluirAldeia = Nothing
            Me._AlterarAldeia = Nothing
        End Try
        ' retorno stays False when validation or the business call failed, because the Catch never
        ' sets it.
        Return Me.retorno

    End Function
    ''' <summary>
    ''' Loads the lançamento whose id is linha into the Lançamento edit tab and switches the form to
    ''' edit mode. The ids, dtLancamento and the button caption are reset before querying. An empty
    ''' list, an empty result or an exception therefore leaves the form ready to insert, with
    ''' oIDLancamento = 0.
    ''' </summary>
    Public Function ObterDadosLinhaSelecionadaLancamentoALC(ByVal linha As Integer) As DataTable

        Me.iODAldeiA = 0
        Me.iODAldeaO = 0
        Me.oIDLancamento = 0
        Me.dtLancamento = New DataTable
        Me.btnnovoALC.Text = "&Novo"
        Dim dttemporario As New DataTable
        Try

            ' The business object is queried only when the result list has items; an empty list
            ' shows the alert at once.
            If Me.lstResultadoALC.Items.Count > 0 Then

                Me._ObterRelacaoLancamentos = New ObterRelacaoLancamentosBo
                ' linha is passed as the second argument and every other filter is blank, zero,
                ' Nothing or False. Only row 0 of the result is used.
                dttemporario = Me._ObterRelacaoLancamentos.ObterRelacaoLancamentos("", linha, Nothing, Nothing, "", "", "", 0, "", False, "")

                If dttemporario IsNot Nothing Then
                    If dttemporario.Rows.Count > 0 Then

                        Me.dtLancamento = dttemporario

                        ' ID, ID_aldeia and ID_aldeao feed the shared fields that
                        ' GravaDadosLancamentos reads. CInt throws on a DBNull value, and the
                        ' Catch then reports it with the fields set before it already filled.
                        Me.lblIDALC.Text = dttemporario.Rows(0)("ID").ToString.ZeroFill(5)
                        Me.oIDLancamento = CInt(dttemporario.Rows(0)("ID"))
                        Me.iODAldeiA = CInt(dttemporario.Rows(0)("ID_aldeia"))
                        Me.iODAldeaO = CInt(dttemporario.Rows(0)("ID_aldeao"))
                        txtAldeiaALC.Text = dttemporario.Rows(0)("id_aldeia").ToString.ZeroFill(5) & " " & dttemporario.Rows(0)("nomealdeia").ToString
                        txtAldeaoALC.Text = dttemporario.Rows(0)("ID_aldeao").ToString.ZeroFill(5) & " " & dttemporario.Rows(0)("nomealdeao").ToString
                        txtPeriodoALC.Text = dttemporario.Rows(0)("periodo").ToString
                        ' emissao goes through ToString, CDate and FormatDateTime, so only its
                        ' date part reaches the picker.
                        dtLancamentoALC.Value = FormatDateTime(CDate(dttemporario.Rows(0)("emissao").ToString), DateFormat.ShortDate)
                        txtValorALC.Text = FormatNumber(dttemporario.Rows(0)("valor").ToString, 2)
                        txtobsALC.Text = dttemporario.Rows(0)("obs").ToString

                        ' The "&Salvar" caption (Alt+S mnemonic) and Tag "sim" are set together
                        ' whenever a record is loaded, here and in the aldeia and aldeão loaders.
                        ' Tab index 1 is the edit page.
                        Me.btnnovoALC.Text = "&Salvar"
                        Me.btnnovoALC.Tag = "sim"
                        Me.TabLancamento.SelectedIndex = 1
                        Me.txtValorALC.Focus()


                    Else

                        Me.frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", TipoModalMensagem.Alerta, 0, "", "", False, False, "")
                        Me.frmModalGlobal.ShowDialog()
                    End If
                End If
            Else

                Me.frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", TipoModalMensagem.Alerta, 0, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()
            End If
        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, TipoModalMensagem.Critica, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            Me._ObterRelacaoLancamentos = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Copies the aldeia chosen in the aldeia search panel into another form's field. lugar = 0
    ''' targets the aldeão form (txtAldeiaADA) and lugar = 1 the lançamento form (txtAldeiaALC). Any
    ''' other value still sets iODAldeiA but fills no text box. The Finally block always slides the
    ''' search panel away and clears its list and text, whether or not a row was found.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionadaBuscaaldeia(ByVal linha As Integer, Optional ByVal lugar As Integer = 0)

        Me.iODAldeiA = 0
        ' Only txtAldeiaADA is cleared here, so with lugar = 1 txtAldeiaALC keeps its old text
        ' when the lookup returns nothing.
        Me.txtAldeiaADA.Text = ""
        Dim dttemporario As New DataTable
        Try

            If Me.lstResultado.Items.Count > 0 Then

                Me._ObterRelacaoAldeias = New ObterRelacaoAldeiasBo
                ' The lookup uses id linha with an empty second filter; only the first row is
                ' used.
                dttemporario = Me._ObterRelacaoAldeias.ObterRelacaoAldeias(linha, "")

                If dttemporario IsNot Nothing Then
                    If dttemporario.Rows.Count > 0 Then
                        If lugar = 0 Then
                            Me.txtAldeiaADA.Text = dttemporario.Rows(0)("ID").ToString.ZeroFill(5) & " " & dttemporario.Rows(0)("Nome").ToString
                            ' Focus moves to the next field of the target form: the aldeão name,
                            ' or the aldeão field on the lançamento form.
                            Me.txtNomeAldeaoADA.Focus()
                        ElseIf lugar = 1 Then
                            Me.txtAldeiaALC.Text = dttemporario.Rows(0)("ID").ToString.ZeroFill(5) & " " & dttemporario.Rows(0)("Nome").ToString
                            Me.txtAldeaoALC.Focus()
                        End If

                        ' Stored last: if CInt fails on ID, the text box is already filled but
                        ' iODAldeiA stays at the 0 set above.
                        Me.iODAldeiA = CInt(dttemporario.Rows(0)("ID"))

                    Else

                        Me.frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", TipoModalMensagem.Alerta, 0, "", "", False, False, "")
                        Me.frmModalGlobal.ShowDialog()
                    End If
                End If
            Else

                Me.frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", TipoModalMensagem.Alerta, 0, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()
            End If
        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, TipoModalMensagem.Critica, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            Me._ObterRelacaoAldeias = Nothing
            ' Slides the panel to 100 pixels right of lblRight with a 700 ms critically damped
            ' transition. The menu handler uses the same position to hide panels.
            Transition.run(Me.gbBuscarAldeia, "Left", Me.lblRight.Left + 100, New TransitionType_CriticalDamping(700))
            Me.lstBuscaAldeia.Items.Clear()
            Me.txtBuscaAldeia.Text = ""
        End Try
    End Sub
    ''' <summary>
    ''' Picks the aldeão for the lançamento form. It stores ID_aldeao in iODAldeaO, shows it in
    ''' txtAldeaoALC and then moves focus to the período field. iODAldeaO and the text box are reset
    ''' first, so a failed lookup leaves no aldeão chosen.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionadaBuscaaldeAO(ByVal linha As Integer)

        Me.iODAldeaO = 0

        Me.txtAldeaoALC.Text = ""
        Dim dttemporario As New DataTable
        Try

            If Me.lstResultado.Items.Count > 0 Then

                Me._ObterRelacaoAldeoes = New ObterRelacaoAldeoesBo
                dttemporario = Me._ObterRelacaoAldeoes.ObterRelacaoAldeoes(linha, "", "")

                If dttemporario IsNot Nothing Then
                    If dttemporario.Rows.Count > 0 Then

                        ' Assigned through implicit conversion of the row value. A DBNull would
                        ' throw, and the Catch reports it.
                        Me.iODAldeaO = dttemporario.Rows(0)("ID_aldeao")
                        Me.txtAldeaoALC.Text = dttemporario.Rows(0)("ID_aldeao").ToString.ZeroFill(5) & " " & dttemporario.Rows(0)("Nomealdeao").ToString

                        Me.txtPeriodoALC.Focus()
                    Else

                        Me.frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", TipoModalMensagem.Alerta, 0, "", "", False, False, "")
                        Me.frmModalGlobal.ShowDialog()
                    End If
                End If
            Else

                Me.frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", TipoModalMensagem.Alerta, 0, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()
            End If
        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, TipoModalMensagem.Critica, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            Me._ObterRelacaoAldeias = Nothing
            ' Always hides the aldeão search panel, found or not, with the same off-screen
            ' position and timing as the aldeia search.
            Transition.run(Me.gbBuscarAldeao, "Left", Me.lblRight.Left + 100, New TransitionType_CriticalDamping(700))

            Me.lstBuscaAldeia.Items.Clear()
            Me.txtBuscaAldeia.Text = ""
        End Try
    End Sub
    ''' <summary>
    ''' Loads the aldeia with id linha into the TabCadAldeia edit page: its id label, name and
    ''' notes. It also sets iODAldeiA, which makes the next GravaDadosAldeia an update. iODAldeiA
    ''' and the caption are reset first, so failures leave the form in insert mode.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer)

        Me.iODAldeiA = 0
        Me.btnNovoAD.Text = "&Novo"

        Dim dttemporario As New DataTable
        Try

            If Me.lstResultado.Items.Count > 0 Then

                Me._ObterRelacaoAldeias = New ObterRelacaoAldeiasBo
                dttemporario = Me._ObterRelacaoAldeias.ObterRelacaoAldeias(linha, "")

                If dttemporario IsNot Nothing Then
                    If dttemporario.Rows.Count > 0 Then

                        Me.lblIDAldeia.Text = dttemporario.Rows(0)("ID").ToString.ZeroFill(5)
                        Me.txtNomeAldeia.Text = dttemporario.Rows(0)("Nome").ToString
                        Me.txtObsAldeia.Text = dttemporario.Rows(0)("Obs").ToString
                        Me.iODAldeiA = CInt(dttemporario.Rows(0)("ID"))

                        Me.btnNovoAD.Text = "&Salvar"
                        Me.btnNovoAD.Tag = "sim"
                        ' Tab 1 is the edit page, and focus goes to the name field.
                        Me.TabAldeias.SelectedIndex = 1
                        Me.txtNomeAldeia.Focus()

                    Else

                        Me.frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", TipoModalMensagem.Alerta, 0, "", "", False, False, "")
                        Me.frmModalGlobal.ShowDialog()
                    End If
                End If
            Else

                Me.frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", TipoModalMensagem.Alerta, 0, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()
            End If
        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, TipoModalMensagem.Critica, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            Me._ObterRelacaoAldeias = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Loads the aldeão with id linha into the aldeão edit tab, together with its aldeia, and sets
    ''' both iODAldeiA and iODAldeaO. lblIDADA shows "00000" until a row is found.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionadaAldeAO(ByVal linha As Integer)

        Me.iODAldeaO = 0
        Me.iODAldeiA = 0
        Me.lblIDADA.Text = "00000"
        Dim dttemporario As New DataTable
        Try

            If Me.lstResultadoADA.Items.Count > 0 Then

                Me._ObterRelacaoAldeoes = New ObterRelacaoAldeoesBo
                dttemporario = Me._ObterRelacaoAldeoes.ObterRelacaoAldeoes(linha, "", "")

                If dttemporario IsNot Nothing Then
                    If dttemporario.Rows.Count > 0 Then

                        Me.lblIDADA.Text = dttemporario.Rows(0)("ID_aldeao").ToString.ZeroFill(5)
                        Me.txtAldeiaADA.Text = dttemporario.Rows(0)("ID_aldeia").ToString.ZeroFill(5) & " " & dttemporario.Rows(0)("Nome").ToString
                        ' CInt on the ToString form throws for an empty value. The load then ends
                        ' in the Catch, with the fields above already filled.
                        Me.iODAldeiA = CInt(dttemporario.Rows(0)("ID_aldeia").ToString)
                        Me.iODAldeaO = CInt(dttemporario.Rows(0)("ID_aldeao").ToString)

                        Me.txtAldeiaADA.Focus()
                        Me.txtNomeAldeaoADA.Text = dttemporario.Rows(0)("nomealdeao").ToString
                        Me.txtRGADA.Text = dttemporario.Rows(0)("rg").ToString
                        Me.txtCPFADA.Text = dttemporario.Rows(0)("cpf").ToString
                        Me.cboSexoADA.Text = dttemporario.Rows(0)("sexo").ToString
                        Me.cboParceiroADA.Text = dttemporario.Rows(0)("conjuje").ToString
                        Me.txtAGCCBCOADA.Text = dttemporario.Rows(0)("conta").ToString
                        Me.txtObsADA.Text = dttemporario.Rows(0)("obs").ToString
                        Me.txtFamiliaADA.Text = dttemporario.Rows(0)("familia").ToString
                        ' The birth date is applied only when it parses as a date. Otherwise the
                        ' picker keeps its previous value and format, which after Load is the
                        ' blank format.
                        If dttemporario.Rows(0)("nascimento").ToString IsNot Nothing Then
                            If IsDate(dttemporario.Rows(0)("nascimento").ToString) = True Then
                                ' Replacing the single-space CustomFormat from Load makes the
                                ' picker show the date.
                                Me.dtNascimentoADA.CustomFormat = "dd/MM/yyyy"
                                Me.dtNascimentoADA.Value = FormatDateTime(CDate(dttemporario.Rows(0)("nascimento").ToString), DateFormat.ShortDate)
                            End If
                        End If
                        Me.TabAldeao.SelectedIndex = 1
                        Me.btnNovoADA.Tag = "sim"
                        Me.btnNovoADA.Text = "&Salvar"

                    Else

                        Me.frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", TipoModalMensagem.Alerta, 0, "", "", False, False, "")
                        Me.frmModalGlobal.ShowDialog()
                    End If
                End If
            Else

                Me.frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", TipoModalMensagem.Alerta, 0, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()
            End If
        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, TipoModalMensagem.Critica, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            Me._ObterRelacaoAldeoes = Nothing
            ' The results and search text are cleared on every path. lstResultadoADA stays empty
            ' until a new search refills it, and a repeat call only shows the alert.
            Me.lstResultadoADA.Items.Clear()
            Me.txtPesquisaALDEAO.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' These two buttons close the form and minimize it.
    ''' </summary>
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Toggles the aldeia registration panel, with lblCadAldeia.Tag holding the state: "a" means
    ''' hidden and "b" means shown. Showing it slides every other panel off to the right and moves
    ''' gbCadAldeia to lblLeft.Left + 500. It also resets the other menu labels' tags to "a", so
    ''' their next click shows their panels. Hiding slides the panel back off-screen, and the chart
    ''' is refreshed in both cases.
    ''' </summary>
    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles lblCadAldeia.Click

        If Me.lblCadAldeia.Tag Is "a" Then
            ' Made visible before the slide starts so the movement can be seen.
            Me.gbCadAldeia.Visible = True

            Transition.run(Me.gbBuscarAldeao, "Left", Me.lblRight.Left + 100, New TransitionType_CriticalDamping(700))
            Transition.run(Me.gbBuscarAldeia, "Left", Me.lblRight.Left + 100, New TransitionType_CriticalDamping(700))
            Transition.run(Me.gbPesquisa, "Left", Me.lblRight.Left + 100, New TransitionType_CriticalDamping(700))

            Transition.run(Me.gbCadAldeia, "Left", Me.lblLeft.Left + 500, New TransitionType_CriticalDamping(700))
            Me.lblCadAldeia.Tag = "b"

            Transition.run(Me.gbCadAldeoes, "Left", Me.lblRight.Left + 100, New TransitionType_CriticalDamping(700))
            Me.lblCadAldeao.Tag = "a"
            Transition.run(Me.gbLancamento, "Left", Me.lblRight.Left + 100, New TransitionType_CriticalDamping(700))
            Me.lblLancamento.Tag = "a"

        ElseIf Me.lblCadAldeia.Tag Is "b" Then
            Transition.run(Me.gbCadAldeia, "Left", Me.lblRight.Left + 100, New TransitionType_CriticalDamping(700))
            Me.lblCadAldeia.Tag = "a"
        End If
        PreparaGrafico()
    End Sub

    ''' <summary>
    ''' Sets up the form with fixed panel sizes and centered positions, then parks every panel at
    ''' Left = 2000 so a Transition can slide it in later. It also loads the initial list and lookup
    ''' data, checks the user's permissions and sets the default dates.
    ''' </summary>
    Private Sub frmAniversariantesDIA_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Turns off the WinForms check that throws when a control is used from a thread other than
        ' the one that created it.
        Control.CheckForIllegalCrossThreadCalls = False

        Me.fade_in()
        Maximizar()
        Me.lblUsuario.Text &= usuario.NUsuario.ToString
        PFormataGridView()
        Me.gbBuscarAldeia.Size = New Size(437, 339)
        Me.gbCadAldeia.Size = New Size(469, 308)
        Me.gbCadAldeoes.Size = New Size(578, 454)
        Me.gbBuscarAldeao.Size = New Size(455, 311)
        Me.gbLancamento.Size = New Size(519, 414)
        Me.gbPesquisa.Size = New Size(817, 477)

        ' Centers each panel on the form, and the Double results are converted to Integer with
        ' banker's rounding. With a 1366×768 form and gbCadAldeia at 469×308, X = 683 − 234.5 =
        ' 448.5, which rounds to 448, and Y = 384 − 154 = 230.
        Me.gbCadAldeia.Location = New Point(Me.Size.Width / 2 - Me.gbCadAldeia.Size.Width / 2, Me.Size.Height / 2 - Me.gbCadAldeia.Size.Height / 2)
        Me.gbBuscarAldeia.Location = New Point(Me.Size.Width / 2 - Me.gbBuscarAldeia.Size.Width / 2, Me.Size.Height / 2 - Me.gbBuscarAldeia.Size.Height / 2)
        Me.gbCadAldeoes.Location = New Point(Me.Size.Width / 2 - Me.gbCadAldeoes.Size.Width / 2, Me.Size.Height / 2 - Me.gbCadAldeoes.Size.Height / 2)
        Me.gbBuscarAldeao.Location = New Point(Me.Size.Width / 2 - Me.gbBuscarAldeao.Size.Width / 2, Me.Size.Height / 2 - Me.gbBuscarAldeao.Size.Height / 2)
        Me.gbLancamento.Location = New Point(Me.Size.Width / 2 - Me.gbLancamento.Size.Width / 2, Me.Size.Height / 2 - Me.gbLancamento.Size.Height / 2)
        Me.gbPesquisa.Location = New Point(Me.Size.Width / 2 - Me.gbLancamento.Size.Width / 2, Me.Size.Height / 2 - Me.gbLancamento.Size.Height / 2)
        ' Only Left is overridden, so each panel keeps its centered Top and waits off-screen until
        ' a Transition moves it in.
        Me.gbCadAldeia.Left = 2000
        Me.gbBuscarAldeia.Left = 2000
        Me.gbCadAldeoes.Left = 2000
        Me.gbBuscarAldeao.Left = 2000
        Me.gbLancamento.Left = 2000
        Me.gbPesquisa.Left = 2000
        ' The lists and lookups are filled before permissions are checked and the dates defaulted.
        RelacaoAldeias(0)
        RelacaoAldeoes(0)
        BuscarAldeao()
        BuscarLancamentosALC()
        BuscaPeriodoBusca("")
        RelacionaLancamentos()


        MotivoDesligamento("")
        BuscaPeriodo("")

        ChecarPermissaoUsuarioModulo()
        ' A single-space CustomFormat makes the birth date picker look blank until a record with a
        ' valid date sets "dd/MM/yyyy".
        Me.dtNascimentoADA.CustomFormat = " "
        Me.dtLancamentoALC.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
        ' The search range defaults to the current month: dtInicio is its first day, and dtFim is
        ' the last day of dtInicio's month.
        Me.dtInicio.Value = FormatDateTime(CDate(PrimeiroDiaMes(Date.Now)), DateFormat.ShortDate)
        Me.dtFim.Value = FormatDateTime(UltimoDiaMes(Me.dtInicio.Value), DateFormat.ShortDate)
        ' If reading the logged-in company's data throws, the label falls back to the assembly
        ' version alone.
        Try
            Dim Versao As Version = My.Application.Info.Version
            Me.Label1.Text = "Versão:  " & Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            Me.Label1.Text = "Versão:  " & Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try
        ' The chart is prepared last, after all data and dates are in place.
        PreparaGrafico()
    End Sub


    ''' <summary>
    ''' Hover darkens the label's green slightly (G 122 instead of 132), and MouseLeave restores the
    ''' normal shade.
    ''' </summary>
    Private Sub Label2_MouseHover(sender As Object, e As EventArgs) Handles lblCadAldeia.MouseHover
        Me.lblCadAldeia.BackColor = Color.FromArgb(23, 122, 97)
    End Sub

    Private Sub Label2_MouseLeave(sender As Object, e As EventArgs) Handles lblCadAldeia.MouseLeave
        Me.lblCadAldeia.BackColor = Color.FromArgb(23, 132, 97)

    End Sub

End Class
