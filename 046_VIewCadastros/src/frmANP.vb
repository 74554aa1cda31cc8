' Drives a Windows Forms screen for searching, viewing, adding and deleting ANP records, each a
' code (CANP) plus a description (NANP), through the Cadastro.BLL business objects. Load resets
' the controls, reads the user's module permissions and fills lstResultado with every record.
' Typing in txtParametro searches again. Double-clicking or pressing Enter on a list line takes
' its first nine characters as the code and loads that record into the edit tab. btnNovo and
' btnExcluir check the permission table before calling GravarDados or ExcluirRegistro. The results
' come back through the shared retorno field, and the Tag strings "sim"/"nao" on the buttons hold
' which mode the screen is in.
Imports Solar.Core
Imports Key.BLL
Imports Key.Entidades
Imports Cadastro.BLL
Imports System.Security
Imports Extencoes_Solar.Solar.Extencao
Public Class frmANP

    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    ''' <summary>
    ''' Reused for every message box; btnExcluir_Click reads its DialogResult after ShowDialog, so
    ''' the confirmation must be the last dialog assigned before that read.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Public Shared _looOut As Boolean
    Dim msgLog As String = String.Empty
    ''' <summary>
    ''' Outcome of the last GravarDados or ExcluirRegistro call; the button handlers read this field
    ''' rather than the functions' return values to decide whether to reset the screen.
    ''' </summary>
    Dim retorno As Boolean
    Dim _log As Key.LOG.KeyLog
    Private _DadosChave As ObterValorChaveConfigBo
    Private _ObterRelacaoANP As Cadastro.BLL.ObterRelacaoANPBo
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Private _IncluirANP As AdicionarANPBo
    Private _AlterarANP As AlterarANPBo
    Private _ExcluirANP As ExcluirANPBo
    ''' <summary>
    ''' Queried by txtParametro_TextChanged for the minimum search length, so it must be assigned
    ''' before the user types.
    ''' </summary>
    Public dtConfigGeral As DataTable   'Um DataTable que vai conter todas as chave de configuração
    Public _pathApp As String       'Caminho em que esta rodando o EXE
    Public LinhaConexao As String    'Conn string da sql server conection
    Public pastaUninfedaEmpresaSelecionada As String
    ''' <summary>
    ''' Must be set by the caller before the form loads, since Load and the logging code read its
    ''' CUsuario and NUsuario without a null check.
    ''' </summary>
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    ''' <summary>
    ''' Filled once at load; the handlers read Rows(0) columns Permis02 (add) and Permis04 (delete)
    ''' from it.
    ''' </summary>
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    ''' <summary>
    ''' One drag flag and offset pair shared by PictureBox1, NsLabel1 and SolarBarraMenu, so any of
    ''' them can move the borderless form.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

#Region "Mover o form"

    'Mover Form By PictureBox1 Only-------------
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            ' Keeps the grab offset constant: with Left 100 and the cursor pressed at X 130,
            ' mousex is 30; moving the cursor to X 200 sets Left to 170.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True 'sets drag to true
        ' Records where inside the form the cursor grabbed it, in screen coordinates, for the
        ' MouseMove handlers to subtract.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    '-------------------------------------------
    'Mover Form By Label1 Only------------------
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True 'sets drag to true
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    '-------------------------------------------
    'Mover Form By SolarBarraMenu Only------------------
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
        SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
        SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
        SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    '-------------------------------------------
