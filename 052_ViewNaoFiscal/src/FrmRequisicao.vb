' Holds the state of one Windows form: flags, counters, text buffers and in-memory DataTable,
' DataView and grid objects, each created empty when a new form is built. Construction builds the
' designer controls. Disposal releases the designer component container and then hands off to the
' base Form. One table is Shared, so every open instance of the form reads and writes that same
' table.
Imports Vendas.BLL
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports GENERIC.BLL.Domain
Imports Key.Entidades
Imports Key.EmpresaBLL
Imports Solar.Core
Imports View.Cadastros
Imports Key.LOG
Imports Loguin.Entidades
Imports RPT.Vendas.Generic
Imports VIew.Fiscal
Imports GENERIC.BLL
Imports System.Diagnostics

Partial Public Class FrmRequisicao
    Inherits System.Windows.Forms.Form

    Private drag As Boolean = False
    ''' <summary>
    ''' A separate Form object is created along with every instance of this form as part of field
    ''' initialization, before the constructor body runs.
    ''' </summary>
    Private frmModalGlobal As New System.Windows.Forms.Form

    Public temDados As Boolean = False
    Public toPesquisando As Boolean = False
    Private filtro As String = String.Empty
    Private dsPrimeira As New DataView
    Protected dtProdutosDGV As New DataTable
    Private dgvProdutosTMP As New DataGridView
    Private diasAvisoOrcamentoPedidoPendenteConversao As Integer = 0

    Private percentual As Boolean = False
    Private retornoC As Boolean = False
    Private percentualDescontoAplicar As Double = 0
    Private percentualAcresAplicar As Double = 0
    Private coluna As Integer = 0
    ''' <summary>
    ''' Because it is Shared, this table is not tied to any one form and is common to all instances,
    ''' so rows one instance adds or changes are seen by the others.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Private idCoiPadrao As Integer = 0
    Private cliPadraoCx_Venda As Integer = 0
    Private idCClifor As Integer = 0
    Private UsarBloqueioDeEstoqueNegativo As Integer = 0
    Private TravarMargemMinimaPromocao As Integer = 0
    Private idFormaParcelamentoPadrao As Integer = 160
    Private BloquearClienteQueEstiverVencidoAMaisDe As Integer = 9999
    Private formuladePreco As Integer = 0
    Private forcarEnviodeEmail As Integer = 99
    Private tonoGrid As Boolean = False
    Private indexX As Integer = 0
    Private cLocal As Integer = 0
    Private qRowSelecionada As Integer = 99999
    Private oldValorDoGrid As Double = 0
    Private troqueiProduto As Boolean = False
    Private blTermica As Boolean = False
    Private retorno As Boolean = False
    Private ForcarVendaConsumidor As Boolean = True
    Private usarBloqueioEmVendas As Boolean = False
    Private SaltarproximoItem As Boolean = False
    Private manterMarcadoUltimosValores As Boolean = False
    Private toEditandoaCelula As Boolean = False
    Private blUsouNumero As Boolean = False
    Private jaExecuteiele As Boolean = False
    Private ListaObssT As New ToolStripComboBox
    Private blPesquisando As Boolean = False
    Private contaPadraoCX_VENDA As String = String.Empty
    Private MotivoBloqueio As String = ""
    Private obsCoi As String = String.Empty
    Private _JaPasseiPorIsso As Boolean = False
    Private aPessoa As String = String.Empty
    Private oVendedor As String = String.Empty
    Private ultimoDoc As String = String.Empty
    Private msgLog As String = String.Empty
    Private obsSt1 As String = String.Empty
    Private obsSt2 As String = String.Empty
    Private MotivodoCancelamento As String = ""
    Private _passeiPorumProcessoDeTroca As Boolean = False
    Private adicioneiNovaLinha As Boolean = False
    Private umVendedosopodeversuasvendas As Boolean = False
    Private queroVermaisInformacoescomoessa As Boolean = False
    Private VouusarAgrupados As Boolean = False
    Private apenasoVendedorPodealteraroDocumento As Boolean = False
    Private msgp1 As String = ""
    Private msgp2 As String = ""


    Private txtQuant As Double = 1
    Private dblMAV As Double = 0.0
    Private dblMAP As Double = 0.0
    Private dblMin As Double = 0
    Private dblMPromo As Double = 0
    Private sLblCustoTT As Double = 0
    Private sLucroLiq As Double = 0
    Private sValorTT As Double = 0
    Private sSngLucro As Double = 0
    Private dblCusto As Double = 0.0
    Private vMI As Double = 0.0
    Private dsDadosDocumento As New DataSet
    Private dv As New DataView
    Private dtCOI As New DataTable
    Private dtVendedor As New DataTable
    Private dtEmails As New DataTable
    Private dtFones As New DataTable
    Private dtCentroDecustos As New DataTable
    Private dtLocalCliente As New DataTable

    Public dtPessoa As New DataTable
    Private dtProduto As New DataTable
    Private produtoIDEs As New DataTable
    Private dtFaturas As New DataTable
    Private dtProdutoLista As New DataTable
    Private dtProdutoA As New DataTable

    ''' <summary>
    ''' Field initializers above have already run when InitializeComponent is called, so every New
    ''' DataTable, DataView, grid and combo box object exists before the designer code executes.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The debugger steps over this method by default instead of stopping inside it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure MyBase.Dispose still runs when disposing the component container
        ' throws, so the base form releases its own resources either way.
        Try
            ' Managed components are disposed only on an explicit Dispose call, where disposing is
            ' True. With False, as during finalization, they are left alone. The Nothing check
            ' covers a form whose container was never created.
            If disposing AndAlso (components IsNot Nothing) Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try

    End Sub
End Class
