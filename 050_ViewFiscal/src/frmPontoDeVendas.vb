' Declares the state of a Windows Forms point-of-sale form as fields only, with no methods. It
' holds per-item tax grid columns, references to other forms, NF-e document and protocol objects,
' and business-object and entity fields for sales, stock, cash and receivables. Because the class
' is declared Partial, these fields merge with any other Partial declarations of frmPontoDeVendas
' into one class. Fields declared without New start as Nothing, Booleans as False and Integers as
' 0, so each object field must be assigned before its members are used.
Imports System.Net.Mail
Imports NFe.Classes
Imports NFe.Classes.Informacoes
Imports NFe.Classes.Informacoes.Total
Imports NFe.Classes.Informacoes.Detalhe
Imports NFe.Classes.Informacoes.Identificacao
Imports NFe.Classes.Informacoes.Cobranca
Imports NFe.Classes.Informacoes.Transporte
Imports System.Xml.Serialization
Imports NFe.Classes.Informacoes.Pagamento
Imports System.Math
Imports Key.Entidades
Imports Solar.Fiscal
Imports ChamaBoleto.BLL
Imports System.Xml.Xsl
Imports EmailUnidanfe.BLL
Imports System.Data.Common
Imports Vendas.BLL

''' <summary>
''' Classe para Consumidor utilizando NFCe.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPontoDeVendas
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer

    Friend WithEvents produto_especifico As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Each column field is Friend, so it is visible across the assembly, and WithEvents, so
    ''' Handles clauses can bind to its events. The names follow NF-e item tax elements, one grid
    ''' column per value: bases (vBC, vBCST, vBCIPI), rates (pICMS, pIPI, pPIS) and amounts (vICMS,
    ''' vIPI, vCOFINS).
    ''' </summary>
    Friend WithEvents vTotTrib As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vBC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pICMS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vICMS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pMVAST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pRedBCST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vICMSST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vBCST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pICMSST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pRedBC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cEnq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vBCIPI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pIPI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vIPI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents qUnid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vUnid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CSTPis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vBCPis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pPIS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vPIS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CSTCOFINS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vBCCofins As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pCOFINS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vCOFINS As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These columns hold the interstate destination-state ICMS and FCP bases, rates and the split
    ''' amounts for the destination and sender states.
    ''' </summary>
    Friend WithEvents vBCUFDest As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pFCPUFDest As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pICMSUFDest As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pICMSInter As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pICMSInterPart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vFCPUFDest As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vICMSUFDest As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vICMSUFRemet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents orig As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' From here on the columns carry non-tax item data such as withdrawn quantity, balance, cost
    ''' and profit.
    ''' </summary>
    Friend WithEvents Retirado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Saldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Origem1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CUSTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LUCRO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FEDERAIS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescANP As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' References to other forms, typed as consultation and PDV receipt forms, which stay Nothing
    ''' until assigned.
    ''' </summary>
    Private oFormContas As VIew.Cadastros.frmConsultaContaGerencial
    Private oFormRecebimento As frmRecebimentoPDV
    Private oFormPessoa As VIew.Cadastros.frmConsultaPessoas

    ''' <summary>
    ''' Public, so code outside the class can read or set these values; the Boolean starts False and
    ''' the strings start as Nothing.
    ''' </summary>
    Public uninfeJaAberto As Boolean
    Public executavelUninfe As String

    Public _pathApp As String
    Public LinhaConexao As String

    ''SoNFe''
    Public usuario As Loguin.Entidades.Key_Usuario
    Public pastaUninfedaEmpresaSelecionada As String
    ''' <summary>
    ''' NF-e library objects: the protocol info and the NF-e document model from NFe.Classes.
    ''' </summary>
    Private _procNFe As NFe.Classes.Protocolo.infProt
    Private _nfe As NFe.Classes.NFe
    ''' <summary>
    ''' Solar.Fiscal objects that generate the note, cancellation and consultation XML and read note
    ''' data back from XML.
    ''' </summary>
    Private _FiscalNFXml As GerarXMLNF
    Private _FiscalObterDadosNOTA As Solar.Fiscal.ObterDadosNotaFiscalXML
    Private _FiscalCancelamento As Solar.Fiscal.GerarXMLCancelamento
    Private _Fiscal As GerarXMLConsulta

    ''' <summary>
    ''' Vendas.BLL business objects for documents and NFC-e numbering: reading the last NFC-e,
    ''' changing the status of the last used number and deleting document products.
    ''' </summary>
    Private _Excluir_EX_PRODUTODoc As Vendas.BLL.Excluir_EX_PRODUTODocBo
    Private _ObterDadosDocumento As Vendas.BLL.ObterDadosDocumentoBo
    Private _ModificoStatusUltimoNUmeroNfCe As Vendas.BLL.AlterarSituacaoUltimoNumeroUsadoNFCeBo
    Private _ObterUltimaNFCe As Vendas.BLL.ObterUltimaNFCeBo
    ''' <summary>
    ''' Key.BLL permission lookup and the log object.
    ''' </summary>
    Private _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Private _log As Key.LOG.KeyLog
    ''' <summary>
    ''' Cadastro.BLL lookups for products, CST, CFOP, internal operations and ICMS by state, plus a
    ''' product update object.
    ''' </summary>
    Private _ObterRelacaoProdutos_2Bo As Cadastro.BLL.ObterRelacaoProdutos_2Bo
    Private _AlterarProduto As Cadastro.BLL.AlterarProdutoBo
    Private _ObterRelacaoCST As Cadastro.BLL.ObterRelacaoCSTBo
    Private _ObterRelacaoCFOP As Cadastro.BLL.ObterRelacaoCFOPBo
    Private _ObterRelacaoCOICFOP As Cadastro.BLL.ObterRelacaoCOICFOPBo
    Private _ObterDeOlhoNoImposto As DeOlhoNoImposto
    Private _ObterRelacaoICMS_UF As Cadastro.BLL.ObterRelacaoICMS_UFBo
    Private _ObterRelacaoCoi As Cadastro.BLL.ObterOperacoesInternasBo
    '' SoNFe ''
    Private _AlterarDadosSeletivosPessoaBo As Cadastro.BLL.AlterarDadosSeletivosPessoaBo
    ''' <summary>
    ''' This field has the same type as _AlterarDadosSeletivosPessoaBo, but the two are separate
    ''' references and each must be assigned on its own.
    ''' </summary>
    Private _AlterardadosPessoaSelecionada As Cadastro.BLL.AlterarDadosSeletivosPessoaBo
    ''' <summary>
    ''' Financeiro.BLL objects that check whether the user's cash register is open and list the
    ''' user's open registers.
    ''' </summary>
    Private _VerificarSeCaixadoUsuarioEstaAberto As Global.Financeiro.BLL.VerificarSeCaixadoUsuarioEstaAbertoBo
    Private _VerificaCaixasAbertoUsuario As Global.Financeiro.BLL.VerificaCaixasAbertoUsuarioBo
    Private _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Private _IncluirKey_SysBo As Key.BLL.IncluirKey_SysBo
    Private _AlterarChaveKeySys As Key.BLL.AlterarValorKey_SysBo
    Private _AdicionarCX_CAIXA As Global.Financeiro.BLL.AdicionarCX_CAIXABo
    ''' <summary>
    ''' Separate objects check whether an NF-e number or an NFC-e number is already used.
    ''' </summary>
    Private _VerificoSeEsteNumeroNFE_EstaUSadoBO As Vendas.BLL.VerificoSeEsteNumeroNFE_EstaUSadoBO
    Private _ExcluirNumeradorUsadoNFCe As Vendas.BLL.ExcluirUltimoNumeroUsadoNFCeBo
    Private _VerificoSeEsteNumeroNFCE_EstaUSadoBO As Vendas.BLL.VerificoSeEsteNumeroNFCE_EstaUSadoBO
    ''' <summary>
    ''' Objects that persist a sale: details, stock movement, stock and inventory updates, parcels,
    ''' receivables and cash receipts.
    ''' </summary>
    Private _AdicionarDetalhesVenda As Vendas.BLL.AdicionarDetalhesVendaBo
    Private _AdicionarES_PRODUTO As Vendas.BLL.AdicionarES_PRODUTOBo
    Private _Atualizar_AlterarEstoqueProduto As Cadastro.BLL.AlterarEstoqueProdutoBo
    Private _AtualizarInventarioBo As Cadastro.BLL.AtualizarInventarioBo
    Private _AdicionarParcela As Vendas.BLL.AdicionarParcelasBo
    Private _AdicionarAReceberBo As Global.Financeiro.BLL.AdicionarAReceberBo
    Private _AdicionarCX_RECEBIDAS As Global.Financeiro.BLL.AdicionarCX_RECEBIDASBo
    ''' <summary>
    ''' Document deletion and the carta de correção objects: fetching the last correction and adding
    ''' a new one.
    ''' </summary>
    Private _ExcluirDocumento As Vendas.BLL.ExcluirDocumentoBo
    Private _ultimaCorrecaoDoc As Vendas.BLL.ObterUltimaCartaDeCorrecaoDocumentoBo
    Private _AdicionarCartaDeCorrecao As Vendas.BLL.AdicionarCartaDeCorrecaoBo

    ''' <summary>
    ''' Key.Entidades records for the current product, people, cash entry, sale, stock movement,
    ''' parcel, receipt and receivable.
    ''' </summary>
    Private _produto As Key.Entidades.PRODUTO
    Private _Pessoa As Key.Entidades.Pessoa
    Private _Funcionario As Key.Entidades.Funcionario
    Private _Fornecedor As Key.Entidades.Fornecedor
    Private _Cliente As Key.Entidades.Cliente
    Private _CX_CAIXA As Key.Entidades.CX_CAIXA
    Private _VENDA As Key.Entidades.VENDA
    Private _ES_PRODUTO As Key.Entidades.ES_PRODUTO
    Private _PARCELA As Key.Entidades.PARCELA
    Private _CX_RECEBIDAS As Key.Entidades.CX_RECEBIDAS
    Private _AReceber As Key.Entidades.AReceber

    ''' <summary>
    ''' Deletion objects that match the add objects for receivables, cash receipts, cash entries and
    ''' parcels.
    ''' </summary>
    Private _ExcluirAReceber As Global.Financeiro.BLL.ExcluirAReceberBo
    Private _ExcluirRecebidas As Global.Financeiro.BLL.ExcluirCX_RecebidasBo
    Private _ExcluirCaixa As Global.Financeiro.BLL.ExcluirCX_CAIXABo
    Private _ExcluirParcelasBo As Vendas.BLL.ExcluirParcelasBo

    ''' <summary>
    ''' General configuration, the logged-in company and the user's permissions, all Public so that
    ''' the caller can supply them.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable

    Public deolhonoimposto As String
    ''' <summary>
    ''' Mouse coordinates, both starting at 0.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer

End Class
