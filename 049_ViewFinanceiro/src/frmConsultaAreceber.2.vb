' Lets the user move the window by dragging the title picture, the label or the menu bar, prints
' the receivables list as a report, and reads the user's permissions for the receivables module.
' All three drag pairs share the drag flag and the mousex/mousey offsets: MouseDown must run
' before MouseMove moves anything, and MouseUp stops it. ImprimirRelacao reads the rows already in
' dtAreceber and hands a reshaped copy, plus the dtInicio/dtFim period, to a report form.
Imports Key.BLL
Imports Key.LOG
Imports Key.Entidades
Imports Key.Utilidades
Imports System.Exception
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Extencoes_Solar
Imports System.Runtime.InteropServices
Imports Wait.BLL
Imports Cadastro.BLL
Imports View.Cadastros.frmTrocaNomeFantasia
Imports View.Funcoes
Imports ClosedXML.Excel
Imports Loguin.Entidades.Usuario
Imports Key.BLL.Financeiros
Imports RPT.Financeiro.Areceber_1.dsDadosFinAr1
Imports Solar.Core

Partial Public Class frmConsultaAreceber
    Inherits System.Windows.Forms.Form

    Public WithEvents dvDocumentos As System.Windows.Forms.DataGridView
    Private WithEvents picInfoCoi As System.Windows.Forms.PictureBox
    Private WithEvents PictureBox6 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Releasing the button clears the flag, so later moves over the control no longer move the
    ''' window.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left() = Cursor.Position.X - mousex
            Me.Top() = Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the window's corner so the window keeps its grip point. For
    ''' example, cursor X 500 with Left 300 gives mousex 200, and moving the cursor to 520 sets Left
    ''' to 320.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag logic as the picture handlers, so a drag started on the label also moves the
    ''' window.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left() = Cursor.Position.X - mousex
            Me.Top() = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' The menu bar uses the same shared flag and offsets as the picture and label.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left() = Cursor.Position.X - mousex
            Me.Top() = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Builds one report row per row of dtAreceber and opens the report window, with a wait dialog
    ''' shown while the rows are built.
    ''' </summary>
    Public Sub ImprimirRelacao()
        Try
            Wait.Show("Aguarde..." & vbCrLf & "Processando Dados da Consulta.")

            Dim dt As New dtResultadoDataTable
            Dim dtresultado As New DataTable
            ' Clone copies only the typed table's columns, so dtresultado starts empty with the
            ' report's schema.
            dtresultado = dt.Clone
            Dim l As Integer = 0

            For Each dr As DataRow In dtAreceber.Rows
                Dim novarow As DataRow

                novarow = dtresultado.NewRow()
                novarow("CClifor") = dr("CCLifor")
                novarow("NClifor") = dr("NCLifor")
                novarow("Fant") = dr("Fant")
                novarow("CPFCNPJ") = dr("CPFCNPJ")
                novarow("Fone1") = dr("Fone1")
                novarow("Valor") = dr("Valor")
                ' The received amount is the value minus the open balance, each passed through
                ' isNumero. For example, Valor 150 and Saldo 40 give 110 formatted with two
                ' decimals in the current culture.
                novarow("Recebido") = FormatNumber(isNumero(dr("Valor").ToString()) - isNumero(dr("Saldo").ToString()), 2)
                novarow("Saldo") = dr("Saldo")

                ' CDate throws if the emission or due date cannot be converted, and the Catch
                ' below then shows the error message.
                novarow("DEmis") = FormatDateTime(CDate(dr("DEmis")), DateFormat.ShortDate)
                novarow("DVenc") = FormatDateTime(CDate(dr("DVenc")), DateFormat.ShortDate)
                novarow("Doc") = dr("Doc")
                dtresultado.Rows.Add(novarow)

                dtresultado.AcceptChanges()

            Next
            Dim frm As New RPT.Financeiro.Areceber_1.frmRAreceber1
            frm.executavelUninfe = executavelUninfe
            ' The report gets a title, a period label built from the two date pickers, the filled
            ' table and the same dates as bounds.
            frm = New RPT.Financeiro.Areceber_1.frmRAreceber1(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Relação de ", "Contas à Receber. ", "Relação de Contas à Receber", True, "A Receber : " & dtInicio.Value & "-" & dtFim.Value, dtresultado, Nothing, dtConfigGeral, dtInicio.Value, dtFim.Value)

            ShowInTaskbar = False
            frm.Show()
        Catch ex As Exception

            Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.MessageIcon.Erro, MessageBoxButtons.OK)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.Close()
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the permission table for the user on "ARECEBER". It is reset to Nothing first, so
    ''' any failure returns Nothing after showing a message.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try

            'Verifica as permissões do usuários ao módulo
            Try
                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo


                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "ARECEBER", 0)
            Catch ex As ObterPermissaoUsuarioAoModuloExceptions
                ' A failure specific to the permission lookup gets a warning, while any other
                ' exception reaches the outer Catch as an error.
                frmModalGlobal = New MetroMessageBox("Falha na consulta", _
                    "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", MetroMessageBox.MessageIcon.Alerta, MessageBoxButtons.OK)
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.MessageIcon.Erro, MessageBoxButtons.OK)
            frmModalGlobal.ShowDialog()
        Finally
            ' The business object is released whatever the outcome.
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function

    ''' <summary>
    ''' A single field holds every message box this form shows.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Dim dtContas As New DataTable
    ''' <summary>
    ''' Source rows for ImprimirRelacao.
    ''' </summary>
    Dim dtAreceber As New DataTable
#Region " Constructors "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

#End Region
#Region "variaveis"
    Dim _converter As Boolean = False
    Dim totalmenteCarregado As Boolean = False
    Dim campoFiltroRetorno1 As Integer = 2
    ''' <summary>
    ''' Shared by all three sets of drag handlers.
    ''' </summary>
    Dim drag As Boolean = False
    Private headerCheckBox As New CheckBox
#End Region
End Class