#End Region

    ''' <summary>
    ''' Shows the "no data" label only while the result list is empty; Relaciona calls it after
    ''' every search.
    ''' </summary>
    Private Sub VerificaDados()
        If Me.lstResultado.Items.Count = 0 Then
            Me.lblMensagem.Visible = True
        Else
            Me.lblMensagem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' With Limpar False, only the buttons, their Tag flags, the option and the tab page are reset,
    ''' and the text boxes and check boxes keep their values.
    ''' </summary>
    Public Sub LimparControles(Optional ByVal Limpar As Boolean = False, Optional ByVal pagina As Integer = 0)

        If Limpar = True Then
            ' Only direct children of pnCadastros are cleared; controls nested in containers
            ' inside the panel are not visited.
            For Each ctl As Control In Me.pnCadastros.Controls
                If TypeOf ctl Is SolarTextBox_ Then
                    Dim txt As SolarTextBox_ = CType(ctl, SolarTextBox_)
                    If Limpar Then txt.Text = ""
                End If
            Next
            For Each ctl As Control In Me.pnCadastros.Controls
                If TypeOf ctl Is CheckBox Then
                    Dim txt As CheckBox = CType(ctl, CheckBox)
                    If Limpar Then txt.Checked = False
                End If
            Next
        End If

        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.Enabled = True
        Me.btnPesquisar.Enabled = True
        Me.btnExcluir.Enabled = False
        Me.optCANP.Checked = True
        ' "nao" on btnNovo means the next click enters new-record mode, and "sim" means the next
        ' click saves.
        Me.btnNovo.Tag = "nao"
        Me.btnPesquisar.Tag = "nao"
        Me.btnExcluir.Tag = "nao"
        ' pagina 0 is the search tab and 1 the edit tab, matching the indexes used elsewhere on
        ' tabNCM.
        Me.tabNCM.SelectedIndex = pagina

    End Sub

    Public Function ChecarPermissaoUsuarioModulo() As DataTable

        ' Reset first so that a failed lookup leaves both the field and the return value as
        ' Nothing instead of an older table.
        permissaoUsuario = Nothing

        Try

            Try

                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
                ' The module name "PRODUTOS" is passed as a literal and the permission rows come
                ' back as a DataTable.
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "PRODUTOS", 0)

            Catch ex As ObterPermissaoUsuarioAoModuloExceptions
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
    ''' Loads one record by code into the edit tab. saltar False makes it return at once; the Click
    ''' and KeyUp handlers pass False, so only double-click and Enter actually load a record.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer, Optional ByVal saltar As Boolean = True)

        If saltar = False Then Exit Sub

        If Me.lstResultado.Items.Count > 0 Then

            ' linha comes from CInt of the list prefix, so only a negative or zero code is
            ' rejected here; zero falls through to the "select a record" message.
            If Val(linha) < 0 Then Exit Sub

            Dim _lin As Integer = linha


            If Val(_lin) > 0 Then

                Try
                    Me._ObterRelacaoANP = New ObterRelacaoANPBo
                    Dim _dt As New DataTable

                    ' The code is passed as text without leading zeros, for example 42 becomes
                    ' "42" as the CANP filter, with the NANP filter empty.
                    _dt = Me._ObterRelacaoANP.ObterRelacaoANP(CStr(_lin), "")

                    If _dt.Rows.Count > 0 Then
                        Me.btnPesquisar.Tag = "sim"
                        Me.btnNovo.Enabled = False
                        Me.btnNovo.Tag = "nao"
                        Me.btnExcluir.Enabled = True
                        Me.pnCadastros.Enabled = True

                        Me.txtCANP.Text = _dt.Rows(0).Item("CANP").ToString.Trim
                        Me.txtNANP.Text = _dt.Rows(0).Item("NANP").ToString.Trim

                        ' Focus is moved later by tm2 rather than directly here, so it is set
                        ' after the tab switch below has taken effect.
                        If pnCadastros.Enabled = True Then tm2.Enabled = True
                        Me.tabNCM.SelectedIndex = 1
                    Else
                        ' An empty result is turned into the same exception as a lookup failure,
                        ' so the user sees one error message for both cases.
                        Throw New ObterRelacaoANPExceptions("Não encontramos dados para sua solicitação !!!")
                    End If

                Catch ex As ObterRelacaoANPExceptions
                    frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do ANP selecionado.", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try

            Else
                frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the result list from the search box. Only the filter for the checked option (CANP
    ''' or NANP) gets the text and the other stays empty, so an empty box passes two empty filters,
    ''' which is how Load and a cleared search list every record.
    ''' </summary>
    Public Sub Relaciona()

        Me.lstResultado.Items.Clear()

        Try

            Dim _relacao As DataTable

            Try
                Dim _canp As String = ""
                Dim _nanp As String = ""

                If Me.optCANP.Checked Then _canp = Me.txtParametro.Text.Trim
                If Me.optNANP.Checked Then _nanp = Me.txtParametro.Text.Trim

                Me._ObterRelacaoANP = New Cadastro.BLL.ObterRelacaoANPBo

                _relacao = New DataTable
                _relacao = Me._ObterRelacaoANP.ObterRelacaoANP(_canp, _nanp)

                ' A null table is turned into an exception; it ends up in the outer catch and its
                ' message is shown.
                If _relacao Is Nothing Then Throw New ObterRelacaoANPExceptions()
                For Each r As DataRow In _relacao.Rows
                    ' Each line is the ZeroFill(9) code, a space and the description; the list
                    ' handlers rely on the first nine characters being the code.
                    Dim itemLista As String = String.Format("{0} {1}", r("CANP").ToString().ZeroFill(9), r("NANP").ToString())
                    Me.lstResultado.Items.Add(itemLista)
                Next

            Catch ex As ObterRelacaoNCMExceptions
                VerificaDados()
            Finally
                ' Runs on success or failure so the empty-list label always matches the list after
                ' a search.
                VerificaDados()
            End Try

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de ANP's.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Validates the edit panel, inserts the record through AdicionarANPBo and writes a log line.
    ''' retorno ends True only when the insert reported success and the logging that follows did not
    ''' throw.
    ''' </summary>
    Public Function GravarDados()
        retorno = False
        Try
            Try

                For Each ctl As Control In Me.pnCadastros.Controls
                    If TypeOf ctl Is SolarTextBox_ Then
                        Dim txt As SolarTextBox_ = CType(ctl, SolarTextBox_)
                        If txt.MEUObrigatorio = SolarTextBox_.Obrigatorio.Não Then
                            If txt.Text.Trim = "" Then
                                Throw New AdicionarANPExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                            End If
                        End If
                    End If
                Next

                If txtCANP.Text.Trim <> "" Then
                    ' A non-empty code shorter than nine characters is rejected, for example
                    ' "12345" with five characters; an empty code is not caught by this test.
                    If txtCANP.Text.Trim.Length < 9 Then
                        Throw New AdicionarANPExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                    End If
                End If

                Me._IncluirANP = New AdicionarANPBo()
                retorno = Me._IncluirANP.AdicionarANP(txtCANP.Text.Trim, txtNANP.Text.Trim)

                ' A False result from the business object is turned into an exception, so the
                ' caller sees retorno False plus a message.
                If retorno = False Then
                    Throw New AdicionarANPExceptions("Não conseguimos completar a operação !!!.")
                End If

                _log = New Key.LOG.KeyLog
                ' The log header joins the user code, user name and the short date (format 2) run
                ' through PreparaStringNFe.
                Dim _CAB As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString, True, True)
                msgLog = "Incluiu novo ANP " & txtCANP.Text.Trim & "--" & txtNANP.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                ' Log files go under the LOG folder of _pathApp, so _pathApp must be set before
                ' saving.
                _log.Log(_pathApp & "\LOG\", msgLog, _CAB)
                _log = Nothing

                GC.Collect()

            Catch ex As AdicionarNCMExceptions
                frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _IncluirANP = Nothing
            GC.Collect()
        End Try

        Return retorno

    End Function

    ''' <summary>
    ''' Deletes the record whose code is in txtCANP and logs it; retorno is set the same way as in
    ''' GravarDados.
    ''' </summary>
    Public Function ExcluirRegistro()

        retorno = False
        Try
            Try

                Dim _canp As String = ""

                ' Val turns the text into a number and the assignment turns it back into a string,
                ' so "000000042" becomes "42", and text that does not start with a digit becomes
                ' "0".
                _canp = Val(txtCANP.Text.Trim)

                ' A zero code means no loaded record, so the delete is refused before the business
                ' object is called.
                If Val(_canp) = 0 Then
                    Throw New ExcluirAPNExceptions("Você precisa selecionar antes um ANP CADASTRADO para prosserguir !!!.")
                End If

                Me._ExcluirANP = New ExcluirANPBo()
                retorno = Me._ExcluirANP.ExcluirANP(_canp)

                If retorno = False Then
                    Throw New ExcluirAPNExceptions("Não conseguimos completar a operação !!!.")
                End If

                _log = New Key.LOG.KeyLog
                Dim _CAB As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString, True, True)
                ' The log line holds both the numeric code and the raw text box value, for example
                ' "42--000000042--description".
                msgLog = "Excluiu ANP " & _canp & "--" & txtCANP.Text.Trim & "--" & txtNANP.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, _CAB)
                _log = Nothing

                GC.Collect()

            Catch ex As ExcluirAPNExceptions
                frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try


        Return retorno

    End Function

