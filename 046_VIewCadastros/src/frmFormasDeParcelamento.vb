' A Windows Forms screen for maintaining installment-payment records, with a search tab and an
' edit tab. Typing in the search box fills a list, and picking an entry loads that record into the
' edit panel. The Novo, Editar and Excluir buttons then call the business objects to add, change
' or delete the record, and each success is written to a log. Which save operation runs is decided
' by the string Tags on btnNovo and btnEditar. The shared field retorno carries the outcome of
' GravarDados and ExcluirRegistro back to the button handlers. Per-user permissions are loaded
' once on Load and checked before every write.
Imports Solar
Imports Key.LOG
Imports Cadastro.BLL
Imports Key.BLL
Imports Solar.Core
Imports System.Resources
Imports System.Reflection
Imports Extencoes_Solar.Solar.Extencao

Public Class frmFormasDeParcelamento

    ''' <summary>
    ''' Single holder for every message box the form shows; it is replaced before each ShowDialog,
    ''' and btnExcluir_Click reads its DialogResult after the dialog closes.
    ''' </summary>
    Dim frmModalGlobal As Form = New Form
    Public Shared _looOut As Boolean
    Dim msgLog As String = String.Empty
    ''' <summary>
    ''' Result of the last GravarDados or ExcluirRegistro call. The button handlers read this field
    ''' rather than the function's return value, so each function resets it to False first.
    ''' </summary>
    Dim retorno As Boolean
    Dim _log As KeyLog
    Dim _FornaDePagamento As ObterFormasDeParcelamentoBo
    Dim _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Dim _ExcluirFormaDeParcelamento As EcluirFormaDeParcelamentoBo
    Dim _IncluirFormaDeParcelamento As AdicionarFormaDeParcelamentoBo
    Dim _AlterarFormaDeParcelamento As AlterarFormaDeParcelamentoBo

    ''' <summary>
    ''' These public fields must be set by the opening code before the form loads. Load and the
    ''' logging code read usuario, DadosEmpresaLogada, _pathApp and dtConfigGeral directly.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    ''' <summary>
    ''' Drag state shared by the picture box, label and menu bar handlers, so the borderless window
    ''' can be moved by any of them.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

#Region "Controles do Form"
    Private Sub PictureBox1_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False

    End Sub

    Private Sub PictureBox1_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' Stores the cursor's offset from the form's corner. For example, a cursor at X 500 over a
        ' form at Left 300 gives mousex 200. Moving the cursor to 520 then puts Left at 320, so
        ' the form follows without jumping.
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub


    Private Sub NsLabel1_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False

    End Sub

    Private Sub NsLabel1_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If

    End Sub

    Private Sub NsLabel1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False

    End Sub

    Private Sub SolarPanel1_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top


    End Sub

#End Region

