' Holds the per-form state of an order-entry window as private fields with starting values, plus
' the form's disposal. Field initializers run when the form is constructed, before
' InitializeComponent builds the controls. So every table, view and helper control declared here
' already exists when designer code or load handlers first touch it. Shared members keep one value
' for all open instances of the form. Dispose releases the components container and then always
' hands off to the base Form.
Imports Key.BLL
Imports Key.Entidades
Imports Extencoes_Solar
Imports Key.LOG
Imports View.Fiscal
Imports Vendas.BLL
Imports ChamaBoleto.BLL
Imports VIew.Cadastros
Imports RPT.Vendas.Generic
Imports Financeiro.BLL
Imports EmailUnidanfe.BLL
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports CrystalDecisions.CrystalReports.Engine
Imports View.Financeiro
Imports Solar.Core
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports System.Drawing.Drawing2D
Imports Loguin.BLL
Imports GENERIC.BLL
Imports Wait.BLL
Imports View.Fiscal.xmlnfe
Imports Loguin.Entidades
Imports Cadastro.BLL
Imports System.Data.DataTableExtensions
Imports Key.EmpresaBLL
Imports System.Windows.Forms.ThreadHelperClass
Partial Public Class frmPedidoDeVendas
  Inherits System.Windows.Forms.Form

#Region "Tipos"

  ''' <summary>
  ''' Each form instance gets its own empty DataSet, so it stays non-null until reassigned and
  ''' tables can be added to it without a null check.
  ''' </summary>
  Private ds As New DataSet

#End Region
#Region "Mover Meno"
  Dim drag As Boolean = False

#End Region

#Region "Metodos Para mover a tela"

#End Region

#Region "menuAtalho"
  Dim comeceiporaqui As Boolean = False
#End Region


#Region "Variaveis Globais"
  ''' <summary>
  ''' The Boolean flags in this region start False, and the String fields start as empty strings
  ''' rather than Nothing, so comparisons and concatenations on them work before any assignment.
  ''' </summary>
  Dim jaExecuteiele As Boolean = False
  Dim blPesquisando As Boolean = False
  Dim _JaPasseiPorIsso As Boolean = False
  Dim _passeiPorumProcessoDeTroca As Boolean = False
  Dim adicioneiNovaLinha As Boolean = False
  Dim retornoC As Boolean = False
  Dim bloqueioestoqueminimo As Boolean = False
  Dim movimentarestoquemesmoqueachave440seja0 As Boolean = False
  Dim MotivoBloqueio As String = ""
  Dim obsCoi As String = String.Empty
  Dim aPessoa As String = String.Empty
  Dim oVendedor As String = String.Empty
  Dim ultimoDoc As String = String.Empty
  Dim msgLog As String = String.Empty
  Dim obsSt1 As String = String.Empty
  Dim obsSt2 As String = String.Empty
  Dim MotivodoCancelamento As String = ""
  Dim msgp1 As String = ""
  Dim msgp2 As String = ""
  ''' <summary>
  ''' The numeric fields here start at zero, except txtQuant, which starts at 1.
  ''' </summary>
  Dim bloquearVendasquandooValorforSueriorA As Double = 0
  Dim txtQuant As Double = 1
  Dim dblMAV As Double = 0
  Dim dblMAP As Double = 0
  Dim dblMin As Double = 0
  Dim dblMPromo As Double = 0
  Dim sLblCustoTT As Double = 0
  Dim sLucroLiq As Double = 0
  Dim sValorTT As Double = 0
  Dim sSngLucro As Double = 0
  Dim dblCusto As Double = 0
  Dim vMI As Double = 0
  ''' <summary>
  ''' Each of these is a fresh empty DataTable per form instance, so Rows.Count reads 0 rather than
  ''' throwing before any data is loaded.
  ''' </summary>
  Dim dtCOI As New DataTable
  Dim dtVendedor As New DataTable
  Dim dtEmails As New DataTable
  Dim dtFones As New DataTable
  Dim dtCentroDecustos As New DataTable
  Dim dtLocalCliente As New DataTable
  Dim dtProduto As New DataTable
  Dim produtoIDEs As New DataTable
  Dim dtFaturas As New DataTable
  Dim dtProdutoLista As New DataTable
  Public codigoCaixa As Integer = 0
  Public codigoPDV As Integer = 0
  Dim tonoGrid As Boolean = False
  Dim troqueiProduto As Boolean = False
  Dim repetindo As Boolean = False
  ''' <summary>
  ''' Shared means there is one flag for the whole type. Setting it in one open form is seen by
  ''' every other instance and by outside code without a form reference.
  ''' </summary>
  Public Shared toPesquisando As Boolean = False
  ''' <summary>
  ''' This Shared table is created once when the type is initialised and reused by every instance,
  ''' so replacing or clearing it affects all open forms.
  ''' </summary>
  Public Shared dt_uninfeEmpresaSelecionada As New DataTable
#End Region


#Region "Campos da Tela"

  Dim dsDadosDocumento As New DataSet
  Dim frmModalGlobal As New Form
  Dim filtro As String = String.Empty
  Dim dsPrimeira As New DataView
  Dim dtProdutosDGV As New DataTable
  Dim dtProdutoA As New DataTable
  Dim dgvProdutosTMP As New DataGridView
  Dim diasAvisoOrcamentoPedidoPendenteConversao As Integer = 0
  ''' <summary>
  ''' Also Shared, so its rows are common to all instances of this form rather than per window.
  ''' </summary>
  Public Shared dtPessoa As New DataTable
  Dim dv As New DataView
  Dim coluna As Integer = 0
