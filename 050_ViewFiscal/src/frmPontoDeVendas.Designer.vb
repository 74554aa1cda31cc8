Partial Class frmPontoDeVendas
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim frmModalGlobal As New Form
    Dim frmModalGlobalImput As New Form

    Dim aPicCPF As String = String.Empty
    Dim aPicIE As String = String.Empty

    Dim msgLog As String = String.Empty
    Dim serieNFCe As String = String.Empty
    Dim filtro As String = String.Empty
    Dim obsSt1 As String = String.Empty
    Dim obsSt2 As String = String.Empty
    Dim obsCoi As String = String.Empty
    Dim fonteibpt As String = String.Empty

    Dim txtCFOP As String = String.Empty
    Dim ssaChave As String = String.Empty
    Dim obsPROCON As String = String.Empty
    Dim versaoEmissaoNFe As String = String.Empty
    Dim cnaePrincipalDaEmpresa As String = String.Empty

    Dim sChaveNFe As String = String.Empty
    Dim sCaminProt As String = String.Empty
    Dim sStatusNFe As String = String.Empty
    Dim parametroDanfeSimplificada As String = String.Empty
    Dim snProt As String = String.Empty
    Dim MotivodoCancelamento As String = ""

    Dim dblAICMSVendaDE As Double = 0.0
    Dim impostoimportadosfederai As Double = 0.0
    Dim impostofederalsoma As Double = 0.0
    Dim txtPBCICms As Double = 0.0
    Dim txtQtib As Double = 0.0
    Dim txtVUnTrib As Double = 0.0
    Dim calcpRedBC As Double = 0.0
    Dim blBCICMS As Double = 0.0
    Dim blPbcICMS As Double = 0.0
    Dim txtvICMS As Double = 0.0
    Dim txtVTotProd As Double = 0.0
    Dim txtpICMS As Double = 0.0
    Dim bc5295DE As Double = 0.0
    Dim dblASimples As Double = 0.0

    Dim sAlicPISN As Double = 0.0
    Dim sAlicCOFINSN As Double = 0.0

    Dim ListaObssT As New ToolStripComboBox

    Dim dv As New DataView
    Dim dvTodasCST As New DataView
    Dim dvTodasCFOP As New DataView

    Dim dvDOI As New DataView

    Dim dtVendedor As New DataTable
    Dim dtProdutoLista As New DataTable
    Dim dtProduto As New DataTable
    Dim dtProdutoFav As New DataTable
    Dim dtCOI As New DataTable
    Dim dtCST As New DataTable
    Dim dtCOICFOP As New DataTable
    Dim dtProdutoTmp As New DataTable
    Dim dtICMS_UF As New DataTable
    Dim dtICMS_UF_INTRA As New DataTable
    Dim dtProdutoOperacao As New DataTable
    Dim dtParcelarOperacao As New DataTable
    Dim dtPessoa As New DataTable

    Dim dsDadosDocumento As New DataSet
    Dim ultimaNFe As Integer = 0
    Dim seusabarrasComecarpesquisarapartirdeXcaracteres As Integer = 2
    Dim qRowSelecionada As Integer = 0
    Dim cliPadraoCx_Venda As Integer = 0
    Dim codCliforPadraoCX_VENDA As Integer = 0
    Dim coipadraoPdv As Integer = 0
    Dim optantepelosimplesnacional As Integer = 0
    Dim contaPadraoCX_VENDA As Integer = 0

    Dim abertoCX As Boolean = False
    Dim retorno As Boolean = False
    Dim blUsouNumero As Boolean = False
    Dim jaExecuteiele As Boolean = False
    Dim barraspelaReferencia As Boolean = False
    Dim iniciarvendaUmaUnidade As Boolean = True
    Dim saltarProximaLinhaseChave486forUM As Boolean = False

    Dim blPesquisando As Boolean = False
    Dim _JaPasseiPorIsso As Boolean = False
    Dim _passeiPorumProcessoDeTroca As Boolean = False
    Dim usarSaldoHistoricodeCaixa As Boolean = False
    Dim movimentarestoquemesmoqueachave440seja0 As Boolean = False

    Dim lixo As New ToolStripComboBox

    Public codigoCaixa As Integer = 0
    Public codigoPDV As Integer = 0

    Dim drag As Boolean = False
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

End Class
