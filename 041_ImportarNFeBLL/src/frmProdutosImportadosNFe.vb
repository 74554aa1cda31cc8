' Declares the state of a Windows Forms form: business-object instances, entity objects, Double
' values, grid-editing fields and public settings. The public fields can be read or set by any
' code that holds the form. The Dim fields are private to the class. Every reference field starts
' as Nothing, and every numeric or Boolean field starts at its type's default, until it is
' assigned.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Runtime.CompilerServices
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports NFe
Imports NFe.Classes
Imports Solar.Core
Imports VIew.Cadastros
Imports System.Data.SqlClient
Imports Extencoes_Solar.Extencoes
Imports Fiscal.BLL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmProdutosImportadosNFe
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

#Region "Variáveis"
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' These form references start as Nothing, so each must be created before it is used.
    ''' </summary>
    Dim oFormProduto As frmConsultaProdutos
    Dim oFrmGGS As frmConsultaGSS
    Dim oFrmCST As frmConsultaCST
    ''' <summary>
    ''' Each business-object field below starts as Nothing and needs an instance before any call on
    ''' it.
    ''' </summary>
    Dim _ObterRelacaoProdXML As ObterRelacaoProdXMLBo
    Dim _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Dim _ObterRelacaoGSS As ObterRelacaoGrupoSubGrupoSecaoBo
    Dim _ExcluirProdXML As ExcluirProdXMLBo
    Dim _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Dim _IncluirProdXML As AdicionarProdXMLBo
    Dim _AdicionarNovoProduto As AdicionarProdutoBo
    Dim _ObterUltimoCProd As ObterUltimoProdutoBo
    Dim _incluirFornecedor As AdicionarFornecedorBo
    Dim _ObterRelacaoCST As ObterRelacaoCSTBo
    Dim _AlterarProduto As AlterarProdutoBo
    Dim _log As KeyLog
    Dim _ObterRelacaoCest As ObterRelacaoCestBo
    Dim _IncluirKey_SysBo As IncluirKey_SysBo
    Dim _ImportarNFeX As ImportarNFeX
    Dim _Pessoa As Pessoa
    Dim _Cliente As Cliente
    Dim _Funcionario As Funcionario
    Dim _Fornecedor As Fornecedor
    Dim _GRUSUBSEC As GRUSUBSEC
    Dim _produto As Key.Entidades.PRODUTO
    ''' <summary>
    ''' Each Double starts at 0 until it is assigned.
    ''' </summary>
    Dim dblagSTPadaro As Double
    Dim dblASimples As Double
    Dim dblAComis As Double
    Dim dblOutro As Double
    Dim dblICMSUF As Double
    Dim dblMAV As Double
    Dim dblMAP As Double
    Dim dblMPromo As Double
    Dim dblMin As Double
    Dim rowNew As DataRow
    ''' <summary>
    ''' Nullable, so it holds True, False, or Nothing when no value has been set.
    ''' </summary>
    Public descontoOP As Boolean?
    ''' <summary>
    ''' Public, so code outside the form can assign or read it directly.
    ''' </summary>
    Public _NFe As Global.NFe.Classes.NFe
    Public uninfeJaAberto As Boolean
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    Public caminhoPadraoDownload As String
    Public caminhoPadraoDownloadOriginal As String
    ''' <summary>
    ''' Starts as False.
    ''' </summary>
    Private ChangedRow As Boolean
    ''' <summary>
    ''' Starts as Nothing, like the cell and editing-control references after it.
    ''' </summary>
    Dim currentCellValue As String
    Dim tb As TextBox
    Dim cbm As ComboBox
    Dim currentCell As DataGridViewCell
#End Region
End Class