#Region "Funções e Rotinas"

    ''' <summary>
    ''' Validates the edit panel and then inserts or updates the record. Btn tags "nao"/"sim" for
    ''' Editar/Novo mean insert, and "sim"/"nao" mean update. With any other combination neither
    ''' operation runs and the function returns False without a message. Errors are shown in a
    ''' message box, not rethrown.
    ''' </summary>
    Public Function GravarDados()

        retorno = False

        Try


            ' Every SolarTextBox_ directly inside pnCadastros that is flagged as mandatory must
            ' hold non-blank text; the first empty one stops the save.
            For Each ctrl As Windows.Forms.Control In pnCadastros.Controls
                If TypeOf (ctrl) Is SolarTextBox_ Then
                    Dim ctrlTxtBox As SolarTextBox_ = ctrl

                    If ctrlTxtBox.MEUObrigatorio = True AndAlso ctrlTxtBox.Text.Trim = "" Then
                        Throw New AdicionarCentroDeCustoExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                    End If
                End If
            Next

            ' The alias must be at least 7 characters after trimming; the sample in the message,
            ' "02,00,0", is exactly 7.
            If txtAlias.Text.Trim.Length < 7 Then Throw New AdicionarCentroDeCustoExceptions("O Comprimento deste campo é de no mínimo 7 caracteres !.." & vbCrLf & "Ex : 02,00,0")
            Dim _IdFormaP As Integer = 0

            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                _IncluirFormaDeParcelamento = New AdicionarFormaDeParcelamentoBo
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                _AlterarFormaDeParcelamento = New AlterarFormaDeParcelamentoBo
                ' The label always ends in the five-digit zero-padded code, e.g. "Forma de
                ' Parcelamento Código :00042", so the last five characters give 42. The 00000 set
                ' by LimparControles yields 0 and is rejected.
                _IdFormaP = Microsoft.VisualBasic.Right(lblIDFormaDeParcelamento.Text.Trim, 5)
                If Val(_IdFormaP) = 0 Then Throw New AlterarFormaDeParcelamentoExceptions("Você precisa selecionar antes uma Forma de Pagamento CADASTRADA para prosserguir !!!.")
            End If

            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                retorno = _IncluirFormaDeParcelamento.AdicionarFormaDeParcelamento(txtValor.Text.Trim, txtAlias.Text.Trim, txtDados.Text.Trim)
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                ' The fourth argument is False when the combo reads "SIM" and True otherwise. This
                ' matches how ObterDadosLinhaSelecionada maps the Desab column back onto the
                ' combo.
                retorno = _AlterarFormaDeParcelamento.AlterarFormaDeParcelamento(txtValor.Text.Trim, txtAlias.Text.Trim, txtDados.Text.Trim, IIf(cboAtivo.Text.Trim = "SIM", False, True), _IdFormaP)
            End If

            If Not retorno Then
                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                    Throw New AdicionarFormaDeParcelamentoExceptions("Não conseguimos completar a operação !!!.")
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                    Throw New AlterarFormaDeParcelamentoExceptions("Não conseguimos completar a operação !!!.")
                End If

            Else

                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                    _log = New KeyLog
                    ' Third argument to KeyLog.Log: user code, user name and today's short date
                    ' run through PreparaStringNFe, joined by dashes.
                    Dim dataHoje As String = CStr(usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True))
                    ' The log line is pipe-separated: action with description and value, then
                    ' application user, then Windows user, then the full timestamp.
                    msgLog = "Incluiu nova Forma de Parcelamento " + txtDados.Text.Trim + "--" + txtValor.Text.Trim + "|" + CStr(usuario.CUsuario) & "-" & usuario.NUsuario + "|" + _
                        Environment.UserName + "|" + FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, dataHoje)
                    _log = Nothing
                    GC.Collect()
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                    _log = New KeyLog
                    Dim dataHoje As String = CStr(usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True))
                    msgLog = "Alterou Forma de Parcelamento " + CStr(_IdFormaP) + "-" + txtDados.Text.Trim + "--" + txtValor.Text.Trim + "|" + CStr(usuario.CUsuario) & "-" & usuario.NUsuario + "|" + _
                        Environment.UserName + "|" + FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, dataHoje)
                    _log = Nothing
                    GC.Collect()
                End If

            End If

        Catch ex As AdicionarFormaDeParcelamentoExceptions
            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As AlterarFormaDeParcelamentoExceptions
            frmModalGlobal = New MetroMessageBox("Tem que ter iniciado antes uma pesquisa.", ex.Message, 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Only the business object for the mode that ran is released, since only that one was
            ' created.
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                _IncluirFormaDeParcelamento = Nothing
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                _AlterarFormaDeParcelamento = Nothing
            End If
            GC.Collect()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Deletes the record whose code is in the ID label, logs the deletion and leaves the outcome
    ''' in retorno. A zero code or a False result from the business object is reported as missing
    ''' information.
    ''' </summary>
    Public Function ExcluirRegistro()

        retorno = False

        Try

            Dim _Codigo As Integer = 0

            ' Same extraction as in GravarDados: the last five characters of the label hold the
            ' zero-padded code.
            _Codigo = Microsoft.VisualBasic.Right(lblIDFormaDeParcelamento.Text.Trim, 5)
            If Val(_Codigo) = 0 Then Throw New ExcluirFormaDeParcelamentoExceptions("Você precisa selecionar antes uma Forma de Parcelamento CADASTRADA para prosserguir !!!.")

            _ExcluirFormaDeParcelamento = New EcluirFormaDeParcelamentoBo
            retorno = _ExcluirFormaDeParcelamento.ExcluirFormaDeParcelamento(_Codigo)

            If Not retorno Then Throw New ExcluirFormaDeParcelamentoExceptions("Não conseguimos completar a operação !!!.")


            _log = New KeyLog
            Dim dataHoje As String = CStr(usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True))
            msgLog = "Excluiu Forma de Parcelamento " + CStr(_Codigo) + "-" + txtDados.Text.Trim + "|" + CStr(usuario.CUsuario) & "-" & usuario.NUsuario + "|" + _
                Environment.UserName + "|" + FormatDateTime(Date.Now(), DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, dataHoje)
            _log = Nothing
            GC.Collect()

        Catch ex As ExcluirFormaDeParcelamentoExceptions
            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Returns the form to its idle state. It optionally blanks the panel's text boxes, resets the
    ''' code label to 00000, restores the button captions and enablement and sets all four tags to
    ''' "nao". The tab given by pagina is selected. After this, save and delete are refused until a
    ''' record is loaded or Novo is pressed.
    ''' </summary>
    Public Sub LimparControles(Optional Limpar As Boolean = False, Optional pagina As Integer = 0)
        If Limpar Then

            For Each ctrl As Windows.Forms.Control In pnCadastros.Controls
                If TypeOf (ctrl) Is SolarTextBox_ Then
                    Dim ctrlTxtBox As SolarTextBox_ = ctrl

                    If Limpar Then ctrlTxtBox.Text = ""
                End If
            Next
        End If

        lblIDFormaDeParcelamento.Text = "Forma de Parcelamento Código :00000"
        cboAtivo.Text = "SIM"


        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"

        btnNovo.Enabled = True
        btnEditar.Enabled = False
        btnPesquisar.Enabled = True
        btnExcluir.Enabled = False

        optDados.Checked = True

        btnNovo.Tag = "nao"
        btnEditar.Tag = "nao"
        btnPesquisar.Tag = "nao"
        btnExcluir.Tag = "nao"

        tabFPG.SelectedIndex = pagina

    End Sub

    ''' <summary>
    ''' Loads the current user's permission row for the "CONFIG" module into permissaoUsuario. On
    ''' any failure the field stays Nothing after the message is shown. btnNovo, btnEditar and
    ''' btnExcluir read Rows(0) of this table.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            Try
                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "CONFIG", 0)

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
    ''' Despite its name, linha is the record code read from the list, not a row index. Negative
    ''' values return silently. Zero shows a "nothing selected" message. A positive code loads that
    ''' record and switches the form into edit mode.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer)


        If lstResultado.Items.Count > 0 Then
            If Val(linha) < 0 Then
                Exit Sub
            Else
                Dim Id As Integer = linha

                If Val(Id) > 0 Then

                    Try

                        _FornaDePagamento = New ObterFormasDeParcelamentoBo
                        ' This local shadows the Boolean field retorno, so loading a record does
                        ' not change the outcome seen by the save and delete handlers.
                        Dim retorno As DataTable = New DataTable

                        retorno = _FornaDePagamento.ObterFormasDeParcelamento(Id, "", "")

                        If retorno.Rows.Count > 0 Then

                            ' Setting btnEditar.Tag to "sim" and btnNovo.Tag to "nao" selects the
                            ' update path in GravarDados. Because the caption also becomes
                            ' "&Salvar", the next Editar click saves straight away.
                            btnPesquisar.Tag = "sim"
                            btnNovo.Enabled = False
                            btnEditar.Enabled = True
                            btnEditar.Tag = "sim"
                            btnNovo.Tag = "nao"
                            btnExcluir.Enabled = True
                            pnCadastros.Enabled = True
                            btnEditar.Text = "&Salvar"

                            lblIDFormaDeParcelamento.Text =
                                "Forma de Parcelamento Código :" + retorno.Rows(0)("Id").ToString.Trim.PadLeft(5, "0")

                            txtDados.Text = retorno.Rows(0)("Dados").ToString.Trim
                            txtValor.Text = retorno.Rows(0)("Valor").ToString.Trim
                            txtAlias.Text = retorno.Rows(0)("Alias").ToString.Trim

                            ' Desab is read as text and converted with CBool. False shows "SIM"
                            ' (active) and True shows "NÃO".
                            If Not CBool(retorno.Rows(0)("Desab").ToString) Then
                                cboAtivo.Text = "SIM"
                            Else
                                cboAtivo.Text = "NÃO"
                            End If

                            ' tm2 fires once and moves focus to txtDados after the tab switch
                            ' below has taken effect.
                            If pnCadastros.Enabled Then tm2.Enabled = True
                            tabFPG.SelectedIndex = 1

                        Else
                            Throw New ObterFormasDeParcelamentoExceptions("Não encontramos dados para sua solicitação !!!")
                        End If

                    Catch ex As ObterFormasDeParcelamentoExceptions
                        frmModalGlobal = New MetroMessageBox("Erro na tentativa de buscar informações do cadastro da Forma de Parcelamento selecionada.", "Erro na tentativa de buscar informações do cadastro da Forma de Parcelamento selecionada.", 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                Else

                    frmModalGlobal = New MetroMessageBox("Pelo menos um registro deve ser selecionado.", "Não existem registros selecionado para sua busca.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Refills lstResultado from the search box. The checked option decides whether the text is
    ''' sent as description, numeric code or value; the other two parameters stay empty or zero.
    ''' VerificaDados runs in both the catch and the finally, so the "no results" label is always
    ''' refreshed.
    ''' </summary>
    Public Sub Relaciona()


        lstResultado.Items.Clear()
        Try
            Try
                Dim parametro As String = ""
                Dim _id As Integer = 0
                Dim valor As String = ""

                If optDados.Checked = True Then parametro = txtParametro.Text.Trim
                ' Val turns non-numeric text into 0, so a code search on letters sends id 0.
                If optID.Checked = True Then _id = Val(txtParametro.Text.Trim)
                If optValor.Checked = True Then valor = txtParametro.Text.Trim

                _FornaDePagamento = New ObterFormasDeParcelamentoBo

                Dim retorno As DataTable = New DataTable


                retorno = _FornaDePagamento.ObterFormasDeParcelamento(_id, parametro, valor)

                If retorno Is Nothing Then Throw New ObterFormasDeParcelamentoExceptions

                For Each reg As DataRow In retorno.Rows
                    ' Each entry is formatted as a five-character zero-filled code, " - ", then
                    ' the description aligned to 60. lstResultado_DoubleClick relies on this and
                    ' reads the code back from the first five characters.
                    Dim cod As String = String.Format("{0} - {1} ", ExtencaoSolar.ZeroFill(reg("ID").ToString, 5), ExtencaoSolar.AlinT(reg("Dados").ToString, 60))

                    lstResultado.Items.Add(cod)
                Next


            Catch ex As ObterFormasDeParcelamentoExceptions
                VerificaDados()
            Finally
                VerificaDados()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de Formas de Pagamentos", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Shows lblMensagem only when the result list is empty.
    ''' </summary>
    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

#End Region

#Region "ORIGEM"


    Private Sub txtParametro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown

        ' Down moves into the result list and Enter opens the list's current entry, so a search
        ' can be completed from the keyboard.
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub lstResultado_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim = "" Then Exit Sub

            ' Takes the first five characters of the selected entry, e.g. "00042 - ..." becomes
            ' 42, and loads that record.
            Dim _Cod As Integer = ExtencaoSolar.Left(lstResultado.Text.ToString, 5)
            ObterDadosLinhaSelecionada(_Cod)
        End If
    End Sub

    Private Sub lstResultado_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then lstResultado_DoubleClick(Nothing, Nothing)

        ElseIf e.KeyCode = Keys.Up Then
            ' Up on the first entry returns focus to the search box with its text selected, so
            ' typing replaces it.
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Order matters here. Permissions are loaded before any button can be used. The user name is
    ''' appended to the label's design-time text. The version label falls back to the bare assembly
    ''' version if the company data cannot be read. The window fades in, and then the list is
    ''' filled.
    ''' </summary>
    Private Sub frmConsultaLocais_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ChecarPermissaoUsuarioModulo()
        VerificaDados()

        tm1.Enabled = True
        tabFPG.SelectedIndex = 0

        With lblUsuario
            .Text &= usuario.NUsuario.ToString
        End With


        Try
            Dim rV As Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            rV = Nothing

        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Try

        fade_in()
        Relaciona()

        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' Steps opacity through 0, 0.5 and 1.0, pausing 2 ms each. The next value, 1.5, exceeds 1.1
    ''' and ends the loop, leaving the form fully opaque.
    ''' </summary>
    Public Sub fade_in()
        Dim Canto As Double = 0.0

        Do
            Me.Opacity = Canto
            Me.Refresh()
            System.Threading.Thread.Sleep(2)

            Canto = Canto + 0.5

        Loop While Canto <= 1.1
    End Sub

    Private Sub txtParametro_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtParametro.TextChanged
        Try
            Dim Tamanho As Integer = 0

            ' The minimum search length comes from the Dados column of the dtConfigGeral row
            ' matching this filter. If no row matches, Tamanho stays 0 and every keystroke
            ' searches.
            Dim Chave As String = "CHAVE = 61"
            Dim leOperacao As DataView = New DataView(dtConfigGeral)

            leOperacao.RowFilter = Chave
            If leOperacao.Count > 0 Then
                Tamanho = leOperacao.Item(0).Row("Dados").ToString
            End If

            ' Searches once the trimmed text reaches the minimum length, or when the box is
            ' emptied. With Tamanho 3, "ab" does not search but "abc" does.
            If txtParametro.Text.Trim.Length >= Tamanho OrElse txtParametro.Text.Trim.Length = 0 Then Relaciona()

            ' Pre-selects the first result so Enter or Down in the search box has an entry to act
            ' on.
            If lstResultado.Items.Count > 0 Then lstResultado.SetSelected(0, True)
        Catch ex As ObterFormasDeParcelamentoExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro.Text.Trim &
                                                 vbCrLf & "Se o problema persistir." &
                                                 vbCrLf & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub


    ''' <summary>
    ''' Each search-mode option selects and focuses the search text, so the next keystroke replaces
    ''' the old criterion.
    ''' </summary>
    Private Sub optValor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optValor.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optCodigo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optID.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optNomeLocal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDados.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    ''' <summary>
    ''' Clears the panel and lists records with the current search text. The Wait window is closed
    ''' in the finally, so it disappears even if a step fails; any exception is swallowed.
    ''' </summary>
    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        Try
            Wait.BLL.Wait.Show("Aguarde preparando pesquisa...!")
            LimparControles(True)
            pnCadastros.Enabled = False
            Relaciona()
            btnPesquisar.Tag = "sim"
            tabFPG.SelectedIndex = 0
            tm1.Enabled = True
            txtParametro.SelectAll()
            optDados.Checked = True
        Catch ex As Exception
            Wait.BLL.Wait.Close()
        Finally
            Wait.BLL.Wait.Close()
        End Try


    End Sub

    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        LimparControles(True)
        pnCadastros.Enabled = False
        btnNovo.Focus()
    End Sub

    ''' <summary>
    ''' One-shot timer: it disables itself and then gives focus to the search box, after Load or a
    ''' search has finished.
    ''' </summary>
    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtParametro.Focus()
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        Dim dr As DialogResult
        ' Deletion requires Permis04 to be true in the permission row loaded on Load.
        If Not CBool(permissaoUsuario.Rows(0)("Permis04")) Then

            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub

        End If
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        dr = frmModalGlobal.DialogResult

        ' Only an explicit No cancels; any other result from the confirmation box goes on to
        ' delete.
        If dr = Windows.Forms.DialogResult.No Then
            Me.Select()
            btnExcluir.Tag = "nao"
            Exit Sub
        End If

        btnExcluir.Tag = "sim"

        If btnExcluir.Tag = "sim" Then
            ExcluirRegistro()
            ' retorno is the field set by ExcluirRegistro. On success, the panel and search text
            ' are cleared and the list is reloaded so the deleted record disappears.
            If retorno Then
                LimparControles(True)
                txtParametro.Text = ""
                tabFPG.SelectedIndex = 0
                Relaciona()
                pnCadastros.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Editing requires Permis03. With tag "nao" the first click only unlocks the panel; with tag
    ''' "sim" the click saves through GravarDados. After a record is loaded the tag is already
    ''' "sim", so a single click saves.
    ''' </summary>
    Private Sub btnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditar.Click
        If Not CBool(permissaoUsuario.Rows(0)("Permis03")) Then

            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Exit Sub

        End If
        If btnEditar.Tag = "nao" Then
            btnEditar.Tag = "sim"
            txtDados.Focus()
            pnCadastros.Enabled = True
            btnEditar.Text = "&Salvar"
        ElseIf btnEditar.Tag = "sim" Then
            GravarDados()
            If retorno Then
                btnEditar.Text = "&Editar"
                LimparControles(True)
                pnCadastros.Enabled = False
            End If
        End If
    End Sub


    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        ' Creating requires Permis02. The first click clears the panel, opens tab 1 and sets
        ' btnNovo.Tag to "sim". With btnEditar.Tag left at "nao" by LimparControles, this selects
        ' the insert path. The second click saves.
        If Not CBool(permissaoUsuario.Rows(0)("Permis02")) Then

            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub

        End If
        If btnNovo.Tag = "nao" Then
            LimparControles(True, 1)
            btnNovo.Tag = "sim"
            txtDados.Focus()
            pnCadastros.Enabled = True
            tm2.Enabled = True
            btnNovo.Text = "&Salvar"
        ElseIf btnNovo.Tag = "sim" Then
            GravarDados()
            If retorno Then
                LimparControles(True)
                pnCadastros.Enabled = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' One-shot timer that focuses txtDados once the edit tab is showing.
    ''' </summary>
    Private Sub tm2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm2.Tick
        tm2.Enabled = False
        txtDados.Focus()
    End Sub

    Private Sub cboAtivo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboAtivo.KeyDown
        ' Enter in the status combo triggers the save of the active mode. Edit mode is checked
        ' first, so a loaded record is updated rather than inserted.
        If e.KeyCode = Keys.Enter Then
            If btnEditar.Tag = "sim" Then
                btnEditar_Click(Nothing, Nothing)
            ElseIf btnNovo.Tag = "sim" Then

                btnNovo_Click(Nothing, Nothing)
            End If
        End If
    End Sub


    Private Sub frmFormasDeParcelamento_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

    Private Sub txtAlias_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAlias.TextChanged

    End Sub

    ''' <summary>
    ''' Moves focus to the main field of the tab just opened. The edit tab gets focus only when its
    ''' panel is enabled.
    ''' </summary>
    Private Sub tabFPG_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles tabFPG.SelectedIndexChanged
        Select Case tabFPG.SelectedIndex
            Case 0
                txtParametro.Focus()
            Case 1
                If pnCadastros.Enabled = True Then
                    tm2.Enabled = True
                    txtDados.SelectAll()
                    txtDados.Focus()
                End If
        End Select
    End Sub

    Private Sub cboAtivo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboAtivo.SelectedIndexChanged

    End Sub

    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub txtAlias_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtAlias.KeyDown

    End Sub


#End Region

End Class
