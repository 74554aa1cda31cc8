' Runs a lookup dialog for ANP codes: the user types part of a code or name, the list is refilled
' from ObterRelacaoANPBo, and choosing an entry stores its code and name in the shared _CANP and
' _NANP fields and closes the form. Relaciona fills the list and VerificaDados toggles the
' empty-result label. The caller must set usuario, DadosEmpresaLogada and dtConfigGeral before
' showing the form, because Load and TextChanged read them. Typing triggers a query only once the
' text reaches a minimum length taken from the configuration table.
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.LOG
Imports Key.Entidades
Imports System.Data.SqlClient
Imports Loguin.Entidades
Imports Solar.Core

Public Class frmConsultaANP

    ''' <summary>
    ''' Holds whichever message box was shown last; each error path replaces it with a new
    ''' MetroMessageBox and shows it modally.
    ''' </summary>
    Private frmModalGlobal As Form = New Form
    Public Shared _looOut As Boolean
    Private msgLog As String = String.Empty
    Private retorno As Boolean
    Private _log As KeyLog
    Dim _DadosChave As ObterValorChaveConfigBo
    Dim _ObterRelacaoANP As ObterRelacaoANPBo
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Private _IncluirANP As AdicionarANPBo
    Private _AlterarANP As AlterarANPBo
    Private _ExcluirANP As ExcluirANPBo
    ''' <summary>
    ''' Shared, so the chosen code outlives the closed dialog and the caller reads it from the
    ''' class, not from an instance; it keeps its value until the next successful selection.
    ''' </summary>
    Public Shared _CANP As String
    Public Shared _NANP As String
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public Shared dt_uninfeEmpresaSelecionada As New Data.DataTable()
    Public executavelUninfe As String

