''' <summary>
''' Maintains the list of banks for payment orders. It lists the records, loads one into the edit
''' panel, and adds, changes or deletes records through the Cadastro.BLL objects, logging each
''' successful write under the application's LOG folder. The "sim"/"nao" Tag strings on btnNovo and
''' btnEditar carry the form's mode: LimparControles resets them to "nao", btnNovo sets Novo to
''' "sim" for an insert, ObterDadosLinhaSelecionada sets Editar to "sim" for an update, and
''' GravarDados reads that pair to choose the operation. GravarDados and ExcluirRegistro report
''' through the shared retorno field, which the button handlers read after each call. The caller
''' must fill usuario and the other public fields before the form loads, because Load reads usuario
''' and loads the permission table that gates the New, Edit and Delete buttons.
''' </summary>
Public Class frmCadastroBancosOrdemPag

    ''' <summary>
    ''' Reused for every message box the form shows; each error or prompt replaces it with a new
    ''' MetroMessageBox, and btnExcluir_Click reads its DialogResult.
    ''' </summary>
    Dim frmModalGlobal As New Form
    ''' <summary>
    ''' Outcome of the last GravarDados or ExcluirRegistro call; the click handlers check this field
    ''' rather than the function's return value.
    ''' </summary>
    Dim retorno As Boolean
    ''' <summary>
    ''' Id of the record loaded by ObterDadosLinhaSelecionada, converted from the row's string
    ''' value; it stays 0 until a record is loaded.
    ''' </summary>
    Dim _clientebancoID As Integer = 0
    Private msgLog As String = String.Empty
    Dim _log As Key.LOG.KeyLog
    Dim _ObterRelacaoBancosOrdemPagamento As Cadastro.BLL.ObterRelacaoBancosOrdemPagamentoBo
    Dim _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Dim _ExcluirClienteBancoOrdemDePagamento As Cadastro.BLL.ExcluirClienteBancoOrdemDePagamentoBo
    Dim _AdicionarClienteBancoOrdemdePagamento As Cadastro.BLL.AdicionarClienteBancoOrdemdePagamentoBo
    Dim _AlterarClientebancoOrdemdePagamento As Cadastro.BLL.AlterarClientebancoOrdemdePagamentoBo

    ''' <summary>
    ''' Shared, so every instance of this form sees the same table.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    ''' <summary>
    ''' Must be set before the form loads, because Load, the permission query and every log line
    ''' dereference it.
    ''' </summary>
    Public usuario As Loguin.Entidades.Key_Usuario
    ''' <summary>
    ''' Filled by ChecarPermissaoUsuarioModulo; the columns Permis02, Permis03 and Permis04 in row 0
    ''' gate New, Edit and Delete.
    ''' </summary>
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String

    ''' <summary>
    ''' Drag state shared by the picture box, label and menu bar handlers, so the window can be
    ''' moved by dragging any of the three.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Keeps the stored offset while dragging: with an offset of (30, 10) and the cursor at (200,
    ''' 90), the form moves to (170, 80).
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner; for example, a form at (100, 50)
    ''' and a cursor at (130, 60) give an offset of (30, 10).
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag logic as the picture box handlers, applied to the label.
    ''' </summary>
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

    ''' <summary>
    ''' Same drag logic again, applied to the menu bar.
    ''' </summary>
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

    ''' <summary>
    ''' Steps the opacity through 0, 0.5 and 1.0, with a refresh and a 2 ms pause at each step; the
    ''' next value, 1.5, fails the 1.1 test and ends the loop with the form fully opaque.
    ''' </summary>
    Public Sub fade_in()
        Dim i As Double = 0
        Do
            Me.Opacity = i
            Me.Refresh()
            Threading.Thread.Sleep(2)
            i = i + 0.5
        Loop While i <= 1.1
    End Sub

    ''' <summary>
    ''' Inserts or updates depending on the Tag mode, returns the result and also stores it in
    ''' retorno; errors are shown in a message box instead of being thrown to the caller.
    ''' </summary>
    Public Function GravarDados()
        retorno = False
        Try
            Dim coID As String
            ' Any SolarTextBox_ directly in the edit panel whose MEUObrigatorio is Obrigatorio.Nao
            ' and whose trimmed text is empty stops the save before any business object is called.
            For Each ctrl As Control In Me.pnCadastros.Controls
                If TypeOf ctrl Is Solar.Core.SolarTextBox_ Then
                    Dim btx As Solar.Core.SolarTextBox_ = ctrl
                    If btx.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao AndAlso btx.Text.Trim = "" Then
                        Throw New Cadastro.BLL.AdicionarCESTExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                    End If
                End If
            Next

            coID = ""
            ' Add mode is Novo "sim" with Editar "nao", and edit mode is the reverse. With any
            ' other combination neither branch runs, nothing is saved and the function returns
            ' False without showing a message.
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                _AdicionarClienteBancoOrdemdePagamento = New Cadastro.BLL.AdicionarClienteBancoOrdemdePagamentoBo
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                _AlterarClientebancoOrdemdePagamento = New Cadastro.BLL.AlterarClientebancoOrdemdePagamentoBo
                ' The label holds "Código : " followed by the id, as set by
                ' ObterDadosLinhaSelecionada; the number is pulled back out of that text, and a
                ' value of 0 means no record was loaded.
                coID = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(lblcodigo_tbc.Text.Trim)
                If Val(coID) = 0 Then
                    Throw New Cadastro.BLL.AdicionarCESTExceptions("Você precisa selecionar antes um CÓDIGO CEST CADASTRADO para prosserguir !!!.")
                End If
            End If

            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                ' Only the trimmed description is sent; the call returns whether the insert
                ' succeeded.
                retorno = _AdicionarClienteBancoOrdemdePagamento.AdicionarClienteBancoOrdemdePagamento(txtdescricao_tbc.Text.Trim)
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                retorno = _AlterarClientebancoOrdemdePagamento.AlterarClientebancoOrdemdePagamento(coID, txtdescricao_tbc.Text.Trim)
            End If

            ' A False result is turned into an exception so that it reaches the same message box
            ' path as the validation errors.
            If retorno = False Then
                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                    Throw New Cadastro.BLL.AdicionarCESTExceptions("Não conseguimos completar a operação !!!.")
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                    Throw New Cadastro.BLL.AdicionarCESTExceptions("Não conseguimos completar a operação !!!.")
                End If
            Else
                'os dados foram gravados!.
                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                    'gerar log 
                    _log = New Key.LOG.KeyLog
                    ' The second log argument is the user code, the user name, and today's short
                    ' date passed through PreparaStringNFe.
                    Dim _DadosLog As String = CStr(usuario.CUsuario) & "-" & (usuario.NUsuario) & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                    ' Log fields are separated by "|": the action with the description, the user
                    ' code and name, the Windows user name, and the full date and time.
                    msgLog = "Incluiu novo Banco para Ordem de Pagamento " & (txtdescricao_tbc.Text.Trim) & "|" & CStr(usuario.CUsuario) & "-" & (usuario.NUsuario) & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(Me._pathApp & "\LOG\", msgLog, _DadosLog)
                    _log = Nothing
                    GC.Collect()
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                    'gerar log 
                    _log = New Key.LOG.KeyLog
                    Dim _DadosLog As String = CStr(usuario.CUsuario) & "-" & (usuario.NUsuario) & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                    ' The update message also records the id read back from the code label.
                    msgLog = "Alterou Dados de Banco para Ordem de Pagamento " & (coID) & " " & (txtdescricao_tbc.Text.Trim) & "|" & CStr(usuario.CUsuario) & "-" & (usuario.NUsuario) & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(Me._pathApp & "\LOG\", msgLog, _DadosLog)
                    _log = Nothing
                    GC.Collect()
                End If
            End If
        Catch ex As Cadastro.BLL.AdicionarNCMExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Faltam Informações!.", ex.Message, 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Cadastro.BLL.AlterarNCMExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem que ter iniciado antes uma pesquisa.", ex.Message, 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            ' Any exception not caught above is shown under the "Erro." title. retorno keeps
            ' whatever it held when the exception occurred, so a failure during logging still
            ' returns True.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Releases only the business object created for the current mode; the tags have not
            ' changed since the start of the call.
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                _AdicionarClienteBancoOrdemdePagamento = Nothing
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                _AlterarClientebancoOrdemdePagamento = Nothing
            End If
            GC.Collect()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Deletes the loaded record, logs the deletion, and leaves the result in retorno for
    ''' btnExcluir_Click.
    ''' </summary>
    Public Function ExcluirRegistro()
        retorno = False
        Try
            Dim coID As String = ""
            ' As in GravarDados, the id comes from the code label, so a record must have been
            ' loaded first.
            coID = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(lblcodigo_tbc.Text.Trim)
            If Val(coID) = 0 Then
                Throw New Cadastro.BLL.ExcluirCESTExceptions("Você precisa selecionar antes um CEST CADASTRADO para prosserguir !!!.")
            End If
            _ExcluirClienteBancoOrdemDePagamento = New Cadastro.BLL.ExcluirClienteBancoOrdemDePagamentoBo
            retorno = _ExcluirClienteBancoOrdemDePagamento.ExcluirClienteBancoOrdemDePagamento(coID)
            If retorno = False Then
                Throw New Cadastro.BLL.ExcluirCESTExceptions("Não conseguimos completar a operação !!!.")
            Else
                'gerar log 
                _log = New Key.LOG.KeyLog
                Dim _DadosLog As String = CStr(usuario.CUsuario) & "-" & (usuario.NUsuario) & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu Banco de Ordem de Pagamento " & (coID) & "--" & (txtdescricao_tbc.Text.Trim) & "|" & CStr(usuario.CUsuario) & "-" & (usuario.NUsuario) & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(Me._pathApp & "\LOG\", msgLog, _DadosLog)
                _log = Nothing
                GC.Collect()
            End If
        Catch ex As Cadastro.BLL.ExcluirCESTExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Faltam Informações!.", ex.Message, 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Reloads the whole list by calling the query with an empty string and 0. An empty result
    ''' leaves the list empty, and VerificaDados then shows lblMensagem.
    ''' </summary>
    Public Sub Relaciona()
        lstResultado.Items.Clear()
        Try
            _ObterRelacaoBancosOrdemPagamento = New Cadastro.BLL.ObterRelacaoBancosOrdemPagamentoBo
            Dim _DadosLista As New DataTable
            _DadosLista = _ObterRelacaoBancosOrdemPagamento.ObterRelacaoBancosOrdemPagamento("", 0)
            If _DadosLista Is Nothing Then
                Throw New Cadastro.BLL.ObterRelacaoANPExceptions
            End If
            If _DadosLista.Rows.Count = 0 Then
                Exit Sub
            End If
            Dim _dadosdaPessoa As DataTable = _DadosLista
            For Each dr As DataRow In _dadosdaPessoa.Rows
                ' Each entry is the id padded by ZeroFill to five characters, a hyphen, then the
                ' description; the list handlers read the first five characters back as the id, so
                ' this width and order must stay in step with them.
                Dim _dadosLinha As String = String.Format("{0}-{1}", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dr.Item("clientebancoID").ToString, 5), dr.Item("clientebancoDescricao").ToString)
                Me.lstResultado.Items.Add(_dadosLinha)
            Next
        Catch ex As Cadastro.BLL.ObterRelacaoNCMExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta de Agências / Contas Bancárias", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs even when Exit Sub leaves early on an empty result, so the empty-list label
            ' always matches the list.
            VerificaDados()
        End Try
    End Sub

    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Loads the record whose id is linha and switches the form to edit mode. With saltar False it
    ''' returns at once, so the Click and KeyUp handlers, which pass False, load nothing; only a
    ''' double-click or Enter loads a record.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer, Optional ByVal saltar As Boolean = True)
        If saltar = False Then
            Exit Sub
        End If
        If lstResultado.Items.Count > 0 Then
            If Val(linha) < 0 Then
                Exit Sub
            End If
            Dim cpID As Integer = linha
            ' An id of 0 (for example, first five characters "00000") shows the no-selection
            ' message instead of running the query.
            If Val(cpID) > 0 Then
                Try
                    _ObterRelacaoBancosOrdemPagamento = New Cadastro.BLL.ObterRelacaoBancosOrdemPagamentoBo
                    Dim _dadosdaPessoa As New DataTable
                    ' Same query as Relaciona but with the id, and only the first returned row is
                    ' used.
                    _dadosdaPessoa = _ObterRelacaoBancosOrdemPagamento.ObterRelacaoBancosOrdemPagamento("", cpID)
                    If _dadosdaPessoa.Rows.Count > 0 Then
                        _clientebancoID = _dadosdaPessoa.Rows(0).Item("clientebancoID").ToString.Trim
                        lblcodigo_tbc.Text = "Código : " & CStr(_clientebancoID)
                        Me.txtdescricao_tbc.Text = _dadosdaPessoa.Rows(0).Item("clientebancoDescricao").ToString.Trim
                        pnCadastros.Enabled = True
                        tabNCM.SelectedIndex = 1
                        Me.txtdescricao_tbc.Focus()
                        Me.txtdescricao_tbc.SelectAll()
                        ' These tags put the form in edit mode: GravarDados will update, and the
                        ' first btnEditar click saves instead of only enabling editing.
                        btnEditar.Tag = "sim"
                        btnNovo.Text = "&Novo"
                        btnEditar.Text = "&Salvar"
                        btnNovo.Enabled = False
                        btnEditar.Enabled = True
                        btnPesquisar.Enabled = False
                        btnExcluir.Enabled = True
                        btnNovo.Tag = "nao"
                        btnEditar.Tag = "sim"
                        btnPesquisar.Tag = "nao"
                        btnExcluir.Tag = "sim"
                    Else
                        Throw New Cadastro.BLL.ObterRelacaoANPExceptions("Não encontramos dados para sua solicitação !!!")
                    End If
                Catch ex As Cadastro.BLL.ObterRelacaoANPExceptions
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do Bancos para Ordem de Pagamentos selecionado.", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                frmModalGlobal = New Solar.Core.MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Limpar clears every SolarTextBox_ and unchecks every CheckBox directly in pnCadastros. The
    ''' buttons are always reset to browse mode with all four tags "nao", and pagina selects the tab
    ''' (btnNovo passes 1 to open the edit tab).
    ''' </summary>
    Public Sub LimparControles(Optional Limpar As Boolean = False, Optional pagina As Integer = 0)

        If Limpar Then
            For Each ctrl As Control In Me.pnCadastros.Controls
                If TypeOf ctrl Is Solar.Core.SolarTextBox_ Then
                    Dim btx As Solar.Core.SolarTextBox_ = ctrl
                    If Limpar Then
                        btx.Text = ""
                    End If
                End If
            Next
            For Each ctrl As Control In Me.pnCadastros.Controls
                If TypeOf ctrl Is CheckBox Then
                    Dim chk As CheckBox = ctrl
                    If Limpar Then
                        chk.Checked = False
                    End If
                End If
            Next

        End If
        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"
        btnNovo.Enabled = True
        btnEditar.Enabled = False
        btnPesquisar.Enabled = True
        btnExcluir.Enabled = False
        btnNovo.Tag = "nao"
        btnEditar.Tag = "nao"
        btnPesquisar.Tag = "nao"
        btnExcluir.Tag = "nao"
        Me.tabNCM.SelectedIndex = pagina
    End Sub

    ''' <summary>
    ''' Queries the user's rights with the user code, "APAGAR" and 0, stores them in
    ''' permissaoUsuario and returns them; if the query throws, it shows a message and leaves the
    ''' field Nothing.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New Key.BLL.ObterPermissaoUsuarioAoModuloBo
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "APAGAR", 0)
        Catch ex As Key.BLL.ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function

    ''' <summary>
    ''' Down moves focus from the search box into the list; Enter acts like a double-click on the
    ''' current list item.
    ''' </summary>
    Private Sub txtParametro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub lstResultado_DoubleClick(sender As Object, e As System.EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then
                Exit Sub
            Else
                ' Takes the first five characters, which are the padded id written by Relaciona;
                ' the string is converted implicitly to the Integer parameter, so "00012" becomes
                ' 12.
                Dim indx As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(lstResultado.Text.ToString, 5)
                ObterDadosLinhaSelecionada(indx, True)
            End If
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' A single click converts the id but passes saltar False, so nothing is loaded.
    ''' </summary>
    Private Sub lstResultado_Click(sender As Object, e As System.EventArgs) Handles lstResultado.Click
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then
                Exit Sub
            Else
                Dim indx As Integer = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(lstResultado.Text.ToString, 5)
                ObterDadosLinhaSelecionada(indx, False)
            End If
        Else
            Exit Sub
        End If
    End Sub

    Private Sub lstResultado_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyUp
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then
                Exit Sub
            Else
                Dim indx As Integer = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(lstResultado.Text.ToString, 5)
                ObterDadosLinhaSelecionada(indx, False)
            End If
        Else
            Exit Sub
        End If
    End Sub

    Private Sub lstResultado_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            ' Up on the first item returns focus to the search box with its text selected.
            If lstResultado.SelectedIndex = 0 Then
                Me.txtParametro.Focus()
                Me.txtParametro.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets to browse state: clears the panel, disables editing, reloads the list and shows the
    ''' list tab. Wait is closed in Finally on every path.
    ''' </summary>
    Private Sub btnPesquisar_Click(sender As System.Object, e As System.EventArgs) Handles btnPesquisar.Click
        Try
            Wait.BLL.Wait.Show("Aguarde preparando pesquisa...!")
            LimparControles(True)
            pnCadastros.Enabled = False
            Relaciona()
            btnPesquisar.Tag = "sim"
            Me.tabNCM.SelectedIndex = 0
            tm1.Enabled = True
            Me.txtParametro.SelectAll()
            Me.optlegal_tbc.Checked = True
        Catch ex As Exception
            Wait.BLL.Wait.Close()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    Private Sub btnExcluir_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluir.Click
        'verificar se o usuario tem permissao de acesso 
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Else
            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' Only an explicit No cancels; any other dialog result is taken as confirmation.
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.No
                    btnExcluir.Tag = "nao"
                    Me.Select()
                    Exit Sub
                Case Else
                    btnExcluir.Tag = "sim"
            End Select
            If btnExcluir.Tag = "sim" Then
                ExcluirRegistro()
                ' After a successful delete, the form is cleared and the list reloaded so the
                ' removed record disappears.
                If retorno = True Then
                    LimparControles(True)
                    Relaciona()
                    txtParametro.Text = ""
                    tabNCM.SelectedIndex = 0
                    pnCadastros.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub btnEditar_Click(sender As System.Object, e As System.EventArgs) Handles btnEditar.Click
        ' Editing needs Permis03. A first click with Tag "nao" only unlocks the panel, and a click
        ' with Tag "sim" saves; a record loaded from the list already has "sim", so in that case
        ' the first click saves.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Else
            If btnEditar.Tag = "nao" Then
                btnEditar.Tag = "sim"
                tm2.Enabled = True
                pnCadastros.Enabled = True
                btnEditar.Text = "&Salvar"
            ElseIf btnEditar.Tag = "sim" Then
                GravarDados()
                ' On failure, the form stays in edit mode so the user can correct the data and
                ' retry.
                If retorno = True Then
                    btnEditar.Text = "&Editar"
                    LimparControles(True)
                    pnCadastros.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub btnNovo_Click(sender As System.Object, e As System.EventArgs) Handles btnNovo.Click
        ' New needs Permis02. The first click clears the panel and opens tab 1 with Novo "sim"
        ' (LimparControles has set Editar to "nao"), which is the insert mode GravarDados expects;
        ' the next click saves.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis02")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Else
            If btnNovo.Tag = "nao" Then
                LimparControles(True, 1)
                btnNovo.Tag = "sim"
                pnCadastros.Enabled = True
                tm2.Enabled = True
                btnNovo.Text = "&Salvar"
            ElseIf btnNovo.Tag = "sim" Then

                GravarDados()
                If retorno = True Then
                    LimparControles(True)
                    pnCadastros.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub btnLimpar_Click(sender As System.Object, e As System.EventArgs) Handles btnLimpar.Click
        LimparControles(True)
        pnCadastros.Enabled = False
        btnNovo.Focus()
    End Sub

    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Enter in the description moves focus to whichever button is in save mode, checking Novo
    ''' first, and points MEUPassaFoco and PassaFoco at that button.
    ''' </summary>
    Private Sub txtdescricao_tbc_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtdescricao_tbc.KeyDown
        If e.KeyCode = Keys.Enter Then
            If btnNovo.Tag = "sim" Then
                Me.txtdescricao_tbc.MEUPassaFoco = Solar.Core.SimNao.Nao
                Me.txtdescricao_tbc.PassaFoco = btnNovo
                btnNovo.Focus()
            ElseIf btnEditar.Tag = "sim" Then
                Me.txtdescricao_tbc.MEUPassaFoco = Solar.Core.SimNao.Nao
                Me.txtdescricao_tbc.PassaFoco = btnEditar
                btnEditar.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' One-shot timer: it turns itself off on the first tick, so the description box gets focus
    ''' once, after the click that started it has finished.
    ''' </summary>
    Private Sub tm2_Tick(sender As System.Object, e As System.EventArgs) Handles tm2.Tick
        tm2.Enabled = False
        Me.txtdescricao_tbc.Focus()
    End Sub

    Private Sub frmCadastroBancosOrdemPag_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Turns off the WinForms cross-thread access check, which is a shared setting for all
        ' controls in the process.
        Control.CheckForIllegalCrossThreadCalls = False

        LimparControles(True)

        'info do usuario logado 
        lblUsuario.Text += usuario.NUsuario.ToString

        Try
            Dim vrs As Version = My.Application.Info.Version
            ' If DadosEmpresaLogada is not set, building this text throws and the catch shows only
            ' the version.
            Me.lblVersao.Text = "Versão: " & " " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & Me.DadosEmpresaLogada.CGC & "-" & Me.DadosEmpresaLogada.Fant
            vrs = Nothing
        Catch ex As Exception
            Me.lblVersao.Text = "Versão: " & " " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try

        ' Must run before any button is clicked, because the New, Edit and Delete handlers read
        ' row 0 of permissaoUsuario.
        ChecarPermissaoUsuarioModulo()

        Me.tabNCM.SelectedIndex = 0

        Relaciona()

        'mostra ao usuario a tela 
        fade_in()
        tm1.Enabled = True
    End Sub

End Class
