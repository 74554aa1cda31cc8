' A borderless lookup form that finds services (products with Tipo "S") by code or by description
' and hands the chosen one back through the shared fields _CProd and _NProd. Typing in
' txtParametro calls Relaciona, which queries ObterRelacaoProdutosBo and fills lstResultado with
' lines made of a zero-filled code and a name. Enter or a double-click reads that code back from
' the start of the line, and ObterDadosLinhaSelecionada queries that single service again, stores
' it and hides the form. usuario must be set before the form loads, and dtConfigGeral is read on
' every text change. The picture box, the label and the menu bar share drag, mousex and mousey so
' the window can be dragged by any of them.
Imports System.Threading
Imports System.Drawing.Imaging
Imports System
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Runtime.InteropServices
Imports Solar.Core
Imports Key.Entidades
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.LOG
Imports Loguin.Entidades
Imports System.Data.SqlClient

Public Class frmConsultaServicos
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    ''' <summary>
    ''' Holds whichever message box is being shown; each error or warning path replaces it with a
    ''' new instance before calling ShowDialog.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag = True Then
            ' Moves the window so the cursor keeps the offset recorded on mouse down. With the
            ' cursor at X 500 and Left 300, mousex is 200, and moving the cursor to 520 sets Left
            ' to 320.
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Records where the cursor sits inside the form, so the window does not jump to put its
        ' corner under the cursor.
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag = True Then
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
        If drag = True Then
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
    ''' Relaciona calls this from its Finally block, so it runs after every search, including the
    ''' early exit on blank text that has already cleared the list.
    ''' </summary>
    Private Sub VerificaDados()
        'Mostrar no formulario a mensagem sobre a ausencia de dados.
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The selection result. These fields are shared, so they remain readable after the form is
    ''' hidden and still hold the previous pick until a new one is made.
    ''' </summary>
    Public Shared _CProd As String
    Public Shared _NProd As String
    Dim _log As KeyLog
    Private msgLog As String = String.Empty
    'BLL
    Private _DadosChave As ObterValorChaveConfigBo
    Private _ObterRelacaoProdutos As ObterRelacaoProdutosBo
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    'Entidades
    Private _PRODUTO As PRODUTO
    Private retorno As Boolean
    ''' <summary>
    ''' linha is a service code parsed from the list text, not a row index. Nothing happens when the
    ''' list is empty or the code is zero or negative.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer)
        If lstResultado.Items.Count > 0 Then
            If Val(linha) <= 0 Then
                Exit Sub
            End If
            Select Case Val(linha)
                Case Is > 0
                    Try
                        _ObterRelacaoProdutos = New ObterRelacaoProdutosBo
                        _PRODUTO = New PRODUTO
                        _PRODUTO.CProd = linha
                        ' Uses the same filters as the search (services only, with both flags
                        ' false), so only a code that the list could have shown will resolve.
                        _PRODUTO.Tipo = "S"
                        _PRODUTO.NHabil = False
                        _PRODUTO.Desab = False
                        _ObterRelacaoProdutos._PRODUTO = _PRODUTO
                        Dim dt As New DataTable
                        dt = _ObterRelacaoProdutos.ObterRelacaoProdutos("")
                        If dt.Rows.Count > 0 Then
                            _CProd = dt.Rows.Item(0).Item("Cprod").ToString.Trim
                            _NProd = dt.Rows.Item(0).Item("NProd").ToString.Trim
                            ' Hide rather than Close keeps the form instance alive, and the caller
                            ' reads the choice from _CProd and _NProd.
                            Me.Hide()
                        Else
                            ' Thrown so the catch below shows the error box; exceptions of any
                            ' other type are not caught here and reach the caller.
                            Throw New ObterRelacaoProdutosExceptions("Não encontramos dados para sua solicitação !!!")
                        End If
                    Catch ex As ObterRelacaoProdutosExceptions
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do Serviço selecionado.", Solar.Core.MetroMessageBox.MessageType.Error)
                        frmModalGlobal.ShowDialog()
                    End Try
                Case Else
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", Solar.Core.MetroMessageBox.MessageType.Warning)
                    frmModalGlobal.ShowDialog()
                    Exit Select
            End Select
        End If
    End Sub
    'DADOS DA CONFIGURAÇÃO GERAL
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Clears the list and rebuilds it from the text and the checked option, code or description.
    ''' Blank text leaves the list empty.
    ''' </summary>
    Public Sub Relaciona()
        lstResultado.Items.Clear()
        Try
            Try
                Dim param1 As String = ""
                Dim param2 As String = ""
                If txtParametro.Text.Trim = "" Then
                    Exit Sub
                End If
                _ObterRelacaoProdutos = New ObterRelacaoProdutosBo
                _PRODUTO = New PRODUTO
                If optncm_tbc.Checked Then
                    param1 = txtParametro.Text.Trim
                    ' CInt throws on text that is not numeric, such as "abc". The outer catch then
                    ' shows ex.Message, after the Finally block has already run VerificaDados.
                    _PRODUTO.CProd = CInt(param1)
                End If
                If optdescricao_tbc.Checked Then
                    param2 = txtParametro.Text.Trim
                    _PRODUTO.NProd = param2
                End If
                _PRODUTO.Tipo = "S"
                _PRODUTO.NHabil = False
                _PRODUTO.Desab = False
                _ObterRelacaoProdutos._PRODUTO = _PRODUTO
                Dim produto As New DataTable
                produto = _ObterRelacaoProdutos.ObterRelacaoProdutos("")
                If produto Is Nothing Then Exit Sub
                Dim d As String
                For Each item As DataRow In produto.Rows
                    ' Code 42 named "Limpeza" becomes "00042 Limpeza". The five-character prefix
                    ' is what lstResultado_DoubleClick parses back into the code.
                    d = String.Format("{0} {1}", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(item("CProd").ToString, 5), item("NProd").ToString)
                    lstResultado.Items.Add(d)
                Next
            Catch ex As ObterRelacaoNCMExceptions
                VerificaDados()
            Finally
                VerificaDados()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta de Serviços", ex.Message, Solar.Core.MetroMessageBox.MessageType.Error)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    Private Sub txtParametro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
        End If
        ' Enter in the search box acts on the list item selected right now, which the text handler
        ' sets to the first result.
        If e.KeyCode = Keys.Enter Then lstResultado_DoubleClick(Nothing, Nothing)
    End Sub
    Private Sub lstResultado_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then
                Exit Sub
            End If
            ' Takes the zero-filled prefix, so "00042 Limpeza" gives "00042" and CInt turns it
            ' into 42.
            Dim codigo As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(lstResultado.Text.ToString, 5)
            ObterDadosLinhaSelecionada(CInt(codigo))
            Exit Sub
        End If
    End Sub
    Private Sub lstResultado_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        End If
        If e.KeyCode = Keys.Up Then
            ' Pressing Up on the first item returns to the search box and selects its text, so
            ' typing replaces the old query.
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If
    End Sub
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer
    Public Shared _looOut As Boolean
    Public dtPermissoes As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Dim _obterPermissoes As ObterPermissaoUsuarioAoModuloBo
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String


    ''' <summary>
    ''' Runs an initial search, which exits at once on the empty box and so shows the no-data
    ''' message. It then fades in and starts tm1 to focus the search box once the form is visible.
    ''' </summary>
    Private Sub frmConsultaServicos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CheckForIllegalCrossThreadCalls = False
        ' Not protected by the Try below, so a form shown without usuario set fails here.
        lblUsuario.Text &= usuario.NUsuario.ToString
        Try
            Dim versao As Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version().ToString + " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            versao = Nothing
        Catch ex As Exception
            ' Reached when DadosEmpresaLogada or one of its fields throws; only the version is
            ' shown then.
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version().ToString
        End Try
        Me.optdescricao_tbc.Checked = True
        Relaciona()
        fade_in()
        tm1.Enabled = True
    End Sub
    Private Sub tm1_Tick_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm1.Tick
        ' Runs once: the timer turns itself off and only moves focus.
        tm1.Enabled = False
        txtParametro.Focus()
    End Sub
    ''' <summary>
    ''' Opacity steps through 0, 0.5 and 1.0, with a 2 ms pause each. The loop ends when D1 reaches
    ''' 1.5, which is past 1.1.
    ''' </summary>
    Public Sub fade_in()
        Dim D1 As Double = 0
        Do Until D1 > 1.1
            Me.Opacity = D1
            Me.Refresh()
            Threading.Thread.Sleep(2)
            D1 += 0.5
        Loop
    End Sub
    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            Dim NumeroCaractesMinimoBuscaAutomatica As Integer = 0
            ' Configuration key 61 holds the minimum number of characters before an automatic
            ' search. When the key is absent the minimum stays 0, and every change searches.
            Dim strFiltro As String = "CHAVE = 61"
            Dim dvTipoLancamento As New DataView(dtConfigGeral)
            dvTipoLancamento.RowFilter = strFiltro
            If dvTipoLancamento.Count > 0 Then
                ' A Dados value that is not numeric makes CInt throw. Only
                ' ObterOperacoesInternasExceptions is caught in this handler, so that error is not
                ' caught here.
                NumeroCaractesMinimoBuscaAutomatica = CInt(dvTipoLancamento(0).Row.Item("Dados").ToString())
            End If
            ' The length-0 case still calls Relaciona so that clearing the box also clears the
            ' list and shows the no-data message.
            If txtParametro.Text.Trim.Length >= NumeroCaractesMinimoBuscaAutomatica OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If
            If lstResultado.Items.Count > 0 Then
                ' Preselects the first match so Enter in the search box or in the list picks it at
                ' once.
                lstResultado.SetSelected(0, True)
            End If
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro.Text.Trim & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", Solar.Core.MetroMessageBox.MessageType.Warning)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Changing the search mode does not search again; it only readies the box for new input, and
    ''' the next edit runs the search.
    ''' </summary>
    Private Sub optncm_tbc_Click(sender As Object, e As EventArgs) Handles optncm_tbc.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub optdescricao_tbc_Click(sender As Object, e As EventArgs) Handles optdescricao_tbc.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
End Class
