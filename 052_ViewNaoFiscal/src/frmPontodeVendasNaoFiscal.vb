' Declares the fields of a partial Windows Forms point-of-sale form: its on-screen controls,
' lookup forms, typed data tables, business-object instances for sales, stock, document numbering
' and receivables, entity holders, and public session fields. Nothing here is initialised, so each
' reference stays Nothing, each number zero and each Boolean False until another part of the class
' assigns it.
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports System.Threading
Imports System.Threading.Thread
Imports Extencoes_Solar
Imports View
Imports Key.Entidades
Imports System.Drawing.Printing
Imports View.Fiscal
Imports Vendas.BLL
Imports ChamaBoleto.BLL
Imports Key.BLL
Imports Cadastro.BLL
Imports Loguin.BLL.LoginBo
Imports Loguin.BLL
Imports Key.LOG
Imports System.Data.SqlClient
Imports Financeiro.BLL
Imports Generic.BLL
Imports VIew.Cadastros

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPontodeVendasNaoFiscal
  Inherits System.Windows.Forms.Form

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' WithEvents fields let any method with a Handles clause on the control receive its events as
  ''' soon as the field is assigned, and stop receiving them when the field is replaced or cleared.
  ''' </summary>
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents btnPesquisar As Solar.Core.SolarUIButton
  Friend WithEvents SolarUIButton1 As Solar.Core.SolarUIButton
  Friend WithEvents btnReceber As Solar.Core.SolarUIButton
  Friend WithEvents btnCancelarItem As Solar.Core.SolarUIButton
  Friend WithEvents btnLimpar As Solar.Core.SolarUIButton
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents Label13 As System.Windows.Forms.Label
  ''' <summary>
  ''' Its Tick event reaches Handles-bound methods only while the timer is enabled.
  ''' </summary>
  Friend WithEvents Timer2 As System.Windows.Forms.Timer
  Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
  Friend WithEvents lblFiscal As System.Windows.Forms.Label
  Friend WithEvents lblFisico As System.Windows.Forms.Label
  Friend WithEvents Label14 As System.Windows.Forms.Label
  Friend WithEvents Label20 As System.Windows.Forms.Label
  Friend WithEvents Label21 As System.Windows.Forms.Label
  Friend WithEvents lblItens As System.Windows.Forms.Label
  Friend WithEvents Label30 As System.Windows.Forms.Label
  Friend WithEvents dtEmis As System.Windows.Forms.DateTimePicker
  Friend WithEvents Label53 As System.Windows.Forms.Label
  ''' <summary>
  ''' A plain ListBox whose items are objects.
  ''' </summary>
  Friend WithEvents lstDados As System.Windows.Forms.ListBox
  Friend WithEvents chpPrint1a1 As System.Windows.Forms.CheckBox
  ''' <summary>
  ''' PrintDialog1 can be given this document so that the chosen printer settings apply to it before
  ''' printing starts.
  ''' </summary>
  Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
  Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog

#Region "Variaveis Globais atuais"
  ''' <summary>
  ''' Class-level Dim fields are Private. These lookup-form references remain Nothing until an
  ''' instance is created.
  ''' </summary>
  Dim oFormContas As VIew.Cadastros.frmConsultaContaGerencial
  Dim oFormProduto As VIew.Cadastros.frmConsultaProdutos
  Dim oFormCOI As VIew.Cadastros.frmCOnsultaCOI
  Dim oFormLocal As VIew.Cadastros.frmConsultaLocais
  Dim oFormPessoa As VIew.Cadastros.frmConsultaPessoas
  Dim oFormRecebimento As View.Fiscal.frmRecebimentoPDV

  ''' <summary>
  ''' Typed tables from the dtOS dataset. Each must be created before rows are added, because
  ''' declaring it creates no table.
  ''' </summary>
  Dim dtCabecalho As dtOS.dtCabecalhoDataTable
  Dim dtEmitente As dtOS.dtEmitenteDataTable
  Dim dtDestinatario As dtOS.dtDestinatarioDataTable
  Dim dtRodape As dtOS.dtRodapeDataTable
  Dim dtParcela As dtOS.dtParcelaDataTable
  Dim dtProdutoXX As dtOS.dtProdutoDataTable

  'converter em pontos de venda


  'variaveis para determinar se a msg foi editada

  'variáveis para impost 1 página
  Dim porcentagemJuros As Double


#End Region
#Region "vendas"

  'BO's
#End Region
  ''' <summary>
  ''' A business-object field declared apart from the region below, with the same empty default as
  ''' the others.
  ''' </summary>
  Dim _ObterIDES_ProdutoItemSelecionado As ObterIDES_ProdutoItemSelecionadoBo

  'variável usada para definição do firstrun no trecho de excluir itens


