' Declares the per-instance state of a Windows Forms form, kept in instance fields that any method
' of the class can read or change. The state is made of DataTables, DataSets, DataViews, lists,
' counters, flags and strings, and each starts empty or at a fixed default. One Shared DataTable
' is common to every instance of the form. Building the form runs the field initializers and then
' InitializeComponent. Disposal releases the designer component container before the base form
' disposes itself.
Imports System.Runtime.CompilerServices
Imports Extencoes_Solar.ObjetoSolar
Imports Key.BLL
Imports Key.Entidades
Imports Key.EmpresaBLL
Imports System.Drawing.Printing
Imports View.Fiscal
Imports EmailUnidanfe.BLL
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Private drag As Boolean = False


    Private frmModalGlobal As New Form
    Private filtro As String = String.Empty

    ''' <summary>
    ''' Every collection field below is created with New, so each holds an empty object rather than
    ''' Nothing from the start, and it can be filled without a null check.
    ''' </summary>
    Private dsPrimeira As New DataView
    Private dtProdutosDGV As New DataTable
    Private dgvProdutosTMP As New DataGridView
    Private diasAvisoOrcamentoPedidoPendenteConversao As Integer = 0

    Private percentual As Boolean = False
    Private retornoC As Boolean = False
    Private percentualDescontoAplicar As Double = 0
    Private percentualAcresAplicar As Double = 0

    Private coluna As Integer = 0
    Private idCoiPadrao As Integer = 0
    Private cliPadraoCx_Venda As Integer = 0
    Private idCClifor As Integer = 0

    Private UsarBloqueioDeEstoqueNegativo As Int32 = 0
    Private TravarMargemMinimaPromocao As Int32 = 0
    ''' <summary>
    ''' Values such as 160 here and 9999, 99 and 99999 below are starting values only; each field
    ''' keeps its value until some method assigns a new one.
    ''' </summary>
    Private idFormaParcelamentoPadrao As Int32 = 160
    Private BloquearClienteQueEstiverVencidoAMaisDe As Integer = 9999

    Private formuladePreco As Integer = 0
    Private forcarEnviodeEmail As Integer = 99
    ''' <summary>
    ''' A class-level Dim declares a Private field, so this has the same access as the Private
    ''' fields around it; the same holds for the other Dim fields.
    ''' </summary>
    Dim indexX As Integer = 0
    Private cLocal As Integer = 0

    Private qRowSelecionada As Integer = 99999

    Dim ds As New DataSet
    Private oldValorDoGrid As Double = 0
    Private blTermica As Boolean = False
    Private retorno As Boolean = False
    Private ForcarVendaConsumidor As Boolean = True
    Private usarBloqueioEmVendas As Boolean = False
    Private SaltarproximoItem As Boolean = False
    Private manterMarcadoUltimosValores As Boolean = False
    Private toEditandoaCelula As Boolean = False
    Private blUsouNumero As Boolean = False
    Private jaExecuteiele As Boolean = False

    Private blPesquisando As Boolean = False
    Private _JaPasseiPorIsso As Boolean = False
    Private _passeiPorumProcessoDeTroca As Boolean = False
    Private adicioneiNovaLinha As Boolean = False
    Private umVendedosopodeversuasvendas As Boolean = False
    Private queroVermaisInformacoescomoessa As Boolean = False
    Private VouusarAgrupados As Boolean = False

    Private apenasoVendedorPodealteraroDocumento As Boolean = False

    Private ListaObssT As New ToolStripComboBox
    Private contaPadraoCX_VENDA As String = String.Empty
    Private MotivoBloqueio As String = ""
#Region "objetosInterno"

    Private obsCoi As String = String.Empty
    Private aPessoa As String = String.Empty
    Private oVendedor As String = String.Empty
    Private ultimoDoc As String = String.Empty
    Private msgLog As String = String.Empty
    Private obsSt1 As String = String.Empty
    Private obsSt2 As String = String.Empty
    Private MotivodoCancelamento As String = ""
    Private msgp1 As String = ""
    Private msgp2 As String = ""

    Private bloquearVendasquandooValorforSueriorA As Double = 0
    Private txtQuant As Double = 1
    Private dblMAV As Double = 0
    Private dblMAP As Double = 0
    Private dblMin As Double = 0
    Private dblMPromo As Double = 0
    Private sLblCustoTT As Double = 0
    Private sLucroLiq As Double = 0
    Private sValorTT As Double = 0
    Private sSngLucro As Double = 0
    Private dblCusto As Double = 0
    Private vMI As Double = 0

    Private dsDadosDocumento As New DataSet
    Private dv As New DataView

    Private dtCOI As New DataTable
    Private dtVendedor As New DataTable
    Private dtEmails As New DataTable
    Private dtFones As New DataTable
    Private dtCentroDecustos As New DataTable
    Private dtLocalCliente As New DataTable
    Private dtProduto As New DataTable
    Private produtoIDEs As New DataTable
    Private dtFaturas As New DataTable
    Private dtProdutoLista As New DataTable
    Private dtProdutoA As New DataTable
    Private dtPessoaS As New DataTable
    ''' <summary>
    ''' This field is Public, unlike the tables above, so code outside the form can read or replace
    ''' it directly.
    ''' </summary>
    Public dtPessoa As New DataTable

    ''' <summary>
    ''' These Public fields start at zero or False, so a caller can set them after creating the form
    ''' and before showing it.
    ''' </summary>
    Public codigoCaixa As Int32 = 0
    Public codigoPDV As Int32 = 0
    Public temDados As Boolean = False
    Public toPesquisando As Boolean = False

    Private dst As New DataSet
    Private lstDocs As New List(Of String)
    Private dtTemp As New DataTable
    Private dtMerge As New DataTable

    Private listaDocsAjustadosES_PRODUTO As New List(Of ProdEs)

    Private TprodConv As Double = 0
    Private tServConv As Double = 0
    Private tBrutoConv As Double = 0
    Private tSubtotConv As Double = 0
    Private tAcresc As Double = 0
    Private tDEsc As Double = 0
    Private tVDoc As Double = 0
    Dim oNumeroUltimoDocVr As String = ""
    Private tonoGrid As Boolean = False

    Private troqueiProduto As Boolean = False
    Private comeceiporaqui As Boolean = False
    Private repetindo As Boolean = False
#End Region

    ''' <summary>
    ''' Field initializers run after the base Form constructor and before this body, so all tables
    ''' and lists already exist when InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the component container throws,
        ' so the base form still releases its own resources.
        Try
            ' disposing is False when the call comes from the finalizer, and managed components
            ' are then left untouched; the Nothing check guards the case where no container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
