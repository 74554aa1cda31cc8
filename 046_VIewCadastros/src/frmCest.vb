''' <summary>
''' Lets a user search, view, add, edit and delete CEST records, and run a bulk CEST update over
''' product records, through Cadastro.BLL objects created inside each operation. The caller must set
''' usuario, DadosEmpresaLogada, dtConfigGeral and _pathApp before the form loads, because Load, the
''' search box and logging read them. Typing in txtParametro or clicking Pesquisar fills
''' lstResultado via Relaciona. Double-clicking or pressing Enter on a line loads that record into
''' the detail page of tabNCM and puts the form in edit mode. The mode is held in the Tag strings of
''' btnNovo and btnEditar ("sim"/"nao"), which GravarDados reads to choose between insert and
''' update. The shared retorno field carries each operation's outcome back to the button handlers,
''' and each successful write is recorded through Key.LOG.KeyLog under _pathApp.
''' </summary>
Public Class frmCest

    ''' <summary>
    ''' One form instance is reused for every message box; ShowDialog blocks, and btnExcluir_Click
    ''' and btnProcessarCest_Click read its DialogResult afterwards to learn the user's answer.
    ''' </summary>
    Private frmModalGlobal As New Form
    Public _looOut As Boolean
    Private msgLog As String = String.Empty
    ''' <summary>
    ''' Holds the outcome of the last GravarDados, ExcluirRegistro or AlterarEmMassa call; each one
    ''' resets it to False first, and the button handlers read this field rather than the return
    ''' value to decide whether to reset the screen.
    ''' </summary>
    Private retorno As Boolean
    Private _log As Key.LOG.KeyLog


    Private _Produto As New Key.Entidades.PRODUTO
    Private _AlterarTabela As GENERIC.BLL.AlterarTabelaBo
    Private _DadosChave As Key.BLL.ObterValorChaveConfigBo
    Private _ObterRelacaoCest As Cadastro.BLL.ObterRelacaoCestBo
    Private _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Private _IncluirCest As Cadastro.BLL.AdicionarCestBo
    Private _AlterarCest As Cadastro.BLL.AlterarCestBo
    Private _ExcluirCest As Cadastro.BLL.ExcluirCestBo
    Private dtProdutoTmp As New DataTable

    Public Shared dt_uninfeEmpresaSelecionada As DataTable = New DataTable

    ''' <summary>
    ''' Configuration rows filtered by CHAVE in txtParametro_TextChanged; the caller must assign it
    ''' before the user types in the search box.
    ''' </summary>
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' _pathApp is the root under which the LOG folder for audit entries is built.
    ''' </summary>
    Public _pathApp, LinhaConexao, pastaUninfedaEmpresaSelecionada As String

    ''' <summary>
    ''' Must be set before Load: its NUsuario goes into lblUsuario, its CUsuario selects the
    ''' permissions, and both appear in every log entry.
    ''' </summary>
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    ''' <summary>
    ''' Row 0 of this table is read by btnNovo, btnEditar and btnExcluir for the Permis02, Permis03
    ''' and Permis04 flags respectively.
    ''' </summary>
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String

    ''' <summary>
    ''' Window drag state shared by the picture box, label and menu bar handlers, so dragging from
    ''' any of them moves the form the same way.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    ''' <summary>
    ''' Moves the form only while a press that started on one of the drag handles is active; MouseUp
    ''' on any of them ends it.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag = True Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner; with cursor X 500 and Left 300,
    ''' mousex is 200, and moving the cursor to 550 later puts Left at 350, so the form follows
    ''' without jumping.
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
        If drag = True Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' Same drag behaviour as the picture box, using the shared offset fields.
    ''' </summary>
    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag = True Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' The menu bar is a third drag handle sharing the same offset fields.
    ''' </summary>
    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Shows lblMensagem when the search returned nothing and hides it otherwise; Relaciona calls
    ''' it after every search, including a failed one.
    ''' </summary>
    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Always returns the form to browse mode. With Limpar True it also blanks the text boxes and
    ''' unticks the check boxes that sit directly in pnCadastros, since only that panel's own
    ''' Controls collection is walked. pagina picks the tabNCM page to show, which is how btnNovo
    ''' opens the detail page with 1.
    ''' </summary>
    Public Sub LimparControles(Optional ByVal Limpar As Boolean = False, Optional ByVal pagina As Integer = 0)

        If Limpar Then

            For Each ctrl As Control In pnCadastros.Controls
                If TypeOf ctrl Is Solar.Core.SolarTextBox_ Then
                    Dim txt As Solar.Core.SolarTextBox_ = DirectCast(ctrl, Solar.Core.SolarTextBox_)
                    If Limpar Then
                        txt.Text = ""
                    End If
                End If
            Next

            For Each c As Control In pnCadastros.Controls
                If TypeOf c Is CheckBox Then
                    Dim f As CheckBox = DirectCast(c, CheckBox)
                    If Limpar Then
                        f.Checked = False
                    End If
                End If
            Next

        End If

        ' The "nao" tags mark that no insert, edit or delete is in progress; GravarDados and
        ' txtdescricao_tbc_KeyDown read these tags, so resetting them here is what ends a pending
        ' new or edit action.
        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"

        btnNovo.Enabled = True
        btnEditar.Enabled = False
        btnPesquisar.Enabled = True
        btnExcluir.Enabled = False
        ' Resets the search field choice to the NCM option each time.
        optncm_tbc.Checked = True


        btnNovo.Tag = "nao"
        btnEditar.Tag = "nao"
        btnPesquisar.Tag = "nao"
        btnExcluir.Tag = "nao"

        tabNCM.SelectedIndex = pagina

    End Sub
    ''' <summary>
    ''' Loads the user's rights for the "PRODUTOS" module into permissaoUsuario and also returns
    ''' them; on any failure a message is shown and the field stays Nothing.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing

        Try
            _ObterPermissaoUsuario = New Key.BLL.ObterPermissaoUsuarioAoModuloBo
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "PRODUTOS", 0)
        Catch ex As Key.BLL.ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try

        Return permissaoUsuario
    End Function
    ''' <summary>
    ''' linha is a CEST code taken from the start of a list line, not a list index. With saltar
    ''' False nothing happens, which is how single clicks and arrow keys on the list avoid a
    ''' database lookup; only double-click and Enter pass True.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer, Optional saltar As Boolean = True)
        If saltar Then
            If lstResultado.Items.Count > 0 Then
                ' Negative codes are ignored without a message, while zero reaches the "no record
                ' selected" message below.
                If Val(linha) < 0 Then Exit Sub
                Dim codigo_ncm_selecionado As Integer = linha
                If Val(codigo_ncm_selecionado) > 0 Then
                    Try
                        _ObterRelacaoCest = New Cadastro.BLL.ObterRelacaoCestBo
                        Dim dt As New DataTable
                        ' Only the code is used here; the three text filters are passed empty.
                        dt = _ObterRelacaoCest.ObterRelacaoCest(codigo_ncm_selecionado, "", "", "")
                        If dt.Rows.Count > 0 Then
                            ' Loading a record puts the form straight into edit mode: Editar
                            ' becomes Salvar with Tag "sim" and Novo is disabled, so the next
                            ' Editar click saves through the update branch of GravarDados.
                            btnPesquisar.Tag = "sim"
                            btnNovo.Enabled = False
                            btnEditar.Enabled = True

                            btnEditar.Tag = "sim"
                            btnNovo.Tag = "nao"


                            btnExcluir.Enabled = True
                            pnCadastros.Enabled = True
                            btnEditar.Text = "&Salvar"

                            ' The label carries the code after "Código :", passed through ZeroFill
                            ' with width 5; GravarDados and ExcluirRegistro read the code back
                            ' from the last five characters of this text.
                            lblcodigo_tbc.Text = "Código :" + Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill((dt.Rows(0).Item("codigo_tbc").ToString).Trim, 5)
                            txtlegal_tbc.Text = dt.Rows(0).Item("legal_tbc").ToString.Trim
                            txtncm_tbc.Text = dt.Rows(0).Item("ncm_tbc").ToString.Trim

                            txtdescricao_tbc.Text = dt.Rows(0).Item("descricao_tbc").ToString.Trim

                            ' tm2 moves focus to txtlegal_tbc after the switch to the detail tab
                            ' below has taken effect.
                            If pnCadastros.Enabled = True Then
                                tm2.Enabled = True
                            End If
                            tabNCM.SelectedIndex = 1

                        Else
                            ' An empty result is raised as the same exception the catch below
                            ' handles, so a missing record shows the lookup error message.
                            Throw New Cadastro.BLL.ObterRelacaoCESTExceptions("Não encontramos dados para sua solicitação !!!")
                        End If
                    Catch ex As Cadastro.BLL.ObterRelacaoCESTExceptions
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do CEST selecionado.", 2)
                        frmModalGlobal.ShowDialog()
                    End Try

                Else
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", 6)
                    frmModalGlobal.ShowDialog()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds lstResultado from the search box: only the parameter whose option is checked
    ''' receives the trimmed text, the others are sent empty, and 0 is passed as the code.
    ''' </summary>
    Public Sub Relaciona()

        lstResultado.Items.Clear()
        Try
            Try
                Dim str_Resultado As String = ""
                Dim str_ncm_tbc As String = ""
                Dim str_legal_tbc As String = ""
                Dim str_descricao_tbc As String = ""

                If optncm_tbc.Checked = True Then
                    str_ncm_tbc = txtParametro.Text.Trim
                End If
                If optlegal_tbc.Checked = True Then
                    str_legal_tbc = txtParametro.Text.Trim
                End If
                If optdescricao_tbc.Checked = True Then
                    str_descricao_tbc = txtParametro.Text.Trim
                End If


                _ObterRelacaoCest = New Cadastro.BLL.ObterRelacaoCestBo
                Dim dt As New DataTable
                dt = _ObterRelacaoCest.ObterRelacaoCest(0, str_legal_tbc, str_ncm_tbc, str_descricao_tbc)
                ' A Nothing table is raised as a lookup exception; an empty table simply leaves
                ' the list empty.
                If dt Is Nothing Then
                    Throw New Cadastro.BLL.ObterRelacaoCESTExceptions()
                Else


                    For Each linha As DataRow In dt.Rows


                        ' Each line starts with the code passed through ZeroFill with width 5,
                        ' which the list handlers cut off with Left(…, 5) to know which record was
                        ' chosen; legal_tbc uses width 7, ncm_tbc goes through AlinT with 8, and
                        ' the description follows.
                        str_Resultado = String.Format("{0} {1} {2} {3}",
                         Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(linha("codigo_tbc").ToString, 5),
                         Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(linha("legal_tbc").ToString, 7),
                         Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(linha("ncm_tbc").ToString, 8),
                         linha("descricao_tbc").ToString
                         )

                        lstResultado.Items.Add(str_Resultado)
                    Next
                End If
            Catch ex As Cadastro.BLL.ObterRelacaoNCMExceptions
                VerificaDados()
            Finally
                ' Runs whether or not the lookup succeeded, so the empty-result label always
                ' matches the list.
                VerificaDados()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta de CEST's.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try

    End Sub
    ''' <summary>
    ''' Runs the bulk CEST update over product records in a single BLL call with no arguments, and
    ''' stores the flag in retorno for btnProcessarCest_Click. The mode tags only decide whether a
    ''' False result raises an exception, with the same text in both branches; in browse mode, with
    ''' both tags "nao", a False result returns quietly.
    ''' </summary>
    Public Function AlterarEmMassa()
        retorno = False

        Try
            Try

                _AlterarCest = New Cadastro.BLL.AlterarCestBo
                retorno = _AlterarCest.AlterarCestGERAL()

                If Not retorno Then
                    If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                        Throw New Cadastro.BLL.AdicionarCESTExceptions("Não conseguimos completar a operação !!!.")

                    ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                        Throw New Cadastro.BLL.AdicionarCESTExceptions("Não conseguimos completar a operação !!!.")

                    End If
                Else
                    retorno = True
                End If

            Catch ex As Cadastro.BLL.AlterarNCMExceptions
                ' Closes the wait window opened by btnProcessarCest_Click before the error dialog
                ' is shown.
                Wait.BLL.Wait.Close()
                frmModalGlobal = New Solar.Core.MetroMessageBox("Não conseguimos concluir com a alteração em Massa dos códigos CEST's de seus cadastros de produtos.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            End Try

        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try

        Return retorno
    End Function
    ''' <summary>
    ''' Validates the detail panel, then inserts or updates depending on the mode tags: Novo "sim"
    ''' with Editar "nao" inserts, while Editar "sim" with Novo "nao" updates the record whose code
    ''' is in lblcodigo_tbc. retorno ends True only when the BLL call succeeded; validation failures
    ''' show a message and leave it False.
    ''' </summary>
    Public Function GravarDados()
        retorno = False
        Dim cditem As String

        Try

            Try

                For Each c As Control In pnCadastros.Controls
                    If TypeOf c Is Solar.Core.SolarTextBox_ Then
                        Dim f As Solar.Core.SolarTextBox_ = DirectCast(c, Solar.Core.SolarTextBox_)
                        ' A text box whose MEUObrigatorio is 0 must not be blank after trimming;
                        ' the first blank one stops the save.
                        If f.MEUObrigatorio = 0 Then
                            If f.Text.Trim = "" Then
                                Throw New Cadastro.BLL.AdicionarCESTExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                            End If
                        End If
                    End If
                Next

                ' A filled legal_tbc must have at least 7 characters and a filled ncm_tbc at least
                ' 8; "12345" in txtlegal_tbc is refused, while an empty box passes here and is
                ' left to the required-field loop above.
                If txtlegal_tbc.Text.Trim <> "" Then
                    If txtlegal_tbc.Text.Trim.Length < 7 Then
                        Throw New Cadastro.BLL.AdicionarCESTExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                    End If

                End If

                If txtncm_tbc.Text.Trim <> "" Then
                    If txtncm_tbc.Text.Trim.Length < 8 Then
                        Throw New Cadastro.BLL.AdicionarCESTExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                    End If
                End If

                cditem = ""

                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                    _IncluirCest = New Cadastro.BLL.AdicionarCestBo
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                    _AlterarCest = New Cadastro.BLL.AlterarCestBo
                    ' Val reads the numeric code from the last five characters of the label, so
                    ' "00042" gives 42; a result of 0 is refused.
                    cditem = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(lblcodigo_tbc.Text.Trim, 5))
                    If Val(cditem) = 0 Then
                        Throw New Cadastro.BLL.AdicionarCESTExceptions("Você precisa selecionar antes um CÓDIGO CEST CADASTRADO para prosserguir !!!.")
                    End If

                End If

                ' The same tag test is repeated because the BLL object created above depends on
                ' it; when neither combination holds, no call is made and retorno stays False.
                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                    retorno = _IncluirCest.AdicionarCest(txtlegal_tbc.Text.Trim, txtncm_tbc.Text.Trim, txtdescricao_tbc.Text.Trim)
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                    retorno = _AlterarCest.AlterarCest(cditem, txtlegal_tbc.Text.Trim, txtncm_tbc.Text.Trim, txtdescricao_tbc.Text.Trim)
                End If
                If Not retorno Then
                    If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                        Throw New Cadastro.BLL.AdicionarCESTExceptions("Não conseguimos completar a operação !!!.")

                    ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                        Throw New Cadastro.BLL.AdicionarCESTExceptions("Não conseguimos completar a operação !!!.")
                    End If
                Else

                    If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then

                        _log = New Key.LOG.KeyLog
                        ' The log subfolder is named from the user's code and name plus today's
                        ' short date passed through PreparaStringNFe, so entries are grouped per
                        ' user and per day.
                        Dim subpasta As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString, True, True)
                        ' Entries are pipe-separated: the action with the record's legal_tbc, the
                        ' application user, the Windows account name, and the full timestamp.
                        msgLog = "Incluiu novo Cest " & txtlegal_tbc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, 0)
                        _log.Log(_pathApp & "\LOG\", msgLog, subpasta)
                        _log = Nothing
                        GC.Collect()

                    ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                        _log = New Key.LOG.KeyLog
                        Dim subpasta As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString, True, True)
                        msgLog = "Alterou Dados CEST " & cditem & txtlegal_tbc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, 0)
                        _log.Log(_pathApp & "\LOG\", msgLog, subpasta)
                        _log = Nothing
                        GC.Collect()
                    End If

                End If

            Catch ex As Cadastro.BLL.AdicionarNCMExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Faltam Informações!.", ex.Message, 6)
                frmModalGlobal.ShowDialog()
            Catch ex As Cadastro.BLL.AlterarNCMExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tem que ter iniciado antes uma pesquisa.", ex.Message, 6)
                frmModalGlobal.ShowDialog()
            End Try

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            ' Releases whichever BLL object the current mode created; the tags are unchanged at
            ' this point, so the same branch as above is taken.
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                _IncluirCest = Nothing
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                _AlterarCest = Nothing
            End If
            GC.Collect()
        End Try

        Return retorno
    End Function
    ''' <summary>
    ''' Deletes the record whose code sits in the last five characters of lblcodigo_tbc and logs the
    ''' deletion on success. A code of 0 or a False result from the BLL shows a message, and the
    ''' outcome is also stored in retorno for btnExcluir_Click.
    ''' </summary>
    Public Function ExcluirRegistro()
        retorno = False
        Try
            Try

                Dim cditem As String = ""

                cditem = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(lblcodigo_tbc.Text.Trim, 5))
                If Val(cditem) = 0 Then
                    Throw New Cadastro.BLL.ExcluirCESTExceptions("Você precisa selecionar antes um CEST CADASTRADO para prosserguir !!!.")
                Else
                    _ExcluirCest = New Cadastro.BLL.ExcluirCestBo
                    retorno = _ExcluirCest.ExcluirCest(cditem)

                    If Not retorno Then
                        Throw New Cadastro.BLL.ExcluirCESTExceptions("Não conseguimos completar a operação !!!.")
                    Else

                        _log = New Key.LOG.KeyLog
                        Dim subpasta As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString, True, True)
                        ' The log line takes the deleted code and legal_tbc from the controls,
                        ' which btnExcluir_Click only clears after this returns.
                        msgLog = "Excluiu CEST " & cditem & "--" & txtlegal_tbc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, 0)
                        _log.Log(_pathApp & "\LOG\", msgLog, subpasta)
                        _log = Nothing
                        GC.Collect()

                    End If
                End If

            Catch ex As Cadastro.BLL.ExcluirCESTExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Faltam Informações!.", ex.Message, 6)
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try

        Return retorno
    End Function
    ''' <summary>
    ''' Down moves into the result list; Enter opens the selected line exactly as a double-click
    ''' would.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            Me.lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            Me.lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' The first five characters of the selected line are the code written by Relaciona; passing
    ''' True makes ObterDadosLinhaSelecionada actually load the record.
    ''' </summary>
    Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then Exit Sub
            Dim cditem As String
            cditem = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left((lstResultado.Text.ToString), 5)
            ObterDadosLinhaSelecionada(cditem, True)
        End If
    End Sub
    ''' <summary>
    ''' Passes False, so a single click only moves the selection and loads nothing.
    ''' </summary>
    Private Sub lstResultado_Click(sender As Object, e As EventArgs) Handles lstResultado.Click
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then Exit Sub
            Dim cditem As Integer
            cditem = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left((lstResultado.Text.ToString), 5)
            ObterDadosLinhaSelecionada(cditem, False)
        End If
    End Sub
    ''' <summary>
    ''' Same as the click handler: arrow navigation changes the selection without a lookup.
    ''' </summary>
    Private Sub lstResultado_KeyUp(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyUp
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then Exit Sub
            Dim cditem As Integer
            cditem = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left((lstResultado.Text.ToString), 5)
            ObterDadosLinhaSelecionada(cditem, False)
        End If
    End Sub
    ''' <summary>
    ''' Up on the first item hands focus back to the search box with its text selected, so typing
    ''' replaces the old search.
    ''' </summary>
    Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Order matters here. Controls are reset and the labels filled from usuario and
    ''' DadosEmpresaLogada, and permissions are loaded before any button can be pressed. The list is
    ''' then filled and the form faded in, and tm1 moves focus to the search box once the form is on
    ''' screen.
    ''' </summary>
    Private Sub frmNCM_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        CheckForIllegalCrossThreadCalls = False

        LimparControles(True)

        lblUsuario.Text &= usuario.NUsuario.ToString


        Try
            Dim version As Version = My.Application.Info.Version
            ' If reading the company data fails, the catch below shows the version alone.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            version = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try

        ChecarPermissaoUsuarioModulo()

        tabNCM.SelectedIndex = 0

        Relaciona()
        fade_in()

        tm1.Enabled = True

    End Sub

    ''' <summary>
    ''' One-shot timer: it disables itself and focuses the search box only when the list tab is
    ''' showing.
    ''' </summary>
    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        If tabNCM.SelectedIndex = 0 Then
            txtParametro.Focus()
        End If

    End Sub

    ''' <summary>
    ''' One-shot timer that moves focus to the first detail field after Novo, Editar or a record
    ''' load.
    ''' </summary>
    Private Sub tm2_Tick(sender As Object, e As EventArgs) Handles tm2.Tick
        tm2.Enabled = False
        txtlegal_tbc.Focus()
    End Sub

    ''' <summary>
    ''' Steps the opacity through 0, 0.5 and 1.0, since 1.5 exceeds the 1.1 limit, refreshing and
    ''' pausing 2 ms at each step.
    ''' </summary>
    Public Sub fade_in()

        For t As Double = 0 To 1.1 Step 0.5
            MyBase.Opacity = t
            Me.Refresh()
            Threading.Thread.Sleep(2)
        Next

    End Sub

    ''' <summary>
    ''' Searches as the user types, but only once the text reaches a minimum length read from the
    ''' dtConfigGeral row with CHAVE = 61, or 0 if that row is missing. With a minimum of 3, typing
    ''' "12" does nothing and "123" runs the search, and emptying the box also searches again.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try

            Dim numero_caracters As Integer = 0
            Dim filtro As String
            filtro = "CHAVE = 61"
            Dim dataview As DataView = New DataView(dtConfigGeral)
            dataview.RowFilter = filtro
            If dataview.Count > 0 Then
                numero_caracters = dataview(0).Row("Dados").ToString
            End If

            If txtParametro.Text.Trim.Length >= numero_caracters OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If

            ' Preselecting the first line lets Enter or a double-click open it straight away.
            If lstResultado.Items.Count > 0 Then
                lstResultado.SetSelected(0, True)
            End If

        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & Chr(13) & Chr(10) & txtParametro.Text.Trim & Chr(13) & Chr(10) & "Se o problema persistir." & Chr(13) & Chr(10) & "Informe ao Suporte.", 6)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Choosing a search field selects the current text, so the next keystrokes replace it; the
    ''' other two option handlers do the same.
    ''' </summary>
    Private Sub optlegal_tbc_Click(sender As Object, e As EventArgs) Handles optlegal_tbc.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optncm_tbc_Click(sender As Object, e As EventArgs) Handles optncm_tbc.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optdescricao_tbc_Click(sender As Object, e As EventArgs) Handles optdescricao_tbc.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    ''' <summary>
    ''' Returns to the list tab with a fresh search. LimparControles first resets the search option
    ''' to NCM, and the last step then switches it to legal_tbc.
    ''' </summary>
    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click
        Try
            Wait.BLL.Wait.Show("Aguarde preparando pesquisa...!")
            LimparControles(True)
            pnCadastros.Enabled = False
            Relaciona()
            btnPesquisar.Tag = "sim"
            tabNCM.SelectedIndex = 0

            tm1.Enabled = True

            txtParametro.SelectAll()
            optlegal_tbc.Checked = True
        Catch ex As Exception
            Wait.BLL.Wait.Close()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        ' Permis04 in the first permission row gates deletion.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5)
        frmModalGlobal.ShowDialog()
        Dim resposta As DialogResult = frmModalGlobal.DialogResult
        ' Any answer other than No goes ahead with the delete.
        If resposta <> Windows.Forms.DialogResult.No Then

            btnExcluir.Tag = "sim"

            If btnExcluir.Tag = "sim" Then
                ' Todo código referente a tarefa do Excluir abaixo

                ExcluirRegistro()
                ' retorno is the field set by ExcluirRegistro. On success the form is reset and
                ' reloaded, and blanking a non-empty txtParametro also fires its TextChanged
                ' handler, which searches again.
                If retorno Then
                    LimparControles(True)
                    Relaciona()
                    txtParametro.Text = ""
                    tabNCM.SelectedIndex = 0
                    pnCadastros.Enabled = False

                End If

            End If
        Else
            btnExcluir.Tag = "nao"
            Me.Select()
        End If
    End Sub

    ''' <summary>
    ''' Works in two clicks after the Permis03 check. With Tag "nao", the first click opens the
    ''' panel for editing and turns the button into Salvar. With Tag "sim", the click saves through
    ''' GravarDados and resets only if the save worked, so a failed save keeps the user's input.
    ''' </summary>
    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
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
                LimparControles(True)
                pnCadastros.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same two-click flow for inserts, gated by Permis02: the first click clears the panel and
    ''' jumps to the detail tab, the second saves, and LimparControles then restores the "&amp;Novo"
    ''' caption and the "nao" tag.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis02")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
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
            GravarDados()
            If retorno Then
                LimparControles(True)
                pnCadastros.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Abandons any pending insert or edit by returning to browse mode and locking the panel.
    ''' </summary>
    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click
        LimparControles(True)
        pnCadastros.Enabled = False
        btnNovo.Focus()

    End Sub


    ''' <summary>
    ''' Asks for confirmation, then runs AlterarEmMassa under a wait cursor and wait window; the
    ''' success message appears only when retorno is True, and the finally block closes the wait
    ''' window even after an early exit.
    ''' </summary>
    Private Sub btnProcessarCest_Click(sender As Object, e As EventArgs) Handles btnProcessarCest.Click

        Try

            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Fazer alterações em MASSA nos códigos CEST's dos cadastros de Produtos. ?", 5)
            frmModalGlobal.ShowDialog()
            Dim resposta As DialogResult = frmModalGlobal.DialogResult
            If resposta = Windows.Forms.DialogResult.No Then
                btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            lblAguarde.Visible = True
            Wait.BLL.Wait.Show("Aguarde... Processando sua Solicitação." & Chr(13) & Chr(10) & "Isto pode demorar.")
            AlterarEmMassa()
            If retorno Then
                Wait.BLL.Wait.Close()
                frmModalGlobal = New Solar.Core.MetroMessageBox("Processo Concluído.", "Alteramos todos os Códigos C.E.S.T para seus produtos.", 0, 0)
                frmModalGlobal.ShowDialog()
            End If
            Me.Cursor = Cursors.Arrow
            lblAguarde.Visible = False

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Custom title-bar buttons: one closes the form, the other minimizes it.
    ''' </summary>
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub


    ''' <summary>
    ''' Enter in the description moves focus to whichever button is in save mode, checking Novo
    ''' first, so a further Enter on that button triggers the save; PassaFoco and MEUPassaFoco are
    ''' set to that button and -1 before focusing it.
    ''' </summary>
    Private Sub txtdescricao_tbc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtdescricao_tbc.KeyDown

        If e.KeyCode = Keys.Enter Then

            If btnNovo.Tag = "sim" Then
                txtdescricao_tbc.MEUPassaFoco = -1
                txtdescricao_tbc.PassaFoco = btnNovo
                btnNovo.Focus()
            ElseIf btnEditar.Tag = "sim" Then
                txtdescricao_tbc.MEUPassaFoco = -1
                txtdescricao_tbc.PassaFoco = btnEditar
                btnEditar.Focus()
            End If

        End If

    End Sub


End Class
