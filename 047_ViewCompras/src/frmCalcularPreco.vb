' Declares, for this part of the partial form class frmCalcularPreco, the grid columns bound with
' WithEvents and the form-level fields that its other methods share. No method is defined here, so
' these fields carry state from one handler or call to the next. The Public fields can be assigned
' by any code that holds an instance of the form.
Imports Solar.Core.Utils
Imports System
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.data
Imports System.data.DataTable
Imports System.Threading
Imports System.Windows.Forms
Imports Core = Solar.Core
Imports Loguin.Entidades
Imports Key.Entidades
Imports Key.BLL

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCalcularPreco
    Inherits System.Windows.Forms.Form

    'Componente de designer requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class handle a column's events through Handles clauses. Each
    ''' column is Nothing until it is assigned, so reading its properties before that raises a
    ''' NullReferenceException.
    ''' </summary>
    Friend WithEvents AIPI As DataGridViewTextBoxColumn
    Friend WithEvents CMC As DataGridViewTextBoxColumn
    Friend WithEvents AFx As DataGridViewTextBoxColumn
    Friend WithEvents AComis As DataGridViewTextBoxColumn
    Friend WithEvents AFrete As DataGridViewTextBoxColumn
    Friend WithEvents ASTrib As DataGridViewTextBoxColumn
    Friend WithEvents VFrete2 As DataGridViewTextBoxColumn
    Friend WithEvents VICMSST2 As DataGridViewTextBoxColumn
    Friend WithEvents AOutro As DataGridViewTextBoxColumn
    Friend WithEvents ART As DataGridViewTextBoxColumn
    Friend WithEvents AICMSC As DataGridViewTextBoxColumn
    Friend WithEvents AICMSD As DataGridViewTextBoxColumn
    Friend WithEvents AVPromo As DataGridViewTextBoxColumn
    Friend WithEvents AVMinimo As DataGridViewTextBoxColumn
    Friend WithEvents AVVista As DataGridViewTextBoxColumn
    Friend WithEvents AVenda As DataGridViewTextBoxColumn
    Friend WithEvents AIF As DataGridViewTextBoxColumn
    Friend WithEvents VPromo As DataGridViewTextBoxColumn
    Friend WithEvents VMinimo As DataGridViewTextBoxColumn
    Friend WithEvents VVista As DataGridViewTextBoxColumn
    Friend WithEvents Venda As DataGridViewTextBoxColumn
    Friend WithEvents AST As DataGridViewTextBoxColumn
    Friend WithEvents NCM As DataGridViewTextBoxColumn
    ''' <summary>
    ''' This is the only button column declared here. It draws a button in each row, and clicks on
    ''' that button are raised as cell events of the DataGridView, not as events of the column.
    ''' </summary>
    Friend WithEvents tirar As DataGridViewButtonColumn
    Friend WithEvents Original As DataGridViewTextBoxColumn
    Friend WithEvents CSTPIS As DataGridViewTextBoxColumn
    Friend WithEvents BCICMS_INT As DataGridViewTextBoxColumn
    Friend WithEvents BCICMS_EXT As DataGridViewTextBoxColumn
    Friend WithEvents CST As DataGridViewTextBoxColumn
    Friend WithEvents Doc As DataGridViewTextBoxColumn
    Friend WithEvents id As DataGridViewTextBoxColumn
    Friend WithEvents Quant As DataGridViewTextBoxColumn
    Friend WithEvents ADesc As DataGridViewTextBoxColumn

    'Variáveis globais
    Public txtAgrup As String
    ''' <summary>
    ''' At class level Dim means Private in Visual Basic. These entity and business-object
    ''' references are therefore visible only inside frmCalcularPreco, across all of its partial
    ''' files.
    ''' </summary>
    Dim _Pessoa As Key.Entidades.Pessoa
    Dim _Cliente As Key.Entidades.Cliente
    Dim _Funcionario As Key.Entidades.Funcionario
    Dim _Fornecedor As Key.Entidades.Fornecedor
    Dim _ES_PRODUTO As Key.Entidades.ES_PRODUTO
    Dim _TMP_POS As Key.Entidades.TMP_POS
    Dim _TMP_DOS As Key.Entidades.TMP_DOS
    Dim _sVenda As Key.Entidades.VENDA
    Dim _Entrada As Key.Entidades.Entrada
    Dim _log As Key.LOG.KeyLog
    Dim _AlterarDetalhesEntrada As Global.Compras.BLL.AlterarDetalhesEntradaBo
    Dim _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Dim _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Dim _ObterRelacaoGrupoSubGrupoSecao As Cadastro.BLL.ObterRelacaoGrupoSubGrupoSecaoBo
    Dim _IncluirKey_SysBo As Key.BLL.IncluirKey_SysBo
    Dim _ObterRelacaoProdutosEntradas As Global.Compras.BLL.ObterRelacaoProdutosEntradasBo
    Dim _ObterEntradas As Global.Compras.BLL.ObterRelacaoComprasBo
    Dim _AlterarProduto As Cadastro.BLL.AlterarProdutoBo
    Dim _AlterarItemES_PRODUTO As Vendas.BLL.AlterarItemES_PRODUTOBo
    Dim _AlterarItemTMP_POS As Vendas.BLL.AlterarItemTMP_POSBo
    Dim _AlterarDetalhesVenda As Vendas.BLL.AlterarDetalhesVendaBo
    Dim _AlterarTMP_POS As Vendas.BLL.AlterarItemTMP_POSBo
    Dim _AlterarTMP_DOS As Vendas.BLL.AltearTMP_DOSBo
    Dim _produto As Key.Entidades.PRODUTO
    ''' <summary>
    ''' Integer fields start at 0, so until they are set these coordinates read as the origin.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' rowNew and dv are shared across methods, so a value left here by one call stays visible to
    ''' later calls until it is overwritten.
    ''' </summary>
    Dim rowNew As DataRow
    Dim dv As DataView


    'DADOS
    Dim bc5295FE As Double
    ''' <summary>
    ''' This starts at 0 until it is assigned.
    ''' </summary>
    Dim formuladePreco As Integer
    'FIM

    'GLOBAIS
    Dim msgLog As String
    Dim cstPisCofins As String
    'FIM

    'Novas globais
    Public executavelUninfe As String
    ''' <summary>
    ''' String fields start as Nothing rather than as a string value, so callers that need them must
    ''' assign them first.
    ''' </summary>
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public usuario As Loguin.Entidades.Key_Usuario
    ''' <summary>
    ''' This table stays Nothing until it is assigned, so reading its rows first raises an
    ''' exception.
    ''' </summary>
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    Dim oFormProduto As VIew.Cadastros.frmConsultaProdutos

    ''' <summary>
    ''' This Integer reads 0 until a caller sets it.
    ''' </summary>
    Public idCliforPadrao As Integer
    Public contaPadraoCX_VENDA As String
    Public nomePessoaPadrao As String
    Public oClifor As Integer

End Class
