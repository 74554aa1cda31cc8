' A borderless Windows Forms screen for searching tax situation codes (CST with description NST),
' loading one record, editing its code, description and two observation texts for a chosen state,
' and saving the change. Typing in txtParametro calls Relaciona, which fills lstResultado with
' "CST - NST" lines. Double-click or Enter sends the first three characters of the chosen line to
' ObterDadosLinhaSelecionada, which loads the record into dtCST. btnEditar switches between edit
' and save through its Tag. On save it calls GravarDados, whose outcome is left in retorno. Load
' and the handlers read usuario, DadosEmpresaLogada, permissaoUsuario, dtConfigGeral and _pathApp,
' so these are expected to be set before the form is shown.
Imports Extencoes_Solar
Imports Extencoes_Solar.Solar.Extencao
Imports System.Threading
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports Solar.Core
Imports Key.BLL
Imports System.Data

Public Class frmSituacaoTributaria
#Region "Atributos"

    ''' <summary>
    ''' Holds the record last loaded by ObterDadosLinhaSelecionada; cboUF_SelectedValueChanged reads
    ''' its first row again when the state changes.
    ''' </summary>
    Dim dtCST As New DataTable
    ''' <summary>
    ''' Outcome of the last GravarDados call; btnEditar_Click reads this field rather than the
    ''' function's return value.
    ''' </summary>
    Dim retorno As Boolean
    Public Shared _looOut As Boolean
    ''' <summary>
    ''' Shared members, so the last loaded code and description are visible from every instance of
    ''' the form and from outside it.
    ''' </summary>
    Public Shared CST As String
    Public Shared NST As String
    Dim msgLog As String = String.Empty
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Dim _RelacaoCST As Cadastro.BLL.ObterRelacaoCSTBo
    Dim _AlterarSituacaoTributaria As Cadastro.BLL.AlterarSituacaoTributariaBo
    Dim _DadosChave As Key.BLL.ObterValorChaveConfigBo
    Dim _log As Key.LOG.KeyLog
    Dim _ST As Key.Entidades.ST
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
#End Region

