' Declares the field state of a Windows Forms form whose class is split across partial files. The
' fields fall into groups: event-bound controls, including a grid whose text columns are each held
' as a separate field, and Public fields that outside code can assign. The rest are
' DirectX.Capture camera objects, references to other form classes, business-object and entity
' fields, and a System.Timers.Timer with a start time. No field has an initializer here.
' References therefore start as Nothing, numeric fields at zero and Boolean fields at False until
' other code assigns them.
Imports VIew.Ferramentas
Imports System.Runtime.InteropServices
Imports Solar
Imports Key.Entidades
Imports Key.BLL
Imports System.ComponentModel
Imports System.Threading

Imports DirectX
Imports DirectX.Capture
Imports System.Text.RegularExpressions
Imports Cadastro.BLL

Imports Financeiro.BLL
Imports GENERIC.BLL
Imports Vendas.BLL
Imports System.Net.Mail
Imports System.Net.Mime
Imports System.Windows.Forms.DataVisualization.Charting
Imports RPT.Ficha.Pessoa
Imports System.Security.Cryptography.X509Certificates
Imports Newtonsoft.Json



<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmProduto
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets handlers in any part of this partial class bind to these controls
    ''' with Handles clauses, and makes the fields reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents lstSimilar As ListBox
    Friend WithEvents lstAgrupados As ListBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents optpessoa As RadioButton
    ''' <summary>
    ''' Each grid column below is held in its own field, so code can refer to a column by name
    ''' instead of by index or header text.
    ''' </summary>
    Friend WithEvents dgProdutos As DataGridView
    Friend WithEvents mCprod As DataGridViewTextBoxColumn
    Friend WithEvents Ref As DataGridViewTextBoxColumn
    Friend WithEvents Original As DataGridViewTextBoxColumn
    Friend WithEvents mNProd As DataGridViewTextBoxColumn
    Friend WithEvents UN As DataGridViewTextBoxColumn
    Friend WithEvents Venda As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents mNClifor As DataGridViewTextBoxColumn
    Friend WithEvents Obs As DataGridViewTextBoxColumn
    Friend WithEvents Cgru As DataGridViewTextBoxColumn
    Friend WithEvents CSub As DataGridViewTextBoxColumn
    Friend WithEvents CSec As DataGridViewTextBoxColumn
    Friend WithEvents Local As DataGridViewTextBoxColumn
    Friend WithEvents QMinimo As DataGridViewTextBoxColumn
    Friend WithEvents QMaximo As DataGridViewTextBoxColumn
    Friend WithEvents Fisico As DataGridViewTextBoxColumn
    Friend WithEvents Peso As DataGridViewTextBoxColumn
    Friend WithEvents NCM As DataGridViewTextBoxColumn
    Friend WithEvents Empres As DataGridViewTextBoxColumn
    Friend WithEvents Consig As DataGridViewTextBoxColumn
    Friend WithEvents Reserva As DataGridViewTextBoxColumn
    Friend WithEvents Depos As DataGridViewTextBoxColumn
    Friend WithEvents CSTPIS As DataGridViewTextBoxColumn
    Friend WithEvents CSTCOFINS As DataGridViewTextBoxColumn
    Friend WithEvents CST As DataGridViewTextBoxColumn
    Friend WithEvents VVista As DataGridViewTextBoxColumn
    Friend WithEvents VMinimo As DataGridViewTextBoxColumn
    Friend WithEvents VPromo As DataGridViewTextBoxColumn
    Friend WithEvents DUReaj As DataGridViewTextBoxColumn
    Friend WithEvents CMC As DataGridViewTextBoxColumn
    Friend WithEvents Fabrica As DataGridViewTextBoxColumn
    Friend WithEvents Fiscal As DataGridViewTextBoxColumn
    Friend WithEvents NGru As DataGridViewTextBoxColumn
    Friend WithEvents NSub As DataGridViewTextBoxColumn
    Friend WithEvents NSec As DataGridViewTextBoxColumn

#Region "ENUMERADORES"
    ''' <summary>
    ''' These fields are Public, so any code holding a reference to the form can read or set them
    ''' directly; each stays Nothing until something assigns it.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
