' Implements part of a Windows form that lets the user move the window by dragging its picture
' box, label or menu bar, and that holds the form's working state and issues a receipt. The drag
' handlers share one flag and an offset pair: MouseDown sets them, MouseMove repositions the form,
' and MouseUp clears the flag. The otxt properties are plain Double holders that start at 0.
' DadosRecibo loads the client through DadosPessoa into the shared dtPessoa table. It then
' combines that row with the logged company's data into a receipt and shows it through a modal
' choice dialog, reporting any failure in a message box.
Imports ClosedXML.Excel
Imports Solar.Core
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports Key.Dao.DaoEntity.Sql
Imports System.Resources

Imports Key.BLL
Imports Key.Entidades
Imports Key.BLL.Regras

Imports Key.Dao
Imports Key.Util


Imports Solar.Enumeradores
Imports Microsoft.VisualBasic.PowerPacks
Imports Key.Log
Imports System.Reflection

Imports RPT.Financeiro.Recibo
Imports Cadastro.BLL
Imports Financeiro.BLL

Imports RPT.Financeiro.Recebidas_1
Imports RPT.Financeiro.Pagas_1
Imports RPT.Financeiro.Apagar_1

Partial Public Class frmBaixaAR
    Inherits System.Windows.Forms.Form

    Private WithEvents SolarUIButtonRodape3 As Solar.Core.SolarUIButtonRodape
    Private WithEvents SolarUIButtonRodape9 As Solar.Core.SolarUIButtonRodape

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Releasing the button ends the drag, so later mouse moves over this control no longer
    ''' reposition the form.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' The offset saved at MouseDown is subtracted from the cursor's screen position, so the
        ' grabbed point stays under the cursor; with Left 100 and cursor X 130, mousex is 30, and
        ' moving the cursor to X 180 puts Left at 150.
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Stores the distance from the form's top-left corner to the cursor in screen coordinates,
    ''' which MouseMove needs to keep the grab point fixed.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True  'Sets drag to true           
        mousex = Cursor.Position.X - Me.Left   'Sets variable mousex
        mousey = Cursor.Position.Y - Me.Top    'Sets variable mousey
    End Sub


    ''' <summary>
    ''' The label repeats the picture box's drag logic on the same shared drag, mousex and mousey
    ''' fields, so a drag begun on one control behaves the same as on another.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True  'Sets drag to true           
        mousex = Cursor.Position.X - Me.Left   'Sets variable mousex
        mousey = Cursor.Position.Y - Me.Top    'Sets variable mousey
    End Sub

    ''' <summary>
    ''' The menu bar is a third drag handle, using the same three shared fields as the picture box
    ''' and label.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True  'Sets drag to true           
        mousex = Cursor.Position.X - Me.Left   'Sets variable mousex
        mousey = Cursor.Position.Y - Me.Top    'Sets variable mousey
    End Sub

