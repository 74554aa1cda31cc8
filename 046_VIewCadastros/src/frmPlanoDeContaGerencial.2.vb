' Backs a form for managing management ("gerencial") chart-of-accounts records: it loads a
' selected account into the edit controls, validates and saves it as an insert or update, deletes
' it, and lets the borderless window be dragged. The Tag values "sim"/"nao" on btnNovo and
' btnEditar are the shared mode flags: ObterDadosLinhaSelecionada sets edit mode, LimparControles
' resets both to "nao", and GravarDados reads them to pick the add or alter business object. Each
' save or delete fills a CX_CONTA entity, hands it to a BO, and on success writes a KeyLog entry
' under _pathApp\LOG\.
Imports System.Data
Imports Cadastro.BLL
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Entidades
Imports Key.BLL
Imports Loguin.BLL
Imports Key.LOG
Imports Financeiro.BLL
Partial Public Class frmPlanoDeContaGerencial
    Inherits System.Windows.Forms.Form

    Private WithEvents Button1 As System.Windows.Forms.Button

    ''' <summary>
    ''' Ends the drag started in MouseDown, so later MouseMove events stop repositioning the form.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    ''' <summary>
    ''' Keeps the grab offset fixed while dragging: if MouseDown stored mousex = 200 (cursor 500,
    ''' Left 300), moving the cursor to 520 puts Left at 320.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' Records the cursor's offset from the form's top-left corner; the picture box, NsLabel1 and
    ''' SolarBarraMenu handlers all share drag, mousex and mousey, so any of them can move the
    ''' window.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Resets the form to its idle state. Text boxes in pnCadastros are cleared only when Limpar is
    ''' True; the label, combos, buttons, mode tags and tab selection are reset on every call.
    ''' </summary>
    Public Sub LimparControles(Optional ByVal Limpar As Boolean = False, Optional ByVal pagina As Integer = 0)
        If Limpar = True Then
            For Each ctrl As Control In pnCadastros.Controls
                If TypeOf ctrl Is SolarTextBox_ Then
                    Dim _this As SolarTextBox_ = DirectCast(ctrl, SolarTextBox_)
                    If Limpar = True Then
                        _this.Text = ""
                    End If
                End If
            Next
        End If
        ' The five zeros here are what GravarDados later parses back as id 0, which blocks an
        ' update until a record is loaded.
        lblIDConta.Text = "Conta Gerencial Código :" & "00000"
        cboClass.Text = ""
        cboTipo.Text = ""
        cboTipo_.Text = "ENTRADA"
        cboTipo_.Text = "ANALÍTICA"

        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"
        btnNovo.Enabled = True
        btnEditar.Enabled = False
        btnPesquisar.Enabled = True
        btnExcluir.Enabled = False

        optNCoi.Checked = True

        ' Setting every Tag to "nao" means GravarDados matches neither insert nor update mode
        ' until Novo or a record load sets one of them to "sim".
        btnNovo.Tag = "nao"
        btnEditar.Tag = "nao"
        btnPesquisar.Tag = "nao"
        btnExcluir.Tag = "nao"
        ' The optional pagina argument picks the tab shown after the reset, defaulting to the
        ' first (index 0).
        tabContas.SelectedIndex = pagina
    End Sub
    ''' <summary>
    ''' Despite its name, linha is used as the account id passed to the lookup, not as a list index.
    ''' Nothing happens when lstResultado is empty or linha is negative, and zero shows a "no record
    ''' selected" message.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer)
        If lstResultado.Items.Count > 0 Then '-- Existem registros: 
            If Val(linha) < 0 Then Exit Sub '-- Verifica se temalguma linha selecionada.
            Dim editar As Integer = linha
            If Val(editar) > 0 Then '-- Iniciar Procedimento de EDIÇÂO DE CADASTRO: 
                Try
                    _RelacaoContaGerencial = New Cadastro.BLL.ObterRelacaoContaGerencialBo
                    Dim tbResultado As New DataTable
                    ' Only the id argument is filled; the remaining filters are passed as empty
                    ' strings, zero or Nothing.
                    tbResultado = _RelacaoContaGerencial.ObterRelacaoContaGerencial(editar, 0, "", "", "", "", "", "", "", "", Nothing, "")
                    If tbResultado.Rows.Count > 0 Then
                        ' Putting the tags into edit mode ("sim" on Editar, "nao" on Novo) is what
                        ' makes the next GravarDados call run an update instead of an insert.
                        btnPesquisar.Tag = "sim"
                        btnNovo.Enabled = False
                        btnEditar.Enabled = True
                        btnEditar.Tag = "sim"
                        btnNovo.Tag = "nao"
                        btnExcluir.Enabled = True
                        pnCadastros.Enabled = True
                        Me.btnEditar.Text = "&Salvar"
                        ' Pads the code to five digits, so a stored "42" becomes "00042".
                        CCOnta = tbResultado.Rows(0)("CCOnta").ToString.Trim.PadLeft(5, "0"c)
                        NCOnta = tbResultado.Rows(0)("NCOnta").ToString.Trim
                        ' The id is written into the label with five-digit padding because
                        ' GravarDados recovers it by taking the label's last five characters.
                        lblIDConta.Text = "Conta Gerencial Código :" & tbResultado.Rows(0)("ID").ToString.Trim.PadLeft(5, "0"c)
                        txtClass1.Text = tbResultado.Rows(0)("Class1").ToString.Trim
                        txtClass2.Text = tbResultado.Rows(0)("Class2").ToString.Trim
                        txtClass3.Text = tbResultado.Rows(0)("Class3").ToString.Trim
                        txtClass4.Text = tbResultado.Rows(0)("Class4").ToString.Trim
                        txtDica.Text = tbResultado.Rows(0)("Dica").ToString.Trim
                        txtObs.Text = tbResultado.Rows(0)("Obs").ToString.Trim
                        txtCConta.Text = ExtencaoSolar.ZeroFill(tbResultado.Rows(0)("CCOnta").ToString.Trim, 5)
                        txtNConta.Text = tbResultado.Rows(0)("NCOnta").ToString.Trim
                        ' Maps the one-letter nature code to its combo text; any value other than
                        ' "D" or "C" leaves cboNatu_ unchanged.
                        Select Case tbResultado.Rows(0)("Natu").ToString.Trim
                            Case "D"
                                cboNatu_.Text = "DÉBITO"
                            Case "C"
                                cboNatu_.Text = "CRÉDITO"
                        End Select
                        ' Both "B" and "S" show as AGRUPADORA, and "A" as ANALÍTICA; other codes
                        ' leave the combo as it was.
                        Select Case tbResultado.Rows(0)("Tipo").ToString.Trim
                            Case "B", "S"
                                cboTipo_.Text = "AGRUPADORA"
                            Case "A"
                                cboTipo_.Text = "ANALÍTICA"
                        End Select
                        If pnCadastros.Enabled = True Then
                            Me.tm2.Enabled = True
                        End If
                        ' Switches to the second tab so the loaded record is visible for editing.
                        Me.tabContas.SelectedIndex = 1
                        ' CBool on the column's text expects values such as "True"/"False" or
                        ' numeric text.
                        If CBool(tbResultado.Rows(0)("Bco").ToString) Then
                            Me.chkBancos.Checked = True
                        Else
                            Me.chkBancos.Checked = False
                        End If
                        If CBool(tbResultado.Rows(0)("Folha").ToString) Then
                            Me.chkFolha.Checked = True
                        Else
                            Me.chkFolha.Checked = False
                        End If
                    Else
                        ' An empty result is turned into this exception so it reaches the catch
                        ' below and is reported as a failed lookup.
                        Throw New ObterRelacaoContaGerencialExceptions("Não encontramos dados para sua solicitação !!!")
                    End If
                Catch ex As ObterRelacaoContaGerencialExceptions
                    frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro da Conta Gerencial selecionada.", Botao.Fechar, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", Botao.Preenchimento_Obrigatório, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Validates the panel and saves the account, returning retorno, which is True only when the BO
    ''' call succeeded. Failures are shown in a MetroMessageBox and leave retorno False.
    ''' </summary>
    Public Function GravarDados()
        retorno = False
        Try
            ' A text box counts as mandatory through its MEUObrigatorio flag, a combo box only
            ' when its watermark text contains "Obrigatório"; the first empty one aborts the save.
            For Each ctrl As Control In pnCadastros.Controls '-- Verificação dos Controlos de dados para verificar campos obrigatórios:
                If TypeOf ctrl Is SolarTextBox_ Then '-- SolarTextBox_
                    Dim _this As SolarTextBox_ = DirectCast(ctrl, SolarTextBox_)
                    If _this.MEUObrigatorio = SolarTextBox_.Obrigatorio.SIM Then '-- é obrigatorio: 
                        If _this.Text.Trim = "" Then
                            Throw New AdicionarCentroDeCustoExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                        End If
                    End If
                End If
                If TypeOf ctrl Is SolarComboBox_ Then
                    Dim _this As SolarComboBox_ = DirectCast(ctrl, SolarComboBox_)
                    If _this.MEUWatermark.Trim.Contains("Obrigatório") Then '-- é obrigatorio: 
                        If _this.Text.Trim = "" Then
                            Throw New AdicionarCentroDeCustoExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                        End If
                    End If
                End If
            Next
            ' An empty code passes this check, but a non-empty code must have at least five
            ' characters, so "123" is rejected here. Exit Function still runs the Finally block
            ' below.
            If txtCConta.Text.Trim.Length < 5 AndAlso txtCConta.Text.Trim <> "" Then
                txtCConta.SelectAll()
                Me.txtCConta.Focus()
                frmModalGlobal = New MetroMessageBox("Conteúdo Inválido.", "Este campo quando usado deve ter no mínimo 5 caracteres obrigatóriamente !!!", Botao.Preenchimento_Obrigatório, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Function
            End If
            Dim idConta As Integer = 0
            ' The tag pair selects the mode: Novo "sim" with Editar "nao" means insert, the
            ' reverse means update.
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                _IncluirContaGerencial = New AdicionarContaGerencialBo
                _CX_CONTA = New CX_CONTA
                _IncluirContaGerencial._CX_CONTA = _CX_CONTA
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                _AlterarContaGerencial = New AlterarContaGerencialBo
                ' Takes the last five characters of the label, so "Conta Gerencial Código :00042"
                ' yields 42, and the reset text "00000" yields 0.
                idConta = CInt(Strings.Right(lblIDConta.Text.Trim, 5))
                _CX_CONTA = New CX_CONTA
                _CX_CONTA.id = idConta
                _AlterarContaGerencial._CX_CONTA = _CX_CONTA
                ' Zero means no record was loaded, so the update is refused; the id is assigned to
                ' the entity before this check.
                If Val(idConta) = 0 Then
                    Throw New AlterarContaGerencialExceptions("Você precisa selecionar antes uma Conta Gerencial CADASTRADA para prosserguir !!!.")
                End If
            End If
            _CX_CONTA.CConta = Me.txtCConta.Text.Trim
            _CX_CONTA.Class1 = Me.txtClass1.Text.Trim
            _CX_CONTA.Class2 = Me.txtClass2.Text.Trim
            _CX_CONTA.Class3 = Me.txtClass3.Text.Trim
            _CX_CONTA.Class4 = Me.txtClass4.Text.Trim
            _CX_CONTA.NConta = Me.txtNConta.Text.Trim
            ' Keeps only the first letter, so "DÉBITO" is stored as "D" and "CRÉDITO" as "C",
            ' matching the codes read back on load.
            _CX_CONTA.Natu = ExtencaoSolar.Left(Me.cboNatu_.Text.Trim, 1)
            ' Any type text other than AGRUPADORA is saved as "A". A record loaded with "B" shows
            ' as AGRUPADORA and is therefore saved back as "S".
            _CX_CONTA.Tipo = IIf(Me.cboTipo_.Text.Trim = "AGRUPADORA", "S", "A")
            ' The remaining flags, titles, values and company are fixed to False, zero or empty on
            ' every save; only the bank and payroll checkboxes are taken from the form.
            _CX_CONTA.CX = False
            _CX_CONTA.PAP = False
            _CX_CONTA.PAV = False
            _CX_CONTA.RAP = False
            _CX_CONTA.RAV = False
            If chkBancos.Checked = True Then
                _CX_CONTA.Bco = True
            Else
                _CX_CONTA.Bco = False
            End If
            If chkFolha.Checked = True Then
                _CX_CONTA.Folha = True
            Else
                _CX_CONTA.Folha = False
            End If
            _CX_CONTA.Veic = False
            _CX_CONTA.DPDesc = False
            _CX_CONTA.CC = False
            _CX_CONTA.CXV = False
            _CX_CONTA.Rel = False
            _CX_CONTA.Rd = False
            _CX_CONTA.CFolha = 0
            _CX_CONTA.Obs = Me.txtObs.Text.Trim
            _CX_CONTA.Dica = Me.txtDica.Text.Trim
            _CX_CONTA.Titulo1 = ""
            _CX_CONTA.Titulo2 = ""
            _CX_CONTA.Titulo3 = ""
            _CX_CONTA.Titulo4 = ""
            _CX_CONTA.Valor1 = 0
            _CX_CONTA.Valor2 = 0
            _CX_CONTA.Valor3 = 0
            _CX_CONTA.Empres = 0
            _CX_CONTA.Valor4 = 0
            _CX_CONTA.Desab = False
            _CX_CONTA.CContaX = 0
            ' Re-tests the tag pair because the BO variables were created only for the matching
            ' mode above.
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then ' continua vendo que vai ser gravado
                retorno = _IncluirContaGerencial.AdicionarContaGerencial
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                retorno = _AlterarContaGerencial.AlterarContaGerencial
            End If
            '-- VERIFICAR SE CADASTROU PARA MANDAR MENSAGEM: 
            If retorno = False Then
                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                    Throw New AlterarContaGerencialExceptions("Não conseguimos completar a operação !!!.")
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                    Throw New AlterarContaGerencialExceptions("Não conseguimos completar a operação !!!.")
                End If
            Else
                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                    _log = New KeyLog
                    ' msg holds user code, user name and the prepared short date, and is passed to
                    ' KeyLog alongside the full log line.
                    Dim msg As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                    ' The log line is pipe-separated: action with code and name, application user,
                    ' Windows user name, then the general date and time.
                    msgLog = "Incluiu nova Conta Gerencial" & Me.txtCConta.Text.Trim & "--" & Me.txtNConta.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, msg)
                    _log = Nothing
                    GC.Collect()
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                    _log = New KeyLog
                    Dim msg As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                    msgLog = "Alterou Conta Gerencial " & idConta & "-" & Me.txtCConta.Text.Trim & "--" & Me.txtNConta.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, msg)
                    _log = Nothing
                    GC.Collect()
                End If
            End If

        Catch ex As AdicionarContaGerencialExceptions
            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, Botao.Preenchimento_Obrigatório, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As AlterarContaGerencialExceptions
            frmModalGlobal = New MetroMessageBox("Tem que ter iniciado antes uma pesquisa.", ex.Message, Botao.Preenchimento_Obrigatório, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, Botao.Fechar, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Releases only the BO that matches the current mode; the tags are not changed here,
            ' so the form stays in that mode after saving.
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                _IncluirContaGerencial = Nothing
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                _AlterarContaGerencial = Nothing
            End If
            GC.Collect()
        End Try
        Return retorno
    End Function
    ''' <summary>
    ''' Deletes the account identified by the code in txtCConta and returns True only when the BO
    ''' reports success.
    ''' </summary>
    Public Function ExcluirRegistro()
        retorno = False
        Try
            Dim editar As Integer = 0
            ' CInt drops leading zeros, so "00042" becomes 42. Empty or non-numeric text raises a
            ' conversion error that the general catch shows as "Erro.".
            editar = CInt(txtCConta.Text.Trim)
            If Val(editar) = 0 Then
                Throw New ExcluirContaGerencialExceptions("Você precisa selecionar antes uma Conta Gerencial CADASTRADA para prosserguir !!!.")
            End If

            _ExcluirContaGerencial = New ExcluirContaGerencialBo
            _CX_CONTA = New CX_CONTA
            ' The entity gets the code without padding ("42"), not the five-digit text shown in
            ' the box.
            _CX_CONTA.CConta = CStr(editar)
            _ExcluirContaGerencial._CX_CONTA = _CX_CONTA

            retorno = _ExcluirContaGerencial.ExcluirContaGerencial
            If retorno = False Then
                Throw New ExcluirContaGerencialExceptions("Não conseguimos completar a operação !!!.")
            Else
                '-- registra no LOG:
                _log = New KeyLog
                Dim msg As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                ' Logs the numeric code, the raw text of the code and the account name, followed
                ' by the same user, Windows user and timestamp fields as the save log.
                msgLog = "Excluiu Conta Gerencial " & editar & "-" & Me.txtCConta.Text.Trim & "--" & Me.txtNConta.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, msg)
                _log = Nothing
                GC.Collect()
            End If
        Catch ex As ExcluirContaGerencialExceptions
            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, Botao.Preenchimento_Obrigatório, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, Botao.Fechar, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return retorno
    End Function
End Class
