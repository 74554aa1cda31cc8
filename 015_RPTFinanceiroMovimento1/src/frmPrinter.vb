Imports CrystalDecisions.CrystalReports.Engine
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' Shows the financial analysis report: the payables and receivables of the period gathered by
''' frmParametro1 and the balances row go into the report's tables with the period and the
''' logged-in company, are bound to the report, and the report is shown in the viewer, or sent to
''' the printer when the user chose not to preview it. This part has no typed data set, so the
''' tables are built here under the names the report reads.
''' </summary>
Public Class frmPrinter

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
    Dim ds As DataSet
    Dim crRelatorio As ReportClass
    Dim lblRotuloValue1 As String
    Dim lblRotuloValue2 As String
    Dim rotuloRelatorio As String
    Dim Visualisar As Boolean
    Dim referenteA As String
    Dim oListaEmailsdestino As ToolStripComboBox
    Dim dtMovimento As DataTable
    Dim dtSaldos As DataTable
    Dim dini, dtfim As Date
    Dim grafico As Boolean
    ''' <summary>
    ''' 1 is the movement layout, the only one this part has.
    ''' </summary>
    Dim modeloRpt As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Builds the report at once. _dtMovimento holds the open payables and receivables of the
    ''' period _dini to _dtfim, and _dtSaldos the row of available and future balances.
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
                   ByVal _dtMovimento As DataTable,
                   Optional ByVal _oListaEmailsdestino As ToolStripComboBox = Nothing,
                   Optional ByVal _dtConfigGeral As DataTable = Nothing,
                   Optional ByVal _dini As Date? = Nothing,
                   Optional ByVal _dtfim As Date? = Nothing,
                   Optional ByVal _grafico As Boolean = False,
                   Optional ByVal _modeloRpt As Integer = 1,
                   Optional ByVal _dtSaldos As DataTable = Nothing)
        Me._pathApp = _pathApp
        Me.LinhaConexao = LinhaConexao
        usuario = _usuario
        DadosEmpresaLogada = _DadosEmpresaLogada
        lblRotuloValue1 = _lblRotuloValue1
        lblRotuloValue2 = _lblRotuloValue2
        rotuloRelatorio = _rotuloRelatorio
        Visualisar = _Visualisar
        referenteA = _referenteA
        dtMovimento = _dtMovimento
        oListaEmailsdestino = _oListaEmailsdestino
        dtConfigGeral = _dtConfigGeral
        dini = _dini.Value
        dtfim = _dtfim.Value
        grafico = _grafico
        modeloRpt = _modeloRpt
        dtSaldos = _dtSaldos

        InitializeComponent()
        GerarRelatorio()
    End Sub

    Sub GerarRelatorio()
        Try
            ds = New DataSet

            Dim dtParametros As DataTable = ds.Tables.Add("dtParametros")
            dtParametros.Columns.Add("dtIni", GetType(Date))
            dtParametros.Columns.Add("dtFim", GetType(Date))
            dtParametros.Columns.Add("grafico", GetType(Boolean))
            dtParametros.Rows.Add(dini.Date, dtfim.Date, grafico)

            Dim dtEmpresa As DataTable = ds.Tables.Add("dtEmpresa")
            For Each coluna As String In New String() {"NEmpr", "Fant", "End", "Bair", "Cid", "UF", "Cep", "Fone", "Email", "CGC", "IE"}
                dtEmpresa.Columns.Add(coluna, GetType(String))
            Next
            Dim row As DataRow = dtEmpresa.NewRow
            row.Item("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            row.Item("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            row.Item("End") = DadosEmpresaLogada.End.ToString.Trim
            row.Item("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            row.Item("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            row.Item("UF") = DadosEmpresaLogada.UF.ToString.Trim
            row.Item("Cep") = ExtencaoSolar.FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            row.Item("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            row.Item("Email") = DadosEmpresaLogada.email.ToString.Trim
            If ExtencaoSolar.ValidaCNPJ(ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) = True Then
                row.Item("CGC") = ExtencaoSolar.FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                row.Item("CGC") = ExtencaoSolar.FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If
            row.Item("IE") = DadosEmpresaLogada.IE.ToString.Trim
            dtEmpresa.Rows.Add(row)

            Dim dtMov As DataTable = dtMovimento.Copy
            dtMov.TableName = "dtMovimento"
            ds.Tables.Add(dtMov)
            Dim dtSal As DataTable = If(dtSaldos Is Nothing, New DataTable, dtSaldos.Copy)
            dtSal.TableName = "dtSaldos"
            ds.Tables.Add(dtSal)
            ds.AcceptChanges()

            crRelatorio = New rptMovimento1
            crRelatorio.Load()
            crRelatorio.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            crRelatorio.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            crRelatorio.Database.Tables("dtMovimento").SetDataSource(ds.Tables("dtMovimento"))
            crRelatorio.Database.Tables("dtSaldos").SetDataSource(ds.Tables("dtSaldos"))
            Me.CrystalReportViewer1.ReportSource = crRelatorio

            ' Without preview the report goes straight to the printer.
            If Visualisar = False Then
                CrystalReportViewer1.PrintReport()
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message + vbNewLine + "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub frmPrinter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
