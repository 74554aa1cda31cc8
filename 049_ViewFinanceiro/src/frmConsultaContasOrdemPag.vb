' Shows a borderless lookup window that lists bank accounts for payment orders and hands the
' chosen one back through public fields. Relaciona fills the list with lines made of a
' five-character ID prefix, a dash and a description. Double-click or Enter reads that prefix back
' as the ID and passes it to ObterDadosLinhaSelecionada, which queries again, stores
' _clientebancoID and _clientebancoDescricao, and closes the form so the caller can read them.
' Before the form is shown, the caller must set usuario, DadosEmpresaLogada and dtConfigGeral,
' because Load and TextChanged read them.
Imports Key.BLL
Imports Cadastro.BLL
Imports Solar.Core
Imports Extencoes_Solar

Public Class frmConsultaContasOrdemPag

#Region "Variáveis"

    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    ''' <summary>
    ''' Reused to hold whichever message dialog is shown last; each error path replaces it with a
    ''' new MetroMessageBox.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Public _looOut As Boolean
    Private msgLog As String = String.Empty
    Private retorno As Boolean
    Private _log As Key.LOG.KeyLog
    Private _DadosChave As Key.BLL.ObterValorChaveConfigBo
    Private _ObterRelacaoBancosOrdemPagamento As Cadastro.BLL.ObterRelacaoBancosOrdemPagamentoBo

    ''' <summary>
    ''' Output of the lookup, filled only when a query for the picked ID returns at least one row;
    ''' it keeps its old value when the lookup fails or the form is closed with the close button.
    ''' </summary>
    Public _clientebancoID As String
    Public _clientebancoDescricao As String

    ''' <summary>
    ''' Configuration table filtered by its CHAVE column; the row with CHAVE 61 sets the minimum
    ''' search length used in txtParametro_TextChanged.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String

#End Region

