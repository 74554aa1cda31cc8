' Declares the instance state of the frmEntradas partial class and contains no logic of its own.
' The state covers references to other forms, objects of types from the imported BLL namespaces,
' data tables and views, flags, percentages and identifiers. Because these are class-level fields,
' every part of the partial class shares the same instances, so a value one method leaves behind
' is what the next method sees. Until code assigns them, reference fields are Nothing, numeric
' fields are zero and Boolean fields are False.
Imports Cadastro.BLL
Imports Compras.BLL
Imports Key.BLL
Imports ImportarNFe.BLL
Imports Extencoes_Solar
Imports VIew.Cadastros
Imports Key.Entidades
Imports Financeiro.BLL
Imports NFe.Classes

Imports System.Security.Cryptography

Imports EmailUnidanfe.BLL

Imports Key.LOG
Imports Vendas.BLL

Imports Interop.WIA
Imports GENERIC.BLL
Imports Wait.BLL

Partial Public Class frmEntradas

    ''' <summary>
    ''' A Dim at class level is Private, so these Form fields can be read or replaced only by code
    ''' inside frmEntradas.
    ''' </summary>
    Dim frmModalGlobal As Form
    Dim frmModalGlobalImput As Form

    ''' <summary>
    ''' Each form field holds at most one reference at a time; assigning a new instance drops the
    ''' old reference from this class but does not close that form.
    ''' </summary>
    Dim oFormPessoa As frmConsultaPessoas

    Dim oFormContas As frmConsultaContaGerencial

    Dim oForm As frmNovaEntrada
    Dim oFormcalc As frmCalcularPreco
    Dim oFormCOI As frmCOnsultaCOI
    Dim oFormProduto As frmConsultaProdutos
    Dim oFormParcelas As Solar.Form.Base.frmRecebimento
    Dim oFormOBS As frmObservacao
    Dim oFormFrete As oFormFrete

    Dim iNFe As NFe.Classes.NFe
    Dim filtro As String

    Dim caminhoPadraoDownload As String
    Dim msgLog As String
    Dim sCaminProt As String
    Dim strUFNF As String
    Dim sChaveNfe As String
    Dim aOrigem As String
    ''' <summary>
    ''' The percentage fields are Double, so fractional rates carry binary rounding, and each starts
    ''' at 0.0.
    ''' </summary>
    Dim oPercentFrete As Double
    Dim oPercentST As Double
    Dim oPercentIPI As Double
    Dim oPercentDesc As Double
    Dim oPercentOutro As Double
    Dim oPercentST2 As Double

    ''' <summary>
    ''' These flags start False and stay set across method calls until some code in the class resets
    ''' them.
    ''' </summary>
    Dim tobuscandoanexo As Boolean

    Dim retorno As Boolean
    Dim coiMaucadastrado As Boolean
    Dim toEditandoaCelula As Boolean
    Dim togravando As Boolean
    Dim tenhoProdutoTributado As Boolean

    ''' <summary>
    ''' These Int32 fields start at 0, so a zero value cannot be told apart from a value that was
    ''' never assigned.
    ''' </summary>
    Dim campoFiltroRetorno1 As Int32
    Dim qRowSelecionada As Int32
    Dim idEntrada As Int32
    Dim origemEntrada As String

    Dim RetornoImportacao As frmProdutosImportadosNFe
    Dim dgvProdutosTMP As DataGridView

    ''' <summary>
    ''' These objects are declared but not created here, and calling a member on one before it is
    ''' assigned raises NullReferenceException.
    ''' </summary>
    Dim _Adicionar_AnexosBO As AdicionarAnexosBo
    Dim _ExcluirFretes As ExcluirFreteBo
    Dim _AdicionarCX_CAIXA As AdicionarCX_CAIXABo
    Dim _ExcluirCaixa As ExcluirCX_CAIXABo
    Dim _ExcluirParcelas As ExcluirParcelasBo

    Dim _AlterarDetalhesEntrada As AlterarDetalhesEntradaBo
    Dim _AdicionarDetalhesEntrada As AdicionarDetalhesEntradaBo
    Dim _ObterRelacaoContas As ObterRelacaoContaGerencialBo

    Dim _AdicionarES_PRODUTO As AdicionarES_PRODUTOBo
    Dim _AdicionarPagarBo As AdicionarPagarBo
    Dim _AdicionarCX_PAGAS As AdicionarCX_PAGASBo

    ''' <summary>
    ''' _ExcluirFrete has the same type as _ExcluirFretes but is a separate field, so assigning one
    ''' leaves the other unchanged.
    ''' </summary>
    Dim _ExcluirFrete As ExcluirFreteBo
    Dim _AlterarFrete As AlterarFretesBo
    Dim _ExcluirAnexosBo As ExcluirAnexosBo
    Dim _ObterRelacaoAnexoBo As ObterRelacaoAnexoBo
    Dim _ObterRelacaoFretes As ObterRelacaoFretesBo
    Dim ObterDadosCidadesIBGE As ObterCodigoIBGEBo
    Dim _incluirFornecedor As AdicionarFornecedorBo
    Dim _ObterRelacaoCoi As ObterOperacoesInternasBo
    Dim _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Dim _ObterEntradas As ObterRelacaoComprasBo
    Dim _ObterDadosDocumento As ObterDadosDocumentoBo
    Dim _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Dim _ObterRelacaoDFe As ObterMDFeBo
    Dim _ObterUltimoNSUInterno As ObterUltimaNSuBo
    Dim emailUD As emailExt
    Dim _AdicionarDFe As AdicionarDFeBo
    Dim _log As KeyLog
    Dim _ObterRelacaoCST As ObterRelacaoCSTBo
    Dim _ObterRelacaoCFOP As ObterRelacaoCFOPBo
    Dim _ObterRelacaoCOICFOP As ObterRelacaoCOICFOPBo
    Dim _ObterIDES_ProdutoItemSelecionado As ObterIDES_ProdutoItemSelecionadoBo
    Dim _ObterFormaDeParcelamento As ObterFormasDeParcelamentoBo
    Dim _ObtemUltimaOrigemEntradaBo As ObtemUltimaOrigemEntradaBo
    Dim _Atualizar_AlterarEstoqueProduto As AlterarEstoqueProdutoBo
    Dim _AtualizarInventarioBo As AtualizarInventarioBo
    Dim _Excluir_EX_PRODUTODoc As Excluir_EX_PRODUTODocBo
    Dim _ExcluirAPagar As ExcluirAPagarBo


    Dim _ExcluirPagas As Excluircx_PagasBo
    Dim _AdicionarParcela As AdicionarParcelasBo
    Dim _ExcluirDocumento As ExcluirDocumentoBo
    Dim _AlterarDadosSeletivosPessoaBo As AlterarDadosSeletivosPessoaBo

    Dim _ES_PRODUTO As ES_PRODUTO

    Dim _Entrada As Entrada
    Dim _Pessoa As Pessoa
    Dim _Cliente As Cliente
    Dim _Funcionario As Funcionario
    Dim _mFornecedor As Fornecedor
    Dim dsDadosDocumento As DataSet

    Dim _Apagar As Apagar
    Dim _Produto As PRODUTO
    Dim _CX_PAGAS As CX_PAGAS
    Dim _CX_CAIXA As CX_CAIXA
    Dim _PARCELA As PARCELA

    ''' <summary>
    ''' Each DataTable field is Nothing until assigned, so reading Rows on an unassigned table
    ''' throws instead of yielding an empty table.
    ''' </summary>
    Dim dtFrete As DataTable
    Dim dtFretes As DataTable
    Dim dtEntradas As DataTable
    Dim dtPessoa As DataTable
    Dim dtDFe As DataTable
    Dim dtProdutosDGV As DataTable
    Dim dtICMS_UF As DataTable
    Dim dtFormadeParcelamento As DataTable
    Dim dtAnexos As DataTable
    Dim dtContas As DataTable
    Dim dtAnexo As DataTable

    Dim rowNew As DataRow
    Dim dvTodasCST As DataView

    Dim dv As DataView
    Dim dvDOI As DataView

    Dim dvTodasCFOP As DataView
    Dim dtProdutoTmp As DataTable
    Dim dtCOI As DataTable
    Dim dtParcelarOperacao As DataTable
    Dim dtProduto As DataTable

    Dim dtCST As DataTable
    Dim dtCOICFOP As DataTable
    Dim produtoIDEs As DataTable
    ''' <summary>
    ''' Unlike the Dim fields, these Public fields can be set by code outside the class, for example
    ''' by whoever creates this form.
    ''' </summary>
    Public executavelUninfe As String
    Public _pathApp As String

    Public LinhaConexao As String


    Public pastaUninfedaEmpresaSelecionada As String


    Public DadosEmpresaLogada As Key_Empresa
    Public usuario As Loguin.Entidades.Key_Usuario
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable


#Region "Movimentar Tela"

    ''' <summary>
    ''' drag starts False and both coordinates start at 0.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Int32
    Dim mousey As Int32


#End Region

    Dim imagemScaneada As String
End Class
