' Declares the state of a designer-generated Windows Forms partial class. It holds references to
' lookup forms, business objects from the Vendas, Financeiro, Cadastro, Key and Compras
' namespaces, entity records, working data sets and views, and the grid columns, check boxes,
' buttons, line shapes and background worker that are wired through WithEvents. No field has an
' initializer, so each one starts at its type's default (Nothing, 0 or False) until code assigns
' it. Public fields let code outside the class supply paths, the connection line, the user, the
' logged company, permissions and configuration.
Imports Solar.Core
Imports Solar.Fiscal
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmNFSe
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each lookup form is declared without New, so it stays Nothing until an instance is created,
    ''' and it has to be created before it can be shown.
    ''' </summary>
    Private oFormChamaBoleto As ChamaBoleto.BLL.frmChamaBoleto
    Private oFormCOI As VIew.Cadastros.frmCOnsultaCOI
    Private oFormServicos As VIew.Cadastros.frmConsultaServicos
    Private oFormItemLei As VIew.Cadastros.frmConsultaItemLei
    Private oFormLocal As VIew.Cadastros.frmConsultaLocais
    Private oFormPessoa As VIew.Cadastros.frmConsultaPessoas

    Private filtro As String

    ''' <summary>
    ''' Integer state fields start at 0, so a test against 0 cannot tell an unassigned field from
    ''' one that was set to zero.
    ''' </summary>
    Private bloquarVisaoClientesBloqueados As Integer
    Private OptantePeloSimplesNacional As Integer
    Private idCoiPadrao As Integer
    Private qRowSelecionada As Integer
    Private ItemLei116 As Integer
    Private idCClifor As Integer
    Private idCLocal As Integer

    Private WCuninfe As VIew.Cadastros.FuncoesLocal

    Private dvDOI As DataView
    Private dsDadosDocumento As DataSet
    Private _NFSeSollemex As NFSeSollemex
    Private _ImprimeNotaSollemex As Solar.Fiscal.Dominio.NFSe.MT.XML.Sollemex.EnviarLoteRpsSincronoResposta
    Private _ListaNFe_TMP As Solar.Fiscal.Dominio.NFSe.MT.XML.Sollemex.ListaNfse

    ''' <summary>
    ''' The Global. prefix makes Financeiro resolve from the root namespace, so a nested namespace
    ''' with the same name that is reachable from this class cannot take its place.
    ''' </summary>
    Private _AdicionarES_PRODUTO As Vendas.BLL.AdicionarES_PRODUTOBo
    Private _AdicionarDetalhesVenda As Vendas.BLL.AdicionarDetalhesVendaBo
    Private _ObterInformacaoPosicaoDoCaixaBo As Global.Financeiro.BLL.ObterInformacaoPosicaoDoCaixaBo
    Private _AdicionarAReceberBo As Global.Financeiro.BLL.AdicionarAReceberBo
    Private _AlterarAReceber As Global.Financeiro.BLL.AlterarAReceberBo
    Private _ObterRelacaoContasAReceber As Global.Financeiro.BLL.ObterRelacaoContasAReceberBo
    Private _AlterarItemES_PRODUTO As Vendas.BLL.AlterarItemES_PRODUTOBo
    Private _AdicionarParcela As Vendas.BLL.AdicionarParcelasBo
    Private _ExcluirAReceber As Global.Financeiro.BLL.ExcluirAReceberBo
    Private _ExcluirRecebidas As Global.Financeiro.BLL.ExcluirCX_RecebidasBo
    Private _ExcluirCaixa As Global.Financeiro.BLL.ExcluirCX_CAIXABo
    Private _ExcluirParcelas As Vendas.BLL.ExcluirParcelasBo
    Private _AlterarDetalhesVenda As Vendas.BLL.AlterarDetalhesVendaBo
    Private _ExcluirNumeradorUsadoNFSe As Vendas.BLL.ExcluirUltimoNumeroUsadoNFSeBo
    Private _ExcluirDocumento As Vendas.BLL.ExcluirDocumentoBo
    Private _Excluir_EX_PRODUTODoc As Vendas.BLL.Excluir_EX_PRODUTODocBo
    Private _ModificoStatusUltimoNUmeroNfSe As Vendas.BLL.AlterarSituacaoUltimoNumeroUsadoNFSeBo
    Private _ObterUltimaNFse As Vendas.BLL.ObterUltimoNFSeBo
    Private _ObterRelacaoProdutos As Cadastro.BLL.ObterRelacaoProdutosBo
    Private _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Private _ObterRelacaoFatura As Vendas.BLL.ObterRelacaoFaturaBo
    Private _ObterRelacaoCoi As Cadastro.BLL.ObterOperacoesInternasBo
    Private _LocalCliente As Cadastro.BLL.ObterLocalClienteBo
    Private _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Private _ObterRelacaoCentroDecustos As Cadastro.BLL.ObterRelacaoCentroDeCustosBo
    Private _ObterRelacaoEmailsCliente As Cadastro.BLL.ObterRelacaoEmailsClienteBo
    Private _AlterarDadosSeletivosPessoaBo As Cadastro.BLL.AlterarDadosSeletivosPessoaBo
    Private _ObterClientesVencidosBo As Global.Financeiro.BLL.ObterClientesVencidosBo
    Private _IncluirKey_SysBo As Key.BLL.IncluirKey_SysBo
    Private _AlterarValorKey_Sys As Key.BLL.AlterarValorKey_SysBo
    Private _ObterItemLeiBo As Cadastro.BLL.ObterItemLeiBo
    Private _ExcluirProdutoBo As Cadastro.BLL.ExcluirProdutoBo

    Private _log As Key.LOG.KeyLog
    Private _AdicionarServico As Cadastro.BLL.AdicionarProdutoBo
    Private _VerificaSeoRPSjanaoFoiUsado As Vendas.BLL.ObterUltimoNFSeBo
    Private _ObterDadosDocumento As Vendas.BLL.ObterDadosDocumentoBo
    Private _AdicionarCX_CAIXA As Global.Financeiro.BLL.AdicionarCX_CAIXABo
    Private _AdicionarCX_RECEBIDAS As Global.Financeiro.BLL.AdicionarCX_RECEBIDASBo

    Private _ObterItemLei As Cadastro.BLL.ObterItemLeiBo
    Private _FiscalMDe As Solar.Fiscal.GerarXmlDistribuicaoNFe
    Private _ObterRelacaoDFe As Compras.BLL.ObterMDFeBo
    Private _AlterarUltNSu As Compras.BLL.AlterarUltNSuBo
    Private _ObterUltimoNSUInterno As Compras.BLL.ObterUltimaNSuBo
    Private _AdicionarDFe As Compras.BLL.AdicionarDFeBo
    ''' <summary>
    ''' Each entity field holds one record at a time. None is created here.
    ''' </summary>
    Private _Pessoa As Key.Entidades.Pessoa
    Private _Funcionario As Key.Entidades.Funcionario
    Private _Fornecedor As Key.Entidades.Fornecedor
    Private _Cliente As Key.Entidades.Cliente
    Private _PRODUTO As Key.Entidades.PRODUTO
    Private _VENDA As Key.Entidades.VENDA
    Private _PARCELA As Key.Entidades.PARCELA
    ''' <summary>
    ''' These fields are public, so code outside the class can read and set them directly. Until
    ''' that happens they are False and Nothing.
    ''' </summary>
    Public uninfeJaAberto As Boolean
    Public executavelUninfe As String
    Private _Areceber As Key.Entidades.AReceber
    Private _CX_CAIXA As Key.Entidades.CX_CAIXA
    Private _CX_RECEBIDAS As Key.Entidades.CX_RECEBIDAS
    Private _ES_PRODUTO As Key.Entidades.ES_PRODUTO
    Private akEYNFSe As KEY_NFSe

    ''' <summary>
    ''' A single declaration creates three public String fields. Each starts as Nothing.
    ''' </summary>
    Public _pathApp, LinhaConexao, pastaUninfedaEmpresaSelecionada As String
    ''' <summary>
    ''' These fields are public, so a caller can supply the user, the logged company, the permission
    ''' table and the general configuration table. Each is Nothing until it is assigned.
    ''' </summary>
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    Private mousex As Integer
    Private mousey As Integer
    Private ItemCOnversao As ProdES
    ''' <summary>
    ''' Because these fields are WithEvents, methods can subscribe with Handles clauses. Assigning a
    ''' new object to one of them detaches the handlers from the old object and attaches them to the
    ''' new one, so replacing a control at run time keeps its handlers.
    ''' </summary>
    Friend WithEvents StatusNFe As DataGridViewTextBoxColumn
    Friend WithEvents DEmis As DataGridViewTextBoxColumn
    Friend WithEvents CClifor As DataGridViewTextBoxColumn
    Friend WithEvents NClifor As DataGridViewTextBoxColumn
    Friend WithEvents Desc As DataGridViewTextBoxColumn
    Friend WithEvents VDoc As DataGridViewTextBoxColumn
    Friend WithEvents CaminProt As DataGridViewTextBoxColumn
    Friend WithEvents DocNFe As DataGridViewTextBoxColumn
    Friend WithEvents chkPergunta As CheckBox
    Friend WithEvents chkManterArquivoPastaRetorno As CheckBox
    Friend WithEvents nnTempo As NumericUpDown
    ''' <summary>
    ''' A line shape is drawn only while it belongs to a ShapeContainer's Shapes collection, so each
    ''' LineShape must be added to one of these containers.
    ''' </summary>
    Friend WithEvents ChromeSeparator1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents ChromeSeparator2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents ChromeSeparator6 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents NsControlButton2 As Button
    Friend WithEvents NsControlButton1 As Button
    Friend WithEvents LineShape6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents chkCancel As CheckBox
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' DoWork runs off the UI thread and must not touch controls directly. ProgressChanged and
    ''' RunWorkerCompleted are raised on the thread that called RunWorkerAsync when that thread has
    ''' a synchronization context, which is the case for the UI thread.
    ''' </summary>
    Friend WithEvents BagkUninfe As BackgroundWorker
    Friend WithEvents SolarUIButtonRodape5 As SolarUIButtonRodape
    Friend WithEvents lblLeft As Label
    Friend WithEvents lblRight As Label
End Class
