' Blocking screen that shows the current user, build version and connected company, and lets the
' user ask for a release. The caller fills the public fields before showing it. On load the form
' fades in, and a timer then puts focus on the release button. Pressing that button hides this
' form and opens frmPedidoLiberacao as a modal dialog with the same connection, user, company,
' configuration and block details. When that dialog closes, its LIBERADO result is copied into
' this form's LIBERADO, which the caller can read afterwards.
Imports NFe.Classes
Imports Loguin.Entidades
Imports Loguin.BLL
Imports Key.Entidades
Imports Cadastro.BLL
Imports Key.BLL
Imports Compras.BLL
Imports Vendas.BLL
Imports Key.LOG
Imports System.Data.SqlClient
Imports Solar.Fiscal
Imports View.Cadastros
Imports Key.EmpresaBLL
Imports View.Financeiro
Imports Financeiro.BLL
Imports ImportarNFe.BLL
Imports ChamaBoleto.BLL

Public Class frmBloqueio

    'globais
    Dim frmModalGlobal As New Form
    Dim blUsouNumero As Boolean = False
    Public temDados As Boolean = False
    Dim Bloqueado As Boolean = True
    Dim msgLog As String = String.Empty
    Dim oFormLiberacao As frmPedidoLiberacao
    ''' <summary>
    ''' Shared, so every instance of this form sees the same table; it is passed on to the release
    ''' dialog.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As DataTable = New DataTable
    Public executavelUninfe As String
    Public _pathApp As String

    ''' <summary>
    ''' The caller sets these before Load; usuario must not be Nothing, because Load reads it
    ''' outside any Try.
    ''' </summary>
    Public LinhaConexao As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    Public _Doc As String
    Public MotivoBloqueio As String

    ''' <summary>
    ''' Stays False unless the release dialog reports a release; closing through NsControlButton1
    ''' leaves it False.
    ''' </summary>
    Public LIBERADO As Boolean = False

    '/globais
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' Stores the cursor's offset from the form's corner so the move handler keeps it fixed. For
    ''' example, with Left 100 and cursor X 130 the offset is 30; when the cursor later moves to
    ''' 200, Left becomes 170.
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
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub


    ''' <summary>
    ''' The opacity steps through 0, 0.5 and 1.0, with a 2 ms pause after each; the next value, 1.5,
    ''' exceeds 1.1 and ends the loop, so the form finishes fully opaque.
    ''' </summary>
    Public Sub fade_in()
        Dim i As Double = 0.0
        Do
            Me.Opacity = i
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            i += 0.5
        Loop While i <= 1.1
    End Sub

    Private Sub frmBloqueio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False

        fade_in()

        lblUsuario.Text += usuario.NUsuario.ToString
        'versao
        Try
            Dim versaoApp As Version = My.Application.Info.Version
            lblVersao.Text = "Versão: " & " " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString &
                " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            versaoApp = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão: " & " " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try
        ' Focus is set on the timer's first tick rather than here, after the form has finished
        ' loading.
        tm1.Enabled = True
    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        ' Hidden first so only the release dialog is visible; this code does not show this form
        ' again afterwards.
        Me.Hide()
        oFormLiberacao = New frmPedidoLiberacao
        frmPedidoLiberacao.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        oFormLiberacao.dtConfigGeral = dtConfigGeral
        oFormLiberacao._pathApp = _pathApp
        oFormLiberacao.executavelUninfe = executavelUninfe
        oFormLiberacao.permissaoUsuario = permissaoUsuario
        oFormLiberacao.usuario = usuario
        oFormLiberacao.DadosEmpresaLogada = DadosEmpresaLogada
        oFormLiberacao.LinhaConexao = LinhaConexao
        oFormLiberacao.ShowInTaskbar = True     'para isso aparecer na barra de tarefa
        frmPedidoLiberacao._Doc = _Doc
        frmPedidoLiberacao.MotivoBloqueio = MotivoBloqueio
        ' ShowDialog blocks until the release dialog closes, so LIBERADO below holds its final
        ' result.
        oFormLiberacao.ShowDialog()

        LIBERADO = oFormLiberacao.LIBERADO
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        ' Disabling itself first makes this a one-shot timer.
        tm1.Enabled = False
        btnGravar.Focus()
    End Sub
End Class