#Region "Variáveis e Propriedades Locais"
    ''' <summary>
    ''' DadosRecibo replaces this instance with a MetroMessageBox when it reports an error, so the
    ''' empty Form created here is only a placeholder until then.
    ''' </summary>
    Public frmModalGlobal As New System.Windows.Forms.Form
    Public frmModalGlobalImput As New System.Windows.Forms.Form
    Dim filtro As String = ""
    Dim txtDoc As String = String.Empty
    Dim retorno As Boolean = False
    Dim mexinosatanasdaporradovalordodiabodococumentomarciane As Boolean = False
    Dim eParcial As Boolean = True
    ''' <summary>
    ''' Each otxt property below only reads and writes its Double backing field, with no validation
    ''' or recalculation; all start at 0.
    ''' </summary>
    Dim _otxtSD As Double = 0
    Public Property otxtSD() As Double
        Get
            Return _otxtSD
        End Get
        Set(ByVal value As Double)
            _otxtSD = value
        End Set
    End Property

    Dim _otxtCX As Double = 0
    Public Property otxtCX() As Double
        Get
            Return _otxtCX
        End Get
        Set(ByVal value As Double)
            _otxtCX = value
        End Set
    End Property
    Dim _otxtCF As Double = 0
    Public Property otxtCF() As Double
        Get
            Return _otxtCF
        End Get
        Set(ByVal value As Double)
            _otxtCF = value
        End Set
    End Property
    Dim _otxtCT As Double = 0
    Public Property otxtCT() As Double
        Get
            Return _otxtCT
        End Get
        Set(ByVal value As Double)
            _otxtCT = value
        End Set
    End Property
    Dim _otxtBOL As Double = 0
    Public Property otxtBOL() As Double
        Get
            Return _otxtBOL
        End Get
        Set(ByVal value As Double)
            _otxtBOL = value
        End Set
    End Property
    Dim _otxtTR As Double = 0
    Public Property otxtTR() As Double
        Get
            Return _otxtTR
        End Get
        Set(ByVal value As Double)
            _otxtTR = value
        End Set
    End Property
    Dim _otxtCH As Double = 0
    Public Property otxtCH() As Double
        Get
            Return _otxtCH
        End Get
        Set(ByVal value As Double)
            _otxtCH = value
        End Set
    End Property
    Dim _otxtJR As Double = 0
    Public Property otxtJR() As Double
        Get
            Return _otxtJR
        End Get
        Set(ByVal value As Double)
            _otxtJR = value
        End Set
    End Property
    Dim _otxtDF As Double = 0
    Public Property otxtDF() As Double
        Get
            Return _otxtDF
        End Get
        Set(ByVal value As Double)
            _otxtDF = value
        End Set
    End Property
    Dim _otxtTT As Double = 0
    Public Property otxtTT() As Double
        Get
            Return _otxtTT
        End Get
        Set(ByVal value As Double)
            _otxtTT = value
        End Set
    End Property
    Dim _otxtCR As Double = 0
    Public Property otxtCR() As Double
        Get
            Return _otxtCR
        End Get
        Set(ByVal value As Double)
            _otxtCR = value
        End Set
    End Property
    Dim _otxtDE As Double = 0
    Public Property otxtDE() As Double
        Get
            Return _otxtDE
        End Get
        Set(ByVal value As Double)
            _otxtDE = value
        End Set
    End Property
    Dim juroManual As Boolean = False
    Dim maisDeumCLiente As Boolean = False

    Public FoiLancacoEmCaixa As Boolean = False
    Public FoiLancacoEmPagas As Boolean = False
    Public FoiLancacoEmRecebidas As Boolean = False
    Public FoiLancacoEmBancos As Boolean = False
    Public FoiLancacoEmCofres As Boolean = False
    Dim soChequeas As Boolean = True
    Dim viasRecibo As Integer = 0
    Dim oCLifor As Integer = 0
    Dim aBucetadaConta As Integer = 0


    Dim contaPadraoCX_VENDA As String = ""
    Dim nomePessoaPadrao As String = ""

    Dim msgLog As String = String.Empty
#End Region

#Region "Instâncias"
    ' Serviços
    Private _VerificarSeoNumeroOrigemEstaUsado As VerificarSeoNumeroOrigemEstaUsadoBo = New VerificarSeoNumeroOrigemEstaUsadoBo

    ' Módulo Cadastro
    Private _AdicionarAlteracaoParticipante As AdicionarAlteracaoParticipanteBo = New AdicionarAlteracaoParticipanteBo

#End Region

#Region "Request para os Bancos"
    ''' <summary>
    ''' The tables start empty rather than Nothing, so Rows.Count can be checked safely before any
    ''' load; DadosRecibo checks dtPessoa this way right after DadosPessoa runs.
    ''' </summary>
    Dim dtAreceber As DataTable = New DataTable
    Dim dtContas As DataTable = New DataTable
    Dim dtPessoa As DataTable = New DataTable
    Dim dtBoleto As DataTable = New DataTable
    Dim dtContaAReceber As DataTable = New DataTable

    Dim dtCaixa As List(Of CX_CAIXA) = New List(Of CX_CAIXA)
    Dim dtBanco As List(Of CX_BANCO) = New List(Of CX_BANCO)
    Dim dtCofre As List(Of CX_COFRE) = New List(Of CX_COFRE)
    Dim dtCartão As List(Of CX_CARTAO) = New List(Of CX_CARTAO)
    Dim dtCheque As List(Of CX_CHEQUE) = New List(Of CX_CHEQUE)

    Dim _CX_ARECEBER As New AReceber()
    Dim _Areceber As AReceber = New AReceber()

    ''' <summary>
    ''' Shared by all three drag sources; only MouseDown sets it True and only MouseUp sets it
    ''' False.
    ''' </summary>
    Dim drag As Boolean = False  'Determines if form is moving 
