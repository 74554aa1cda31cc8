' Holds the state of a point-of-sale form: data tables and views, configuration integers and
' flags, text buffers and helper forms, all created when each instance is built, plus one shared
' table. The constructor builds the designer controls. Dispose releases the designer's component
' container and then passes cleanup to the base form.
Imports Extencoes_Solar
Imports Solar.Core.Extencoes
Imports Cadastro.BLL
Imports Cadastro.BLL.ModuloGTIN
Imports Key.EmpresaBLL
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports Solar.Form.Base
Imports View.Cadastros
Imports View.Financeiro
Imports Vendas.BLL
Imports View.Cadastros.FormasDePagamento
Imports View.Cadastros.dados_contato_pessoa

Partial Public Class frmPontodeVendasNaoFiscal
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Dim frmModalGlobal As New Windows.Forms.Form
    Dim frmModalGlobalImput As New Windows.Forms.Form

    Dim ds As New DataSet
    Dim msgLog As String = String.Empty

    ''' <summary>
    ''' Because this table is Shared, every open instance of the form uses the same object, so
    ''' loading it in one window changes what the others read.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    Dim MotivoBloqueio As String = ""

    Dim ListaObssT As New ToolStripComboBox

    Dim filtro As String = String.Empty
    Dim obsSt1 As String = String.Empty
    Dim obsSt2 As String = String.Empty
    Dim obsCoi As String = String.Empty
    Dim dtEmissao As String = String.Empty

    Dim aPessoa As String = String.Empty
    Dim MotivodoCancelamento As String = ""

    Dim msgp1 As String = ""
    Dim msgp2 As String = ""
    Dim dv As New DataView
    Dim dvDOI As New DataView
    Dim dtVendedor As New DataTable
    Dim dtProdutoLista As New DataTable
    Dim dtPessoa As New DataTable
    Dim dtCoi As New DataTable
    Dim dtProduto As New DataTable
    Dim dtCST As New DataTable
    Dim produtoIDEs As New DataTable
    Dim dtProdutoTmp As New DataTable
    Dim dtLocalCliente As New DataTable
    Dim dtProdutoOperacao As New DataTable
    Dim dtParcelarOperacao As New DataTable
    Dim dtEmails As New DataTable
    Dim dtFones As New DataTable
    Dim dtCentroDecustos As New DataTable
    Dim dsDadosDocumento As New DataSet

    Dim seusabarrasComecarpesquisarapartirdeXcaracteres As Integer = 2

    Dim txtPBCICms As Double = 0
    Dim txtQtib As Double = 0
    Dim txtVUnTrib As Double = 0

    Dim qRowSelecionada As Integer = 0


    Dim usarJuros As Integer = 0
    Dim cliPadraoCx_Venda As Integer = 0
    Dim coipadraoPdv As Integer = 0
    Dim optantepelosimplesnacional As Integer = 0
    Dim contaPadraoCX_VENDA As Integer = 0
    Dim cLocal As Integer = 0
    Dim ultimoDoc As Integer = 0
    Dim indexX As Integer = 0

    Dim idCClifor As Integer = 0


    Dim UsarBloqueioDeEstoqueNegativo As Integer = 0
    Dim imprimiritensindividuaisPDV As Byte = 0
    Dim bloquarVisaoClientesBloqueados As Boolean = False
    Dim usarBloqueioEmVendas As Boolean = False

    Dim usarSaldoHistoricodeCaixa As Boolean = False
    Dim movimentarestoquemesmoqueachave440seja0 As Boolean = False



    Dim abertoCX As Boolean = False
    Dim retorno As Boolean = False
    Dim blUsouNumero As Boolean = False


    Dim jaExecuteiele As Boolean = False

    Dim barraspelaReferencia As Boolean = False
    ''' <summary>
    ''' This is the only Boolean field here that starts True, so its behaviour stays on until some
    ''' code clears it.
    ''' </summary>
    Dim iniciarvendaUmaUnidade As Boolean = True

    Dim saltarProximaLinhaseChave486forUM As Boolean = False

    Dim blPesquisando As Boolean = False

    Dim _JaPasseiPorIsso As Boolean = False
    Dim _passeiPorumProcessoDeTroca As Boolean = False

    Dim bloqueioestoqueminimo As Boolean = False

    Dim lixo As New ToolStripComboBox

    ''' <summary>
    ''' These two public fields start at 0 and can be written from outside the form, so a caller can
    ''' assign them after construction.
    ''' </summary>
    Public codigoCaixa As Integer = 0
    Public codigoPDV As Integer = 0

    Dim drag As Boolean = False
    Dim il As Integer = 0
    Dim blJaperguntei As Boolean = False

    ''' <summary>
    ''' InitializeComponent has to run before any other form code touches controls, because the
    ''' designer-built controls do not exist until it has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, so the managed component
            ' container is left alone and only the base cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This call sits in Finally so the base form is still disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