#Region "Sub/Function"

#End Region

#Region "Eventos"

    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        ' Down arrow moves from the search box into the list, and Enter opens the selected line as
        ' a double-click would.
        If e.KeyCode = Keys.Down Then ' Se apertou seta para baixo joga o foco para o listresultado
            Me.lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            ' The handler ignores its sender and event arguments, so passing Nothing is enough to
            ' reuse it.
            lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick

        If Me.lstResultado.Items.Count = 0 Then Exit Sub
        If lstResultado.Text.ToString = "" Then Exit Sub
        ' The first nine characters are the code prefix written by Relaciona; CInt on them then
        ' gives the code as a number.
        Dim _linha As String = ExtencaoSolar.Left(lstResultado.Text.ToString, 9)
        ObterDadosLinhaSelecionada(CInt(_linha))
    End Sub

    Private Sub lstResultado_Click(sender As Object, e As EventArgs) Handles lstResultado.Click

        If Me.lstResultado.Items.Count = 0 Then Exit Sub
        If lstResultado.Text.ToString = "" Then Exit Sub
        Dim _linha As String = ExtencaoSolar.Left(lstResultado.Text.ToString, 9)

        ObterDadosLinhaSelecionada(CInt(_linha), False)

    End Sub

    Private Sub lstResultado_KeyUp(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyUp

        If Me.lstResultado.Items.Count = 0 Then Exit Sub
        If lstResultado.Text.ToString = "" Then Exit Sub
        Dim _linha As String = ExtencaoSolar.Left(lstResultado.Text.ToString, 9)

        ObterDadosLinhaSelecionada(CInt(_linha), False)

    End Sub

    Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown

        If e.KeyCode = Keys.Enter Then 'Enter
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            ' Up arrow on the first line goes back to the search box with its text selected for
            ' retyping.
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If

    End Sub

    Private Sub frmNCM_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Turns off the cross-thread access check for all Windows Forms controls in the process,
        ' not only for this form.
        Control.CheckForIllegalCrossThreadCalls = False

        LimparControles(True, 0)


        Me.lblUsuario.Text &= Me.usuario.NUsuario.ToString
        Try
            Dim theVersion As Version =
                My.Application.Info.Version
            ' The company part is read in the Try so that any exception from reading the logged
            ' company falls back to a label with only the version.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString() & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            theVersion = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString()
        End Try

        ' Must run before the user can press Novo or Excluir, since those handlers index
        ' permissaoUsuario.Rows(0).
        ChecarPermissaoUsuarioModulo()
        Me.tabNCM.SelectedIndex = 0
        ' Called with an empty search box, so the list starts with every record.
        Relaciona()

        fade_in()
        tm1.Enabled = True


    End Sub

    ''' <summary>
    ''' One-shot timer: it disables itself first, then focuses the search box only if the search tab
    ''' is still the one shown.
    ''' </summary>
    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        If tabNCM.SelectedIndex = 0 Then
            Me.txtParametro.Focus()
        End If
    End Sub

    Private Sub tm2_Tick(sender As Object, e As EventArgs) Handles tm2.Tick
        tm2.Enabled = False
        Me.txtCANP.Focus()
    End Sub

    ''' <summary>
    ''' Sets opacity to 0, 0.5 and 1.0 with a refresh and a 2 ms pause each; c reaches 1.5, which
    ''' ends the loop.
    ''' </summary>
    Public Sub fade_in()

        Dim c As Double = 0

        Do
            Me.Opacity = c
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            c += 0.5
        Loop While c <= 1.1

    End Sub

    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged

        Try

            Dim dados As Integer = 0
            ' The minimum search length is the Dados value of the configuration row whose CHAVE is
            ' 61; with no such row, dados stays 0 and every keystroke searches.
            Dim filtro As String = "CHAVE = 61"

            Dim dv As DataView = New DataView(dtConfigGeral)
            dv.RowFilter = filtro

            If dv.Count > 0 Then dados = dv.Item(0).Row("Dados").ToString

            ' For example, with dados 3, typing "ab" does not search, "abc" does, and clearing the
            ' box searches again to list every record.
            If Me.txtParametro.Text.Trim.Length >= dados OrElse Me.txtParametro.Text.Trim.Length = 0 Then
                Me.Relaciona()
            End If

            If Me.lstResultado.Items.Count > 0 Then
                ' Selecting the first line lets Enter or the Down arrow act on the top result
                ' straight away.
                Me.lstResultado.SetSelected(0, True)
            End If

        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & CStr(Me.txtParametro.Text.Trim) & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    Private Sub optCANP_Click(sender As Object, e As EventArgs) Handles optCANP.Click

        Me.txtParametro.SelectAll()
        Me.txtParametro.Focus()

    End Sub

    Private Sub optNANP_Click(sender As Object, e As EventArgs) Handles optNANP.Click

        Me.txtParametro.SelectAll()
        Me.txtParametro.Focus()

    End Sub

    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click

        Try
            Const msg As String = "Aguarde preparando pesquisa...!"
            ' The wait window is closed in Finally, so it does not stay open whether or not the
            ' search throws.
            Wait.BLL.Wait.Show(msg)
            LimparControles(True, 0)
            ' The edit panel stays disabled until a record is loaded or Novo is pressed.
            Me.pnCadastros.Enabled = False
            Me.Relaciona()
            Me.btnPesquisar.Tag = "sim"

            Me.tabNCM.SelectedIndex = 0
            Me.tm1.Enabled = True
            Me.txtParametro.SelectAll()

            Me.optCANP.Checked = True
        Catch ex As System.Exception
            Wait.BLL.Wait.Close()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click

        ' Permis04 is the delete right; a False value stops here before any confirmation is shown.
        If CBool(Me.permissaoUsuario.Rows(0).Item("Permis04")) = False Then

            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        Else
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            ' Only an explicit No cancels; any other result from the confirmation goes on to
            ' delete.
            Select Case frmModalGlobal.DialogResult

                Case Windows.Forms.DialogResult.No
                    Me.btnExcluir.Tag = "nao"
                    Me.Select()
                    Exit Sub
                Case Else

            End Select


            Me.btnExcluir.Tag = "sim"

            If Me.btnExcluir.Tag = "sim" Then
                ExcluirRegistro()
                ' Reads the field set by ExcluirRegistro; on success the screen returns to a
                ' cleared search tab listing all records.
                If retorno Then
                    LimparControles(True, 0)
                    Relaciona()
                    txtParametro.Text = ""
                    Me.tabNCM.SelectedIndex = 0
                    Me.pnCadastros.Enabled = False
                End If
            End If
        End If


    End Sub

    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click

        ' Permis02 is the add right and is checked on both clicks, opening new-record mode and
        ' saving.
        If CBool(Me.permissaoUsuario.Rows(0).Item("Permis02")) = False Then

            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        Else
            ' The Tag flag turns one button into a two-step action: the first click clears the
            ' form and shows the edit tab with the text "Salvar", the second click saves.
            If Me.btnNovo.Tag = "nao" Then
                LimparControles(True, 1)
                Me.btnNovo.Tag = "sim"

                Me.pnCadastros.Enabled = True
                tm2.Enabled = True
                Me.btnNovo.Text = "&Salvar"
            ElseIf Me.btnNovo.Tag = "sim" Then
                GravarDados()
                ' After a failed save the form keeps the typed values and the "sim" tag, so the
                ' user can correct them and click again.
                If retorno Then
                    LimparControles(True, 0)
                    Me.pnCadastros.Enabled = False
                End If
            End If
        End If

    End Sub

    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click
        LimparControles(True, 0)
        Me.pnCadastros.Enabled = False
        Me.btnNovo.Focus()
    End Sub


    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        WindowState = FormWindowState.Minimized
    End Sub

    Private Sub lstResultado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstResultado.SelectedIndexChanged

    End Sub

    Private Sub txtNANP_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNANP.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter in the description field moves focus to btnNovo, which shows "Salvar" while a
            ' new record is being entered.
            Me.txtNANP.MEUPassaFoco = True
            Me.txtNANP.PassaFoco = Me.btnNovo
            btnNovo.Focus()
        End If
    End Sub

#End Region

End Class
