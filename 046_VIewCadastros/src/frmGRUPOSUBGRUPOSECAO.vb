' Windows Forms screen that searches, creates, edits and deletes records of one of three kinds,
' group, subgroup or section, chosen by the text "GRUPO", "SUBGRUPO" or anything else in a combo
' box, and lists the products tied to the chosen record. A search on the first tab fills
' lstResultado with lines that begin with a five-digit code. Clicking a line loads that record
' into the edit tab, and the products are then fetched either directly or through the backProdutos
' worker. The Tag strings "sim" and "nao" on btnNovo, btnEditar, btnPesquisar and btnExcluir hold
' the screen's mode. GravarDados and ExcluirRegistro read those tags and set the shared retorno
' flag, which the button handlers check afterwards. The caller must set usuario before the form
' loads, because Load reads it and the permission lookup and log lines use it.
Imports Solar.Core
Imports System.Data.SqlClient

Public Class frmGrupoSubGrupoSecao
#Region "..:: Objetos ::.."
    ''' <summary>
    ''' Reused holder for every message box: each error or question path replaces it with a new
    ''' MetroMessageBox and shows it modally, and btnExcluir_Click reads its DialogResult after the
    ''' dialog closes.
    ''' </summary>
    Dim frmModalGlobal As New System.Windows.Forms.Form
    Public Shared _looOut As Boolean
    Private msgLog As String = String.Empty
    ''' <summary>
    ''' Outcome of the last GravarDados or ExcluirRegistro call. The button handlers read this field
    ''' after the call instead of using the function's return value.
    ''' </summary>
    Dim retorno As Boolean
    Private _log As Key.LOG.KeyLog
    Private _DadosChave As Key.BLL.ObterValorChaveConfigBo
    ''' <summary>
    ''' The business objects below are created fresh for each operation, and several methods set
    ''' them back to Nothing once the call is done.
    ''' </summary>
    Private _ObterRelacaoProdutos As Cadastro.BLL.ObterRelacaoProdutosBo
    Private _ObterRelacaoGrupoSubGrupoSecao As Cadastro.BLL.ObterRelacaoGrupoSubGrupoSecaoBo
    Private _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Private _IncluirGrupoSubGrupoSecao As Cadastro.BLL.AdicionarGrupoSubGrupoSecaoBo
    Private _AlterarGrupoSubGrupoSecao As Cadastro.BLL.AlterarGrupoSubGrupoSecaoBo
    Private _ExcluirGrupoSubGrupoSecao As Cadastro.BLL.ExcluirGrupoSubGrupoSecaoBo
    Private _GRUSUBSEC As Key.Entidades.GRUSUBSEC
    Private _produto As Key.Entidades.PRODUTO
    ''' <summary>
    ''' Configuration table that txtParametro_TextChanged filters on CHAVE = 61; the "Dados" column
    ''' of the matching row gives the minimum search length.
    ''' </summary>
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Product table bound to lstProdutos; RelacionaProdutos replaces it on each load.
    ''' </summary>
    Dim dtProdutoTmp As New DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    ''' <summary>
    ''' Logged-in user; CUsuario and NUsuario feed the permission lookup, the log key and every log
    ''' line.
    ''' </summary>
    Public usuario As Loguin.Entidades.Key_Usuario
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    ''' <summary>
    ''' Row 0 of this table supplies the flags Permis02, Permis03 and Permis04, which gate Novo,
    ''' Editar and Excluir respectively.
    ''' </summary>
    Public permissaoUsuario As DataTable

    Public executavelUninfe As String

#End Region

#Region "..:: Thread ::.."
    ''' <summary>
    ''' Starts the backProdutos worker with a new FuncoesThread as its argument. Any exception from
    ''' starting it, such as the worker still being busy, is caught and ignored, so no message box
    ''' is shown.
    ''' </summary>
    Public Sub StartThread_RelacaoProdutos()
        Dim instanciaThread As FuncoesThread
        Me.Cursor = Cursors.Arrow
        Try
            instanciaThread = New FuncoesThread()
            backProdutos.RunWorkerAsync(instanciaThread)
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "..:: Mover Form ::.. "
    ''' <summary>
    ''' Drag state shared by PictureBox1, NsLabel1 and SolarBarraMenu, so that all three act as a
    ''' title bar for moving the borderless form.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner, and MouseMove keeps that offset
    ''' constant. Example: with Left at 100 and cursor X at 130, mousex is 30; moving the cursor to
    ''' 180 puts Left at 150.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
#End Region

