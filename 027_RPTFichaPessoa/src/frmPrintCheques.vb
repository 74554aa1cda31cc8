Imports Solar.Core

''' <summary>
''' Preview of the third-party cheques. The register of cheques hands it a DataSet holding
''' dtCheques and dtEmpresa (dsDiversos' tables, filled by that screen); the constructor binds
''' them to rptCheques, and the viewer then shows them, or prints them when Visualisar is False.
''' </summary>
Public Class frmPrintCheques

    ''' <summary>
    ''' Kept for the screens that open this one, as the other prints of this part keep it.
    ''' </summary>
    Public executavelUninfe As String

    Private crCheques As rptCheques
    Private frmModalGlobal As New Form
    Private ds As DataSet
    Private Visualisar As Boolean
    Private lblRotuloValue1, lblRotuloValue2 As String
    Private usuario As Loguin.Entidades.Key_Usuario
    Private DadosEmpresaLogada As Key.Entidades.Key_Empresa

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal _pathApp As String,
                   ByVal _usuario As Loguin.Entidades.Key_Usuario,
                   ByVal _DadosEmpresaLogada As Key.Entidades.Key_Empresa,
                   ByVal LinhaConexao As String,
                   ByVal _lblRotuloValue1 As String,
                   ByVal _lblRotuloValue2 As String,
                   ByVal _rotuloRelatorio As String,
                   ByVal _Visualisar As Boolean,
                   ByVal _referenteA As String,
                   Optional ByVal _oListaEmailsdestino As ToolStripComboBox = Nothing,
                   Optional ByVal _dtConfigGeral As DataTable = Nothing,
                   Optional ByVal _ds As DataSet = Nothing)
        usuario = _usuario
        DadosEmpresaLogada = _DadosEmpresaLogada
        lblRotuloValue1 = _lblRotuloValue1
        lblRotuloValue2 = _lblRotuloValue2
        Visualisar = _Visualisar
        ds = _ds
        InitializeComponent()
        Me.Text = _rotuloRelatorio
        GerarRelatorio()
    End Sub

    ''' <summary>
    ''' The table names are the report's. Errors end in a message, and the viewer stays empty.
    ''' </summary>
    Private Sub GerarRelatorio()
        Try
            crCheques = New rptCheques
            crCheques.Load()
            crCheques.Database.Tables("dtCheques").SetDataSource(ds.Tables("dtCheques"))
            crCheques.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = crCheques
            CrystalReportViewer1.Refresh()
            If Not Visualisar Then
                CrystalReportViewer1.PrintReport()
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub frmPrintCheques_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            lblUsuario.Text &= usuario.NUsuario.ToString
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try
        lblRotulo.Text = lblRotuloValue1 & " " & lblRotuloValue2
        ' The size is the working area of the screen that holds the form.
        Me.Size = Screen.FromPoint(Me.Location).WorkingArea.Size
        Me.Location = Point.Empty
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
End Class
