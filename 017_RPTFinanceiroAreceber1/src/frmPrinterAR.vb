Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Shows the receivables report that frmParametrosN prepared: the tables of dsDadosFinAr2 in ds are
''' bound to rptAreceber1, with the receivables in the order of the chosen grouping and the detail
''' tables of the checked print options, and the report is shown in the viewer, or sent to the
''' printer when the user chose not to preview it.
''' </summary>
Public Class frmPrinterAR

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
    Dim crRelatorio As rptAreceber1
    Dim ds As DataSet
    Dim lblRotuloValue1 As String
    Dim lblRotuloValue2 As String
    Dim rotuloRelatorio As String
    Dim Visualisar As Boolean
    Dim chkEnd, chkmdpr, chkmt, chkme As Boolean
    Dim agrupar As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Builds the report at once. _ds holds the tables of dsDadosFinAr2; chkEnd adds the billing
    ''' address and the client's notes, chkmdpr the receipt forecasts, chkmt the phones and e-mails,
    ''' chkme the e-mails; _agrupar is "Clientes", "Vencimento" or "". The period, the recipient
    ''' list and the last flag are not part of this layout.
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
                   Optional ByVal _dini As Date? = Nothing,
                   Optional ByVal _dtfim As Date? = Nothing,
                   Optional ByVal _chkEnd As Boolean = False,
                   Optional ByVal _chkmdpr As Boolean = False,
                   Optional ByVal _chkmt As Boolean = False,
                   Optional ByVal _chkme As Boolean = False,
                   Optional ByVal _ds As DataSet = Nothing,
                   Optional ByVal _agrupar As String = "",
                   Optional ByVal _grafico As Boolean = False)
        Me._pathApp = _pathApp
        Me.LinhaConexao = LinhaConexao
        usuario = _usuario
        DadosEmpresaLogada = _DadosEmpresaLogada
        lblRotuloValue1 = _lblRotuloValue1
        lblRotuloValue2 = _lblRotuloValue2
        rotuloRelatorio = _rotuloRelatorio
        Visualisar = _Visualisar
        dtConfigGeral = _dtConfigGeral
        chkEnd = _chkEnd
        chkmdpr = _chkmdpr
        chkmt = _chkmt
        chkme = _chkme
        ds = _ds
        agrupar = _agrupar

        InitializeComponent()
        GerarRelatorio()
    End Sub

    ''' <summary>
    ''' The receivables in the order of the grouping: by client and due date, or by due date and
    ''' client; with no grouping they keep the order they came in.
    ''' </summary>
    Private Function Ordenados(ByVal dtAreceber As DataTable) As DataTable
        Dim dv As New DataView(dtAreceber)
        Select Case agrupar
            Case "Clientes"
                dv.Sort = "NClifor, DVenc"
            Case "Vencimento"
                dv.Sort = "DVenc, NClifor"
        End Select
        Return dv.ToTable
    End Function

    Sub GerarRelatorio()
        Try
            crRelatorio = New rptAreceber1
            crRelatorio.Load()
            crRelatorio.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            crRelatorio.Database.Tables("dtAreceber_1").SetDataSource(Ordenados(ds.Tables("dtAreceber_1")))
            ' Each print option shows its own detail section, so only the checked ones are bound.
            If chkEnd = True Then
                crRelatorio.Database.Tables("dtClientes").SetDataSource(ds.Tables("dtClientes"))
                crRelatorio.Database.Tables("dtEndereco").SetDataSource(ds.Tables("dtEndereco"))
            End If
            If chkmdpr = True Then
                crRelatorio.Database.Tables("dtPrevisao").SetDataSource(ds.Tables("dtPrevisao"))
            End If
            If chkmt = True Then
                crRelatorio.Database.Tables("dtFoneCli").SetDataSource(ds.Tables("dtFoneCli"))
            End If
            If chkmt = True Or chkme = True Then
                crRelatorio.Database.Tables("dtEmailCli").SetDataSource(ds.Tables("dtEmailCli"))
            End If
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

    Private Sub frmPrinterAR_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