#Region "..:: Métodos ::.. "
    ''' <summary>
    ''' When Limpar is True, empties every SolarTextBox_ and unchecks every CheckBox in pnCadastros,
    ''' and unchecks the CheckBoxes and blanks and shows the Labels in pnBusca. In every case it
    ''' resets the code label, both type combos, button captions and states, and all four Tags to
    ''' "nao", then selects tab pagina (0 is search, 1 is edit).
    ''' </summary>
    Public Sub LimparControles(Optional ByVal Limpar As Boolean = False, Optional ByVal pagina As Integer = 0)
        If Limpar = True Then
            '-.Limpar os Textos
            For Each c As Control In pnCadastros.Controls
                If TypeOf c Is Solar.Core.SolarTextBox_ Then
                    Dim t As Solar.Core.SolarTextBox_
                    t = DirectCast(c, Solar.Core.SolarTextBox_)
                    If Limpar = True Then
                        t.Text = ""
                    End If
                End If
            Next
            '-.Limpar a Check
            For Each C As Control In pnCadastros.Controls
                If TypeOf C Is CheckBox Then
                    Dim CH As CheckBox
                    CH = DirectCast(C, CheckBox)
                    If Limpar = True Then
                        CH.Checked = False
                    End If
                End If
            Next
            For Each C As Control In pnBusca.Controls
                If TypeOf C Is CheckBox Then
                    Dim CH As CheckBox
                    CH = DirectCast(C, CheckBox)
                    If Limpar = True Then
                        CH.Checked = False
                    End If
                End If
                If TypeOf C Is Label Then
                    Dim nlb As Label
                    nlb = DirectCast(C, Label)
                    If Limpar = True Then
                        nlb.Text = ""
                        nlb.Visible = True
                    End If
                End If
            Next
        End If
        ' GravarDados and ExcluirRegistro take the last five characters of this label as the
        ' record Id, so this reset text reads as 0, which both treat as "no record selected".
        lblCGSS.Text = "Grupo Código :00000"
        cboTipo.Text = "GRUPO"
        cboTipo2.Text = cboTipo.Text
        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"
        btnNovo.Enabled = True
        btnEditar.Enabled = False
        btnPesquisar.Enabled = True
        btnExcluir.Enabled = False
        optNCoi.Checked = True
        ' All tags at "nao" is the neutral mode. GravarDados acts only when exactly one of
        ' btnNovo.Tag and btnEditar.Tag is "sim".
        btnNovo.Tag = "nao"
        btnEditar.Tag = "nao"
        btnPesquisar.Tag = "nao"
        btnExcluir.Tag = "nao"
        tabGSS.SelectedIndex = pagina
    End Sub
    ''' <summary>
    ''' Validates required fields, then builds a GRUSUBSEC entity with the trimmed name and, when
    ''' editing, the Id taken from lblCGSS. It passes the entity to the add or alter business object
    ''' together with the type code, and writes a log line on success. Failures are shown in a
    ''' message box rather than rethrown, and the result is left both in retorno and in the return
    ''' value.
    ''' </summary>
    Public Function GravarDados()
        retorno = False
        Dim Enum_tipo As Integer
        Dim Pre As String
        Dim msgIN As String
        ' Type code comes from cboTipo2: "GRUPO" gives 0, "SUBGRUPO" gives 1, and any other text
        ' gives 2; msgIN completes the "select first" error text.
        If cboTipo2.Text = "GRUPO" Then
            Enum_tipo = 0
            Pre = "CGRU" 'Prefixo dos Campos no Banco
            msgIN = " um grupo CADASTRADO"
        ElseIf cboTipo2.Text = "SUBGRUPO" Then
            Enum_tipo = 1
            Pre = "CSUB" 'Prefixo dos Campos no Banco
            msgIN = " um subgrupo"
        Else
            Enum_tipo = 2
            Pre = "CSEC" 'Prefixo dos Campos no Banco
            msgIN = " uma seção CADASTRADA"
        End If
        Try
            '-.Validar Textos
            For Each c As Control In pnCadastros.Controls
                If TypeOf c Is Solar.Core.SolarTextBox_ Then
                    Dim t As Solar.Core.SolarTextBox_
                    t = DirectCast(c, Solar.Core.SolarTextBox_)
                    If t.MEUObrigatorio = True AndAlso t.Text.Trim() = "" Then
                        Throw New Cadastro.BLL.AdicionarGrupoSubGrupoSecaoExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                    End If
                End If
            Next

            Dim CPK As Integer = 0

            ' New mode (Novo "sim", Editar "nao"): the entity is sent without an Id.
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                _IncluirGrupoSubGrupoSecao = New Cadastro.BLL.AdicionarGrupoSubGrupoSecaoBo()
                _GRUSUBSEC = New Key.Entidades.GRUSUBSEC
                _IncluirGrupoSubGrupoSecao._GRUSUBSEC = _GRUSUBSEC
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                _AlterarGrupoSubGrupoSecao = New Cadastro.BLL.AlterarGrupoSubGrupoSecaoBo()
                ' Edit mode: for "Grupo Código :00042", Right(..., 5) gives "00042" and CInt gives
                ' 42. Text that is not numeric makes CInt throw, which lands in the generic
                ' "Erro." catch.
                CPK = CInt(Microsoft.VisualBasic.Right(lblCGSS.Text.Trim(), 5))
                _GRUSUBSEC = New Key.Entidades.GRUSUBSEC
                _GRUSUBSEC.Id = CPK
                _AlterarGrupoSubGrupoSecao._GRUSUBSEC = _GRUSUBSEC

                ' An Id of 0 means the label still holds its reset value. The exception raised
                ' here is shown under the title "Tem que ter iniciado antes uma pesquisa."
                If Val(CPK) = 0 Then
                    Throw New Cadastro.BLL.AlterarGrupoSubGrupoSecaoExceptions("Você precisa selecionar antes " + msgIN + " para prosserguir !!!.")
                End If
            End If

            _GRUSUBSEC.nOme = txtNome.Text.Trim()

            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                retorno = _IncluirGrupoSubGrupoSecao.AdicionarGrupoSubGrupoSecao(Enum_tipo)
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                retorno = _AlterarGrupoSubGrupoSecao.AlterarGrupoSubGrupoSecao(Enum_tipo)
            End If
            ' A False result from the business object is turned into the exception type for the
            ' current mode so the user sees a message; retorno stays False, so the calling button
            ' leaves the form as it is.
            If retorno = False Then
                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                    Throw New Cadastro.BLL.AdicionarGrupoSubGrupoSecaoExceptions("Não conseguimos completar a operação !!!.")
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                    Throw New Cadastro.BLL.AlterarGrupoSubGrupoSecaoExceptions("Não conseguimos completar a operação !!!.")
                End If
            Else
                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                    _log = New Key.LOG.KeyLog()
                    ' Log key is the user code, the user name and the short date passed through
                    ' PreparaStringNFe. The line written to _pathApp\LOG\ holds four
                    ' pipe-separated parts: the action, the user code and name, the Windows user
                    ' name and the date and time.
                    Dim ChaveLog = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Now(), DateFormat.ShortDate).ToString(), True, True)
                    msgLog = "Incluiu nova(o) " & cboTipo2.Text.Trim() & " " & txtNome.Text.Trim() & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Now(), DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, ChaveLog)
                    _log = Nothing
                    GC.Collect()
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                    _log = New Key.LOG.KeyLog()
                    Dim ChaveLog = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Now(), DateFormat.ShortDate).ToString(), True, True)
                    msgLog = "Alterou " & cboTipo2.Text.Trim() & " " & CPK & "-" & txtNome.Text.Trim() & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Now(), DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, ChaveLog)
                    _log = Nothing
                    GC.Collect()
                End If
            End If
        Catch ex As Cadastro.BLL.AdicionarGrupoSubGrupoSecaoExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Faltam Informações!.", ex.Message, Solar.Core.MetroMessageBox.MsgType.Information, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Cadastro.BLL.AlterarGrupoSubGrupoSecaoExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem que ter iniciado antes uma pesquisa.", ex.Message, Solar.Core.MetroMessageBox.MsgType.Information, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.MsgType.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                _IncluirGrupoSubGrupoSecao = Nothing
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                _AlterarGrupoSubGrupoSecao = Nothing
            End If
            GC.Collect()
        End Try
        Return retorno
    End Function
    ''' <summary>
    ''' Reads the Id from lblCGSS the same way GravarDados does and rejects 0. It then calls the
    ''' delete business object with the type code from cboTipo2 and, on success, logs an "Excluiu"
    ''' line with the code and the current txtNome text. The result is stored in retorno.
    ''' </summary>
    Public Function ExcluirRegistro()
        retorno = False
        Dim msgIN As String
        Dim Pre As String
        Dim Enum_tipo As Integer
        If cboTipo2.Text = "GRUPO" Then
            Enum_tipo = 0
            Pre = "CGRU" 'Prefixo dos Campos no Banco
            msgIN = " um grupo CADASTRADO"
        ElseIf cboTipo2.Text = "SUBGRUPO" Then
            Enum_tipo = 1
            Pre = "CSUB" 'Prefixo dos Campos no Banco
            msgIN = " um subgrupo"
        Else
            Enum_tipo = 2
            Pre = "CSEC" 'Prefixo dos Campos no Banco
            msgIN = " uma seção CADASTRADA"
        End If
        Try
            Dim CPK As Integer = 0
            ' Same five-character parse as in GravarDados; if the label text is not numeric, CInt
            ' throws and the generic "Erro." box is shown.
            CPK = CInt(Microsoft.VisualBasic.Right(lblCGSS.Text.Trim(), 5))
            If Val(CPK) = 0 Then
                Throw New Cadastro.BLL.ExcluirGrupoSubGrupoSecaoExceptions("Você precisa selecionar antes " + msgIN + "  para prosserguir !!!.")
            End If

            _ExcluirGrupoSubGrupoSecao = New Cadastro.BLL.ExcluirGrupoSubGrupoSecaoBo()
            _GRUSUBSEC = New Key.Entidades.GRUSUBSEC
            _GRUSUBSEC.Id = CPK
            _ExcluirGrupoSubGrupoSecao._GRUSUBSEC = _GRUSUBSEC
            retorno = _ExcluirGrupoSubGrupoSecao.ExcluirGrupoSubGrupoSecao(Enum_tipo)
            If retorno = False Then
                Throw New Cadastro.BLL.ExcluirGrupoSubGrupoSecaoExceptions("Não conseguimos completar a operação !!!.")
            Else
                _log = New Key.LOG.KeyLog()
                Dim ChaveLog = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Now(), DateFormat.ShortDate).ToString(), True, True)
                msgLog = "Excluiu " & cboTipo2.Text.Trim() & " " & CPK & "-" & txtNome.Text.Trim() & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Now(), DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, ChaveLog)
                _log = Nothing
                GC.Collect()
            End If
        Catch ex As Cadastro.BLL.ExcluirGrupoSubGrupoSecaoExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Faltam Informações!.", ex.Message, Solar.Core.MetroMessageBox.MsgType.Information, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.MsgType.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return retorno
    End Function
    ''' <summary>
    ''' Asks the permission business object for the user's rights on the "OPERAÇÕES" module, with 0
    ''' as the third argument. It stores the table in permissaoUsuario and returns it; on failure it
    ''' shows a message and leaves permissaoUsuario as Nothing.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New Key.BLL.ObterPermissaoUsuarioAoModuloBo()
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "OPERAÇÕES", 0)
        Catch ex As Key.BLL.ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", Solar.Core.MetroMessageBox.MsgType.Information, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.MsgType.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function
    ''' <summary>
    ''' linha is the record code parsed from the start of a list line, not a list index. If a record
    ''' with that code of the cboTipo kind is found, the screen switches to edit mode: Editar is
    ''' enabled, captioned "&amp;Salvar" and tagged "sim"; Novo is disabled and tagged "nao";
    ''' Excluir is enabled; and cboTipo2 is locked. With paginar True it also moves to tab 1 and
    ''' arms tm2 to focus txtNome.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer, Optional paginar As Boolean = True)
        Dim tt, Pre, masc5, masc30 As String
        Dim Enum_tipo As Integer

        ' Per kind, sets the caption prefix and the column names for code (masc5) and name
        ' (masc30) in the returned table, for example CGRU and NGRU for groups.
        If cboTipo.Text = "GRUPO" Then
            If chkGrupo.Checked Then lblGrupo.Visible = True
            tt = " do GRUPO selecionado "
            Enum_tipo = 0
            Pre = "Grupo Código :"
            masc5 = "CGRU" 'Prefixo dos Campos no Banco
            masc30 = "NGRU" 'Prefixo dos Campos no Banco
        ElseIf cboTipo.Text = "SUBGRUPO" Then
            If chkSubGrupo.Checked Then lblSubGrupo.Visible = True
            tt = " do SUBGRUPO selecionado"
            Enum_tipo = 1
            Pre = "SubGrupo Código :"
            masc5 = "CSUB" 'Prefixo dos Campos no Banco
            masc30 = "NSUB" 'Prefixo dos Campos no Banco
        Else
            If chkSecao.Checked Then lblSecao.Visible = True
            tt = " da SEÇÃO selecionada"
            Enum_tipo = 2
            Pre = "Seção Código :"
            masc5 = "CSEC" 'Prefixo dos Campos no Banco
            masc30 = "NSEC" 'Prefixo dos Campos no Banco
        End If
        ' Does nothing when the list is empty or linha is negative; linha 0 falls to Case Else and
        ' shows the "no record selected" message.
        If lstResultado.Items.Count > 0 Then
            If Val(linha) < 0 Then
                Exit Sub
            End If

            Select Case Val(linha)
                Case Is > 0
                    Try
                        _ObterRelacaoGrupoSubGrupoSecao = New Cadastro.BLL.ObterRelacaoGrupoSubGrupoSecaoBo()
                        Dim dadoRG As New DataTable

                        _GRUSUBSEC = New Key.Entidades.GRUSUBSEC
                        _GRUSUBSEC.Id = CInt(linha)
                        _GRUSUBSEC.nOme = ""
                        _ObterRelacaoGrupoSubGrupoSecao._GRUSUBSEC = _GRUSUBSEC
                        ' Looks up the record by Id with an empty name and uses only the first
                        ' returned row.
                        dadoRG = _ObterRelacaoGrupoSubGrupoSecao.ObterRelacaoGrupoSubGrupoSecao(Enum_tipo)
                        If dadoRG.Rows.Count > 0 Then
                            btnPesquisar.Tag = "sim"
                            btnNovo.Enabled = False
                            btnEditar.Enabled = True
                            btnEditar.Tag = "sim"
                            btnNovo.Tag = "nao"
                            btnExcluir.Enabled = True
                            pnCadastros.Enabled = True
                            btnEditar.Text = "&Salvar"
                            cboTipo2.Enabled = False
                            ' Pads the code to five digits, so 42 becomes "Grupo Código :00042",
                            ' which keeps the five-character parse in GravarDados and
                            ' ExcluirRegistro working.
                            lblCGSS.Text = Pre + dadoRG.Rows(0).Item(masc5).ToString().Trim().PadLeft(5, "0"c)
                            txtNome.Text = dadoRG.Rows(0).Item(masc30).ToString().Trim()
                            Select Case Enum_tipo
                                Case 0
                                    ' When the matching filter box is checked, stores text such as
                                    ' "Grupo Código :00042-BEBIDAS" in its label;
                                    ' RelacionaProdutos later reads a number back from that label.
                                    If chkGrupo.Checked Then lblGrupo.Text = lblCGSS.Text & "-" & txtNome.Text
                                Case 1
                                    If chkSubGrupo.Checked Then lblSubGrupo.Text = lblCGSS.Text & "-" & txtNome.Text
                                Case Else
                                    If chkSecao.Checked Then lblSecao.Text = lblCGSS.Text & "-" & txtNome.Text
                            End Select

                            If paginar Then
                                ' tm2 sets focus to txtNome on its next tick, after the tab change
                                ' has finished.
                                If pnCadastros.Enabled = True Then tm2.Enabled = True
                                tabGSS.SelectedIndex = 1
                            End If
                        Else
                            Throw New Cadastro.BLL.ObterRelacaoGrupoSubGrupoSecaoExceptions("Não encontramos dados para sua solicitação !!!")
                        End If
                    Catch ex As Cadastro.BLL.ObterRelacaoGrupoSubGrupoSecaoExceptions
                        ' Only the not-found exception is handled here; any other exception goes
                        ' back to the caller.
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro " & tt & ".", Solar.Core.MetroMessageBox.MsgType.Erro, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                Case Else
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", Solar.Core.MetroMessageBox.MsgType.Information, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Builds a product filter from group, subgroup and section codes and binds the result to
    ''' lstProdutos, showing NProd and keeping CProd as the value. Each code comes from the label of
    ''' its checked filter box. When none of the three boxes is checked, codigo goes into the slot
    ''' matching cboTipo, and the unused slots stay 0. VerificaDadosProdutos in Finally updates the
    ''' count and message labels whether or not the load succeeded.
    ''' </summary>
    Public Sub RelacionaProdutos(Optional ByVal codigo As Integer = 0)
        lblResult.Visible = True
        lblResult.Text = "Aguarde Carregando !!!"
        lblResult.Refresh()
        ' Lets the "Aguarde" label repaint before the blocking query runs.
        Application.DoEvents()
        Application.DoEvents()
        Application.DoEvents()
        ' Unbinds first so that the list is empty if the query fails, and VerificaDadosProdutos
        ' then shows the "no products" label.
        lstProdutos.DataSource = Nothing
        Try

            Dim iGru As Integer = 0
            If chkGrupo.Checked Then
                If lblGrupo.Text.Trim() <> "" Then
                    iGru = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(lblGrupo.Text.Trim())
                End If
            End If

            Dim iSub As Integer = 0
            If chkSubGrupo.Checked Then
                If lblSubGrupo.Text.Trim() <> "" Then
                    iSub = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(lblSubGrupo.Text.Trim())
                End If
            End If

            Dim iSec As Integer = 0
            If chkSecao.Checked Then
                If lblSecao.Text.Trim() <> "" Then
                    iSec = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(lblSecao.Text.Trim())
                End If
            End If

            ' Example: with no box checked, cboTipo "SUBGRUPO" and codigo 7, the filter is CGru 0,
            ' CSub 7, CSec 0. With chkGrupo checked and a code in lblGrupo, iGru comes from the
            ' label and codigo is ignored.
            If chkSecao.Checked = False AndAlso chkSubGrupo.Checked = False AndAlso chkGrupo.Checked = False Then
                If cboTipo.Text = "GRUPO" Then
                    iGru = codigo
                ElseIf cboTipo.Text = "SUBGRUPO" Then
                    iSub = codigo
                Else
                    iSec = codigo
                End If
            End If

            _ObterRelacaoProdutos = New Cadastro.BLL.ObterRelacaoProdutosBo()
            _produto = New Key.Entidades.PRODUTO
            _produto.CGru = iGru
            _produto.CSec = iSec
            _produto.CSub = iSub
            _ObterRelacaoProdutos._PRODUTO = _produto

            dtProdutoTmp = New DataTable
            ' The argument is a SELECT prefix ending with "From ", so ObterRelacaoProdutos adds
            ' the table and the conditions.
            dtProdutoTmp = _ObterRelacaoProdutos.ObterRelacaoProdutos("Select nEstoque,QEmb,Fisico,Fiscal,VVista,Venda,Cprod,Nprod From ")
            ' A Nothing result is turned into the product exception so that a message box appears;
            ' other exception types are not handled in this method.
            If dtProdutoTmp Is Nothing Then
                Throw New Cadastro.BLL.ObterRelacaoProdutosExceptions
            End If
            lstProdutos.DisplayMember = "NProd"
            lstProdutos.ValueMember = "CProd"
            lstProdutos.DataSource = dtProdutoTmp
        Catch ex As Cadastro.BLL.ObterRelacaoProdutosExceptions
            lblResult.Visible = False
            lblResult.Text = "Aguarde Carregando !!!"
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações dos produtos do(a) " & vbCrLf & lblGrupo.Text.Trim() & " - " & lblSubGrupo.Text.Trim() & " - " & lblSecao.Text.Trim(), Solar.Core.MetroMessageBox.MsgType.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            VerificaDadosProdutos()
        End Try
    End Sub
    ''' <summary>
    ''' Searches records of the cboTipo kind, treating txtParametro as a numeric code when optCCoi
    ''' is checked or as name text when optNCoi is checked. Each result line is the code zero-filled
    ''' to five digits, " - ", then the name passed through AlinT with 40, for example "00042 -
    ''' BEBIDAS". The click handlers parse those first five characters back into the code.
    ''' </summary>
    Public Sub Relaciona()
        lstResultado.Items.Clear()
        Try
            Try
                Dim Txt As String = ""
                Dim Coi As Integer = 0
                ' Val reads leading digits and gives 0 for text without them: "12x" becomes 12 and
                ' "abc" becomes 0.
                If optCCoi.Checked = True Then Coi = Val(txtParametro.Text.Trim())
                If optNCoi.Checked = True Then Txt = txtParametro.Text.Trim()

                Dim Enum_tipo As Integer
                Dim masc5, masc30 As String
                If cboTipo.Text = "GRUPO" Then
                    Enum_tipo = 0
                    masc5 = "CGRU" 'Prefixo dos Campos no Banco
                    masc30 = "NGRU" 'Prefixo dos Campos no Banco
                ElseIf cboTipo.Text = "SUBGRUPO" Then
                    Enum_tipo = 1
                    masc5 = "CSUB" 'Prefixo dos Campos no Banco
                    masc30 = "NSUB" 'Prefixo dos Campos no Banco
                Else
                    Enum_tipo = 2
                    masc5 = "CSEC" 'Prefixo dos Campos no Banco
                    masc30 = "NSEC" 'Prefixo dos Campos no Banco
                End If
                _ObterRelacaoGrupoSubGrupoSecao = New Cadastro.BLL.ObterRelacaoGrupoSubGrupoSecaoBo()
                Dim dadoRG As New DataTable
                _GRUSUBSEC = New Key.Entidades.GRUSUBSEC
                _GRUSUBSEC.Id = Coi
                _GRUSUBSEC.nOme = Txt
                _ObterRelacaoGrupoSubGrupoSecao._GRUSUBSEC = _GRUSUBSEC
                dadoRG = _ObterRelacaoGrupoSubGrupoSecao.ObterRelacaoGrupoSubGrupoSecao(Enum_tipo)
                ' A Nothing result raises the not-found exception, which the inner Catch absorbs
                ' without a message box; the list stays empty and VerificaDados shows the
                ' empty-result label. Other exceptions reach the outer Catch after Finally has
                ' run.
                If dadoRG Is Nothing Then
                    Throw New Cadastro.BLL.ObterRelacaoGrupoSubGrupoSecaoExceptions
                End If
                Dim DTB As DataTable = dadoRG
                For Each dr As DataRow In DTB.Rows
                    Dim txt10 As String = String.Format("{0} - {1}", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dr.Item(masc5).ToString(), 5), Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(dr.Item(masc30).ToString(), 40))
                    lstResultado.Items.Add(txt10)
                Next
            Catch ex As Cadastro.BLL.ObterRelacaoGrupoSubGrupoSecaoExceptions
                VerificaDados()
            Finally
                VerificaDados()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta de " & cboTipo.Text.Trim(), ex.Message, Solar.Core.MetroMessageBox.MsgType.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' An empty result list shows lblMensagem and also clears the product list and shows its empty
    ''' label, since no record can be chosen.
    ''' </summary>
    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
            lstProdutos.DataSource = Nothing
            lblMensagemP.Visible = True
            lblResult.Visible = False
            lblResult.Text = "Aguarde Carregando !!!"
        Else
            lblMensagem.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Shows either the empty-products label or a count, for example 3 items gives "Foram
    ''' Encontrados 3 ,registro(s).".
    ''' </summary>
    Private Sub VerificaDadosProdutos()
        If lstProdutos.Items.Count = 0 Then
            lblMensagemP.Visible = True
            lblResult.Visible = False
            lblResult.Text = "Aguarde Carregando !!!"
        Else
            lblResult.Visible = True
            lblResult.Text = "Foram Encontrados " & lstProdutos.Items.Count & " ,registro(s)."
            lblMensagemP.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Raises Opacity in steps of 0.5 with a 2 ms sleep between steps, giving 0, 0.5 and 1.0; the
    ''' loop ends when db reaches 1.5, which is above 1.1. It runs on the UI thread and blocks it
    ''' meanwhile.
    ''' </summary>
    Public Sub fade_in()
        Dim db As Double = 0
        Do
            Me.Opacity = db
            Me.Refresh()
            Threading.Thread.Sleep(2)
            db = db + 0.5
        Loop Until db > 1.1
    End Sub
