' Declares the state of the order form class, which derives from the Windows Forms Form type. The
' fields fall into groups: DataGridView column references, references to helper forms, typed
' report DataTables, business-object instances, and entity objects that each hold one record.
' Public fields carry the logged-in user, company, connection and configuration data. No field
' here is given a value when it is declared, so reference fields start as Nothing and numeric
' fields start at 0.
Imports View.Fiscal
Imports VIew.Cadastros
Imports Key.BLL
Imports Key.LOG
Imports Cadastro.BLL
Imports Vendas.BLL
Imports Key.Entidades
Imports RPT.Vendas.Generic
Imports Solar.Core
Imports Solar.Form.Base
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed as IContainer so that components added in the designer can be kept together in one
    ''' container.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods of this class attach to these columns' events with Handles clauses.
    ''' Friend makes the columns reachable from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents VServS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SituacaoS As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CCLiforS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NCliforS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents DEmis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CClifor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NClifor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obs As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObsTrib As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CaminProt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents upload As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewImageColumn3 As System.Windows.Forms.DataGridViewImageColumn


#Region "Form Base"


    ''' <summary>
    ''' Private Integer fields that start at 0. Neither field is read or written in these
    ''' declarations.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer

#End Region
    ''' <summary>
    ''' A class-level Dim declares a Private field, so these helper-form references are visible only
    ''' inside this class. Each one stays Nothing until an instance is assigned to it.
    ''' </summary>
    Dim oFormRecebimento As frmRecebimento
    Dim oFormChamaBoleto As ChamaBoleto.BLL.frmChamaBoleto
    Dim oFormOBS As frmObservacao

    Dim oFrmTecnicoOS As frmTecnicosOS

    Dim oFormMetroCubico As frmMetroCubico
    Dim oFormProduto As frmConsultaProdutos
    Dim oFormCOI As frmCOnsultaCOI
    Dim oFormLocal As frmConsultaLocais
    ''' <summary>
    ''' The namespace is written out in full even though it is also imported.
    ''' </summary>
    Dim oFormPessoa As VIew.Cadastros.frmConsultaPessoas
    ''' <summary>
    ''' The field has the same name as its type, and Visual Basic names are case-insensitive. Inside
    ''' this class the bare name therefore means the field, and the type has to be named through its
    ''' namespace-qualified form.
    ''' </summary>
    Dim frmconsultaveiculoscliente As VIew.Cadastros.frmconsultaveiculoscliente


    ''' <summary>
    ''' Typed DataTables taken from the dsRVendas dataset.
    ''' </summary>
    Dim dtEmpresa As RPT.Vendas.Generic.dsRVendas.dtEmpresaDataTable
    Dim dtParametros As RPT.Vendas.Generic.dsRVendas.dtParametrosDataTable
    Dim dtServicosTecnico As RPT.Vendas.Generic.dsRVendas.dtServicosTecnicoDataTable


    ''' <summary>
    ''' These fields are Public, so any code holding a reference to the form can read or overwrite
    ''' them. String fields start as Nothing, not as an empty string.
    ''' </summary>
    Public executavelUninfe As String
    Public _pathApp As String

    Public pastaUninfedaEmpresaSelecionada As String

    Public LinhaConexao As String

    ''' <summary>
    ''' The user, the company and the two DataTables are reference fields and stay Nothing until
    ''' something assigns them.
    ''' </summary>
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

    Dim rowNew As DataRow








    ''' <summary>
    ''' Being nullable, this field starts with HasValue False, which is a separate state from
    ''' holding 0.
    ''' </summary>
    Dim manterPadrao As Nullable(Of Integer)




