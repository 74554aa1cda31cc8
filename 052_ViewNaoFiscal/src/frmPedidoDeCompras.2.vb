' Declares the state of a Windows Forms form: dozens of per-instance flags, counters, strings,
' data tables and grid objects with their starting values, three Shared fields that every instance
' sees, a constructor that builds the designer controls, and a Dispose override that releases
' them. Field initializers run before the constructor body, so every table, view and helper object
' already exists when InitializeComponent runs. Dispose frees the designer container only when
' called explicitly, then always passes control to the base form.
Imports Cadastro
Imports Vendas.BLL.vendas
Imports Solar.Utilitario
Imports System.Windows.Forms
Imports Key.BLL
Imports Key.Entidades
Imports System.Net.Mail
Imports Banco.Entidades
Imports CadastroFornecedor
Imports slf2.Customizacoes
Imports Key.Entidades.Cadastros
Imports Key.Entidades.Operacional
Imports Funcoes
Imports Financeiro.BLL
Imports Microsoft.VisualBasic.PowerPacks
Imports Vendas.BLL
Imports Key.LOG
Imports VIew.Cadastros
Imports Extencoes_Solar
imports Cadastro.BLL

'Atenção alterar TAMBEM NO FRMPEDIDODEVENDAS
Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form

#Region " atributos "


    Private drag As Boolean = False
    ''' <summary>
    ''' A separate Form object is allocated for each instance of this form as soon as it is
    ''' constructed, apart from the controls InitializeComponent creates.
    ''' </summary>
    Private frmModalGlobal As New Form
    Private filtro As String = String.Empty

    Private dsPrimeira As New DataView

    Private dtProdutosDGV As New DataTable
    Private dtProdutoA As New DataTable
    Private ds As New DataSet
    Private dgvProdutosTMP As New DataGridView

    Private diasAvisoOrcamentoPedidoPendenteConversao As Integer = 0

    Private coluna As Integer = 0


    Private idCoiPadrao As Integer = 0
    Private cliPadraoCx_Venda As Integer = 0
    Private idCClifor As Integer = 0
    Private UsarBloqueioDeEstoqueNegativo As Integer = 0
    Private TravarMargemMinimaPromocao As Integer = 0
    Private idFormaParcelamentoPadrao As Integer = 160

    ''' <summary>
    ''' Shared, so there is one table for all instances of the form: rows loaded through one
    ''' instance are visible to the others and outlive it.
    ''' </summary>
    Public Shared dtPessoa As New DataTable

    Private BloquearClienteQueEstiverVencidoAMaisDe As Integer = 9999
    Private bloquearclienteAutomaticamente As Boolean = False
    Private formuladePreco As Integer = 0
    Private forcarEnviodeEmail As Integer = 99

    Private indexX As Integer = 0
    Private cLocal As Integer = 0
    Private qRowSelecionada As Integer = 99999

    Private queroVermaisInformacoescomoessa As Boolean = False
    Private VouusarAgrupados As Boolean = False
    Private percentual As Boolean = False
    Private percentualDescontoAplicar As Double = 0
    Private percentualAcresAplicar As Double = 0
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

    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    Private blPesquisando As Boolean = False
    Private _JaPasseiPorIsso As Boolean = False
    Private _passeiPorumProcessoDeTroca As Boolean = False
    Private adicioneiNovaLinha As Boolean = False
    ''' <summary>
    ''' Shared flag, so a value set in one open instance is seen by every other instance.
    ''' </summary>
    Public Shared toPesquisando As Boolean = False

    Private umVendedosopodeversuasvendas As Boolean = False
    Private apenasoVendedorPodealteraroDocumento As Boolean = False

    Private retornoC As Boolean = False
    Private ListaObssT As ToolStripComboBox = New ToolStripComboBox()

    Private contaPadraoCX_VENDA As String = String.Empty

    Private MotivoBloqueio As String = ""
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

    Private dsDadosDocumento As New DataSet
    Private dv As New DataView
    ''' <summary>
    ''' In Visual Basic each variable in this list gets its own New DataTable, so they do not share
    ''' one instance.
    ''' </summary>
    Private dtCOI, dtVendedor, dtEmails, dtFones, dtCentroDecustos, dtLocalCliente, dtProduto, produtoIDEs, dtFaturas, dtProdutoLista As New DataTable
    ''' <summary>
    ''' Both public integers start at 0 and can be read or set by any code holding a reference to
    ''' the form.
    ''' </summary>
    Public codigoCaixa As Integer = 0, codigoPDV As Integer = 0
    Public temDados As Boolean = False
    Private tonoGrid As Boolean = False, troqueiProduto As Boolean = False, repetindo As Boolean = False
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

#End Region

    ''' <summary>
    ''' The field initializers above run first, then InitializeComponent creates and lays out the
    ''' designer controls, so code that touches controls must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is False on the finalizer path, where managed objects must not be touched,
            ' so the container is released only on an explicit Dispose. The Nothing check covers a
            ' form that has no designer components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed inside Finally so the base form is still disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