#End Region

#Region "..:: Procedimentos de Formulário ::.. "
    ''' <summary>
    ''' Load order: reset the controls, append the user name, show the version with the company's
    ''' CGC and Fant, load permissions, fade in, then arm tm1 to focus the search box. If reading
    ''' DadosEmpresaLogada fails, the Catch shows the version alone.
    ''' </summary>
    Private Sub frmgruposubGrupoSecao_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Turns off the InvalidOperationException that WinForms raises when a control is accessed
        ' from a thread other than the one that created it.
        CheckForIllegalCrossThreadCalls = False
        LimparControles(True)
        lblUsuario.Text += usuario.NUsuario.ToString()
        Try
            Dim v As Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString() & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            v = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Try
        ChecarPermissaoUsuarioModulo()
        fade_in()
        tm1.Enabled = True
    End Sub
    ''' <summary>
    ''' One-shot timer: it disables itself and focuses txtParametro only if the search tab is still
    ''' selected, so focus lands after the form has appeared.
    ''' </summary>
    Private Sub tm1_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        If tabGSS.SelectedIndex = 0 Then
            txtParametro.Focus()
        End If
    End Sub
    Private Sub tm2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm2.Tick
        tm2.Enabled = False
        txtNome.Focus()
    End Sub
    ''' <summary>
    ''' Entering the edit tab copies the kind from cboTipo into cboTipo2 and sets the matching
    ''' caption.
    ''' </summary>
    Private Sub tabGSS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabGSS.SelectedIndexChanged
        Select Case tabGSS.SelectedIndex
            Case 1
                If cboTipo.Text = "GRUPO" Then
                    cboTipo2.Text = cboTipo.Text
                    lblRotulo.Text = "Dados do Grupo"
                ElseIf cboTipo.Text = "SUBGRUPO" Then
                    lblRotulo.Text = "Dados do SubGrupo"
                    cboTipo2.Text = cboTipo.Text
                Else
                    lblRotulo.Text = "Dados da Seção"
                    cboTipo2.Text = cboTipo.Text
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Down moves focus into the result list; Enter opens the selected line as a double click
    ''' would.
    ''' </summary>
    Private Sub txtParametro_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Parses the first five characters of the selected line, so "00042 - BEBIDAS" gives 42, loads
    ''' that record and switches to the edit tab. It then asks any running product worker to stop
    ''' and starts a new one.
    ''' </summary>
    Private Sub lstResultado_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim() = "" Then Exit Sub
            Dim linha As Integer = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(lstResultado.Text.ToString(), 5)
            ObterDadosLinhaSelecionada(linha)
            ' CancelAsync only requests a stop; if the worker is still busy, the start below fails
            ' and is ignored inside StartThread_RelacaoProdutos.
            backProdutos.CancelAsync()
            StartThread_RelacaoProdutos()
        End If
    End Sub
    Private Sub lstResultado_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            ' Up on the first line returns focus to the search box with its text selected.
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus() : txtParametro.SelectAll()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unchecking a filter box clears its label, so RelacionaProdutos no longer takes a code from
    ''' it.
    ''' </summary>
    Private Sub chkGrupo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chkGrupo.Click
        If chkGrupo.Checked Then
            lblGrupo.Visible = True
        Else
            lblGrupo.Visible = False
            lblGrupo.Text = ""
        End If
    End Sub
    Private Sub chkSubGrupo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chkSubGrupo.Click
        If chkSubGrupo.Checked Then
            lblSubGrupo.Visible = True
        Else
            lblSubGrupo.Visible = False
            lblSubGrupo.Text = ""
        End If
    End Sub
    Private Sub chkSecao_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chkSecao.Click
        If chkSecao.Checked Then
            lblSecao.Visible = True
        Else
            lblSecao.Visible = False
            lblSecao.Text = ""
        End If
    End Sub
