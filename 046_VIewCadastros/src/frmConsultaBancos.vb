' Provides a movable lookup dialog for bank agencies and accounts: the user picks a search
' criterion with option buttons, types into txtParametro, and Relaciona refills lstResultado from
' ObterRelacaobancosBo. Each list line begins with the bank code, and the selection handlers read
' its first two characters back as the code. Click and KeyUp only pass that code on without
' effect. Double-click or Enter looks the bank up, stores its code and name in _CBCO and _NBCO,
' and closes the form. usuario, DadosEmpresaLogada and dtConfigGeral are read by Load and
' TextChanged, so they must be assigned before the form is shown.
Imports System.Threading
Imports Cadastro.BLL
Imports VIew.Dialogos
Imports Solar.Core
Imports System.Reflection
Imports Financeiro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Key.LOG
Imports Key.BLL
Imports Loguin.Entidades
Imports Key.Entidades

Public Class frmConsultaBancos
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Private frmModalGlobal As New Form
    Public _looOut As Boolean
    Private msgLog As String = String.Empty
    Private retorno As Boolean
    Private _log As KeyLog
    Private _DadosChave As ObterValorChaveConfigBo
    Dim _ObterRelacaobancos As ObterRelacaobancosBo
    Dim _IncluirANP As AdicionarANPBo
    Dim _AlterarANP As AlterarANPBo
    Dim _ExcluirANP As ExcluirANPBo
    ''' <summary>
    ''' Results of a confirmed selection, trimmed from the CBco and NBco columns; they stay
    ''' unchanged unless a lookup finds a row.
    ''' </summary>
    Public _CBCO As String
    Public _NBCO As String
    ''' <summary>
    ''' Configuration rows filtered by CHAVE; the row with key 61 supplies the minimum text length
    ''' that triggers a search.
    ''' </summary>
    Public dtConfigGeral As DataTable
