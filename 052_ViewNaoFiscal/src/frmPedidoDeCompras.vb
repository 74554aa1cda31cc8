' Declares part of the frmPedidoDeCompras form as a partial class, which the compiler merges with
' every other Partial declaration of the same name into one type. The declared members hold state
' only: grid columns and controls, references to other forms, typed data tables, business-layer
' objects, entity objects, and public connection, user and configuration fields. Nothing is
' initialized here, so each reference field starts as Nothing, each Integer as 0 and each Boolean
' as False until assigned. Importing the frmChamaBoleto and frmRecebimento classes, not just their
' namespaces, brings their shared members and nested types into scope without qualification.
Imports ChamaBoleto.BLL.frmChamaBoleto

Imports View.Fiscal.frmRecebimento
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.ComponentModel
Imports CrystalDecisions.Shared

Imports System.Data.SqlClient
Imports System.Threading

Imports Solar.Extencoes


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each column visible to the whole assembly, and WithEvents lets methods of this
    ''' class handle its events through a Handles clause. Assigning a new object to such a field
    ''' unhooks those handlers from the old object and hooks them to the new one.
    ''' </summary>
    Friend WithEvents NClifor1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DocNFe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusNFe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CaminProt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NProt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VDoc1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents optCOI As System.Windows.Forms.RadioButton
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    ''' <summary>
    ''' Typed as a Button despite its prefix, so it can take focus and raise Click, and code must
    ''' use Button members on it.
    ''' </summary>
    Friend WithEvents lblMensagemProdutos2 As System.Windows.Forms.Button
    Friend WithEvents dgvProdutos2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents CProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ref As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents qCOM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vUnCom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vOutro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MI As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' An image column, so its cells show images instead of editable text, unlike every other
    ''' column field here.
    ''' </summary>
    Friend WithEvents deletar As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents CProdX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FEDERAIS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CUSTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LUCRO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CMC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NCM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TServ As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A second set of columns named like CProd through vProd and MI with the suffix 2. It has no
    ''' counterpart for vDesc, vOutro or the columns after MI, so code addressing this set must use
    ''' the suffixed names and cannot expect those values.
    ''' </summary>
    Friend WithEvents CProd2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ref2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NProd2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UN2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents qCOM2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vUnCom2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vProd2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MI2 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Dim at class level declares Private fields. Both start at 0, so reading them before any
    ''' assignment gives the point (0, 0).
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer

    ''' <summary>
    ''' Other forms are declared but never created here. Each stays Nothing until assigned, and
    ''' calling a member on it before then throws NullReferenceException.
    ''' </summary>
    Dim oFormRecebimento As View.Fiscal.frmRecebimento
    Dim oFormChamaBoleto As ChamaBoleto.BLL.frmChamaBoleto
    Dim oFormOBS As frmObservacao
    Dim oFormProduto As VIew.Cadastros.frmConsultaProdutos
    Dim oFormCOI As VIew.Cadastros.frmCOnsultaCOI
    Dim oFormLocal As VIew.Cadastros.frmConsultaLocais
    Dim oFormPessoa As VIew.Cadastros.frmConsultaPessoas
    ''' <summary>
    ''' DataRow has no public constructor, so rowNew can only receive a row built by a DataTable,
    ''' for example through NewRow, and that row keeps the table's schema.
    ''' </summary>
    Dim rowNew As DataRow
    ''' <summary>
    ''' Typed tables of the dtOS dataset. They start as Nothing and need instances before any row is
    ''' added.
    ''' </summary>
    Dim dtCabecalho As dtOS.dtCabecalhoDataTable
    Dim dtEmitente As dtOS.dtEmitenteDataTable
    Dim dtDestinatario As dtOS.dtDestinatarioDataTable
    Dim dtRodape As dtOS.dtRodapeDataTable
    Dim dtParcela As dtOS.dtParcelaDataTable
    Dim dtProdutoXX As dtOS.dtProdutoDataTable

    Dim bloquarVisaoClientesBloqueados As Integer
    ''' <summary>
    ''' Nullable, so having no value (HasValue False) stays distinct from 0. Reading Value while it
    ''' is empty throws InvalidOperationException, so check HasValue or use GetValueOrDefault first.
    ''' </summary>
    Dim manterPadrao As Nullable(Of Integer)
    ''' <summary>
    ''' Starts at 0, which is also the index of a grid's first row, so this default cannot be told
    ''' apart from a real reference to row 0.
    ''' </summary>
    Dim linhaTotalizada As Integer


    ''' <summary>
    ''' Business-layer objects, each Nothing until an instance is assigned.
    ''' </summary>
    Dim _LocalCliente As Cadastro.BLL.ObterLocalClienteBo
    Dim _ObterRelacaoEmailsCliente As Cadastro.BLL.ObterRelacaoEmailsClienteBo
    Dim _ObterRelacaoFonesCliente As Cadastro.BLL.ObterRelacaoTelefonesClienteBo
    Dim _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Dim _IncluirKey_SysBo As Key.BLL.IncluirKey_SysBo
    Dim _AlterarChaveKeySys As Key.BLL.AlterarValorKey_SysBo
    Dim _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Dim _ObterRelacaoCoi As Cadastro.BLL.ObterOperacoesInternasBo
    Dim _DadosChave As Key.BLL.ObterValorChaveConfigBo
    Dim _log As Key.LOG.KeyLog
    Dim _ObterRelacaoCentroDecustos As Cadastro.BLL.ObterRelacaoCentroDeCustosBo
    Dim _AlterarDadosSeletivosPessoaBo As Cadastro.BLL.AlterarDadosSeletivosPessoaBo
    ''' <summary>
    ''' The Global prefix resolves Financeiro from the root namespace, so a nested namespace or type
    ''' with the same name cannot capture these references.
    ''' </summary>
    Dim _ObterClientesVencidosBo As Global.Financeiro.BLL.ObterClientesVencidosBo
    Dim _ObterRelacaoProduto As Cadastro.BLL.ObterRelacaoProdutosBo

    Dim _ObterIDES_ProdutoItemSelecionado As Vendas.BLL.ObterIDES_ProdutoItemSelecionadoBo
    Dim _ModificoStatusUltimoNUmeroDoc As Vendas.BLL.AlterarSituacaoUltimoNumeroUsadoDocBo
    Dim _ObterUltimoDoc As Vendas.BLL.ObterUltimoDocBo
    Dim _VerificoSeEsteNumeroDOc_EstaUSadoBO As Vendas.BLL.VerificoSeEsteNumeroDOC_EstaUSadoBO
    Dim _ExcluirNumeradorUsadoDoc As Vendas.BLL.ExcluirNumeradorUsadoDocBo
    Dim _AdicionarDetalhesVenda As Vendas.BLL.AdicionarDetalhesVendaBo
    Dim _AdicionarES_PRODUTO As Vendas.BLL.AdicionarES_PRODUTOBo
    Dim _Atualizar_AlterarEstoqueProduto As Cadastro.BLL.AlterarEstoqueProdutoBo
    Dim _AtualizarInventarioBo As Cadastro.BLL.AtualizarInventarioBo
    Dim _AdicionarParcela As Vendas.BLL.AdicionarParcelasBo
    Dim _AdicionarAReceberBo As Global.Financeiro.BLL.AdicionarAReceberBo
    Dim _AdicionarCX_CAIXA As Global.Financeiro.BLL.AdicionarCX_CAIXABo
    Dim _AdicionarCX_RECEBIDAS As Global.Financeiro.BLL.AdicionarCX_RECEBIDASBo
    Dim _ExcluirCaixa As Global.Financeiro.BLL.ExcluirCX_CAIXABo
    Dim _ExcluirRecebidas As Global.Financeiro.BLL.ExcluirCX_RecebidasBo
    Dim _ExcluirAReceber As Global.Financeiro.BLL.ExcluirAReceberBo
    Dim _ExcluirParcelasBo As Vendas.BLL.ExcluirParcelasBo
    Dim _AlterarDetalhesVenda As Vendas.BLL.AlterarDetalhesVendaBo
    Dim _Excluir_EX_PRODUTODoc As Vendas.BLL.Excluir_EX_PRODUTODocBo
    Dim _ExcluirDocumento As Vendas.BLL.ExcluirDocumentoBo
    Dim _ObterDadosDocumento As Vendas.BLL.ObterDadosDocumentoBo
    Dim _ObterRelacaoFatura As Vendas.BLL.ObterRelacaoFaturaBo

    ''' <summary>
    ''' Entity objects, each Nothing until assigned.
    ''' </summary>
    Dim _Pessoa As Key.Entidades.Pessoa
    Dim _Funcionario As Key.Entidades.Funcionario
    Dim _Fornecedor As Key.Entidades.Fornecedor
    Dim _Cliente As Key.Entidades.Cliente
    Dim _Produto As Key.Entidades.PRODUTO
    Dim _ES_PRODUTO As Key.Entidades.ES_PRODUTO
    Dim _VENDA As Key.Entidades.VENDA
    Dim _PARCELA As Key.Entidades.PARCELA
    Dim _Areceber As Key.Entidades.AReceber
    Dim _CX_CAIXA As Key.Entidades.CX_CAIXA
    Dim _CX_RECEBIDAS As Key.Entidades.CX_RECEBIDAS

    Dim clienteRamoImobiliario As Boolean

    ''' <summary>
    ''' Public, so the code that creates the form can set these fields directly. codigoPDV starts at
    ''' 0, and the String and object fields below start as Nothing.
    ''' </summary>
    Public codigoPDV As Integer

    Public executavelUninfe As String
    Public _pathApp As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    ''' <summary>
    ''' DataTable is a reference type, so assigning a caller's table here shares that same object,
    ''' and row changes made through either reference are seen by both.
    ''' </summary>
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

    ''' <summary>
    ''' Both flags start as False.
    ''' </summary>
    Dim troqueiProduto As Boolean
    Dim repetindo As Boolean
End Class
