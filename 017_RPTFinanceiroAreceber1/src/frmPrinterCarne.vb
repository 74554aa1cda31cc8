''' <summary>
''' Shows the payment booklet that frmParametroCarne hands over: dtCarne and dtEmpresa of the
''' DSCarneeDPL tables in ds are bound to rptCarne, and the report is shown in the viewer, or sent to
''' the printer when the user chose not to preview it.
''' </summary>
Public Class frmPrinterCarne

    ''' <summary>
    ''' Set by the caller, as on the program's other report screens.
    ''' </summary>
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public dtConfigGeral As DataTable
    Dim frmModalGlobal As Form = New Form
    Dim crRelatorio As rptCarne
    Dim ds As DataSet
    Dim lblRotuloValue1 As String
    Dim lblRotuloValue2 As String
    Dim rotuloRelatorio As String
    Dim Visualisar As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Builds the report at once, and shows the form itself when previewing. _ds holds dtCarne and
    ''' dtEmpresa; the booklet has one layout, so _modeloRpt 0 is the only model.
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
                   Optional ByVal _modeloRpt As Integer = 0)
        Me._pathApp = _pathApp
        Me.LinhaConexao = LinhaConexao
        usuario = _usuario
        DadosEmpresaLogada = _DadosEmpresaLogada
        lblRotuloValue1 = _lblRotuloValue1
        lblRotuloValue2 = _lblRotuloValue2
        rotuloRelatorio = _rotuloRelatorio
        Visualisar = _Visualisar
        dtConfigGeral = _dtConfigGeral
        ds = _ds

        InitializeComponent()
        GerarRelatorio()
    End Sub

    Sub GerarRelatorio()
        Try
            crRelatorio = New rptCarne
            crRelatorio.Load()
            crRelatorio.Database.Tables("dtCarne").SetDataSource(ds.Tables("dtCarne"))
            crRelatorio.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            Me.CrystalReportViewer1.ReportSource = crRelatorio

            ' Without preview the report goes straight to the printer.
            If Visualisar = True Then
                Me.Show()
            Else
                CrystalReportViewer1.PrintReport()
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message + vbNewLine + "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub frmPrinterCarne_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try
        lblRotulo.Text = lblRotuloValue1 + "  " + lblRotuloValue2
        Me.Text = rotuloRelatorio
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
End Class