#End Region
#Region "CAPTUREIMAGE VARIAVEIS"
    ''' <summary>
    ''' Dim at class level declares Private fields; these hold DirectX.Capture filter,
    ''' filter-collection and capture objects along with an Image and a path string, all empty until
    ''' assigned.
    ''' </summary>
    Dim Camera As DirectX.Capture.Filter
    Dim CaptureInfo As DirectX.Capture.Capture
    Dim CamContainer As DirectX.Capture.Filters
    Dim capturaImagem As System.Drawing.Image
    Dim caminhoImagemSalva As String
#End Region
#Region "Variaveis privadas"
    ''' <summary>
    ''' Each field can hold one instance of another form class, and that instance stays referenced
    ''' as long as this form keeps it.
    ''' </summary>
    Private oFrmGGS As frmConsultaGSS
    Private oFrmCST As frmConsultaCST
    Private oFrmNCM As frmConsultaNCM
    Private oFrmCEST As frmConsultaCest
    Private oFrmANP As frmConsultaANP
    Private oFormFornec As frmConsultaPessoas
#End Region

#Region "OBJETOS"

    ''' <summary>
    ''' Each field holds one business-object instance of a type from the imported BLL namespaces,
    ''' and each is Nothing until assigned.
    ''' </summary>
    Private _ObterAnalisedoProduto As ObterAnalisedoProdutoBo
    Private _ObterRelacaoProdutos_2Bo As ObterRelacaoProdutos_2Bo
    Private _AlterarTabela As AlterarTabelaBo
    Private _AdicionarNovoProduto As AdicionarProdutoBo
    Private _AlterarProduto As AlterarProdutoBo
    Private _ObterRelacaoGSS As ObterRelacaoGrupoSubGrupoSecaoBo
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Private _ExcluirProdXML As ExcluirProdXMLBo
    Private _ExcluirProdutoBo As ExcluirProdutoBo
    Private _ObterRelacaoProdXML As ObterRelacaoProdXMLBo
    Private _ObterRelacaoCST As ObterRelacaoCSTBo
    Private _ObterRelacaoNCM As ObterRelacaoNCMBo
    Private _ObterRelacaoCEST As ObterRelacaoCestBo
    Private _ObterRelacaoANP As ObterRelacaoANPBo
    Private _ObterRelacaoClientes As Cadastro.BLL.ObterRelacaoClientesBo
    Private _ObterUltimoCProd As ObterUltimoProdutoBo
    Private _ModificoStatusUltimoNUmeroProduto As AlterarSituacaoUltimoNumeroUsadoProdutoBo
    Private _ExcluirNumeradorUsado As ExcluirUltimoNumeroUsadoProdutoBo
    Private _IncluirKey_SysBo As IncluirKey_SysBo

    ''' <summary>
    ''' _Pessoa, _Cliente, _Funcionario and _Fornecedor are Public while _GRUSUBSEC and _produto are
    ''' Private, so only the first four can be read or replaced from outside the form.
    ''' </summary>
    Private _GRUSUBSEC As Key.Entidades.GRUSUBSEC
    Private _produto As Key.Entidades.PRODUTO
    Public _Pessoa As Key.Entidades.Pessoa
    Public _Cliente As Key.Entidades.Cliente
    Public _Funcionario As Key.Entidades.Funcionario
    Public _Fornecedor As Key.Entidades.Fornecedor

#End Region
#Region "Log de Acesso"
    Private _log As Key.LOG.KeyLog
#End Region
    ''' <summary>
    ''' These Boolean flags start as False and the Integer fields start at zero, so code reading
    ''' them before any assignment gets those defaults.
    ''' </summary>
    Private retorno As Boolean
    Private _looOut As Boolean
    Private estadoOld As Boolean
    Private caminhoImagem As String
    Private ultimoProduto As Integer
    Private formuladePreco As Integer
    Private dv As DataView
    Private filtro As String
    Private mousex As Integer ' Declare variables to hold X and Y position
    Private mousey As Integer ' of cursor.
    ''' <summary>
    ''' A System.Timers.Timer raises Elapsed on a thread-pool thread unless SynchronizingObject is
    ''' set, so handlers that touch controls must marshal back with Invoke; _Start begins as
    ''' Date.MinValue until assigned.
    ''' </summary>
    Dim _Timer As System.Timers.Timer
    Dim _Start As Date
End Class