#Region " Chamada  da telas"
    Public _pathApp, LinhaConexao, pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    ''' <summary>
    ''' Drag state shared by the picture box, label and menu bar handlers, so a drag can be started
    ''' on any of them and continued on any of them.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

#End Region

#Region "MOVIMENTO DO FORM"
    Private Sub PictureBox1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If

    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Stores the cursor's offset from the form's top-left corner, so the form moves with the
        ' cursor without jumping to its hotspot.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub

    Private Sub NsLabel1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

#End Region

    Private Sub VerificaDados()
        ' Shows the "no results" label exactly when the list is empty; Relaciona calls this from
        ' Finally so it also runs after an early exit.
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

#Region "Rotinas Gerais"

    Sub fade_in()
        ' Opacity goes 0, 0.5, then 1.0; after that the value becomes 1.5, which passes 1.1 and
        ' ends the loop, so there are three visible steps with a 2 ms pause after each.
        Dim valor As Double = 0
        Do
            Opacity = valor
            Refresh()
            Thread.Sleep(2)
            valor = valor + 0.5
        Loop Until valor > 1.1
    End Sub

    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer, Optional saltar As Boolean = True)

        ' The Click and KeyUp handlers pass False, so those calls return here without any lookup;
        ' only double-click or Enter continues.
        If Not saltar Then Exit Sub

        If lstResultado.Items.Count > 0 Then
            ' linha is a bank code, not a list index. Negative codes return silently, code 0 falls
            ' to the "no record selected" alert, and positive codes are queried.
            If linha < 0 Then
                Exit Sub
            End If

            Select Case linha
                Case Is > 0
                    Try
                        _ObterRelacaobancos = New ObterRelacaobancosBo()
                        Dim dt As New DataTable
                        ' Filters only by bank code; all other criteria are blank or zero.
                        dt = _ObterRelacaobancos.ObterRelacaobancos(linha, "", "", "", "", Nothing, 0, Nothing)
                        If dt.Rows.Count > 0 Then
                            _CBCO = dt.Rows(0)("CBco").ToString.Trim
                            _NBCO = dt.Rows(0)("NBco").ToString.Trim
                            If saltar Then
                                Me.Close()
                            End If
                        Else
                            ' Thrown and caught in the same Try so that a missing bank shows a
                            ' dialog and the form stays open.
                            Throw New ObterRelacaoANPExceptions("Não encontramos dados para sua solicitação !!!")
                        End If
                    Catch ex As ObterRelacaoANPExceptions
                        frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do ANP selecionado.", TipoMsg.OK)
                        frmModalGlobal.ShowDialog()
                    End Try
                Case Else
                    frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", TipoMsg.Alert)
                    frmModalGlobal.ShowDialog()
            End Select
        End If

    End Sub


#End Region

    Public Sub Relaciona()
        lstResultado.Items.Clear()
        Try
            Dim ctaContabilSELECIONADA As String = ""
            Dim NomeCtaContabil As String = ""
            Dim Agencia As String = ""
            ' Each criterion keeps its neutral default unless its option button is checked. "0"
            ' and Val give account 0, and non-numeric bank text also gives 0, so empty text lists
            ' everything.
            Dim _CodConta As String = "0"
            Dim CodBanco As Integer = 0
            If optConta.Checked Then _CodConta = txtParametro.Text.Trim
            If optAgencia.Checked Then Agencia = txtParametro.Text.Trim
            If optCBanco.Checked Then CodBanco = Val(txtParametro.Text.Trim)
            If optNBanco.Checked Then NomeCtaContabil = txtParametro.Text.Trim
            If optCorrentista.Checked Then ctaContabilSELECIONADA = txtParametro.Text.Trim

            _ObterRelacaobancos = New ObterRelacaobancosBo()
            Dim dt As New DataTable
            dt = _ObterRelacaobancos.ObterRelacaobancos(CodBanco, NomeCtaContabil, ctaContabilSELECIONADA, Agencia, "", Nothing, Val(_CodConta), Nothing)
            If dt Is Nothing Then Throw New ObterRelacaoANPExceptions
            If dt.Rows.Count = 0 Then Exit Sub
            Dim sx As String = ""
            For Each row As DataRow In dt.Rows
                ' The line layout is code-name | agency-digit | account-digit / account holder.
                ' The selection handlers depend on the code coming first and filling two
                ' characters.
                sx = String.Format("{0}-{1} | {2}-{3} | {4}-{5} / {6} ", row("CBco").ToString.ZeroFill(2), row("NBco").ToString.AlinT(15), row("Agencia").ToString.AlinT(5), row("digAg").ToString, row("CCor").ToString.AlinT(8), row("digCC").ToString, row("Correntista").ToString)
                lstResultado.Items.Add(sx)
            Next
        Catch ex As ObterRelacaoNCMExceptions

            frmModalGlobal = New MetroMessageBox("Erro na Consulta de Agências / Contas Bancárias", ex.Message, TipoMsg.OK)
            frmModalGlobal.ShowDialog()
        Finally
            VerificaDados()
        End Try

    End Sub


    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        ' Down arrow moves to the list and Enter confirms the current selection, so the search box
        ' can be used without the mouse.
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
            Exit Sub
        End If
        If e.KeyCode = Keys.Return Then
            lstResultado_DoubleClick(Nothing, Nothing)
            Exit Sub
        End If
    End Sub

    Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then Exit Sub
            ' Converts the first two characters to the integer parameter, e.g. "01-BANCO…" gives
            ' bank 1. True means look it up and close.
            Dim _CBCO As String = lstResultado.Text.ToString.Left(2)
            ObterDadosLinhaSelecionada(_CBCO, True)
        End If
    End Sub

    Private Sub lstResultado_Click(sender As Object, e As EventArgs) Handles lstResultado.Click

        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then Exit Sub
            Dim _CBCO As Integer = lstResultado.Text.ToString.Left(2)
            ObterDadosLinhaSelecionada(_CBCO, False)
        End If

    End Sub

    Private Sub lstResultado_KeyUp(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyUp
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then Exit Sub
            Dim _CBCO As Integer = lstResultado.Text.ToString.Left(2)
            ObterDadosLinhaSelecionada(_CBCO, False)
        End If
    End Sub
    Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Return Then

            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
            Exit Sub
        End If
        If e.KeyCode = Keys.Up Then
            ' Up arrow on the first item returns to the search box and selects its text so new
            ' typing replaces it.
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
            Exit Sub
        End If

    End Sub

    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try

            Dim nDigitos As Integer = 0
            Dim s As String = "CHAVE = 61"
            Dim dtv As New DataView(dtConfigGeral)
            dtv.RowFilter = s
            ' nDigitos stays 0 when key 61 is missing, which makes every change search. For
            ' example, with Dados 3, typing "1" and "12" does nothing, "123" searches, and
            ' clearing the box lists all again.
            If dtv.Count > 0 Then nDigitos = dtv(0).Row("Dados").ToString
            If txtParametro.Text.Trim.Length >= nDigitos Or txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If
            If lstResultado.Items.Count > 0 Then
                ' Keeps the top result selected so Enter in the search box confirms it straight
                ' away.
                lstResultado.SetSelected(0, True)
            End If
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", _
"Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro.Text.Trim & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", TipoMsg.Alert)
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        ' One-shot timer: it switches itself off and then focuses the search box after Load has
        ' finished and the fade-in is done.
        tm1.Enabled = False
        txtParametro.Focus()
    End Sub

    ''' <summary>
    ''' One handler for all five criteria. Switching criterion only selects the typed text; the list
    ''' is rebuilt on the next text change.
    ''' </summary>
    Private Sub optNBanco_Click(sender As Object, e As EventArgs) Handles optNBanco.Click, optCBanco.Click, optCorrentista.Click, optConta.Click, optAgencia.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub frmConsultaBancos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False
        With lblUsuario
            ' Assumes usuario was set by the caller; this line is outside the Try and has no
            ' fallback.
            .Text = .Text & usuario.NUsuario.ToString
        End With

        Try
            With My.Application.Info.Version
                lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            End With
        Catch ex As Exception
            ' Fallback when the company data cannot be read: only the assembly version is shown.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString

        End Try
        ' The search box is empty at this point, so the initial list shows every bank account
        ' before the form fades in.
        Relaciona()
        Me.fade_in()
        tm1.Enabled = True
    End Sub

End Class
