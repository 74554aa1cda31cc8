' Declares the state of a Windows Forms sales order form as one part of a partial class, and other
' parts with the same class name merge into this one type. The WithEvents fields are the columns
' of two product grids and of a grid of documents with status and transmit buttons. The private
' fields hold mouse offsets, one reference per child lookup form, typed report tables,
' business-object instances and entity instances. The public fields at the end carry connection,
' user, company, permission and configuration data that other code assigns directly. No member is
' initialized here, so every reference starts as Nothing and every number as zero.
Imports Solar
Imports Vendas.BLL
Imports Key.BLL
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Key.LOG
Imports Key.Entidades
Imports Loguin.Entidades
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports EmailUnidanfe.BLL
Imports Wait.BLL
Imports System.Data.SqlClient
Imports System.Threading
Imports GENERIC.BLL

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed as the System.ComponentModel container interface and left as Nothing by this
    ''' declaration.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared as a Button despite its prefix, so code using it gets Button members and Click
    ''' events, not Label behaviour.
    ''' </summary>
    Friend WithEvents lblMensagemProdutos2 As System.Windows.Forms.Button
    ''' <summary>
    ''' The second product grid's column set below has no discount, other-value or delete columns,
    ''' unlike the first grid's set, so code copying rows between the grids cannot assume matching
    ''' columns.
    ''' </summary>
    Friend WithEvents dgvProdutos2 As System.Windows.Forms.DataGridView
    Friend WithEvents CProd2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ref2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NProd2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UN2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents qCOM2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vUnCom2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vProd2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MI2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    ''' <summary>
    ''' Columns of the first product grid. WithEvents lets handler methods attach with Handles
    ''' clauses, and assigning a new object to one of these fields moves those handlers to the new
    ''' object.
    ''' </summary>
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
    ''' An image column, so its cells show an image rather than editable text, and clicks on it
    ''' arrive through the owning grid's cell events.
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
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Image column for the document grid, declared next to the two button columns and the text
    ''' columns that follow it.
    ''' </summary>
    Friend WithEvents StatusNFeIMG As System.Windows.Forms.DataGridViewImageColumn
    ''' <summary>
    ''' Button columns raise no click event of their own. A press arrives through the owning
    ''' DataGridView's CellContentClick event, which reports the column and row index for the
    ''' handler to check.
    ''' </summary>
    Friend WithEvents Transmitir As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents VerSituacao As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Doc1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CClifor1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NClifor1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DocNFe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusNFe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CaminProt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NProt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VDoc1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents upload As System.Windows.Forms.DataGridViewImageColumn

    'Inicio Movendo Formulário
    Private mousex As Integer
    ''' <summary>
    ''' Both offsets start at 0 and hold only whatever was last assigned, so they must be set before
    ''' any move uses them.
    ''' </summary>
    Private mousey As Integer
    'Fim Movendo Formulário

    'Início ChildForms
    ''' <summary>
    ''' Each child form has one field, so opening a new instance replaces the reference and the
    ''' earlier instance is no longer reachable from here.
    ''' </summary>
    Private oFormRecebimento As View.Fiscal.frmRecebimento
    Private oFormChamaBoleto As ChamaBoleto.BLL.frmChamaBoleto
    Private oFormOBS As frmObservacao
    Private oFormProduto As VIew.Cadastros.frmConsultaProdutos
    Private oFormCOI As VIew.Cadastros.frmCOnsultaCOI
    Private oFormLocal As VIew.Cadastros.frmConsultaLocais
    Private oFormPessoa As VIew.Cadastros.frmConsultaPessoas

    ''' <summary>
    ''' This lookup form comes from the Solar namespace, unlike the View namespaces of the other
    ''' child forms.
    ''' </summary>
    Private oFormMetroCubico As Solar.Form.Base.frmMetroCubico
    'Fim ChildForms
    ''' <summary>
    ''' A row created with NewRow stays detached from its table until it is added to Rows.
    ''' </summary>
    Private rowNew As DataRow
    ''' <summary>
    ''' Dim at class level makes these fields Private. Each is a typed table from the dtOS dataset
    ''' and stays Nothing until a new instance is assigned.
    ''' </summary>
    Dim dtCabecalho As dtOS.dtCabecalhoDataTable
    Dim dtEmitente As dtOS.dtEmitenteDataTable
    Dim dtDestinatario As dtOS.dtDestinatarioDataTable
    Dim dtRodape As dtOS.dtRodapeDataTable
    Dim dtParcela As dtOS.dtParcelaDataTable
    Dim dtProdutoXX As dtOS.dtProdutoDataTable
    ''' <summary>
    ''' A plain Integer, so it starts at 0 and cannot tell "never set" apart from a stored 0.
    ''' </summary>
    Private bloquarVisaoClientesBloqueados As Integer
    ''' <summary>
    ''' Nullable, so HasValue separates Nothing from 0. Comparing Nothing with = yields Nothing, not
    ''' True or False, and an If on that result takes the False branch.
    ''' </summary>
    Private manterPadrao As Integer?
    '##############################################################
    '############# ATENÇÃO ATENÇÃO ATENÇÃO #########################
    '#### ESTA CLASSE PODE SER USADA TAMBEM POR OUTRAS FILIAIS ####
    '#### POR ISSO, sempre que alterar que ter certeza qe não ####
    '#### tem nada na Filial que possa precisar dos recursos  ####
    '#### que você esta alterando/criando.                    ####
    '##############################################################
    Private linhaTotalizada As Integer

    'Inicio da Adição Chaves de Configuração
    '(0 = SIM)
    '(1 = NÃO)


    'Não tem chave sera feito calculo na ultima linha

    Public LinhaConexao As String

    'variável de multipla escolha

    'INICIO CHAMADA DE CLASSE
    Private _LocalCliente As ObterLocalClienteBo
    ''' <summary>
    ''' Business-object references, each Nothing until constructed. Calling a member before
    ''' assignment raises NullReferenceException.
    ''' </summary>
    Private _ObterRelacaoEmailsCliente As ObterRelacaoEmailsClienteBo
    Private _ObterRelacaoFonesCliente As ObterRelacaoTelefonesClienteBo
    Private _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Private _IncluirKey_SysBo As IncluirKey_SysBo
    Private _AlterarChaveKeySys As AlterarValorKey_SysBo
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Private _ObterRelacaoCoi As ObterOperacoesInternasBo
    Private _DadosChave As ObterValorChaveConfigBo
    Private _log As KeyLog
    Private _ObterRelacaoCentroDecustos As ObterRelacaoCentroDeCustosBo
    Private _AlterarDadosSeletivosPessoaBo As AlterarDadosSeletivosPessoaBo
    Private _ObterClientesVencidosBo As ObterClientesVencidosBo

    ''' <summary>
    ''' More business-object references for product, stock, document numbering and sales detail
    ''' work, with the same Nothing-until-assigned rule.
    ''' </summary>
    Private _ObterRelacaoProduto As ObterRelacaoProdutosBo
    Private _ObterIDES_ProdutoItemSelecionado As ObterIDES_ProdutoItemSelecionadoBo
    Private _ModificoStatusUltimoNUmeroDoc As AlterarSituacaoUltimoNumeroUsadoDocBo
    Private _ObterUltimoDoc As ObterUltimoDocBo
    Private _VerificoSeEsteNumeroDOc_EstaUSadoBO As VerificoSeEsteNumeroDOC_EstaUSadoBO

    Private _ExcluirNumeradorUsadoDoc As ExcluirNumeradorUsadoDocBo
    Private _AdicionarDetalhesVenda As AdicionarDetalhesVendaBo
    Private _AdicionarES_PRODUTO As AdicionarES_PRODUTOBo
    Private _Atualizar_AlterarEstoqueProduto As AlterarEstoqueProdutoBo

    ''' <summary>
    ''' Inventory, installment, receivable and cash business objects. Each add type here is declared
    ''' next to its matching delete type.
    ''' </summary>
    Private _AtualizarInventarioBo As AtualizarInventarioBo
    Private _AdicionarParcela As AdicionarParcelasBo
    Private _AdicionarAReceberBo As AdicionarAReceberBo
    Private _AdicionarCX_CAIXA As AdicionarCX_CAIXABo
    Private _AdicionarCX_RECEBIDAS As AdicionarCX_RECEBIDASBo
    Private _ExcluirCaixa As ExcluirCX_CAIXABo
    Private _ExcluirRecebidas As ExcluirCX_RecebidasBo
    Private _ExcluirAReceber As ExcluirAReceberBo

    Private _ExcluirParcelasBo As ExcluirParcelasBo
    Private _AlterarDetalhesVenda As AlterarDetalhesVendaBo
    Private _Excluir_EX_PRODUTODoc As Excluir_EX_PRODUTODocBo
    Private _ExcluirDocumento As ExcluirDocumentoBo
    Private _ObterDadosDocumento As ObterDadosDocumentoBo
    Private _ObterRelacaoFatura As ObterRelacaoFaturaBo
    Private _ObterRelacaoContasRecebidas As ObterrelacaoContasRecebidasBo

    ''' <summary>
    ''' Entity instances shared across the form's methods. Whatever a method leaves in one of them
    ''' is still there when the next method reads it.
    ''' </summary>
    Private _Pessoa As Pessoa
    Private _Funcionario As Funcionario
    Private _Fornecedor As Fornecedor
    Private _Cliente As Cliente
    Private _Produto As PRODUTO
    Private _ES_PRODUTO As ES_PRODUTO
    Private _VENDA As VENDA
    Private _PARCELA As PARCELA
    Private _Areceber As AReceber
    Private _CX_CAIXA As CX_CAIXA
    Private _CX_RECEBIDAS As CX_RECEBIDAS
    'FIM CHAMADA DE CLASSE
    Private clienteRamoImobiliario As Boolean

    ''' <summary>
    ''' Public fields with no property wrapper, so any code holding the form can overwrite them at
    ''' any time and nothing here checks the values.
    ''' </summary>
    Public executavelUninfe As String
    Public _pathApp As String
    Public pastaUninfedaEmpresaSelecionada As String
    ''' <summary>
    ''' Session objects typed by the Key.Entidades and Loguin.Entidades imports. They are Nothing
    ''' until assigned, so member access before assignment throws.
    ''' </summary>
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    ''' <summary>
    ''' Plain DataTables with no schema declared here, so column names used against them are checked
    ''' only at run time.
    ''' </summary>
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

End Class
