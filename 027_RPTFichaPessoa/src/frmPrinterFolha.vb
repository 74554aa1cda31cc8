Imports Solar.Core

''' <summary>
''' Preview of an employee's payroll statement. The payroll screen hands it a DataSet holding
''' dtFolha, dtEmpresa and dtParametros (dsFolha's tables, filled by that screen); the constructor
''' binds them to rptFolha, and the viewer then shows them, or prints them when Visualisar is
''' False.
''' </summary>
Public Class frmPrinterFolha

    ''' <summary>
    ''' Kept for the screens that open this one, as the other prints of this part keep it.
    ''' </summary>
    Public executavelUninfe As String

    Private crFolha As rptFolha
    Private frmModalGlobal As New Form
    Private ds As DataSet
    Private Visualisar As Boolean
    Private lblRotuloValue1, lblRotuloValue2 As String
    Private usuario As Loguin.Entidades.Key_Usuario
    Private DadosEmpresaLogada As Key.Entidades.Key_Empresa

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' qual names the report model; the payroll statement is the one model (2) that is asked for.
    ''' </summary>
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
                   Optional ByVal _ds As DataSet = Nothing,
                   Optional ByVal qual As Integer = 2)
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
            crFolha = New rptFolha
            crFolha.Load()
            crFolha.Database.Tables("dtFolha").SetDataSource(ds.Tables("dtFolha"))
            crFolha.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            crFolha.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            CrystalReportViewer1.ReportSource = crFolha
            CrystalReportViewer1.Refresh()
            If Not Visualisar Then
                CrystalReportViewer1.PrintReport()
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub frmPrinterFolha_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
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