#Region "Movimentação na Tela e Eventos"
    ''' <summary>
    ''' Drag state shared by the picture box, label and menu bar, so any of them moves the form;
    ''' mousex and mousey hold the cursor's offset from the form's top-left corner.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            ' Keeps the offset from MouseDown, e.g. form Left 100 and cursor X 130 give mousex 30,
            ' so moving the cursor to X 200 puts Left at 170.
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Shows the empty-result label only when the list has no items; Relaciona calls it after every
    ''' query through its Finally block.
    ''' </summary>
    Private Sub VerificaDados()

        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    ''' <summary>
    '''  Modulo que Obtem a Seleção de uma Linha no GRID e destina a sua seleção ao Call Back.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer, Optional saltar As Boolean = True)

        ' Called with saltar False from Click and KeyUp, so those paths return here and change
        ' nothing; only double-click or Enter reach the query.
        If saltar = False Then
            Exit Sub
        End If

        If lstResultado.Items.Count > 0 Then
            ' A negative number returns silently, while zero falls through to the "no record
            ' selected" message below.
            If Val(linha) < 0 Then
                Exit Sub
            End If


            Dim linhaGrid As Integer

            linhaGrid = linha

            If Val(linhaGrid) > 0 Then
                Try
                    _ObterRelacaoANP = New ObterRelacaoANPBo
                    Dim dados As New DataTable
                    ' The number is passed back as the code filter with an empty name filter; the
                    ' first returned row supplies both shared fields.
                    dados = _ObterRelacaoANP.ObterRelacaoANP(CStr(linhaGrid), "")
                    If dados.Rows.Count > 0 Then
                        _CANP = dados.Rows(0).Item("CANP").ToString.Trim
                        _NANP = dados.Rows(0).Item("NANP").ToString.Trim
                        If saltar = True Then
                            Me.Close()
                        End If
                    Else
                        ' An empty result is turned into the ANP exception so the Catch below
                        ' shows the same error box as a failed query, and the form stays open.
                        Throw New ObterRelacaoANPExceptions("Não encontramos dados para sua solicitação !!!")
                    End If
                Catch ex As ObterRelacaoANPExceptions
                    frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do ANP selecionado.", CadastrosMsg.Erro, CadastrosBtn.Sim, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", CadastrosMsg.Atencao, CadastrosBtn.Sim, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If
   End Sub

    ''' <summary>
    ''' Relaciona Códigos de ANP e suas respectivas Descrições.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Relaciona()

        lstResultado.Items.Clear()
        Try
            Try
                ' These locals shadow the shared _CANP and _NANP, so searching never overwrites a
                ' selection already stored for the caller.
                Dim _CANP As String = ""
                Dim _NANP As String = ""


                ' Only the checked option decides whether the text filters by code or by name; the
                ' other argument stays empty.
                If optCANP.Checked = True Then _CANP = txtParametro.Text.Trim
                If optNANP.Checked = True Then _NANP = txtParametro.Text.Trim

                _ObterRelacaoANP = New ObterRelacaoANPBo

                Dim dados As New DataTable
                dados = _ObterRelacaoANP.ObterRelacaoANP(_CANP, _NANP)

                ' A Nothing table is turned into an exception; the inner Catch does not match this
                ' type, so after Finally runs the outer handler shows its message.
                If dados Is Nothing Then
                    Throw New ObterRelacaoANPExceptions
                End If

                For Each _Linha As DataRow In dados.Rows
                    Dim _Registro As String
                    ' Each list line starts with the code passed through ZeroFill(9) and then the
                    ' name; the selection handlers read the code back from the start of this text.
                    _Registro = String.Format("{0} {1}", _Linha.Item("CANP").ToString.ZeroFill(9), _Linha.Item("NANP").ToString)
                    lstResultado.Items.Add(_Registro)
                Next
            Catch ex As ObterRelacaoNCMExceptions
                VerificaDados()
            Finally
                VerificaDados()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de ANP's.", ex.Message, CadastrosMsg.Erro, CadastrosBtn.Sim, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Down moves focus into the list and Enter acts like a double-click, so the user can pick
    ''' without the mouse.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown


        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            lstResultado_DoubleClick(Nothing, Nothing)
        End If

    End Sub

    Private Sub lstResultado_DoubleClick(sender As System.Object, e As System.EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then
                Exit Sub
            End If
            ' Takes the first five characters of the selected line and converts them with CInt to
            ' get the number sent to ObterDadosLinhaSelecionada.
            Dim _linha As String = ExtencaoSolar.Left(lstResultado.Text.ToString, 5)
            ObterDadosLinhaSelecionada(CInt(_linha))
        End If
    End Sub

    Private Sub lstResultado_Click(sender As System.Object, e As System.EventArgs) Handles lstResultado.Click
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then
                Exit Sub
            End If
            Dim _linha As Integer = CInt(ExtencaoSolar.Left(lstResultado.Text.ToString, 5))
            ObterDadosLinhaSelecionada(_linha, False)
        End If
    End Sub

    Private Sub lstResultado_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyUp
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then
                Exit Sub
            End If
            Dim _linha As Integer = CInt(ExtencaoSolar.Left(lstResultado.Text.ToString, 5))
            ObterDadosLinhaSelecionada(_linha, False)
        End If


    End Sub

    Private Sub lstResultado_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyDown

        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            ' Up on the first item sends focus back to the search box with its text selected, the
            ' reverse of the Down key in txtParametro_KeyDown.
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If

    End Sub

    Private Sub frmNCM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False
        ' usuario must be set before the form loads; this line is outside the Try, so a missing
        ' user stops the load.
        Me.lblUsuario.Text += usuario.NUsuario.ToString
        'Obter Versão da Aplicação
        Try
            Dim ver As System.Version = My.Application.Info.Version
            ' If DadosEmpresaLogada or its fields are missing, the exception drops to the Catch,
            ' which shows only the version.
            Me.lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString() + " - CONECTADO : " + DadosEmpresaLogada.CGC + "-" + DadosEmpresaLogada.Fant
            ver = Nothing
        Catch ex As Exception
            Me.lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Try
        ' Runs an initial query with an empty filter so the list is full before the form becomes
        ' visible.
        Relaciona()
        fade_in()
        ' Focus is given to the search box through the timer rather than here, after the fade and
        ' the first paint have finished.
        Me.tm1.Enabled = True
    End Sub


    Private Sub tm1_Tick_1(sender As System.Object, e As System.EventArgs) Handles tm1.Tick
        ' Disables itself first so the tick fires only once per load.
        tm1.Enabled = False
        txtParametro.Focus()
    End Sub

    ''' <summary>
    ''' Opacity is set to 0, 0.5 and 1.0, with a 2 ms pause after each; the next value, 1.5, exceeds
    ''' 1.1 and ends the loop at full opacity.
    ''' </summary>
    Public Sub fade_in()
        Dim num As Double = 0
        Do
            Me.Opacity = num
            Me.Refresh()
            Threading.Thread.Sleep(2)
            num = (num + 0.5)
        Loop Until num > 1.1
    End Sub

#End Region

    Private Sub txtParametro_TextChanged(_sender As Object, _e As EventArgs) Handles txtParametro.TextChanged
        Try
            Dim _qtde As Integer = 0
            ' The configuration row with key 61 holds, in its Dados column, the minimum number of
            ' characters before typing triggers a search.
            Dim _Cfiltro As String = "CHAVE = 61"
            Dim _DV As DataView = New DataView(dtConfigGeral)
            _DV.RowFilter = _Cfiltro
            If _DV.Count > 0 Then
                ' With no such row, _qtde stays 0 and every change runs a query.
                _qtde = CInt(_DV(0).Row("Dados").ToString)
            End If
            ' With Dados of 3, typing "ab" does not query but "abc" does; clearing the box always
            ' reloads the full list.
            If txtParametro.Text.Trim.Length >= _qtde OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If
            If lstResultado.Items.Count > 0 Then
                ' Highlights the first result so Enter or a double-click can pick it at once.
                lstResultado.SetSelected(0, True)
            End If
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " + vbCrLf + txtParametro.Text.Trim + vbCrLf + "Se o problema persistir." + vbCrLf + "Informe ao Suporte.", CadastrosMsg.Atencao, CadastrosBtn.Sim, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
       
    End Sub

    ''' <summary>
    ''' Changing the search mode selects the current text and focuses the box, so the next keystroke
    ''' replaces it and filters in the new mode.
    ''' </summary>
    Private Sub optCANP_Click(sender As Object, e As EventArgs) Handles optCANP.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub optNANP_Click(sender As Object, e As EventArgs) Handles optNANP.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
End Class
