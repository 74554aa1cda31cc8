Imports Loguin.Entidades
Imports Key.Entidades
Imports Solar.Core
Imports Extencao = Extencoes_Solar.Solar.Extencao.ExtencaoSolar

''' <summary>
''' Preview of the DF-e documents of a period. The DF-e screen (View.DFe) hands it the documents in
''' the columns of the Dfe table and the period; the constructor fills DsDFE_1's Dfe, dtEmpresa and
''' dtParametros and binds them to rptDFe. The viewer then shows them, or prints them when
''' Visualisar is False.
''' </summary>
Public Class frmPrinterDFe

    ''' <summary>
    ''' Kept for the screens that open this one, as the other prints of the program keep it.
    ''' </summary>
    Public executavelUninfe As String

    Private crDFe As rptDFe
    Private frmModalGlobal As New Form
    Private Visualisar As Boolean
    Private lblRotuloValue1, lblRotuloValue2 As String
    Private usuario As Key_Usuario
    Private DadosEmpresaLogada As Key_Empresa

    Private dtDfe As New DsDFE_1.DfeDataTable
    Private dtEmpresa As New DsDFE_1.dtEmpresaDataTable
    Private dtParametros As New DsDFE_1.dtParametrosDataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal _pathApp As String, ByVal _usuario As Key_Usuario, ByVal _DadosEmpresaLogada As Key_Empresa, ByVal LinhaConexao As String,
                   ByVal _lblRotuloValue1 As String, ByVal _lblRotuloValue2 As String, ByVal _rotuloRelatorio As String,
                   ByVal _Visualisar As Boolean, ByVal _referenteA As String, ByVal _dtDadosRelatorio As DataTable,
                   ByVal _oListaEmailsdestino As ToolStripComboBox, ByVal _dtConfigGeral As DataTable,
                   ByVal _dtIni As Date, ByVal _dtFim As Date)
        usuario = _usuario
        DadosEmpresaLogada = _DadosEmpresaLogada
        lblRotuloValue1 = _lblRotuloValue1
        lblRotuloValue2 = _lblRotuloValue2
        Visualisar = _Visualisar
        InitializeComponent()
        Me.Text = _rotuloRelatorio

        Dim dr As DataRow = dtParametros.NewRow
        dr("dtIni") = _dtIni.Date
        dr("dtFim") = _dtFim.Date
        dtParametros.Rows.Add(dr)

        ' The documents keep the order they come in; each value goes to the column of the same name.
        For Each linha As DataRow In _dtDadosRelatorio.Rows
            dr = dtDfe.NewRow
            For Each coluna As DataColumn In dtDfe.Columns
                If _dtDadosRelatorio.Columns.Contains(coluna.ColumnName) Then dr(coluna.ColumnName) = linha(coluna.ColumnName)
            Next
            dtDfe.Rows.Add(dr)
        Next
        dtDfe.AcceptChanges()

        GerarRelatorio()
    End Sub

    ''' <summary>
    ''' The company's row is made here from the logged-in company. Errors end in a message, and the
    ''' viewer stays empty.
    ''' </summary>
    Private Sub GerarRelatorio()
        Try
            Dim dr As DataRow = dtEmpresa.NewRow
            dr("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            dr("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            dr("End") = DadosEmpresaLogada.End.ToString.Trim
            dr("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            dr("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            dr("UF") = DadosEmpresaLogada.UF.ToString.Trim
            dr("Cep") = Extencao.FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            dr("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            dr("Email") = DadosEmpresaLogada.email.ToString.Trim
            If Extencao.ValidaCNPJ(Extencao.PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) Then
                dr("CGC") = Extencao.FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                dr("CGC") = Extencao.FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If
            dr("IE") = DadosEmpresaLogada.IE.ToString.Trim
            dtEmpresa.Rows.Add(dr)
            dtEmpresa.AcceptChanges()

            crDFe = New rptDFe
            crDFe.Load()
            crDFe.Database.Tables("Dfe").SetDataSource(dtDfe)
            crDFe.Database.Tables("dtEmpresa").SetDataSource(dtEmpresa)
            crDFe.Database.Tables("dtParametros").SetDataSource(dtParametros)
            CrystalReportViewer1.ReportSource = crDFe
            CrystalReportViewer1.Refresh()
            If Not Visualisar Then
                CrystalReportViewer1.PrintReport()
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub frmPrinterDFe_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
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
