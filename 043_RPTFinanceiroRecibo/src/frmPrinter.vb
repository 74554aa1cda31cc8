Imports Loguin.Entidades
Imports Key.Entidades
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar

''' <summary>
''' Print of a receipt. frmEscolhaRecibo hands it the receipt and the printer chosen; the
''' constructor copies the receipt into DsRecibo's dtRecibo and binds it to SolarRebibo, or to
''' SolarRebibo2 when two copies go on one sheet. On the laser printer the viewer shows it (the
''' choosing screen shows this form); on any other printer, or when Visualisar is False, it is
''' printed at once.
''' </summary>
Public Class frmPrinter

    ''' <summary>
    ''' Kept for the screens that open this one, as the other prints of the program keep it.
    ''' </summary>
    Public executavelUninfe As String

    ''' <summary>
    ''' The same values as the choosing screen's and ReciboSemCrystal's.
    ''' </summary>
    Public Enum ImpressoraPadrao
        Matricial = 0
        Lazer = 1
        Termica = 2
        Generic = 3
    End Enum

    Private crRecibo As CrystalDecisions.CrystalReports.Engine.ReportClass
    Private frmModalGlobal As New Form
    Private Visualisar As Boolean
    Private TipoDeImpressora As ImpressoraPadrao
    Private duplo_ As Boolean
    Private lblRotuloValue1, lblRotuloValue2 As String
    Private usuario As Key_Usuario
    Private DadosEmpresaLogada As Key_Empresa

    Private dtRecibo As New DsRecibo.dtReciboDataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal _pathApp As String, ByVal _usuario As Key_Usuario, ByVal _DadosEmpresaLogada As Key_Empresa, ByVal LinhaConexao As String,
                   ByVal _lblRotuloValue1 As String, ByVal _lblRotuloValue2 As String, ByVal _rotuloRelatorio As String,
                   ByVal _Visualisar As Boolean, ByVal _referenteA As String,
                   Optional ByVal _oListaEmailsdestino As ToolStripComboBox = Nothing,
                   Optional ByVal _dtConfigGeral As DataTable = Nothing,
                   Optional ByVal _TipoDeImpressora As ImpressoraPadrao = ImpressoraPadrao.Lazer,
                   Optional ByVal oRecibo As Recibo = Nothing,
                   Optional ByVal duplo As Boolean = False)
        usuario = _usuario
        DadosEmpresaLogada = _DadosEmpresaLogada
        lblRotuloValue1 = _lblRotuloValue1
        lblRotuloValue2 = _lblRotuloValue2
        Visualisar = _Visualisar
        TipoDeImpressora = _TipoDeImpressora
        duplo_ = duplo
        InitializeComponent()
        Me.Text = _rotuloRelatorio

        Dim dr As DataRow = dtRecibo.NewRow
        dr("Documento") = oRecibo.oDocumento
        dr("Emissao") = oRecibo.Emissao
        dr("Referente") = oRecibo.Referente
        dr("EmitFant") = oRecibo.EmitFant
        dr("EmitCNPJ") = oRecibo.EmitCNPJ
        dr("EmitIE") = oRecibo.EmitIE
        dr("EmitEnde") = oRecibo.EmitEnde
        dr("EmitBairro") = oRecibo.EmitBairro
        dr("EmitCid") = oRecibo.EmitCID
        dr("EmitUF") = oRecibo.EmitUF
        dr("EmitFone") = oRecibo.EmitFone
        If oRecibo.EmitLogo IsNot Nothing Then dr("EmitLogo") = oRecibo.EmitLogo
        dr("DestPagamosOURecebemos") = oRecibo.DestPagamosOURecebemos
        dr("NClifor") = oRecibo.Cliente
        dr("DestEnde") = oRecibo.DestEnde
        dr("DestCid") = oRecibo.DestCid
        dr("DestUF") = oRecibo.DestUF
        dr("DestFone") = oRecibo.DestFone
        dr("Valor") = oRecibo.Valor
        dr("Juros") = oRecibo.Juros
        dr("Despesas") = oRecibo.Despesas
        dr("Descontos") = FormatNumber(oRecibo.Descontos, 2)
        dr("Total") = FormatNumber(oRecibo.Total, 2)
        dr("valorExtenco") = Extenco(oRecibo.Total)
        dr("b1") = oRecibo.b1
        dr("ag1") = oRecibo.ag1
        dr("ch1") = oRecibo.ch1
        dtRecibo.Rows.Add(dr)
        dtRecibo.AcceptChanges()

        GerarRelatorio()
    End Sub

    ''' <summary>
    ''' Errors end in a message, and the viewer stays empty.
    ''' </summary>
    Private Sub GerarRelatorio()
        Try
            If duplo_ Then
                crRecibo = New SolarRebibo2
            Else
                crRecibo = New SolarRebibo
            End If
            crRecibo.Load()
            crRecibo.Database.Tables("dtRecibo").SetDataSource(dtRecibo)
            CrystalReportViewer1.ReportSource = crRecibo
            CrystalReportViewer1.Refresh()
            If Not Visualisar OrElse TipoDeImpressora <> ImpressoraPadrao.Lazer Then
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