#Region "Controle de Mouse"

    ''' <summary>
    ''' Drag state shared by the picture box, the title label and the menu bar, so pressing on any
    ''' of them and moving on any of them moves the form.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer

#Region "Controle de Mouse - PictureBox1"

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        Me.drag = False

    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If Me.drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - Me.mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - Me.mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        Me.drag = True
        ' Stores the cursor's offset from the form's top-left corner, so the move handlers can
        ' keep that offset fixed while the form follows the cursor.
        Me.mousex = Windows.Forms.Cursor.Position.X - Me.Left
        Me.mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub

#End Region

#Region "Controle de Mouse - NsLabel1"

    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        Me.drag = False

    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If Me.drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - Me.mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - Me.mousey

        End If

    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        Me.drag = True
        Me.mousex = Windows.Forms.Cursor.Position.X - Me.Left
        Me.mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub

#End Region

#Region "Controle de Mouse - SolarPanel1"

    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        Me.drag = False

    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If Me.drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - Me.mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - Me.mousey

        End If

    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        Me.drag = True
        Me.mousex = Windows.Forms.Cursor.Position.X - Me.Left
        Me.mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub

#End Region

#End Region

#Region "Rotinas"

    Sub fade_in()
        ' Opacity goes 0, 0.5, 1.0, then op reaches 1.5, which fails the 1.1 test, so the fade has
        ' three visible steps and ends fully opaque.
        Dim op As Double = 0.0
        Do
            Me.Opacity = op
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            op += 0.5
        Loop While op <= 1.1

    End Sub

    ''' <summary>
    ''' With saltar False the method returns at once, so the Click and KeyUp handlers that pass
    ''' False do nothing here. Otherwise a negative linha exits silently, 0 shows a "no record
    ''' selected" dialog, and a positive ID runs the query.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer, Optional ByVal saltar As Boolean = True)

        If saltar = False Then
            Exit Sub
        End If
        If lstResultado.Items.Count > 0 Then
            If Val(linha) < 0 Then
                Exit Sub
            End If
            Dim Cod As Integer = linha
            If Val(Cod) > 0 Then
                Try
                    _ObterRelacaoBancosOrdemPagamento = New Cadastro.BLL.ObterRelacaoBancosOrdemPagamentoBo()
                    Dim Dt_Bancos As New DataTable
                    ' The search text and the ID are both passed, and only the first returned row
                    ' is used.
                    Dt_Bancos = _ObterRelacaoBancosOrdemPagamento.ObterRelacaoBancosOrdemPagamento(txtParametro.Text.Trim, Cod)
                    If Dt_Bancos.Rows.Count > 0 Then
                        _clientebancoID = Dt_Bancos.Rows(0)("clientebancoID").ToString().Trim()
                        _clientebancoDescricao = Dt_Bancos.Rows(0)("clientebancoDescricao").ToString().Trim()
                        If saltar = True Then
                            ' Closing ends a ShowDialog call, and the caller then reads the two
                            ' public result fields.
                            Me.Close()
                        End If
                    Else
                        ' An empty result is turned into this exception so that the Catch below
                        ' shows the error dialog; any other exception type is not caught here.
                        Throw New Cadastro.BLL.ObterRelacaoANPExceptions("Não encontramos dados para sua solicitação !!!")
                    End If
                Catch ex As ObterRelacaoANPExceptions
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do Bancos para Ordem de Pagamentos selecionado.", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try

            Else
                frmModalGlobal = New Solar.Core.MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If

    End Sub

    Public Sub Relaciona()
        lstResultado.Items.Clear()
        Try
            _ObterRelacaoBancosOrdemPagamento = New Cadastro.BLL.ObterRelacaoBancosOrdemPagamentoBo()
            Dim Dt_Bancos As New DataTable
            ' The list is always loaded with an empty filter and ID 0, whatever is typed in
            ' txtParametro.
            Dt_Bancos = _ObterRelacaoBancosOrdemPagamento.ObterRelacaoBancosOrdemPagamento("", 0)
            If Dt_Bancos Is Nothing Then
                Throw New Cadastro.BLL.ObterRelacaoANPExceptions()
            End If
            ' An empty result leaves the list cleared, and Finally still runs VerificaDados, which
            ' shows the no-data label.
            If Dt_Bancos.Rows.Count = 0 Then Exit Sub
            For Each dtProduto As DataRow In Dt_Bancos.Rows
                ' Padding the ID to width 5 gives each line a fixed-width prefix, and the list
                ' handlers read it back with Left(..., 5) and CInt. Changing the width on one side
                ' alone would break that parsing.
                Dim dados As String = String.Format("{0}-{1}", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtProduto("clientebancoID").ToString(), 5), dtProduto("clientebancoDescricao").ToString())
                lstResultado.Items.Add(dados)
            Next
        Catch ex As ObterRelacaoNCMExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta de Agências / Contas Bancárias", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on every path, including early exit and a caught error, so the label always
            ' matches the list contents.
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

#End Region

#Region "Eventos dos Controles"

    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown

        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
            Exit Sub
        End If

        If e.KeyCode = Keys.Enter Then
            ' Enter in the search box reuses the double-click handler, which acts on the list's
            ' current text. After each text change that text is the first item, because
            ' TextChanged selects index 0.
            lstResultado_DoubleClick(Nothing, Nothing)
            Exit Sub
        End If
    End Sub

    Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString() = "" Then
                Exit Sub
            End If
            Dim Dados As String
            ' Takes the five-character ID prefix written by Relaciona and turns it into the
            ' integer key, with saltar True so a successful lookup closes the form.
            Dados = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(lstResultado.Text.ToString(), 5)
            ObterDadosLinhaSelecionada(CInt(Dados), True)
        End If
    End Sub

    Private Sub lstResultado_Click(sender As Object, e As EventArgs) Handles lstResultado.Click
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString() = "" Then
                Exit Sub
            End If
            Dim Dados As Integer = CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(lstResultado.Text.ToString(), 5))
            ObterDadosLinhaSelecionada(Dados, False)
        End If
    End Sub

    Private Sub lstResultado_KeyUp(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyUp
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString() = "" Then
                Exit Sub
            End If
            Dim Dados As Integer = CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(lstResultado.Text.ToString(), 5))
            ObterDadosLinhaSelecionada(Dados, False)
        End If
    End Sub

    Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            ' Pressing Up on the first item sends focus back to the search box and selects its
            ' text, which mirrors Down in the search box moving into the list.
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If

        End If
    End Sub

    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            Dim DadosUf As Integer = 0
            Dim vWhere As String = "CHAVE = 61"
            Dim DTUF As New DataView(dtConfigGeral)
            DTUF.RowFilter = vWhere
            If DTUF.Count > 0 Then
                ' DadosUf stays 0 when no CHAVE 61 row exists, so any text length then triggers a
                ' reload.
                DadosUf = CInt(DTUF(0).Row("Dados").ToString)

            End If
            ' Example: with a threshold of 3, typing "ab" keeps the current list, "abc" reloads
            ' it, and clearing the box to empty reloads it too.
            If txtParametro.Text.Trim.Length >= DadosUf OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If

            If lstResultado.Items.Count > 0 Then
                ' Pre-selects the first item so that Enter from the search box has a line to act
                ' on.
                lstResultado.SetSelected(0, True)
            End If
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro.Text.Trim() & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

#End Region

    Private Sub frmConsultaContasOrdemPag_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Turns off the cross-thread check for all controls, so calls to controls from other
        ' threads are not stopped by that check.
        CheckForIllegalCrossThreadCalls = False
        ' Outside the Try block, so this line fails if usuario was not set before the form loads.
        lblUsuario.Text &= usuario.NUsuario.ToString()
        Try
            Dim vers As Version = My.Application.Info.Version
            ' If DadosEmpresaLogada or one of its fields cannot be read, the Catch below falls
            ' back to showing only the assembly version.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            vers = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Try
        Relaciona()
        fade_in()
        ' Focus is given through the timer instead of directly during Load. The first tick
        ' disables the timer, so the focus is set only once.
        tm1.Enabled = True

    End Sub

    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtParametro.Focus()

    End Sub

End Class
