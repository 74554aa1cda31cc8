' Lists account rows fetched by ObterRelacaoContaGerencialBo into two list boxes and drives
' creating, editing and deleting them. Relaciona is the hub: the search box, combos, class fields
' and buttons all re-run it, and it fills lstResultado (which the user browses) and lstMostra
' (whose count is used as an "a row matches" test) with identical lines. Load must call
' ChecarPermissaoUsuarioModulo before any button is used, because the Novo, Editar and Excluir
' handlers read Rows(0) of the stored permissaoUsuario table. Button Tag strings "sim"/"nao" act
' as mode flags, and retorno is read after GravarDados and ExcluirRegistro to decide whether to
' reset the screen.
Imports System.Reflection
Imports Cadastro.BLL
Imports Key.BLL
Imports Loguin.Entidades
Imports Key.Entidades
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmPlanoDeContaGerencial
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the current user's permission rows for module "CONTAS" in permissaoUsuario and
    ''' returns them. Either failure shows a dialog and leaves the field Nothing; the Finally
    ''' releases the BO and forces a collection on every path.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            Try
                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo()
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "CONTAS", 0)
            Catch x As ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function
    ''' <summary>
    ''' Rebuilds both lists from the filter controls. Text is mapped to query codes:
    ''' "DÉBITO"/"CRÉDITO" give D/C, "AGRUPADORA"/"ANALÍTICA" give S/A, and anything else, such as
    ''' "TODAS", gives "" (no filter). A positive f_CCOnta overrides every other filter, so the
    ''' result is exactly the rows with that code.
    ''' </summary>
    Sub Relaciona(Optional ByVal f_CCOnta As Integer = 0)
        lstResultado.Items.Clear()
        lstMostra.Items.Clear()
        Try
            Try
                Dim pNConta As String = ""
                Dim pCConta As Integer = 0
                Dim pNatu As String = ""
                Dim pTipo As String = ""
                Dim pClass1 As String
                Dim pClass2 As String
                Dim pClass3 As String
                Dim pClass4 As String
                ' Val reads leading digits only: "12ab" gives 12 and "abc" gives 0.
                If optCCoi.Checked = True Then pCConta = Val(txtParametro.Text.Trim)
                ' In new-record mode a typed or suggested code takes precedence over the search
                ' box. The string is converted implicitly to Integer, so non-numeric text throws
                ' and ends in the outer error dialog.
                If txtCConta.Text.Trim <> "" AndAlso btnNovo.Tag = "sim" Then
                    pCConta = txtCConta.Text.Trim
                End If
                If optNCoi.Checked = True Then pNConta = txtParametro.Text.Trim
                If cboClass.Text.Trim = "DÉBITO" Then
                    pNatu = "D"
                ElseIf cboClass.Text.Trim = "CRÉDITO" Then
                    pNatu = "C"
                Else
                    pNatu = ""
                End If
                If cboTipo.Text.Trim = "AGRUPADORA" Then
                    pTipo = "S"
                ElseIf cboTipo.Text.Trim = "ANALÍTICA" Then
                    pTipo = "A"
                Else
                    pTipo = ""
                End If
                pClass1 = txtClass1.Text
                pClass2 = txtClass2.Text
                pClass3 = txtClass3.Text
                pClass4 = txtClass4.Text
                ' Clearing the other filters makes this a pure existence check for one code, as
                ' used by Button1_Click.
                If f_CCOnta > 0 Then
                    pCConta = f_CCOnta
                    pTipo = ""
                    pNConta = ""
                    pNatu = ""
                    pClass1 = ""
                    pClass2 = ""
                    pClass3 = ""
                    pClass4 = ""
                End If
                _RelacaoContaGerencial = New ObterRelacaoContaGerencialBo()
                Dim ContasCarregadas As New DataTable
                ContasCarregadas = _RelacaoContaGerencial.ObterRelacaoContaGerencial(0, pCConta, pNConta, pClass1, pClass2, pClass3, pClass4, pNatu, pTipo, "", Nothing, "")
                ' A Nothing result is turned into the exception caught just below. The lists stay
                ' cleared, and only the empty-result label is updated, with no dialog.
                If ContasCarregadas Is Nothing Then Throw New ObterRelacaoContaGerencialExceptions
                For Each Linha As DataRow In ContasCarregadas.Rows
                    ' Fixed-width line. The ID goes first through ZeroFill with width 5, for
                    ' example 42 becomes "00042", because lstResultado_DoubleClick reads the first
                    ' five characters back as the ID. Any Natu other than "D", including blank, is
                    ' shown as CRÉDITO.
                    Dim strex As String = String.Format("{0} {1} {2} {3} {4} {5} {6} {7}", _
                                                        ExtencaoSolar.ZeroFill(Linha("ID").ToString(), 5), _
                                                        ExtencaoSolar.ZeroFill(Linha("CConta").ToString(), 5), _
                                                        ExtencaoSolar.AlinT(Linha("Class1").ToString(), 2), _
                                                        ExtencaoSolar.AlinT(Linha("Class2").ToString(), 2), _
                                                        ExtencaoSolar.AlinT(Linha("Class3").ToString(), 3), _
                                                        ExtencaoSolar.AlinT(Linha("Class4").ToString(), 3), _
                                                        ExtencaoSolar.AlinT(Linha("NConta").ToString(), 60), _
                                                        IIf(Linha("Natu").ToString.Trim() = "D", "DÉBITO", "CRÉDITO"))
                    lstMostra.Items.Add(strex)
                    lstResultado.Items.Add(strex)
                Next
            Catch exb As ObterRelacaoContaGerencialExceptions
                ' The Finally also runs VerificaDados, so the label reflects the final list count
                ' on success and on failure alike.
                VerificaDados()
            Finally
                VerificaDados()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de Contas Gerenciais", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' The "no results" label is shown exactly when lstResultado is empty.
    ''' </summary>
    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then lblMensagem.Visible = True Else lblMensagem.Visible = False
    End Sub
    ''' <summary>
    ''' Down moves into the result list, and Enter opens the selected line as if it had been
    ''' double-clicked.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Converts the first five characters of the selected line, the zero-filled ID written by
    ''' Relaciona, to Integer and loads that record. An empty list or a blank selection does
    ''' nothing.
    ''' </summary>
    Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim = "" Then Exit Sub
            Dim id As Integer = ExtencaoSolar.Left(lstResultado.Text.ToString(), 5)
            ObterDadosLinhaSelecionada(id)
        End If
    End Sub
    ''' <summary>
    ''' Pressing Up on the first item returns to the search box with its text selected, so typing
    ''' replaces it.
    ''' </summary>
    Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then lstResultado_DoubleClick(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Up Then
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Order matters here. Permissions are loaded before the first listing, and the combos are set
    ''' to "TODAS", which Relaciona maps to no filter. tm1 then moves focus to the search box once
    ''' the form is shown.
    ''' </summary>
    Private Sub frmPlanoDeContaGerencial_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblUsuario.Text &= usuario.NUsuario.ToString
        Try
            Dim myVersion As Version
            myVersion = My.Application.Info.Version
            ' If reading DadosEmpresaLogada throws, the label falls back to the version alone.
            lblVersao.Text = "Versão:  " + Assembly.GetExecutingAssembly().GetName().Version.ToString() + " - CONECTADO : " + DadosEmpresaLogada.CGC + "-" + DadosEmpresaLogada.Fant
            myVersion = Nothing
        Catch exd As Exception
            lblVersao.Text = "Versão:  " + Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Try
        Me.cboClass.Text = "TODAS"
        Me.cboTipo.Text = "TODAS"
        fade_in()
        Maximizar()
        ChecarPermissaoUsuarioModulo()
        Relaciona()
        tm1.Enabled = True
    End Sub
    ''' <summary>
    ''' One-shot timer: it disables itself and focuses the search box only when the first tab is
    ''' active.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        If tabContas.SelectedIndex = 0 Then
            Me.txtParametro.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Centres the form on the primary screen. For example, a 1920x1080 screen and an 800x600 form
    ''' give Top 240 and Left 560.
    ''' </summary>
    Public Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub
    ''' <summary>
    ''' Sizes the form to the working area of the screen that contains its current location, then
    ''' moves it to (0,0).
    ''' </summary>
    Private Sub Maximizar()
        Dim estaTela As Screen
        estaTela = Screen.FromPoint(Me.Location)
        Me.Size = estaTela.WorkingArea.Size
        Me.Location = System.Drawing.Point.Empty
    End Sub
    ''' <summary>
    ''' The loop runs with 0, 0.5 and 1.0; the next value, 1.5, exceeds 1.1. That gives three
    ''' opacity steps about 2 ms apart, ending fully opaque.
    ''' </summary>
    Sub fade_in()
        Dim dblOpacidade As Double
        For dblOpacidade = 0 To 1.1 Step 0.5
            Me.Opacity = dblOpacidade
            Me.Refresh()
            Threading.Thread.Sleep(2)
        Next
    End Sub
    ''' <summary>
    ''' The minimum search length comes from the dtConfigGeral row with CHAVE = 61, column Dados. If
    ''' there is no such row, Limite stays 0 and every keystroke reloads. For example, with Limite
    ''' 3, "ab" does not reload, "abc" does, and clearing the box reloads the unfiltered list.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            Dim Limite As Integer = 0
            Dim Filtro As String = "CHAVE = 61"
            Dim view As New DataView(dtConfigGeral)
            view.RowFilter = Filtro
            If view.Count > 0 Then Limite = view(0).Row.Item("Dados").ToString()
            If txtParametro.Text.Trim.Length >= Limite OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If
            If lstResultado.Items.Count > 0 Then lstResultado.SetSelected(0, True)
        Catch exb As ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro.Text.Trim & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub
    ''' <summary>
    ''' Changing either combo re-runs the listing and hands focus back to the search box.
    ''' </summary>
    Private Sub cboTDoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboClass.SelectedIndexChanged
        Relaciona()
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
    Private Sub MetroComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipo.SelectedIndexChanged
        Relaciona()
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
    ''' <summary>
    ''' Switching between search by name and search by code only reselects the text. The new mode
    ''' takes effect on the next text change.
    ''' </summary>
    Private Sub optNCoi_Click(sender As Object, e As EventArgs) Handles optNCoi.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
    Private Sub optCCoi_Click(sender As Object, e As EventArgs) Handles optCCoi.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
    ''' <summary>
    ''' Class1 re-runs the listing without a length check. Class2 and Class3 require at least 2
    ''' characters and Class4 at least 3; shorter input shows a warning and skips the reload.
    ''' </summary>
    Private Sub txtClass1_Leave(sender As Object, e As EventArgs) Handles txtClass1.Leave
        Relaciona()
    End Sub
    Private Sub txtClass2_Leave(sender As Object, e As EventArgs) Handles txtClass2.Leave
        If txtClass2.Text.Trim.Length < 2 Then
            frmModalGlobal = New MetroMessageBox("Tamanho Inválido !!!.", "Você precisa informar um valor de no mínimo 2 caracteres neste campo..", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Relaciona()
    End Sub
    Private Sub txtClass3_Leave(sender As Object, e As EventArgs) Handles txtClass3.Leave
        If txtClass3.Text.Trim.Length < 2 Then
            frmModalGlobal = New MetroMessageBox("Tamanho Inválido !!!.", "Você precisa informar um valor de no mínimo 2 caracteres neste campo..", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Relaciona()
    End Sub
    ''' <summary>
    ''' In new mode, suggests a code by concatenating the integer values of the four class fields.
    ''' For example, 1, 01, 02 and 001 give "1121", which is under 5 characters, so Class4 is
    ''' replaced by its last two characters: "11201". The listing is then re-run with that code. If
    ''' any row matches, focus goes to the first empty class field; if all are filled, a warning is
    ''' shown and the suggestion is cleared.
    ''' </summary>
    Private Sub txtClass4_Leave(sender As Object, e As EventArgs) Handles txtClass4.Leave
        If txtClass4.Text.Trim.Length < 3 Then
            frmModalGlobal = New MetroMessageBox("Tamanho Inválido !!!.", "Você precisa informar um valor de no mínimo 3 caracteres neste campo..", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Relaciona()
        If btnNovo.Tag = "sim" Then
            txtCConta.Text = CInt(txtClass1.Text.Trim) & CInt(txtClass2.Text.Trim) & CInt(txtClass3.Text.Trim) & CInt(txtClass4.Text.Trim)
            If txtCConta.Text.Trim.Length < 5 Then txtCConta.Text = CInt(txtClass1.Text.Trim) & CInt(txtClass2.Text.Trim) & CInt(txtClass3.Text.Trim) & ExtencaoSolar.Right(txtClass4.Text.Trim, 2)
            Relaciona()
            If lstMostra.Items.Count > 0 Then
                If txtClass1.Text.Trim = "" Then
                    txtClass1.SelectAll()
                    txtClass1.Focus()
                ElseIf txtClass2.Text.Trim = "" Then
                    txtClass2.SelectAll()
                    txtClass2.Focus()
                ElseIf txtClass3.Text.Trim = "" Then
                    txtClass3.SelectAll()
                    txtClass3.Focus()
                Else
                    txtCConta.Focus()
                    frmModalGlobal = New MetroMessageBox("Conta utilizada.", "Você deverá escolher um valor diferente de" & " " & txtCConta.Text.Trim & vbCr & " que foi o valor sugerido pelo sistema para prosseguir !!!", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    txtCConta.Text = ""
                End If
            Else
                ' OK passei daqui, posso prosseguir
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets to search mode and switches the search to name. Wait is closed in both the Catch and
    ''' the Finally, so any exception is swallowed after the wait window closes.
    ''' </summary>
    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click

        Try
            Wait.BLL.Wait.Show("Aguarde preparando pesquisa...!")
            LimparControles(True, 0)
            pnCadastros.Enabled = False
            Relaciona()
            btnPesquisar.Tag = "sim"
            tabContas.SelectedIndex = 0
            tm1.Enabled = True
            txtParametro.SelectAll()
            optNCoi.Checked = True
        Catch ex As Exception
            Wait.BLL.Wait.Close()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Delete needs Permis04. Only an explicit No on the confirmation cancels. The Tag is set to
    ''' "sim" just before the test, so the test below always passes. The screen is reset only when
    ''' ExcluirRegistro leaves retorno True.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case Is = DialogResult.No
                btnExcluir.Tag = "nao"
                MyBase.Select()
                Exit Sub
        End Select
        btnExcluir.Tag = "sim"
        If btnExcluir.Tag = "sim" Then
            ExcluirRegistro()
            If retorno Then
                LimparControles(True, 0)
                txtParametro.Text = ""
                tabContas.SelectedIndex = 0
                Relaciona()
                pnCadastros.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Two-click toggle gated by Permis03 on each click. The first click enables the panel and lets
    ''' tm2 focus Class1. The second click saves, and resets only if retorno is True.
    ''' </summary>
    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If btnEditar.Tag = "nao" Then
            btnEditar.Tag = "sim"
            tm2.Enabled = True
            pnCadastros.Enabled = True
            btnEditar.Text = "&Salvar"
        ElseIf btnEditar.Tag = "sim" Then
            GravarDados()
            If retorno Then
                btnEditar.Text = "&Editar"
                LimparControles(True, 0)
                Relaciona()
                pnCadastros.Enabled = False
            End If
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Two-click toggle gated by Permis02. On the second click, a non-empty lstMostra means the
    ''' last listing matched an existing row, for example the code suggested by txtClass4_Leave, so
    ''' saving is blocked. Focus then goes to the first empty class field or to the code with a
    ''' warning.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If btnNovo.Tag = "nao" Then
            LimparControles(True, 1)
            btnNovo.Tag = "sim"
            pnCadastros.Enabled = True
            tm2.Enabled = True
            btnNovo.Text = "&Salvar"
        ElseIf btnNovo.Tag = "sim" Then
            If lstMostra.Items.Count > 0 Then
                If txtClass1.Text.Trim = "" Then
                    txtClass1.SelectAll()
                    txtClass1.Focus()
                ElseIf txtClass2.Text.Trim = "" Then
                    txtClass2.SelectAll()
                    txtClass2.Focus()
                ElseIf txtClass3.Text.Trim = "" Then
                    txtClass3.SelectAll()
                    txtClass3.Focus()
                Else
                    txtCConta.SelectAll()
                    txtCConta.Focus()
                    frmModalGlobal = New MetroMessageBox("Conta utilizada.", "Você deverá escolher um valor diferente de" & " " & txtCConta.Text.Trim & vbCr & " que foi o valor sugerido pelo sistema para prosseguir !!!", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            Else
                GravarDados()
                If retorno Then
                    LimparControles(True, 0)
                    pnCadastros.Enabled = False
                    Relaciona()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns to the idle state: cleared fields, refreshed list, locked panel, focus on Novo.
    ''' </summary>
    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click
        LimparControles(True, 0)
        Relaciona()
        pnCadastros.Enabled = False
        btnNovo.Focus()
    End Sub
    ''' <summary>
    ''' Enter in the notes field passes focus to whichever button is in save mode, and records it in
    ''' the control's PassaFoco.
    ''' </summary>
    Private Sub txtObs_KeyDown(sender As Object, e As KeyEventArgs) Handles txtObs.KeyDown
        If e.KeyCode = Keys.Enter Then
            If btnNovo.Tag = "sim" Then
                txtObs.PassaFoco = btnNovo
                btnNovo.Focus()
            ElseIf btnEditar.Tag = "sim" Then
                txtObs.PassaFoco = btnEditar
                btnEditar.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' One-shot timer that puts focus on Class1 after the panel has been enabled.
    ''' </summary>
    Private Sub tm2_Tick(sender As Object, e As EventArgs) Handles tm2.Tick
        tm2.Enabled = False
        txtClass1.Focus()
    End Sub
    Private Sub txtClass4_TextChanged(sender As Object, e As EventArgs) Handles txtClass4.TextChanged

    End Sub

    Private Sub frmPlanoDeContaGerencial_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized

    End Sub

    ''' <summary>
    ''' Enters new mode and searches for a free code. Class4 is incremented and zero-filled to 3
    ''' ("004" becomes "005"). The loop calls Relaciona with the code alone; while a row exists and
    ''' all class fields are filled, the code is incremented and zero-filled to 5 (11205 becomes
    ''' 11206). The first unused code ends the loop, and focus moves to the name field.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        btnNovo.Enabled = True
        btnNovo.Text = "&Salvar"
        btnEditar.Enabled = False
        btnExcluir.Enabled = False
        btnNovo.Tag = "sim"
        btnEditar.Tag = "nao"
        Me.lblIDConta.Text = "Conta Gerencial Código :00000"
        Me.txtClass4.Text = ExtencaoSolar.ZeroFill((Val(Me.txtClass4.Text) + 1).ToString(), 3)
        Do While True
            ' The code is rebuilt only when it is shorter than 5 characters. A 5-character code
            ' already present is reused as the starting point, not recomputed from the new Class4.
            If txtCConta.Text.Trim.Length < 5 Then txtCConta.Text = CInt(txtClass1.Text.Trim) & CInt(txtClass2.Text.Trim) & CInt(txtClass3.Text.Trim) & ExtencaoSolar.Right(txtClass4.Text.Trim, 2)
            ' The code text is passed to the Integer parameter by implicit conversion.
            Relaciona(txtCConta.Text())
            If lstMostra.Items.Count > 0 Then
                If txtClass1.Text.Trim = "" Then
                    txtClass1.SelectAll()
                    txtClass1.Focus()
                    Exit Sub
                ElseIf txtClass2.Text.Trim = "" Then
                    txtClass2.SelectAll()
                    txtClass2.Focus()
                    Exit Sub
                ElseIf txtClass3.Text.Trim = "" Then
                    txtClass3.SelectAll()
                    txtClass3.Focus()
                    Exit Sub
                Else
                    txtCConta.Text = ExtencaoSolar.ZeroFill((Val(Me.txtCConta.Text) + 1).ToString(), 5)
                End If
            Else
                Exit Do
            End If
        Loop
        Me.txtNConta.SelectAll()
        Me.txtNConta.Focus()
    End Sub

    ''' <summary>
    ''' txtCConta is written by txtClass4_Leave and Button1_Click; changes trigger nothing here.
    ''' </summary>
    Private Sub txtCConta_TextChanged(sender As Object, e As EventArgs) Handles txtCConta.TextChanged

    End Sub

    Private Sub txtObs_TextChanged(sender As Object, e As EventArgs) Handles txtObs.TextChanged

    End Sub
End Class
