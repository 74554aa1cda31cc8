Imports Loguin.Entidades
Imports Key.Entidades
Imports Solar.Core
Imports Extencao = Extencoes_Solar.Solar.Extencao.ExtencaoSolar

''' <summary>
''' Preview of the comparison between entries and exits of products. frmParametrosRpt hands it the
''' comparison rows (the columns of dsDadosCESM's dtResultado) and the choices it was made with; the
''' constructor fills dtResultado, dtEmpresa and dtParametros and binds them to rptComparativoES.
''' The viewer then shows them, or prints them when Visualisar is False.
''' </summary>
Public Class frmPrinter

    ''' <summary>
    ''' Kept for the screens that open this one, as the other prints of the program keep it.
    ''' </summary>
    Public executavelUninfe As String

    Private crComparativo As rptComparativoES
    Private frmModalGlobal As New Form
    Private Visualisar As Boolean
    Private lblRotuloValue1, lblRotuloValue2 As String
    Private usuario As Key_Usuario
    Private DadosEmpresaLogada As Key_Empresa

    Private dtResultado As New dsDadosCESM.dtResultadoDataTable
    Private dtEmpresa As New dsDadosCESM.dtEmpresaDataTable
    Private dtParametros As New dsDadosCESM.dtParametrosDataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The Boolean arguments are the screen's removal boxes in the order it passes them; dtIni is
    ''' the start date as the screen shows it, and Ordenado the order's number as text.
    ''' </summary>
    Public Sub New(ByVal _pathApp As String, ByVal _usuario As Key_Usuario, ByVal _DadosEmpresaLogada As Key_Empresa, ByVal LinhaConexao As String,
                   ByVal _lblRotuloValue1 As String, ByVal _lblRotuloValue2 As String, ByVal _rotuloRelatorio As String,
                   ByVal _Visualisar As Boolean, ByVal _referenteA As String, ByVal _dtDadosRelatorio As DataTable,
                   ByVal _oListaEmailsdestino As ToolStripComboBox, ByVal _dtConfigGeral As DataTable,
                   ByVal Invent As Boolean, ByVal Desabilitado As Boolean, ByVal Transf As Boolean, ByVal Diverso As Boolean,
                   ByVal Devol As Boolean, ByVal SemFisico As Boolean, ByVal SemFiscal As Boolean, ByVal Conversao As Boolean,
                   ByVal SemMovEstoque As Boolean, ByVal SemValor As Boolean, ByVal dtIni As String, ByVal dtFim As Date,
                   ByVal Grupo As String, ByVal SubGrupo As String, ByVal Secao As String, ByVal Produto As String, ByVal Ordenado As String)
        usuario = _usuario
        DadosEmpresaLogada = _DadosEmpresaLogada
        lblRotuloValue1 = _lblRotuloValue1
        lblRotuloValue2 = _lblRotuloValue2
        Visualisar = _Visualisar
        InitializeComponent()
        Me.Text = _rotuloRelatorio

        Dim dr As DataRow = dtParametros.NewRow
        dr("dtIni") = CDate(dtIni)
        dr("dtFim") = dtFim
        dr("Grupo") = Grupo
        dr("SubGrupo") = SubGrupo
        dr("Secao") = Secao
        dr("Produto") = Produto
        dr("Invent") = Invent
        dr("Devol") = Devol
        dr("Diverso") = Diverso
        dr("Transf") = Transf
        dr("Conversao") = Conversao
        dr("SemValor") = SemValor
        dr("Desabilitado") = Desabilitado
        dr("SemFisico") = SemFisico
        dr("SemFiscal") = SemFiscal
        dr("SemMovEstoque") = SemMovEstoque
        dr("Ordenado") = Ordenado
        dtParametros.Rows.Add(dr)

        ' The rows keep the order they come in; each value goes to the column of the same name.
        For Each linha As DataRow In _dtDadosRelatorio.Rows
            dr = dtResultado.NewRow
            For Each coluna As DataColumn In dtResultado.Columns
                If _dtDadosRelatorio.Columns.Contains(coluna.ColumnName) Then dr(coluna.ColumnName) = linha(coluna.ColumnName)
            Next
            dtResultado.Rows.Add(dr)
        Next
        dtResultado.AcceptChanges()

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

            crComparativo = New rptComparativoES
            crComparativo.Load()
            crComparativo.Database.Tables("dtResultado").SetDataSource(dtResultado)
            crComparativo.Database.Tables("dtEmpresa").SetDataSource(dtEmpresa)
            crComparativo.Database.Tables("dtParametros").SetDataSource(dtParametros)
            CrystalReportViewer1.ReportSource = crComparativo
            CrystalReportViewer1.Refresh()
            If Not Visualisar Then
                CrystalReportViewer1.PrintReport()
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub frmPrinter_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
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