#End Region

#Region "Funçoes de Globais"
  Public temDados As Boolean = False
#End Region

#Region "Padões Mais usados"
  Dim idCoiPadrao As Integer = 0
  Dim cliPadraoCx_Venda As Integer = 0

  Dim idCClifor As Integer = 0
  Dim UsarBloqueioDeEstoqueNegativo As Integer = 0
  Dim TravarMargemMinimaPromocao As Integer = 0
  ''' <summary>
  ''' Unlike most integers in this region, this one starts at 160, and the two below start at 9999
  ''' and 99. They keep those values until code replaces them.
  ''' </summary>
  Dim idFormaParcelamentoPadrao As Integer = 160

  Dim BloquearClienteQueEstiverVencidoAMaisDe As Integer = 9999

  Dim bloquearclienteAutomaticamente As Boolean = False
  Dim formuladePreco As Integer = 0
  Dim forcarEnviodeEmail As Integer = 99
  Dim indexX As Integer = 0
  Dim cLocal As Integer = 0
#End Region

  Dim contaPadraoCX_VENDA As String = String.Empty
  Dim qRowSelecionada As Integer = 99999

  Dim queroVermaisInformacoescomoessa As Boolean = False
  Dim VouusarAgrupados As Boolean = False
#Region "criaGrid"
  Dim percentual As Boolean = False
  Dim percentualDescontoAplicar As Double = 0
  Dim percentualAcresAplicar As Double = (0)
#End Region

  Dim oldValorDoGrid As Double = 0

  Dim blTermica As Boolean = False
  Dim retorno As Boolean = False
  ''' <summary>
  ''' This is the only flag in this group that starts True.
  ''' </summary>
  Dim ForcarVendaConsumidor As Boolean = True
  Dim usarBloqueioEmVendas As Boolean = False
  Dim SaltarproximoItem As Boolean = False
  Dim manterMarcadoUltimosValores As Boolean = False
  Dim toEditandoaCelula As Boolean = False
  Dim ListaObssT As New Windows.Forms.ToolStripComboBox
  Dim blUsouNumero As Boolean = False

#Region "oque vendedor Pode Fazer"
  Dim umVendedosopodeversuasvendas As Boolean = False
  Dim apenasoVendedorPodealteraroDocumento As Boolean = False
#End Region

  'Exigido pelo Windows Form Designer

  Public Sub New()
    InitializeComponent()
  End Sub

  'Descartar substituições de formulário para limpar a lista de componentes.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      ' Components are disposed only when disposing is True, which means an explicit Dispose call.
      ' On the finalizer path, managed objects are left alone.
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      ' Placed in Finally so the base Form still releases its handle and controls even if
      ' disposing the components throws.
      MyBase.Dispose(disposing)
    End Try
  End Sub

End Class