#Region "Variáveis Globais"

    ''' <summary>
    ''' Both Integer fields start at 0.
    ''' </summary>
    Dim bloquarVisaoClientesBloqueados As Integer


    Dim linhaTotalizada As Integer

    'Variáveis


    '_____________________________________________________________________
    'Instâncias de Procedimentos Stored 
    Dim _ExcluirServicosTecnico As ExcluirServicosTecnicoBo
    ''' <summary>
    ''' Each field holds one business-object instance and starts as Nothing.
    ''' </summary>
    Dim _ADicionaServicosTecnoco As AdicionarTecnico_ServicoBo
    Dim _AlteraServiçosTecnico As AlterarTecnico_ServicoBo
    Dim _AlterarItemTMP_POS As AlterarItemTMP_POSBo
    Dim _AltearTMP_DOS As AltearTMP_DOSBo
    Dim _LocalCliente As ObterLocalClienteBo
    Dim _ObterRelacaoEmailsCliente As ObterRelacaoEmailsClienteBo
    Dim _ObterRelacaoFonesCliente As ObterRelacaoTelefonesClienteBo
    Dim _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Dim _IncluirKey_SysBo As IncluirKey_SysBo
    Dim _AlterarChaveKeySys As AlterarValorKey_SysBo
    Dim _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo

    Dim _ObterRelacaoCoi As ObterOperacoesInternasBo
    Dim _DadosChave As ObterValorChaveConfigBo

    Dim _log As KeyLog
    Dim _ObterRelacaoCentroDecustos As ObterRelacaoCentroDeCustosBo
    Dim _AlterarDadosSeletivosPessoaBo As AlterarDadosSeletivosPessoaBo
    ''' <summary>
    ''' The Global prefix makes the Financeiro namespace resolve from the root. A Financeiro name
    ''' nested inside an imported namespace therefore cannot take its place.
    ''' </summary>
    Dim _ObterClientesVencidosBo As Global.Financeiro.BLL.ObterClientesVencidosBo

    Dim _ObterRelacaoProduto As ObterRelacaoProdutosBo
    Dim _ObterIDES_ProdutoItemSelecionado As ObterIDES_ProdutoItemSelecionadoBo
    Dim _ModificoStatusUltimoNUmeroDoc As AlterarSituacaoUltimoNumeroUsadoDocBo
    'Instancia de Objetos
    Dim _ObterUltimoDoc As ObterUltimoDocBo
    Dim _VerificoSeEsteNumeroDOc_EstaUSadoBO As VerificoSeEsteNumeroDOC_EstaUSadoBO
    Dim _ExcluirNumeradorUsadoDoc As ExcluirNumeradorUsadoDocBo
    Dim _AdicionarDetalhesVenda As AdicionarDetalhesVendaBo
    Dim _AdicionarDetalhesTMP_DOS As AdicionarDetalhesTMP_DOSBo
    Dim _AdicionarProdutosTMP_POS As AdicionarProdutosTMP_POSBo
    Dim _AdicionarES_PRODUTO As AdicionarES_PRODUTOBo
    Dim _Atualizar_AlterarEstoqueProduto As AlterarEstoqueProdutoBo
    Dim _AtualizarInventarioBo As AtualizarInventarioBo
    Dim _AdicionarParcela As AdicionarParcelasBo
    Dim _AdicionarAReceberBo As Global.Financeiro.BLL.AdicionarAReceberBo
    Dim _AdicionarCX_CAIXA As Global.Financeiro.BLL.AdicionarCX_CAIXABo
    Dim _AdicionarCX_RECEBIDAS As Global.Financeiro.BLL.AdicionarCX_RECEBIDASBo
    Dim _ExcluirCaixa As Global.Financeiro.BLL.ExcluirCX_CAIXABo
    Dim _ExcluirRecebidas As Global.Financeiro.BLL.ExcluirCX_RecebidasBo

    Dim _Excluir_TMP_POS_Bo As Excluir_TMP_POS_Bo

    Dim _ExcluirAReceber As Global.Financeiro.BLL.ExcluirAReceberBo
    Dim _ExcluirParcelasBo As ExcluirParcelasBo
    Dim _AlterarDetalhesVenda As AlterarDetalhesVendaBo
    Dim _AlterarItemES_PRODUTO As AlterarItemES_PRODUTOBo
    Dim _Excluir_EX_PRODUTODoc As Excluir_EX_PRODUTODocBo
    Dim _ExcluirDocumento As ExcluirDocumentoBo
    Dim _ObterDadosDocumento As ObterDadosDocumentoBo
    Dim _ObterRelacaoFatura As ObterRelacaoFaturaBo

    Dim _ObterRelacaoTMP_DOSBo As ObterRelacaoTMP_DOSBo

    Dim _ObterRelacaoProdutosDocumentoOSABo As ObterRelacaoProdutosDocumentoOSABo

    Dim _ObterServicos_Tecnico As ObterServicos_TecnicoBo
    Dim _ObterRelacaoProdutosVeiculosCliente As ObterRelacaoProdutosVeiculosClientesBo
    Dim _ObterRelacaoContasRecebidas As Global.Financeiro.BLL.ObterrelacaoContasRecebidasBo
    Dim _VeiculosCliente As ObterVeiculosClienteBo
    'Instancia de Objetos
    Dim dtCabecalho As dtOS.dtCabecalhoDataTable
    Dim dtEmitente As dtOS.dtEmitenteDataTable
    Dim dtDestinatario As dtOS.dtDestinatarioDataTable
    Dim dtRodape As dtOS.dtRodapeDataTable
    Dim dtParcela As dtOS.dtParcelaDataTable
    Dim dtProdutoXX As dtOS.dtProdutoDataTable


    ''' <summary>
    ''' Entity objects that each hold a single record. They start as Nothing.
    ''' </summary>
    Dim _Pessoa As Pessoa
    Dim _Funcionario As Funcionario
    Dim _Fornecedor As Fornecedor
    Dim _Cliente As Cliente
    Dim _Produto As PRODUTO
    Dim _ES_PRODUTO As ES_PRODUTO
    Dim _TMP_POS As TMP_POS
    Dim _TMP_DOS As TMP_DOS
    Dim _VENDA As VENDA
    Dim _PARCELA As PARCELA
    Dim _Areceber As AReceber
    Dim _CX_CAIXA As CX_CAIXA
    Dim _CX_RECEBIDAS As CX_RECEBIDAS
    Dim _Local As CLI_LOCAL
    Dim _Veiculo As CLI_VEIC


    'variáveis de controle
    'Booloean



#End Region

#Region "Métodos"

    ''' <summary>
    ''' A Nullable(Of Boolean) has three states: Nothing, True and False. When a Visual Basic If
    ''' tests one that is Nothing, the condition counts as false, the same as False.
    ''' </summary>
    Dim FODENDOGRID As Nullable(Of Boolean)
    Dim FODENDOGRID_POSA As Nullable(Of Boolean)

    ''' <summary>
    ''' Typed as Object, so it can hold any value. Its members can only be reached through a cast or
    ''' through late binding.
    ''' </summary>
    Private _cusuario As Object

#Region "NovaOS"

    ''' <summary>
    ''' Both fields start as Nothing. CGC is typed Object, so any value can be stored in it.
    ''' </summary>
    Dim ItemCOnversao As ProdEs
    Dim CGC As Object

#End Region
#End Region


End Class