#End Region

#Region "..:: Procedimentos ::.. "
    ''' <summary>
    ''' Searches on each change once the text reaches the minimum length from config key 61, which
    ''' defaults to 0 when the key is missing, so every change then searches. Example with a minimum
    ''' of 3: "ab" does not search, "abc" does, and clearing the box also searches. The first result
    ''' is then highlighted. Only ObterOperacoesInternasExceptions is handled here.
    ''' </summary>
    Private Sub txtParametro_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtParametro.TextChanged
        Try
            Dim valor As Integer = 0
            Dim filtro As String = "CHAVE = 61"
            Dim DV As DataView = New DataView(dtConfigGeral)
            DV.RowFilter = filtro
            If (DV.Count > 0) Then
                valor = CInt(DV(0).Row.Item("Dados").ToString())
            End If
            If txtParametro.Text.Trim().Length >= valor OrElse txtParametro.Text.Trim().Length = 0 Then
                Relaciona()
            End If
            If lstResultado.Items.Count > 0 Then
                lstResultado.SetSelected(0, True)
            End If
        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " + vbCrLf + txtParametro.Text.Trim() + vbCrLf + "Se o problema persistir." + vbCrLf + "Informe ao Suporte.", Solar.Core.MetroMessageBox.MsgType.Information, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Changing the kind reruns the search with the current parameter text.
    ''' </summary>
    Private Sub cboTipo_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTipo.SelectedValueChanged
        Relaciona()
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
    Private Sub optCCoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCCoi.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
    Private Sub optNCoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNCoi.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
    Private Sub btnLimpar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLimpar.Click
        LimparControles(True)
        pnCadastros.Enabled = False
        btnNovo.Focus()
    End Sub
    ''' <summary>
    ''' Shows the wait window, resets the screen, reruns the search, tags Pesquisar "sim", returns
    ''' to the search tab and arms tm1. The wait window is closed in Finally whether or not an
    ''' exception occurs.
    ''' </summary>
    Private Sub btnPesquisar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPesquisar.Click
        Try
            Wait.BLL.Wait.Show("Aguarde preparando pesquisa...!")
            LimparControles(True)
            pnCadastros.Enabled = False
            Relaciona()
            btnPesquisar.Tag = "sim"
            tabGSS.SelectedIndex = 0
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
    ''' Requires Permis04 in the permission row. Only a No answer to the confirmation cancels; any
    ''' other dialog result goes ahead with the delete. On success the form resets, empties
    ''' txtParametro, returns to tab 0, searches again and disables the edit panel. Emptying
    ''' txtParametro already triggers a search through its TextChanged handler before Relaciona is
    ''' called here.
    ''' </summary>
    Private Sub btnExcluir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExcluir.Click
        If CBool(permissaoUsuario.Rows(0).Item("Permis04")) = False Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", Solar.Core.MetroMessageBox.MsgType.Information, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", Solar.Core.MetroMessageBox.MsgType.Quest, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.No
                btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub
            Case Else
        End Select
        btnExcluir.Tag = "sim"
        If btnExcluir.Tag = "sim" Then
            ExcluirRegistro()
            If retorno = True Then
                LimparControles(True)
                txtParametro.Text = ""
                tabGSS.SelectedIndex = 0
                Relaciona()
                pnCadastros.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Requires Permis03. A click with tag "nao" only unlocks the panel and relabels the button
    ''' "&amp;Salvar"; a click with tag "sim" saves. Because ObterDadosLinhaSelecionada already sets
    ''' the tag to "sim", the first click after loading a record saves directly. A successful save
    ''' resets the screen.
    ''' </summary>
    Private Sub btnEditar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditar.Click
        If CBool(permissaoUsuario.Rows(0).Item("Permis03")) = False Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", Solar.Core.MetroMessageBox.MsgType.Information, 0, "", "", False, False, "")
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
            If retorno = True Then
                btnEditar.Text = "&Editar"
                LimparControles(True)
                pnCadastros.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Requires Permis02. The first click resets the screen onto tab 1, then tags Novo "sim", after
    ''' the reset so the reset does not overwrite it, and unlocks cboTipo2 so the kind can be
    ''' chosen. The second click saves and, on success, returns to tab 0.
    ''' </summary>
    Private Sub btnNovo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNovo.Click
        If CBool(permissaoUsuario.Rows(0).Item("Permis02")) = False Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", Solar.Core.MetroMessageBox.MsgType.Information, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        If btnNovo.Tag = "nao" Then
            LimparControles(True, 1)
            btnNovo.Tag = "sim"
            tm2.Enabled = True
            pnCadastros.Enabled = True
            tm2.Enabled = True
            btnNovo.Text = "&Salvar"
            cboTipo2.Enabled = True
        ElseIf btnNovo.Tag = "sim" Then
            GravarDados()
            If retorno = True Then
                LimparControles(True, 0)
                pnCadastros.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter in the name box points PassaFoco at the save button of the current mode, Novo or
    ''' Editar.
    ''' </summary>
    Private Sub txtNome_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtNome.KeyDown
        If e.KeyCode = Keys.Enter Then
            If btnNovo.Tag = "sim" Then
                txtNome.PassaFoco = btnNovo
            ElseIf btnEditar.Tag = "sim" Then
                txtNome.PassaFoco = btnEditar
            End If
        End If
    End Sub
    ''' <summary>
    ''' Single click loads the record without changing tab (paginar False) and loads its products on
    ''' the UI thread using the parsed code, unlike double click, which uses the background worker.
    ''' </summary>
    Private Sub lstResultado_Click(sender As Object, e As EventArgs) Handles lstResultado.Click
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim() = "" Then Exit Sub
            Dim linha As Integer = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(lstResultado.Text.ToString(), 5)
            ObterDadosLinhaSelecionada(linha, False)
            RelacionaProdutos(linha)
        End If
    End Sub
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub
    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Keeps the edit caption in line with cboTipo2, for example when the kind is changed while
    ''' creating a record.
    ''' </summary>
    Private Sub cboTipo2_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboTipo2.SelectedValueChanged
        If cboTipo2.Text = "GRUPO" Then
            lblRotulo.Text = "Dados do Grupo"
        ElseIf cboTipo2.Text = "SUBGRUPO" Then
            lblRotulo.Text = "Dados do SubGrupo"
        Else
            lblRotulo.Text = "Dados da Seção"
        End If
    End Sub

#End Region

End Class
