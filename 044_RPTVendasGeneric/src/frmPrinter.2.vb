' Builds a report and print form that stores report and printer settings passed in by the caller,
' creates its controls, and then produces the report in one call. Each constructor copies its
' arguments into the form's state before InitializeComponent and hands off to GerarRelatorio or
' GerarRelatorio2 only afterwards. The fields hold one instance of each report class, the e-mail
' tool-strip controls, and fonts, counters and instalment strings for the printing code. The mouse
' handlers on three controls share one drag flag and cursor offset, so the window can be moved by
' dragging any of them.
Imports System.Drawing.Printing 'biblioteca de impressção
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports RPT.Vendas.Generic.Funcoes
Imports Extencoes_Solar.Solar

#Region "ENUMERADORES"
#End Region

Partial Public Class frmPrinter
    Inherits System.Windows.Forms.Form

#Region "VARIAVEIS"
    ''' <summary>
    ''' One instance of each report class is created when the form is constructed, before any
    ''' constructor body runs, whichever report is later used.
    ''' </summary>
    Private rpt As New SolarLazer1 'Report document
    Private rpt2 As New SolarLazer2
    Private rpt3 As New SolarLazer3
    Private rpt4 As New Inviolavel
    Private rpt5 As New OSF
    Private rpt6 As New OSFP
    Private rpt7 As New OSF2
    Private rpt8 As New SolarLazer4
    Private rptpaulo As New SolarLazer10
    Private rptdrarodor As New SolarLazer11
    Private rptRequisicaocopina As New SolarLazer12
    Private rptMatricialSolar1 As New SolarMatricial1

    Private frmModalGlobal As New Form
    Private frmModalGlobalImput As New Form
    Private descricao_erro_Draft As String = ""
    ''' <summary>
    ''' Stores the lines-to-skip value from either constructor. In the first constructor a parameter
    ''' of the same name hides this field, so it is set through Me.
    ''' </summary>
    Dim linhasPular As Integer = 0
    Dim somaDesconto As Double = 0.0
    Dim somaTotal As Double = 0.0
    ''' <summary>
    ''' This field and txtEmailpara are both replaced by the combo box the caller passes. If none is
    ''' passed, both become Nothing and the new instances created here are dropped.
    ''' </summary>
    Private oListaEmailsdestino As New System.Windows.Forms.ToolStripComboBox
    Private oListaArquivosAnexo As New System.Windows.Forms.ToolStripComboBox
    Private txtAnexos As New System.Windows.Forms.ToolStripComboBox
    Private txtEmailpara As New System.Windows.Forms.ToolStripComboBox
    Private txtRemetente As New System.Windows.Forms.ToolStripTextBox
    Private txtAssunto As New System.Windows.Forms.ToolStripTextBox
    Private txtNomeRemetente As New System.Windows.Forms.ToolStripTextBox
    Private txtMensagem As New System.Windows.Forms.ToolStripTextBox


    ''' <summary>
    ''' The first constructor overwrites this with its dtProdutosTMP argument, which may be Nothing.
    ''' The second constructor leaves the empty table created here.
    ''' </summary>
    Private _dtProdutoTMP As New DataTable

    'USADA PARA USAR AS INFORMAÇÕES DA CONTA DE EMAILES...
    Dim frutoDeerroDeImpressao As Boolean = False
    'VARIAVEL QUE RECEBE A ROTULO COMO PARAMETRO COM O NOME DO FORNECEDOR DO RELATORIO...
    'VARIAVEL QUE RECEBE A ROTULO COMO PARAMETRO COM O NOME DO TITULO DO RELATORIO...


    '----------------------------------------
    Dim drag As Boolean = False
    Private Property PrintDocument2 As New PrintDocument


    ''' <summary>
    ''' Monospaced Courier New fonts in four sizes that step down by one point from 12.72465 to
    ''' 7.72465. The constructor overloads used by the other fonts also measure in points.
    ''' </summary>
    Private font1Dft As New Font("Courier New", 12.72465F, FontStyle.Regular, GraphicsUnit.Point)
    Private minhafonte1Dft2 As New Font("Courier New", 9.72465F, FontStyle.Regular)
    Private minhafonte1Dft As New Font("Courier New", 11.72465F, FontStyle.Regular)
    Private minhafonte1Dft3 As New Font("Courier New", 7.72465F, FontStyle.Regular)
    Private sfDft As New StringFormat
    ''' <summary>
    ''' Page, item and index counters for the Courier-based printing, kept apart from pageNum, count
    ''' and i below so the two sets do not share state.
    ''' </summary>
    Dim pageNumDft As Integer = 0
    Dim countDft As Integer = 0
    Dim iDft As Integer = 0

    ''' <summary>
    ''' Black pen 0.1 units wide.
    ''' </summary>
    Private myPen As New Pen(System.Drawing.Brushes.Black, 0.1)
    Private font1 As New Font("Lucida Bright", 9, FontStyle.Bold, GraphicsUnit.Point)
    Private minhafonte1 As New Font("Arial", 7, FontStyle.Regular)
    Private sf As New StringFormat
    Dim linhasPorPaginaOLD As Integer = 0
    Dim pageNum As Integer = 0
    Dim count As Integer = 0
    Dim i As Integer = 0
    Dim produtox As New XSolar.Printer.Detalhes.Detalhe
    Dim proxIdx As Integer = 0

    ''' <summary>
    ''' Eight numbered groups of instalment, due date and amount, all starting empty.
    ''' </summary>
    Dim parcela1 As String = ""
    Dim vencimento1 As String = ""
    Dim valor1 As String = ""
    Dim parcela2 As String = ""
    Dim vencimento2 As String = ""
    Dim valor2 As String = ""
    Dim parcela3 As String = ""
    Dim vencimento3 As String = ""
    Dim valor3 As String = ""
    Dim parcela4 As String = ""
    Dim vencimento4 As String = ""
    Dim valor4 As String = ""
    Dim parcela5 As String = ""
    Dim vencimento5 As String = ""
    Dim valor5 As String = ""
    Dim parcela6 As String = ""
    Dim vencimento6 As String = ""
    Dim valor6 As String = ""
    Dim parcela7 As String = ""
    Dim vencimento7 As String = ""
    Dim valor7 As String = ""
    Dim parcela8 As String = ""
    Dim vencimento8 As String = ""
    Dim valor8 As String = ""

