' Declares the state of a Windows Forms window: business-object fields from the imported BLL
' libraries, DataTables and DataViews for grid data, flags and counters, a System.Timers.Timer
' with a start time, mouse-drag coordinates, a context menu with two WithEvents items, and the
' typed columns of a DataGridView. Only declarations appear here, with no logic, so every field
' starts at its type's default (Nothing, False or 0) until a method assigns it. Fields declared
' with Dim are private to the class, while the Public ones can be read and set by other code.
Imports Key.BLL
Imports Compras.BLL
Imports Cadastro.BLL
Imports Key.LOG
Imports Key.Entidades
Imports Solar.Fiscal
Imports Solar.Core
Imports System.Windows.Forms
Imports DFe.Classes
Imports System.Xml.Serialization
Imports Loguin.BLL
Imports Loguin.Entidades
Imports NFe.Classes
Imports System.Threading
Imports Comandos.Dal
Imports Extencoes_Solar
Imports Cert = DFe.Classes.Certificado
Imports Key.EmpresaBLL
Imports System.Net.Mail
Imports Vendas.BLL

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDFe
    Inherits System.Windows.Forms.Form

#Region "Membros de Dados"

    Dim frmModalGlobal As Form
    Dim frmModalGlobalImput As Form
    ''' <summary>
    ''' Typed as Object, so any member call on this field is late-bound and resolved only at run
    ''' time.
    ''' </summary>
    Dim cert As Object
    Dim SERIALCERTIFICADO As String
    Dim retorno As Boolean
    Dim toOculto As Boolean
    Dim iniciarnoTray As Boolean
    Dim toexecutando As Boolean
    ''' <summary>
    ''' Each of these nullable flags has three states (Nothing, True, False), so an unset option is
    ''' distinct from False, and reading .Value while it is Nothing throws
    ''' InvalidOperationException.
    ''' </summary>
    Dim _mchkCiencia? As Boolean
    Dim _mchkdesconhecimento? As Boolean
    Dim _mchkConfirmacao? As Boolean
    Dim _mchkNaoRealizada? As Boolean
    Dim _mchkDownload? As Boolean
    Dim _mchkUpload? As Boolean
    Dim _minhasnotasd? As Boolean

    Dim verifiqueicadastradas As Boolean
    Dim contaPrimeira As Integer
    Dim linhaSelecionada As Integer
    Dim tipomanifesto As Integer
    Dim iniciaraoLoguin As Integer
    Dim tempoParaExecutarTarefa As Integer
    Dim msgLog As String
    Dim campoFiltroRetorno As Integer
    Dim CUsuario As Integer
    ''' <summary>
    ''' CUsuario and _cusuario are two distinct fields; Visual Basic ignores case, so only the
    ''' underscore keeps the names apart.
    ''' </summary>
    Dim _cusuario As Integer
    Dim cpfContador As String

    Dim NUsuario As String
    Dim serviconouninfe As String
    Dim complementoPastaUninfe As String
    Dim nomedaColuna As String
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public strAliasCOnexao As String
    Dim CGC As String
    Dim _AlterarChaveKeySys As AlterarValorKey_SysBo
    Dim _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Dim _ObterUltimoNSUInterno As ObterUltimaNSuBo
    Dim _AlterarUltNSu As AlterarUltNSuBo
    Dim _IncluirKey_SysBo As IncluirKey_SysBo
    Dim _ObterRelacaoDFe As ObterMDFeBo
    Dim _AdicionarDFe As AdicionarDFeBo
    Dim _IncluirCliente As AdicionarClienteBo
    Dim _incluirFornecedor As AdicionarFornecedorBo
    Dim _log As KeyLog
    Dim _ObterRelacaoPessoas As ObterRelacaoClientesBo

    Dim _AtualizarDFe As AlterarDFeBo
    Dim _Pessoa As Pessoa
    Dim _Funcionario As Funcionario
    Dim _Fornecedor As Fornecedor
    Dim _Cliente As Cliente
    Dim _loguinBo As LoguinBO
    Dim _FiscalMDe As GerarXmlDistribuicaoNFe
    Dim _FiscalConsultaStatus As GerarXMLConsultaStatusServico
    Dim dtDFe As DataTable

    Dim informacoesUsuario As DataTable
    Dim dtJaCadastradas As DataTable
    ''' <summary>
    ''' A DataView filters and sorts its DataTable without copying rows, so edits made through it
    ''' change the underlying table.
    ''' </summary>
    Dim dv As DataView
    Dim dvJaCadastradas As DataView


    Dim dt As DataTable
    Public usuario As Key_Usuario
    Public dtConfigGeral As DataTable
    Public dt_uninfeEmpresaSelecionada As DataTable

    Public menu_contexto As ContextMenu
    ''' <summary>
    ''' WithEvents lets Handles clauses bind these items' events, and assigning a new MenuItem to
    ''' the field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents Atualizar_Sistema As MenuItem
    Friend WithEvents sai_app As MenuItem
    Public DadosEmpresaLogada As Key_Empresa

    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer

    ''' <summary>
    ''' System.Timers.Timer raises Elapsed on a thread-pool thread unless SynchronizingObject is
    ''' set, so a handler that touches controls must marshal through Invoke.
    ''' </summary>
    Private _Timer As System.Timers.Timer
    ''' <summary>
    ''' Holds DateTime.MinValue until assigned, so elapsed time measured from it is meaningless
    ''' before it is set.
    ''' </summary>
    Dim _Start As DateTime

#End Region

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dhEmi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CNPJ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents xNome As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vNF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chNFe As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A button column raises no click event of its own; clicks arrive through the grid's
    ''' CellContentClick with the column index.
    ''' </summary>
    Friend WithEvents Imprimir As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ciencia As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents confirma_operacao As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents desconhecimento As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents operacao_nao_realisada As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents minhasnotas As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents nuvem As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Download As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents cSitNFe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents xmlString As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents XMlPath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NSU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDocumento As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
