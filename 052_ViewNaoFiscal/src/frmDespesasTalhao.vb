' Declares the fields of a Windows Forms form class, covering the controls of a rain section and
' the references the form keeps to other forms, typed data tables, business objects, entity
' objects and configuration values. No methods are shown, and every Dim field here is private with
' no initializer. Object fields therefore start as Nothing, numeric fields start at 0 and nullable
' fields start with no value. The Public fields at the end are the only members that code outside
' the class can assign directly.
#Region "Imports"

Imports VIew.Cadastros
Imports VIew.Cadastros.frmConsultaProdutos
Imports Key.Entidades
Imports Key.Entidades.Conexao
Imports Financeiro.BLL
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.LOG
Imports Vendas.BLL
Imports Financeiro
Imports View.Fiscal
Imports Key.Entidades.Rotinas
Imports Solar
Imports ChamaBoleto.BLL
Imports RPT.Vendas.Generic.dsRVendas
Imports Funcoes.Utilidades
Imports GENERIC.BLL
Imports RPT.Vendas.Generic
Imports Key.EmpresaBLL
Imports Loguin.BLL
Imports CrystalDecisions.ReportSource

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDespesasTalhao
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Despite its lbl prefix, this control is declared as a Button, so it takes focus and raises
    ''' Click like any other button.
    ''' </summary>
    Friend WithEvents lblMensagemChuva As System.Windows.Forms.Button
    Friend WithEvents dgvChuva As System.Windows.Forms.DataGridView
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' The total uses the Solar library's own text box type rather than the standard TextBox.
    ''' </summary>
    Friend WithEvents txtTotalChuva As Solar.Core.SolarTextBox_
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' Chart comes from the System.Windows.Forms.DataVisualization.Charting library.
    ''' </summary>
    Friend WithEvents Chart4 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' These columns belong to the rain grid; each one is a separate field, so code can refer to it
    ''' directly rather than looking it up by name in the grid's column collection.
    ''' </summary>
    Friend WithEvents ID_Chuva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dia_Chuva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantidade_Chuva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FAZENDA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Talhao_Chuva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_TALHAO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_FAZENDA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RESPONSAVEL As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' An image column shows a picture in each cell instead of text; clicks on its cells are raised
    ''' by the owning DataGridView, not by the column.
    ''' </summary>
    Friend WithEvents apagarchuva As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Obs_chuva As System.Windows.Forms.DataGridViewTextBoxColumn

#Region " Desgner Move with Mouse "


    ''' <summary>
    ''' This pair holds X and Y coordinates as plain integers, both 0 until something assigns them.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
#End Region

#Region "Form Modal Global da Tela"


    ''' <summary>
    ''' Each field can hold at most one instance of its form at a time and is Nothing until one is
    ''' created.
    ''' </summary>
    Dim oFormRecebimento As frmRecebimento
    Dim oFormChamaBoleto As frmChamaBoleto
    Dim oFormOBS As frmObservacao
    Dim oFrmTecnicoOS As frmTecnicosOS
    Dim oFormProduto As frmConsultaProdutos
    Dim oFormCOI As frmCOnsultaCOI
    Dim oFormLocal As frmConsultaLocais
    Dim oFormPessoa As frmConsultaPessoas
    ''' <summary>
    ''' The field has the same name as its type, so the type is written with its namespace to keep
    ''' the declaration unambiguous.
    ''' </summary>
    Dim frmconsultaveiculoscliente As VIew.Cadastros.frmconsultaveiculoscliente
#End Region

#Region "Entidades"

    ''' <summary>
    ''' Typed DataTables stay Nothing until they are created or filled.
    ''' </summary>
    Dim dtEmpresa As dtEmpresaDataTable
    Dim dtParametros As dtParametrosDataTable
    Dim dtServicosTecnico As dtServicosTecnicoDataTable

#End Region
#Region " Declaração de Variaveis "

    Dim rowNew As DataRow
    Dim bloquarVisaoClientesBloqueados As Integer
    Dim linhaTotalizada As Integer
    ''' <summary>
    ''' Being nullable, this can hold no value at all, which is distinct from 0.
    ''' </summary>
    Dim manterPadrao As Integer?
    ''' <summary>
    ''' Each business-object field starts as Nothing, so the object must be created before any of
    ''' its members are called.
    ''' </summary>
    Dim _AdicionarChuva As AdicionarChuvaBo
    Dim _ExcluirServicosTecnico As ExcluirServicosTecnicoBo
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
    ''' The Global prefix resolves Financeiro from the root namespace, so no nested namespace with
    ''' the same name can shadow it.
    ''' </summary>
    Dim _ObterClientesVencidosBo As Global.Financeiro.BLL.ObterClientesVencidosBo
    Dim _ObterRelacaoProduto As ObterRelacaoProdutosBo
    Dim _ObterIDES_ProdutoItemSelecionado As ObterIDES_ProdutoItemSelecionadoBo
    Dim _ModificoStatusUltimoNUmeroDoc As AlterarSituacaoUltimoNumeroUsadoDocBo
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
    Dim _ObterDadosChuva As ObterDadosChuvaBo
    Dim _deletarchuva As deletarchuvaBo
    ''' <summary>
    ''' These are typed tables nested in the dtOS dataset, declared here but not created.
    ''' </summary>
    Dim dtCabecalho As dtOS.dtCabecalhoDataTable
    Dim dtEmitente As dtOS.dtEmitenteDataTable
    Dim dtDestinatario As dtOS.dtDestinatarioDataTable
    Dim dtRodape As dtOS.dtRodapeDataTable
    Dim dtParcela As dtOS.dtParcelaDataTable
    Dim dtProdutoXX As dtOS.dtProdutoDataTable

    ''' <summary>
    ''' Entity fields start empty and hold one record of each kind at a time.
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
    ''' <summary>
    ''' These are plain public fields with no property logic, so any code holding the form can
    ''' overwrite them without validation.
    ''' </summary>
    Public executavelUninfe As String
    Public _pathApp As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public LinhaConexao As String
    ''' <summary>
    ''' The user type is qualified with Loguin.Entidades, which is not imported at namespace level.
    ''' </summary>
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

#End Region
#Region " HeaderCheckBox "
    ''' <summary>
    ''' Nullable Booleans have three states: True, False and no value.
    ''' </summary>
    Dim FODENDOGRID As Boolean?
    Dim FODENDOGRID_POSA As Boolean?
#End Region
#Region " Conversão de Módulos "

    Private ItemCOnversao As ProdEs
    ''' <summary>
    ''' Typed as Object, these fields accept any value, and using their members requires a cast or
    ''' late binding.
    ''' </summary>
    Private CGC As Object
    Private _cusuario As Object

#End Region

End Class