#End Region


    ''' <summary>
    ''' Only builds the controls. No report is generated with this overload.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Copies every argument into the form's state, then builds the controls, then calls
    ''' GerarRelatorio last, so report generation sees both the settings and the controls.
    ''' </summary>
    Sub New(ByVal _pathApp As String, ByVal _usuario As Loguin.Entidades.Key_Usuario, ByVal _DadosEmpresaLogada As Key.Entidades.Key_Empresa,
            ByVal LinhaConexao As String, ByVal _lblRotuloValue1 As String, _lblRotuloValue2 As String, ByVal _rotuloRelatorio As String, _Visualisar As Boolean,
            ByVal _referenteA As String, Optional _oListaEmailsdestino As System.Windows.Forms.ToolStripComboBox = Nothing, Optional _dtConfigGeral As DataTable = Nothing,
            Optional _TipoDeImpressora As ImpressoraPadrao = ImpressoraPadrao.Matricial, Optional oClass As XSolar.Printer.Documento = Nothing,
            Optional _modeloImpressaoPedidoLazer As Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer = 0, Optional _modeloImpressaoPedidoDraft As Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft = 0,
            Optional msgp1 As String = "", Optional msgp2 As String = "", Optional linhasPular As Integer = 0, Optional dtProdutosTMP As DataTable = Nothing, Optional _executavelUninfe As String = "")

        _path = _pathApp

        lblRotuloValue1 = _lblRotuloValue1
        lblRotuloValue2 = _lblRotuloValue2
        rotuloRelatorio = _rotuloRelatorio
        Me.Visualisar = _Visualisar
        Me.referenteA = _referenteA
        Me.TipoDeImpressora = _TipoDeImpressora
        Me.executavelUninfe = _executavelUninfe
        Me.usuario = _usuario
        Me.DadosEmpresaLogada = _DadosEmpresaLogada
        oListaEmailsdestino = _oListaEmailsdestino
        txtEmailpara = _oListaEmailsdestino
        Me.dtConfigGeral = _dtConfigGeral
        ' Only this overload sets proc and _dtProdutoTMP. The second overload leaves them as
        ' initialised.
        proc = oClass
        oModeloImpressaoPedidoLazer = _modeloImpressaoPedidoLazer
        oModeloImpressaoPedidoDraft = _modeloImpressaoPedidoDraft
        _dtProdutoTMP = dtProdutosTMP
        Me.linhasPular = linhasPular

        InitializeComponent()
        ' Passes the lines-to-skip parameter directly, which is the same value just stored in
        ' Me.linhasPular. The final argument is always Nothing here.
        GerarRelatorio(_TipoDeImpressora, _modeloImpressaoPedidoLazer, _modeloImpressaoPedidoDraft, msgp1, msgp2, linhasPular, Nothing)

    End Sub

    ''' <summary>
    ''' Takes a DataSet in place of a document object and makes user and company optional. It calls
    ''' GerarRelatorio2 without the message arguments.
    ''' </summary>
    Sub New(ByVal _pathApp As String, ByVal _lblRotuloValue1 As String, _lblRotuloValue2 As String, ByVal _rotuloRelatorio As String, _Visualisar As Boolean, ByVal _referenteA As String,
            Optional _oListaEmailsdestino As System.Windows.Forms.ToolStripComboBox = Nothing, Optional _dtConfigGeral As DataTable = Nothing,
            Optional _TipoDeImpressora As ImpressoraPadrao = ImpressoraPadrao.Matricial, Optional _modeloImpressaoPedidoLazer As Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer = 0, Optional _modeloImpressaoPedidoDraft As Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft = 0,
            Optional _executavelUninfe As String = "", Optional _linhasPular As Integer = 0, Optional _DS As DataSet = Nothing,
            Optional _usuario As Loguin.Entidades.Key_Usuario = Nothing, Optional _DadosEmpresaLogada As Key.Entidades.Key_Empresa = Nothing)

        DadosEmpresaLogada = _DadosEmpresaLogada
        _path = _pathApp

        lblRotuloValue1 = _lblRotuloValue1
        lblRotuloValue2 = _lblRotuloValue2
        rotuloRelatorio = _rotuloRelatorio
        Me.Visualisar = _Visualisar
        Me.referenteA = _referenteA
        Me.TipoDeImpressora = _TipoDeImpressora
        Me.executavelUninfe = _executavelUninfe

        oListaEmailsdestino = _oListaEmailsdestino
        txtEmailpara = _oListaEmailsdestino
        Me.dtConfigGeral = _dtConfigGeral
        oModeloImpressaoPedidoLazer = _modeloImpressaoPedidoLazer
        oModeloImpressaoPedidoDraft = _modeloImpressaoPedidoDraft
        ' No parameter has this name here, so this assignment sets the field.
        linhasPular = _linhasPular
        Me.ds = _DS
        Me.usuario = _usuario

        InitializeComponent()
        GerarRelatorio2(_TipoDeImpressora, _modeloImpressaoPedidoLazer, _modeloImpressaoPedidoDraft, linhasPular)

    End Sub


    ''' <summary>
    ''' Ends a drag started on the picture box.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' While dragging, keeps the window's top-left at the recorded offset from the cursor. For
    ''' example, Left 100 and a cursor at X 130 give mousex 30; moving the cursor to 200 sets Left
    ''' to 170.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag = True Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Records the cursor position relative to the window's top-left in screen coordinates, so the
    ''' offset is the same whichever child control receives the click.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag handling as the picture box, on the label.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag = True Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Uses the shared drag flag and offsets, so a drag can start on any of the three controls.
    ''' </summary>
    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Handles SolarBarraMenu despite the method name, and ends its drag.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Moves the window by the stored offset while the flag is set.
    ''' </summary>
    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag = True Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Starts a drag from the menu bar with the same offset rule as the other two controls.
    ''' </summary>
    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

End Class
