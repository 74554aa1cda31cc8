' Builds and shows a management report from account totals computed by the caller. The long
' constructor copies its arguments into fields, requires both dates and calls GerarRelatorio.
' GerarRelatorio fills a fresh dsDadosFinGerencial1 with one period row, one company row and the
' merged result rows, then binds the three tables to rptGerencial1. It hands the report to the
' viewer and prints at once when Visualisar is False. Errors during the build are shown in a
' message box and not passed on, and the Load handler then fills the user, version and title
' labels.
Imports CrystalDecisions.CrystalReports.Engine
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' Shows the management report by chart of accounts: the accounts totalled by frmParametros go
''' into dsDadosFinGerencial1 with the period and the logged-in company, are bound to the report,
''' and the report is shown in the viewer, or sent to the printer when the user chose not to
''' preview it.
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
    Dim ds As dsDadosFinGerencial1
    Dim crRelatorio As ReportClass
    Dim lblRotuloValue1 As String
    Dim lblRotuloValue2 As String
    Dim rotuloRelatorio As String
    Dim Visualisar As Boolean
    Dim referenteA As String
    Dim oListaEmailsdestino As ToolStripComboBox
    Dim dtResultado As DataTable
    Dim dini, dtfim As Date

    ''' <summary>
    ''' Builds no report and leaves both dates at Date's default value.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Builds the report at once. _dtResultado holds one row per account with its total for the
    ''' period _dini to _dtfim.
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
                   ByVal _dtResultado As DataTable,
                   Optional ByVal _oListaEmailsdestino As ToolStripComboBox = Nothing,
                   Optional ByVal _dtConfigGeral As DataTable = Nothing,
                   Optional ByVal _dini As Date? = Nothing,
                   Optional ByVal _dtfim As Date? = Nothing)
        Me._pathApp = _pathApp
        Me.LinhaConexao = LinhaConexao
        usuario = _usuario
        DadosEmpresaLogada = _DadosEmpresaLogada
        lblRotuloValue1 = _lblRotuloValue1
        lblRotuloValue2 = _lblRotuloValue2
        rotuloRelatorio = _rotuloRelatorio
        Visualisar = _Visualisar
        referenteA = _referenteA
        dtResultado = _dtResultado
        oListaEmailsdestino = _oListaEmailsdestino
        dtConfigGeral = _dtConfigGeral
        ' Both dates are needed even though they are optional. Calling .Value on a Date? holding
        ' Nothing throws InvalidOperationException, and because this runs outside GerarRelatorio's
        ' Try, the exception leaves the constructor.
        dini = _dini.Value
        dtfim = _dtfim.Value

        InitializeComponent()
        ' Placed after InitializeComponent, because GerarRelatorio sets the source of
        ' CrystalReportViewer1.
        GerarRelatorio()
    End Sub

    Sub GerarRelatorio()
        Try
            ds = New dsDadosFinGerencial1

            Dim drParametros As DataRow = ds.dtParametros.NewRow
            ' .Date drops the time of day, so 15:30 on a given day is stored as that same day at
            ' 00:00.
            drParametros.Item("dtIni") = dini.Date
            drParametros.Item("dtFim") = dtfim.Date
            ds.dtParametros.Rows.Add(drParametros)

            Dim row As DataRow = ds.dtEmpresa.NewRow
            row.Item("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            row.Item("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            row.Item("End") = DadosEmpresaLogada.End.ToString.Trim
            row.Item("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            row.Item("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            row.Item("UF") = DadosEmpresaLogada.UF.ToString.Trim
            row.Item("Cep") = ExtencaoSolar.FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            row.Item("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            row.Item("Email") = DadosEmpresaLogada.email.ToString.Trim
            ' A CGC that passes ValidaCNPJ after PreparaStringNFe is formatted as a CNPJ, and
            ' every other value is formatted as a CPF.
            If ExtencaoSolar.ValidaCNPJ(ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) = True Then
                row.Item("CGC") = ExtencaoSolar.FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                row.Item("CGC") = ExtencaoSolar.FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If
            row.Item("IE") = DadosEmpresaLogada.IE.ToString.Trim
            ds.dtEmpresa.Rows.Add(row)

            ' Only the columns the typed tables define are taken.
            ds.dtResultado.Merge(dtResultado, False, MissingSchemaAction.Ignore)
            ' Marks the merged rows as unchanged before they are bound.
            ds.AcceptChanges()

            ' The layout is fixed here, since no overridable method picks it on this screen.
            crRelatorio = New rptGerencial1
            crRelatorio.Load()
            ' Each of the three report tables is bound to the DataSet table with the same name, so
            ' the table names in rptGerencial1 must match.
            crRelatorio.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            crRelatorio.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            crRelatorio.Database.Tables("dtResultado").SetDataSource(ds.Tables("dtResultado"))
            Me.CrystalReportViewer1.ReportSource = crRelatorio

            ' Without preview the report goes straight to the printer.
            If Visualisar = False Then
                CrystalReportViewer1.PrintReport()
            End If
        Catch ex As Exception
            ' The constructor still completes after this, and the form opens with whatever report
            ' source was set before the error.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message + vbNewLine + "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub frmPrinter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Appends the user name to the label's designer text.
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            ' Falls back to the version alone when the company fields cannot be read.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try
        lblRotulo.Text = lblRotuloValue1 + "  " + lblRotuloValue2
        ' The window title is the report label passed in by the caller.
        Me.Text = rotuloRelatorio
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
End Class