#End Region

#Region "Recibo"
    ''' <summary>
    ''' The document number on the receipt comes from the txtDoc field, not from a parameter, so
    ''' txtDoc must be set before calling. Any exception, including one from DadosPessoa, ends in
    ''' the message box below and no receipt is shown.
    ''' </summary>
    Sub DadosRecibo(dtEmissao As String, CClifor As Integer, valor As Double, cheque As String, banco As String, agencia As String, Referente As String, desconto As Double)
        Try
            ' se irá puxar os dados da empresa logada.. 
            ' vou adiantando aqui
            DadosPessoa(CClifor)

            Dim Documento As String
            ' With no client row, the method throws here, so the receipt dialog is never built and
            ' the user sees the error message instead.
            If dtPessoa.Rows.Count > 0 Then
                ' CGC is preferred; when it is empty (a DBNull value also gives an empty string
                ' through ToString), CPF is used as the recipient's document.
                If dtPessoa.Rows(0).Item("CGC").ToString() <> "" Then
                    Documento = dtPessoa.Rows(0).Item("CGC").ToString()
                Else
                    Documento = dtPessoa.Rows(0).Item("CPF").ToString()
                End If
            Else
                Throw New Exception("Não conseguimos encontrar os dados do Cliente em sua base de dados para emissão deste recibo.")
            End If


            Dim frmRecibo As New RPT.Financeiro.Recibo.Recibo
            frmRecibo.ag1 = agencia
            frmRecibo.b1 = banco
            frmRecibo.ch1 = cheque
            ' Expenses are fixed at 0, and Valor and Total both receive the same amount formatted
            ' with two decimals; the discount does not reduce the total here.
            frmRecibo.Despesas = 0
            frmRecibo.Descontos = FormatNumber(desconto, 2)
            frmRecibo.EmitFant = DadosEmpresaLogada.Fant
            frmRecibo.EmitFone = DadosEmpresaLogada.Fone
            frmRecibo.EmitEnde = DadosEmpresaLogada.End
            frmRecibo.EmitCID = DadosEmpresaLogada.Cid
            frmRecibo.EmitUF = DadosEmpresaLogada.UF
            frmRecibo.EmitCNPJ = DadosEmpresaLogada.CGC
            ' Only the first row of dtPessoa is used, so any extra rows returned for the client
            ' are ignored.
            frmRecibo.Cliente = dtPessoa.Rows(0).Item("Nclifor").ToString()
            frmRecibo.Valor = FormatNumber(valor, 2)
            frmRecibo.Total = FormatNumber(valor, 2)
            frmRecibo.Referente = Referente
            frmRecibo.oDocumento = txtDoc
            frmRecibo.Emissao = dtEmissao
            frmRecibo.DestCNPJ = Documento
            frmRecibo.DestEnd = dtPessoa.Rows(0).Item("End").ToString
            ' Marks the receipt with "R", the same value for every receipt this method builds.
            frmRecibo.DestPagamosOURecebemos = "R"
            Dim frm As New RPT.Financeiro.Recibo.frmEscolhaRecibo
            frm.oRecibo = frmRecibo
            frm.executavelUninfe = executavelUninfe
            ' Takes the folder of the running assembly after trimming and upper-casing its full
            ' path, so the folder string passed on is upper case.
            frm._pathApp = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location.Trim.ToUpper)
            frm.LinhaConexao = LinhaConexao
            frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
            frm.usuario = usuario
            frm.DadosEmpresaLogada = DadosEmpresaLogada
            frm.permissaoUsuario = permissaoUsuario
            frm.dtConfigGeral = dtConfigGeral
            ' This member is set through the class name, so it is shared and applies to every
            ' frmEscolhaRecibo instance, not only the one shown here.
            RPT.Financeiro.Recibo.frmEscolhaRecibo.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            ' Blocks until the user closes the choice dialog, so the method returns only after the
            ' receipt has been handled.
            frm.ShowDialog()
        Catch ex As Exception
            ' The error message shown comes from the exception's own text, such as the
            ' missing-client message thrown above.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Enumeradores.MessageBoxButtons.OK, Solar.Enumeradores.MessageBoxIcon.Failure, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
#End Region


End Class