#Region "Declaraçao de BO's"
  ''' <summary>
  ''' Each business-object field needs its own instance before it is called. Calling a method on one
  ''' still holding Nothing raises NullReferenceException.
  ''' </summary>
  Private _AlterarDetalhesVenda As AlterarDetalhesVendaBo
  Private _ExcluirNumeradorUsadoDoc As ExcluirNumeradorUsadoDocBo
  Private _VerificoSeEsteNumeroDOc_EstaUSadoBO As VerificoSeEsteNumeroDOC_EstaUSadoBO
  Private _ObterRelacaoCentroDecustos As ObterRelacaoCentroDeCustosBo
  Private _ObterRelacaoEmailsCliente As ObterRelacaoEmailsClienteBo
  Private _LocalCliente As ObterLocalClienteBo
  Private _Excluir_EX_PRODUTODoc As Excluir_EX_PRODUTODocBo
  Private _ObterDadosDocumento As ObterDadosDocumentoBo
  Private _ModificoStatusUltimoNUmeroDoc As AlterarSituacaoUltimoNumeroUsadoDocBo
  Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
  Private _log As KeyLog
  Private _ObterRelacaoProdutos_2Bo As ObterRelacaoProdutos_2Bo
  Private _AlterarProduto As AlterarProdutoBo
  Private _ObterRelacaoCoi As ObterOperacoesInternasBo
  ''' <summary>
  ''' This field and the next share a type but are separate references, so assigning one leaves the
  ''' other Nothing.
  ''' </summary>
  Private _AlterarDadosSeletivosPessoaBo As AlterarDadosSeletivosPessoaBo
  Private _AlterardadosPessoaSelecionada As AlterarDadosSeletivosPessoaBo
  ''' <summary>
  ''' The full Financeiro.BLL qualification keeps the type unambiguous among the many imported
  ''' namespaces.
  ''' </summary>
  Private _VerificarSeCaixadoUsuarioEstaAberto As Financeiro.BLL.VerificarSeCaixadoUsuarioEstaAbertoBo
  Private _VerificaCaixasAbertoUsuario As Financeiro.BLL.VerificaCaixasAbertoUsuarioBo
  Private _ObterRelacaoPessoas As ObterRelacaoClientesBo
  Private _IncluirKey_SysBo As IncluirKey_SysBo
  Private _AlterarChaveKeySys As AlterarValorKey_SysBo

  Private _AdicionarCX_CAIXA As Financeiro.BLL.AdicionarCX_CAIXABo

  'bos para o request 00011
  Private _AdicionarDetalhesVenda As AdicionarDetalhesVendaBo
  ''' <summary>
  ''' Objects for recording a sale's stock movement, inventory, installments, receivables and
  ''' received amounts. They are declared together here, but they are separate instances with no
  ''' call order set by these declarations.
  ''' </summary>
  Private _AdicionarES_PRODUTO As AdicionarES_PRODUTOBo
  Private _Atualizar_AlterarEstoqueProduto As AlterarEstoqueProdutoBo
  Private _AtualizarInventarioBo As AtualizarInventarioBo
  Private _AdicionarParcela As AdicionarParcelasBo
  Private _AdicionarAReceberBo As Financeiro.BLL.AdicionarAReceberBo
  Private _AdicionarCX_RECEBIDAS As Financeiro.BLL.AdicionarCX_RECEBIDASBo
  Private _ExcluirDocumento As ExcluirDocumentoBo
  Private _AdicionarCartaDeCorrecao As AdicionarCartaDeCorrecaoBo
#End Region


#Region "Declaraçao de entidades"
  ''' <summary>
  ''' Entity holders that begin as Nothing. Code must assign one before reading its members.
  ''' </summary>
  Private _produto As PRODUTO
  Private _Pessoa As Pessoa
  Private _Funcionario As Funcionario
  Private _Fornecedor As Fornecedor
  Private _Cliente As Cliente
  Private _CX_CAIXA As CX_CAIXA
  Private _VENDA As VENDA

  Private _ES_PRODUTO As ES_PRODUTO

  Private _PARCELA As PARCELA
  Private _CX_RECEBIDAS As CX_RECEBIDAS
  Private _AReceber As AReceber
#End Region
  ''' <summary>
  ''' Same empty default as the business objects above.
  ''' </summary>
  Private _ObterUltimoDoc As ObterUltimoDocBo
  ''flags para excluir pendencias financeiras
  Private _ExcluirAReceber As Financeiro.BLL.ExcluirAReceberBo
  ''' <summary>
  ''' Removal objects for receivables, received entries and cash records, kept as separate fields
  ''' from the add objects above.
  ''' </summary>
  Private _ExcluirRecebidas As Financeiro.BLL.ExcluirCX_RecebidasBo
  Private _ExcluirCaixa As Financeiro.BLL.ExcluirCX_CAIXABo

  Private _ExcluirParcelasBo As ExcluirParcelasBo
  Private _ObterRelacaoFonesCliente As ObterRelacaoTelefonesClienteBo


#Region "Declaraçao de Variáveis de responsabilidade da tela principal"


  ''' <summary>
  ''' Public fields are writable from outside the form, so a caller can set session values before
  ''' the form is shown. This Boolean starts False.
  ''' </summary>
  Public uninfeJaAberto As Boolean
  Public executavelUninfe As String
  Public _pathApp As String
  ''' <summary>
  ''' Stays Nothing until assigned, so string operations on it before then fail.
  ''' </summary>
  Public LinhaConexao As String
  Public pastaUninfedaEmpresaSelecionada As String
  Public usuario As Loguin.Entidades.Key_Usuario
  Public DadosEmpresaLogada As Key_Empresa
  ''' <summary>
  ''' Holds permission rows as a DataTable. Until it is assigned, reading Rows throws.
  ''' </summary>
  Public permissaoUsuario As DataTable
  'Inserção de Venda Varejista
  Public dtConfigGeral As DataTable
  'Inserção de Melhoria
  Public deolhonoimposto As String
#End Region

#Region "Declaraçao de Variáveis de arrasta o formulario"


  ''' <summary>
  ''' Together with mousey, these store a pointer position as Integers, zero until the first
  ''' assignment.
  ''' </summary>
  Private mousex As Integer
  Private mousey As Integer
#End Region

End Class
