' Holds the state of a Windows Forms form: designer-managed controls, references to helper
' dialogs, typed report tables, business-object instances, entity holders, and public connection,
' user and configuration fields. Only declarations appear here. Every reference-type field is
' therefore Nothing and every Integer is 0 until some code assigns it. Because the class is
' Partial, other Partial declarations of frmOrcamentoDeVendas compile into the same type and share
' these fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles on these fields receive their events, and
    ''' assigning a new object to the field moves those handlers to it automatically. Converti is a
    ''' check-box column, so its cells hold checked or unchecked values.
    ''' </summary>
    Friend WithEvents Converti As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents optCodigo As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label

    ''' <summary>
    ''' Plain Integers that start at 0, so reading them before assignment gives the point (0, 0).
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer
    ''' <summary>
    ''' Nullable, so Nothing means no value has been set, which is different from a real 0. Check
    ''' HasValue, or use GetValueOrDefault, before treating it as a number.
    ''' </summary>
    Private manterPadrao As Integer?

#Region "Variaveis Globais"

#Region "Formularios"
    ' Formularios Globais 
    'Formularios de Recebimento
    Private oFormRecebimento As View.Fiscal.frmRecebimento
    ''' <summary>
    ''' Dim at class level declares Private fields, the same as the Private oFormRecebimento above.
    ''' Each dialog reference stays Nothing until an instance is created and assigned.
    ''' </summary>
    Dim oFormMetroCubico As Solar.Form.Base.frmMetroCubico
    Dim oFormChamaBoleto As ChamaBoleto.BLL.frmChamaBoleto
    Dim oFormOBS As frmObservacao
    Dim oFormProduto As VIew.Cadastros.frmConsultaProdutos
    Dim oFormCOI As VIew.Cadastros.frmCOnsultaCOI
    Dim oFormLocal As VIew.Cadastros.frmConsultaLocais
    Dim oFormPessoa As VIew.Cadastros.frmConsultaPessoas

#End Region

#Region "Filtros"

    ''' <summary>
    ''' Kept as a String and starts as Nothing, so using it in arithmetic needs a conversion, and
    ''' that conversion throws on non-numeric text.
    ''' </summary>
    Dim DIASVALIDADORCA As String

#End Region

#Region "Datasets"

    ''' <summary>
    ''' A DataRow can be added only to the DataTable whose NewRow created it. Adding it to another
    ''' table throws, so ImportRow is needed to copy it elsewhere.
    ''' </summary>
    Private rowNew As DataRow

#End Region

#Region "Validações e Mensagens Padrao"

#End Region

#Region "Configurações Padrão "

    'Variaveis de Chave de Configuração OBTIDAS
    Dim bloquarVisaoClientesBloqueados As Integer
#End Region

#Region "Variaveis de totalização DGV"

    ' Variaveis DO COntrole COMPLETAS

    Private linhaTotalizada As Integer

#End Region

#Region "Listas DOCumento REPORT"

    ''' <summary>
    ''' One typed table per section type declared in dtOS. Each is Nothing until a new instance is
    ''' assigned, so rows cannot be added to it before then.
    ''' </summary>
    Private dtCabecalho As dtOS.dtCabecalhoDataTable
    Private dtEmitente As dtOS.dtEmitenteDataTable
    Private dtDestinatario As dtOS.dtDestinatarioDataTable
    Private dtRodape As dtOS.dtRodapeDataTable
    Private dtParcela As dtOS.dtParcelaDataTable
    Private dtProdutoXX As dtOS.dtProdutoDataTable

#End Region

#Region "Variaveis preguiçosas "

#End Region

#Region "Verdadeiro ou falso "

#End Region

#Region "Variáveis Private Solitárias"

#End Region

#Region "Objetos DataSet"

#End Region

#Region "Objetos DataTable"

#End Region

#Region "Objetos Bo"

    ''' <summary>
    ''' Business objects are only declared here, so each one stays Nothing. Any call made through a
    ''' field before an instance is assigned raises NullReferenceException.
    ''' </summary>
    Private _LocalCliente As Cadastro.BLL.ObterLocalClienteBo
    Private _ObterRelacaoEmailsCliente As Cadastro.BLL.ObterRelacaoEmailsClienteBo
    Private _ObterRelacaoFonesCliente As Cadastro.BLL.ObterRelacaoTelefonesClienteBo
    Private _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo

    Private _IncluirKey_SysBo As Key.BLL.IncluirKey_SysBo
    Private _AlterarChaveKeySys As Key.BLL.AlterarValorKey_SysBo
    Private _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Private _ObterRelacaoCoi As Cadastro.BLL.ObterOperacoesInternasBo
    Private _DadosChave As Key.BLL.ObterValorChaveConfigBo
    Private _log As Key.LOG.KeyLog
    Private _ObterRelacaoCentroDecustos As Cadastro.BLL.ObterRelacaoCentroDeCustosBo
    Private _AlterarDadosSeletivosPessoaBo As Cadastro.BLL.AlterarDadosSeletivosPessoaBo
    Private _ObterClientesVencidosBo As Global.Financeiro.BLL.ObterClientesVencidosBo
    Private _ObterRelacaoProduto As Cadastro.BLL.ObterRelacaoProdutosBo
    Private _ObterIDES_ProdutoItemSelecionado As Vendas.BLL.ObterIDES_ProdutoItemSelecionadoBo

    Private _ModificoStatusUltimoNUmeroDoc As Vendas.BLL.AlterarSituacaoUltimoNumeroUsadoDocBo
    Private _ObterUltimoDoc As Vendas.BLL.ObterUltimoDocBo
    Private _VerificoSeEsteNumeroDOc_EstaUSadoBO As Vendas.BLL.VerificoSeEsteNumeroDOC_EstaUSadoBO
    Private _ExcluirNumeradorUsadoDoc As Vendas.BLL.ExcluirNumeradorUsadoDocBo
    Private _AdicionarDetalhesVenda As Vendas.BLL.AdicionarDetalhesVendaBo
    Private _AdicionarDetalhesTMP_DOS As Vendas.BLL.AdicionarDetalhesTMP_DOSBo
    Private _AdicionarES_PRODUTO As Vendas.BLL.AdicionarES_PRODUTOBo
    Private _Atualizar_AlterarEstoqueProduto As Cadastro.BLL.AlterarEstoqueProdutoBo
    Private _AtualizarInventarioBo As Cadastro.BLL.AtualizarInventarioBo
    Private _AdicionarParcela As Vendas.BLL.AdicionarParcelasBo
    Private _AdicionarAReceberBo As Global.Financeiro.BLL.AdicionarAReceberBo
    Private _AdicionarCX_CAIXA As Global.Financeiro.BLL.AdicionarCX_CAIXABo
    Private _AdicionarCX_RECEBIDAS As Global.Financeiro.BLL.AdicionarCX_RECEBIDASBo
    Private _ExcluirCaixa As Global.Financeiro.BLL.ExcluirCX_CAIXABo
    Private _ExcluirRecebidas As Global.Financeiro.BLL.ExcluirCX_RecebidasBo
    Private _ExcluirAReceber As Global.Financeiro.BLL.ExcluirAReceberBo
    Private _ExcluirParcelasBo As Vendas.BLL.ExcluirParcelasBo
    Private _AlterarDetalhesVenda As Vendas.BLL.AlterarDetalhesVendaBo
    Private _AlterarItemES_PRODUTO As Vendas.BLL.AlterarItemES_PRODUTOBo
    Private _AlterarItemTMP_POS As Vendas.BLL.AlterarItemTMP_POSBo
    Private _AltearTMP_DOS As Vendas.BLL.AltearTMP_DOSBo
    Private _Excluir_EX_PRODUTODoc As Vendas.BLL.Excluir_EX_PRODUTODocBo
    Private _ExcluirDocumento As Vendas.BLL.ExcluirDocumentoBo
    Private _ObterDadosDocumento As Vendas.BLL.ObterDadosDocumentoBo
    Private _ObterRelacaoFatura As Vendas.BLL.ObterRelacaoFaturaBo
    Private _AdicionarProdutosTMP_POS As Vendas.BLL.AdicionarProdutosTMP_POSBo

#End Region

#Region "objetos de dominio para receber dados Bo "

    ''' <summary>
    ''' Entity-typed references from Key.Entidades. Declaring them creates no entity objects.
    ''' </summary>
    Private _TMP_POS As Key.Entidades.TMP_POS
    Private _TMP_DOS As Key.Entidades.TMP_DOS
    Private _Pessoa As Key.Entidades.Pessoa
    Private _Funcionario As Key.Entidades.Funcionario
    Private _Fornecedor As Key.Entidades.Fornecedor
    Private _Cliente As Key.Entidades.Cliente

    Private _Produto As Key.Entidades.PRODUTO
    Private _ES_PRODUTO As Key.Entidades.ES_PRODUTO
    Private _VENDA As Key.Entidades.VENDA
    Private _PARCELA As Key.Entidades.PARCELA
    Private _Areceber As Key.Entidades.AReceber
    Private _CX_CAIXA As Key.Entidades.CX_CAIXA
    Private _CX_RECEBIDAS As Key.Entidades.CX_RECEBIDAS

#End Region

#Region "Dados Pessoa"

#End Region

#Region "Dados Gerais "

    ''' <summary>
    ''' Public fields, so code outside the form can set the paths, connection line, user, company
    ''' data and configuration tables on an instance. All of them start as Nothing and must be set
    ''' before anything reads them.
    ''' </summary>
    Public executavelUninfe As String
    Public _pathApp As String
    Public pastaUninfedaEmpresaSelecionada As String

    Public LinhaConexao As String

    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

#End Region

#End Region

    Private ItemCOnversao As ProdEs

End Class
