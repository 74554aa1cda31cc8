Imports Loguin.Entidades
Imports Key.Entidades
Imports Solar.Core

''' <summary>
''' Preview of the purchases reports of frmParametrosCo. That screen hands it a DataSet holding
''' dsEntradas' tables (dtEmpresa, dtParametros and the documents in dtEntrada or the product lines
''' in dtCFOP) and the report type it chose; the constructor binds each table, by its name, to the
''' report of that type. The viewer then shows them, or prints them when Visualisar is False.
''' </summary>
Public Class frmPrinterCO

    ''' <summary>
    ''' Kept for the screens that open this one, as the other prints of the program keep it.
    ''' </summary>
    Public executavelUninfe As String

    Private crEntradas As CrystalDecisions.CrystalReports.Engine.ReportClass
    Private frmModalGlobal As New Form
    Private ds As DataSet
    Private tiporpt As Byte
    Private Visualisar As Boolean
    Private lblRotuloValue1, lblRotuloValue2 As String
    Private usuario As Key_Usuario
    Private DadosEmpresaLogada As Key_Empresa

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Types 1 to 4 (by internal operation, supplier or document) are reports of documents; types
    ''' 0 and 5 to 10 (by CFOP, group, product, CST, ranking) are reports of product lines.
    ''' </summary>
    Public Sub New(ByVal _pathApp As String, ByVal _usuario As Key_Usuario, ByVal _DadosEmpresaLogada As Key_Empresa, ByVal LinhaConexao As String,
                   ByVal _lblRotuloValue1 As String, ByVal _lblRotuloValue2 As String, ByVal _rotuloRelatorio As String,
                   ByVal _Visualisar As Boolean, ByVal _referenteA As String, ByVal _ds As DataSet,
                   ByVal _oListaEmailsdestino As ToolStripComboBox, ByVal _dtConfigGeral As DataTable,
                   ByVal _dtIni As Date?, ByVal _dtFim As Date?, ByVal _tiporpt As Byte)
        usuario = _usuario
        DadosEmpresaLogada = _DadosEmpresaLogada
        lblRotuloValue1 = _lblRotuloValue1
        lblRotuloValue2 = _lblRotuloValue2
        Visualisar = _Visualisar
        ds = _ds
        tiporpt = _tiporpt
        InitializeComponent()
        Me.Text = _rotuloRelatorio
        GerarRelatorio()
    End Sub

    ''' <summary>
    ''' Errors end in a message, and the viewer stays empty.
    ''' </summary>
    Private Sub GerarRelatorio()
        Try
            Select Case tiporpt
                Case 1, 2, 3, 4
                    crEntradas = New rptEntradas
                Case Else
                    crEntradas = New rptEntradasProdutos
            End Select
            crEntradas.Load()
            For Each tabela As DataTable In ds.Tables
                crEntradas.Database.Tables(tabela.TableName).SetDataSource(tabela)
            Next
            CrystalReportViewer1.ReportSource = crEntradas
            CrystalReportViewer1.Refresh()
            If Not Visualisar Then
                CrystalReportViewer1.PrintReport()
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub frmPrinterCO_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            lblUsuario.Text &= usuario.NUsuario.ToString
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try
        lblRotulo.Text = lblRotuloValue1 & lblRotuloValue2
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