#Region "Controle Menu"

    ''' <summary>
    ''' Reused for every message box; each use replaces it with a new MetroMessageBox before
    ''' ShowDialog.
    ''' </summary>
    Dim frmModalGlobal As New System.Windows.Forms.Form

    ''' <summary>
    ''' Drag state shared by the mouse handlers of PictureBox1, NsLabel1 and SolarBarraMenu, which
    ''' together act as the title bar of the borderless form.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Moves the form only while a press on one of the title-bar controls has set drag.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Stores the cursor's offset from the form's corner so the form keeps that offset.
        ' Example: form at Left 100 and cursor at X 130 gives mousex 30; moving the cursor to X
        ' 200 puts Left at 170.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

#End Region

#Region "Metodos"

    ''' <summary>
    ''' Limpar clears only the SolarTextBox_ controls placed directly in pnCadastros. The remaining
    ''' resets run on every call: state, ID label, buttons, search option and tab.
    ''' </summary>
    Sub LimparControles(Optional ByVal Limpar As Boolean = False, Optional ByVal pagina As Integer = 0)
        If Limpar Then
            For Each ctr As Windows.Forms.Control In Me.pnCadastros.Controls
                If TypeOf (ctr) Is SolarTextBox_ Then
                    Dim tmpCtr As SolarTextBox_ = DirectCast(ctr, SolarTextBox_)
                    If Limpar = True Then
                        tmpCtr.Text = ""
                    End If
                End If
            Next
        End If
        _DadosChave = New ObterValorChaveConfigBo
        Dim dtPnl1 As New DataTable
        ' Reads config key "13" and uses its first row, so an empty result makes Rows(0) throw.
        dtPnl1 = _DadosChave.ObterDadosChave("13", "")
        cboUF.Text = dtPnl1.Rows(0).Item("Dados").ToString
        ' A code of 00000 means no record is loaded. GravarDados reads the last five characters of
        ' this label and refuses to save when they are zero.
        lblID.Text = "Situação Tributária Código :00000"
        cboUF.SelectedIndex = 0
        btnEditar.Text = "&Editar"
        btnEditar.Enabled = False
        btnPesquisar.Enabled = True
        optNCoi.Checked = True
        ' "nao" makes the next btnEditar click start editing instead of saving.
        btnEditar.Tag = "nao"
        btnPesquisar.Tag = "nao"
        ' pagina selects the tab; every call shown here leaves it at 0, the search page.
        tabST.SelectedIndex = pagina
    End Sub

    ''' <summary>
    ''' linha is the CST code taken from a list line. The lookup passes it as the code argument with
    ''' an empty description, and the method does nothing when the list is empty or linha is blank.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As String)
        If Me.lstResultado.Items.Count > 0 Then
            If Trim(linha) = "" Then Exit Sub
            Dim parametro As String = linha
            If Trim(linha) <> "" Then
                Try
                    Me._RelacaoCST = New Cadastro.BLL.ObterRelacaoCSTBo
                    Me.dtCST = Me._RelacaoCST.ObterRelacaoCST(parametro, "")
                    If Me.dtCST.Rows.Count > 0 Then
                        btnEditar.Tag = "sim"
                        btnEditar.Text = "&Salvar"
                        Me.pnCadastros.Enabled = True
                        btnEditar.Enabled = True
                        ' The code is padded to three digits for the text box ("1" becomes "001").
                        ' The label below pads it to five ("00001") so GravarDados can take it
                        ' back with Right(…, 5).
                        CST = Me.dtCST.Rows(0).Item("CST").ToString.Trim.PadLeft(3, "0"c)
                        NST = Me.dtCST.Rows(0).Item("NST").ToString.Trim
                        Me.lblID.Text = "Situação Tributária Código :" + Me.dtCST.Rows(0).Item("CST").ToString.Trim.PadLeft(5, "0"c)
                        txtCST.Text = CST
                        txtNST.Text = NST
                        ' Column names are built from the selected state. With cboUF showing "SP",
                        ' the values come from "SP_Obs1" and "SP_Obs2", so the result must contain
                        ' that column pair for every state offered in the combo.
                        txtOBs1.Text = Me.dtCST.Rows(0).Item(Me.cboUF.Text.Trim + "_Obs1").ToString.Trim
                        txtOBs2.Text = Me.dtCST.Rows(0).Item(Me.cboUF.Text.Trim + "_Obs2").ToString.Trim
                        ' tm2 sets focus to txtCST on its next tick, after the switch to the edit
                        ' tab has taken effect.
                        tm2.Enabled = True
                        Me.tabST.SelectedIndex = 1
                    Else
                        ' An empty result is thrown so that the catch below shows the same error
                        ' box as a failed query.
                        Throw New Cadastro.BLL.ObterRelacaoCSTExceptions("Não encontramos dados para sua solicitação !!!")
                    End If
                Catch ex As Cadastro.BLL.ObterRelacaoCSTExceptions
                    frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro da Situação Tributária selecionada.", MetroMessageBox.botoes.OK_Apenas, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", MetroMessageBox.botoes.Warning, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If

    End Sub

    ''' <summary>
    ''' With optCCoi checked, the search text goes in as the code argument; with optNCoi checked, it
    ''' goes in as the description argument; with neither, both arguments are empty. The list is
    ''' cleared first, so a failed query leaves it empty.
    ''' </summary>
    Public Sub Relaciona()
        Me.lstResultado.Items.Clear()
        Try
            Try
                Dim parametro As String = ""
                Dim parametro2 As String = ""
                If Me.optCCoi.Checked Then parametro = Trim(Me.txtParametro.Text.Trim)
                If Me.optNCoi.Checked Then parametro2 = Me.txtParametro.Text.Trim
                Me._RelacaoCST = New Cadastro.BLL.ObterRelacaoCSTBo
                Dim dtCentrodeCusto As New DataTable
                dtCentrodeCusto = Me._RelacaoCST.ObterRelacaoCST(parametro, parametro2)

                ' A Nothing table is turned into an exception so that the outer catch shows its
                ' message.
                If dtCentrodeCusto Is Nothing Then Throw New Cadastro.BLL.ObterRelacaoCSTExceptions

                For Each dr3 As DataRow In dtCentrodeCusto.Rows
                    ' Each line begins with the CST passed through ZeroFill at width 3.
                    ' lstResultado_DoubleClick takes exactly those first three characters back as
                    ' the code, so this layout and that handler must change together.
                    Dim dados As String = String.Format("{0} - {1}", ExtencaoSolar.ZeroFill(dr3("CST").ToString, 3), ExtencaoSolar.AlinT(dr3("NST").ToString, 60))
                    Me.lstResultado.Items.Add(dados)
                Next
            Catch ex As Cadastro.BLL.ObterRelacaoContaGerencialExceptions
                VerificaDados()
            Finally
                ' Runs on success and on failure, so lblMensagem always reflects whether the list
                ' ended up empty.
                VerificaDados()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de Situações Tributárias", ex.Message, MetroMessageBox.botoes.OK_Apenas, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Declared without a return type, so the Boolean in retorno comes back as Object. The sequence
    ''' is: required-field check, ID from lblID, ST entity, save, log line. Any failure leaves
    ''' retorno False and shows a message box.
    ''' </summary>
    Public Function GravarDados()
        retorno = False
        Try
            Try
                For Each ctr As Windows.Forms.Control In pnCadastros.Controls
                    If TypeOf (ctr) Is SolarTextBox_ Then
                        Dim tmpCtr As SolarTextBox_ = DirectCast(ctr, SolarTextBox_)
                        ' Only text boxes flagged MEUObrigatorio are checked. One blank flagged
                        ' box stops the save before anything is sent.
                        If tmpCtr.MEUObrigatorio = True Then
                            If tmpCtr.Text.Trim = "" Then
                                Throw New Cadastro.BLL.AdicionarCentroDeCustoExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                            End If
                        End If
                    End If
                Next
                Dim ID As Integer = 0
                Me._AlterarSituacaoTributaria = New Cadastro.BLL.AlterarSituacaoTributariaBo
                ' Example: label "Situação Tributária Código :00010" yields "00010", which
                ' converts to 10. "00000" after LimparControles yields 0 and is rejected on the
                ' next lines.
                ID = Microsoft.VisualBasic.Right(Me.lblID.Text.Trim, 5)
                Me._ST = New Key.Entidades.ST
                Me._ST.ID = ID
                If Val(ID) = 0 Then Throw New Cadastro.BLL.AlterarOperacoesInternasExceptions("Você precisa selecionar antes uma Situação Tributária CADASTRADA para prosserguir !!!.")
                Me._ST.ID = ID
                Me._ST.CST = Me.txtCST.Text.Trim
                Me._ST.NST = Me.txtNST.Text.Trim
                Me._ST._UF = Me.cboUF.Text.Trim
                Me._ST._OBS1 = Me.txtOBs1.Text.Trim
                Me._ST._OBS2 = Me.txtOBs2.Text.Trim
                Me._AlterarSituacaoTributaria._ST = Me._ST

                retorno = Me._AlterarSituacaoTributaria.AlterarSituacaoTributaria()
                ' A False result is turned into an exception, which the outer catch shows with its
                ' message. retorno stays False, so btnEditar keeps its Save state.
                If retorno = False Then
                    Throw New Cadastro.BLL.AlterarSituacaoTributariaExceptions("Não conseguimos completar a operação !!!.")
                End If
                Me._log = New Key.LOG.KeyLog
                ' The operation name combines user code, user name and today's short date passed
                ' through PreparaStringNFe. The message combines ID, CST, NST, user, Windows user
                ' name and the current date and time. Both are written under _pathApp\LOG\.
                Dim _logOperacao As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                Me.msgLog = "Alterou Situação Tributária " & ID & "-" & Me.txtCST.Text.Trim & "--" & Me.txtNST.Text.Trim & "|" & Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                Me._log.Log(Me._pathApp + "\LOG\", Me.msgLog, _logOperacao)
                Me._log = Nothing
                GC.Collect()
            Catch ex As Cadastro.BLL.AdicionarOperacoesInternasExceptions
                frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, MetroMessageBox.botoes.Warning, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Catch ex As Cadastro.BLL.AlterarOperacoesInternasExceptions
                frmModalGlobal = New MetroMessageBox("Tem que ter iniciado antes uma pesquisa.", ex.Message, MetroMessageBox.botoes.Warning, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.botoes.OK_Apenas, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs whether or not the save succeeded, so each call builds its own business object.
            Me._AlterarSituacaoTributaria = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Shows lblMensagem only when the list has no lines.
    ''' </summary>
    Private Sub VerificaDados()
        If Me.lstResultado.Items.Count = 0 Then
            Me.lblMensagem.Visible = True
            Exit Sub
        End If
        Me.lblMensagem.Visible = False
    End Sub

#End Region

#Region "Controles"

    Private Sub txtParametro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown
        ' Down moves into the result list; Enter loads the list's current line without leaving the
        ' search box.
        If e.KeyCode = Keys.Down Then
            Me.lstResultado.Focus()
            Exit Sub
        End If
        If e.KeyCode = Keys.Enter Then
            Me.lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub lstResultado_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstResultado.DoubleClick
        If Me.lstResultado.Items.Count > 0 Then
            ' The first three characters of the line are the CST code written by Relaciona.
            Dim parametro As String = ExtencaoSolar.Left(Me.lstResultado.Text.ToString, 3)
            Me.ObterDadosLinhaSelecionada(parametro)
        End If
    End Sub

    Private Sub lstResultado_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
                Exit Sub
            End If
        End If
        If e.KeyCode = Keys.Up Then
            ' Up on the first line returns to the search box with its text selected, so typing
            ' replaces the previous search.
            If Me.lstResultado.SelectedIndex = 0 Then
                Me.txtParametro.Focus()
                Me.txtParametro.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Load order: reset controls, show the user, show version and company, fade in, fill the list,
    ''' then let tm1 put focus in the search box once the form is visible.
    ''' </summary>
    Private Sub frmConsultaLocais_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LimparControles(True)
        Me.lblUsuario.Text &= Me.usuario.NUsuario.ToString
        Try
            Dim ver As Version = My.Application.Info.Version
            ' If the company data cannot be read, the catch shows only the assembly version.
            Me.lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString + " - CONECTADO : " + Me.DadosEmpresaLogada.CGC + "-" + Me.DadosEmpresaLogada.Fant
            ver = Nothing
        Catch ex As Exception
            Me.lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try
        ' fade_in sets opacity to 0, 0.5 and 1.0 with 2 ms pauses. The next step reaches 1.5,
        ' which passes 1.1 and ends the loop.
        fade_in()
        Me.Relaciona()
        tm1.Enabled = True

    End Sub

    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        ' Each timer switches itself off, so focus is moved only once per enabling.
        tm1.Enabled = False
        Me.txtParametro.Focus()
    End Sub

    Private Sub tm2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm2.Tick
        tm2.Enabled = False
        Me.txtCST.Focus()
    End Sub

    Sub fade_in()
        Dim opacidade As Double = 0
        Do
            Me.Opacity = opacidade
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            opacidade += 0.5
        Loop Until opacidade > 1.1
    End Sub

    Private Sub optNCoi_Click(sender As Object, e As EventArgs) Handles optNCoi.Click
        Me.txtParametro.SelectAll()
        Me.txtParametro.Focus()
    End Sub

    Private Sub optCCoi_Click(sender As Object, e As EventArgs) Handles optCCoi.Click
        Me.txtParametro.SelectAll()
        Me.txtParametro.Focus()
    End Sub

    ''' <summary>
    ''' Enter on the state combo moves straight to the Edit/Save button.
    ''' </summary>
    Private Sub cboUF_KeyDown(sender As Object, e As KeyEventArgs) Handles cboUF.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.btnEditar.Focus()
            Exit Sub
        End If
    End Sub

#Region "Botao Controles"

#Region "Editar"

    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click

        ' Edit and save are both gated by the boolean column Permis03 in the first row of
        ' permissaoUsuario.
        If Not CBool(Me.permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", MetroMessageBox.botoes.Warning, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' Tag "nao" unlocks the panel and turns the button into Save. Tag "sim" saves, and only a
        ' successful save clears the form, which also sets Tag back to "nao", and locks the panel.
        If btnEditar.Tag = "nao" Then
            Me.btnEditar.Tag = "sim"
            Me.tm2.Enabled = True
            Me.pnCadastros.Enabled = True
            Me.btnEditar.Text = "&Salvar"
        Else
            If btnEditar.Tag = "sim" Then
                Me.GravarDados()
                If retorno = True Then
                    Me.btnEditar.Text = "&Editar"
                    Me.LimparControles(True)
                    Me.pnCadastros.Enabled = False
                End If
            End If
        End If

    End Sub

#End Region

    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            Dim valor As Integer = 0
            ' The minimum search length comes from the config row with CHAVE 61, and its Dados
            ' value is converted to Integer. Without such a row the minimum is 0, so every
            ' keystroke searches.
            Dim selecaoChave As String = "CHAVE = 61"
            Dim dtConfig As New DataView(dtConfigGeral)
            dtConfig.RowFilter = selecaoChave
            If dtConfig.Count > 0 Then
                valor = dtConfig.Item(0).Row("Dados").ToString
            End If
            ' Example with a minimum of 3: "01" does not search, "010" searches, and clearing the
            ' box searches again with an empty argument.
            If Me.txtParametro.Text.Trim.Length >= valor OrElse Me.txtParametro.Text.Trim.Length = 0 Then
                Me.Relaciona()
            End If
        Catch ex As Cadastro.BLL.ObterRelacaoCSTExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & Me.txtParametro.Text.Trim & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", MetroMessageBox.botoes.Warning, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

#Region "Botao Menu"

    ''' <summary>
    ''' Resets the form and locks the edit panel, leaving focus on the Edit button.
    ''' </summary>
    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click
        LimparControles(True)
        Me.pnCadastros.Enabled = False
        Me.btnEditar.Focus()
    End Sub

#End Region

#Region "ComboBox_KeyDowns"

    Private Sub cboUF_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUF.SelectedIndexChanged

    End Sub


#End Region


#End Region

#End Region

#Region "Menu"

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub


    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        WindowState = System.Windows.Forms.FormWindowState.Minimized
    End Sub

#End Region

    ''' <summary>
    ''' Refills the observation boxes from the columns of the new state in the already loaded dtCST,
    ''' without querying again; nothing happens until a record has been loaded.
    ''' </summary>
    Private Sub cboUF_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboUF.SelectedValueChanged
        If Not dtCST Is Nothing Then
            If Me.dtCST.Rows.Count > 0 Then
                Me.txtOBs1.Text = Me.dtCST.Rows(0).Item(Me.cboUF.Text.Trim + "_Obs1").ToString.Trim
                Me.txtOBs2.Text = Me.dtCST.Rows(0).Item(Me.cboUF.Text.Trim + "_Obs2").ToString.Trim
            End If
        End If
    End Sub


End Class
