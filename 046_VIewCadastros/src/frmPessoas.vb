' Holds the field state of a Windows Forms form partial class; it declares members but runs no
' logic of its own. Designer controls are declared WithEvents, so event handlers elsewhere in the
' class can bind to them with Handles clauses. Webcam objects come from the DirectX.Capture
' library, and business-object and entity fields come from the imported BLL and Entidades
' namespaces. Public fields let the code that creates the form pass in connection, user, company
' and configuration data. A native function is also declared for checking a registration string
' against a UF code.
Imports System.ComponentModel
Imports System.Threading
Imports System.Drawing
Imports System.Drawing.Imaging
Imports Solar.Core
Imports DirectX.Capture
Imports DirectX
Imports VIew.RECEBER
Imports Cadastro.BLL
Imports GENERIC.BLL
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports Loguin.Entidades

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPessoas
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These fields are Friend, so other code in the same assembly can reach the controls directly,
    ''' not only this form.
    ''' </summary>
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    ''' <summary>
    ''' PowerPacks line shapes are drawn only inside a ShapeContainer, so each LineShape below
    ''' belongs to one of the three containers.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DataGridViewImageColumn3 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewImageColumn4 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewImageColumn5 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' This is a Windows Forms timer, so its Tick event runs on the UI thread and can touch these
    ''' controls without marshalling.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents OPTtUDO As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents CVeic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NVeic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Placa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ano As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dtDEnt As System.Windows.Forms.DateTimePicker

    ' VARIÁVEIS PARA WEBCAM
    Dim Camera As DirectX.Capture.Filter
    ''' <summary>
    ''' A class-level Dim is Private, so the capture objects, image and path fields here are visible
    ''' only inside frmPessoas and its partial parts.
    ''' </summary>
    Dim CaptureInfo As DirectX.Capture.Capture
    Dim CamContainer As DirectX.Capture.Filters
    ''' <summary>
    ''' This keeps the last captured frame as a System.Drawing.Image, which holds unmanaged
    ''' resources until it is disposed.
    ''' </summary>
    Dim capturaImagem As Image
    Dim caminhoImagemSalva As String

    Dim caminhoImagem As String
    Dim caminhoAnexo As String


    ''' <summary>
    ''' These Public fields carry no defaults, so they are Nothing or False until the creating code
    ''' assigns them.
    ''' </summary>
    Public _looOut As Boolean
    Public temConexaocomInternet As Boolean
    ''' <summary>
    ''' The DataTables here and in permissaoUsuario hold rows as loaded, and any lookup on them
    ''' depends on the column names the query produced.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    ''' <summary>
    ''' These are references to other forms kept between uses, and each stays Nothing until it is
    ''' assigned.
    ''' </summary>
    Dim oFormFDP As frmConsultaFormasDeParcelamento
    Dim oFormCOI As frmCOnsultaCOI

#Region "Banco de Dados"
    ' Classes BO
    Dim _AlterarporQuery As AlterarporQueryBo
    Dim _AlterarTabela As AlterarTabelaBo
    Dim _ObterRelacaoAnexos As ObterRelacaoAnexoBo ' BO para ter uma relação dos anexos que um cliente/fornecedor/funcionario possui. 
    Dim _ObterRelacaoTelefonesCliente As ObterRelacaoTelefonesClienteBo
    Dim _ObterRelacaoEmailsCliente As ObterRelacaoEmailsClienteBo
    Dim _ExcluirDadosTelefoneCliente As ExcluirDadosTelefoneClienteBo
    Dim _ExcluirAnexos As ExcluirAnexosBo
    Dim _ExcluirDadosEmailCliente As ExcluirDadosEmailClienteBo
    Dim _IncluirTelefoneCliente As AdicionarTelefoneClienteBo
    Dim _IncluirAnexo As AdicionarAnexosBo
    Dim _IncluirEmailCliente As AdicionarEmailClienteBo
    Dim _AlterarTelefoneCliente As AlterarTelefoneClienteBo
    Dim _AlterarEmailCliente As AlterarEmailClienteBo
    Dim _AdicionarAlteracaoParticipante As AdicionarAlteracaoParticipanteBo
    Dim _incluirFornecedor As AdicionarFornecedorBo
    Dim _IncluirCliente As AdicionarClienteBo
    Dim _AlterarCliente As AlterarClienteBo
    Dim _ExcluirCliente As ExcluirClienteBo
    Dim _AlterarFornecedor As AlterarFornecedorBo
    Dim _IncluirFuncionario As AdicionarFuncionarioBo
    Dim _AlterarFuncionario As AlterarFuncionarioBo
    Dim _ExcluirFuncionario As ExcluirFuncionarioBo
    ''' <summary>
    ''' The BO and log fields are only declared here, so each one is Nothing until it is
    ''' instantiated before use.
    ''' </summary>
    Dim _log As Key.LOG.KeyLog
    Dim _ObterRelacaoContas As ObterRelacaoContaGerencialBo
    Dim _ObterRelacaoAlteracoesBo As ObterRelacaoAlteracoesBo
    Dim _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Dim _DadosChave As Key.BLL.ObterValorChaveConfigBo
    Dim _ObterRelacaoCoi As ObterOperacoesInternasBo
    Dim ObterRelacaoCidades As ObterRelacaoCidadesBo
    Dim ObterDadosCidadesIBGE As ObterCodigoIBGEBo
    Dim ObterRelacaoCentroDecustos As ObterRelacaoCentroDeCustosBo
    Dim ObterRelacaoClientes As ObterRelacaoClientesBo 'BO para receber a relação de clientes
    Dim _ObterRelacaoFormasDeParcelamento As ObterFormasDeParcelamentoBo

    ' Classes Entidades
    Dim _Pessoa As Key.Entidades.Pessoa
    Dim _Cliente As Key.Entidades.Cliente
    Dim DadosIBGE As CLI_IBGE
    Dim _Funcionario As Key.Entidades.Funcionario
    Dim _Fornecedor As Key.Entidades.Fornecedor
    Dim _Local As CLI_LOCAL ' Classe Entidade para clientes que possuem local de cobrança ou entrega diferente do local principal.
    Dim _Veiculo As CLI_VEIC
    ''' <summary>
    ''' This is a private DataTable, separate from the ObterRelacaoCentroDecustos business object
    ''' declared above it.
    ''' </summary>
    Dim dtCentroDecustos As DataTable


#End Region

#Region "Variáveis compartilhadas"

    ' Var compartilhadas para montar a mensagem personalizada
    Public CClifor As String
    ''' <summary>
    ''' This is Public, like CClifor, so code outside the form can read or set it directly on the
    ''' form instance.
    ''' </summary>
    Public NClifor As String
#End Region

    ' VARIÁVEIS PARA MOVER A TELA E ABRIR BOTÕES
    Private mousex As Integer
    ''' <summary>
    ''' These are Private Integers that start at 0 until they are assigned.
    ''' </summary>
    Private mousey As Integer

#Region "Declares"
    ''' <summary>
    ''' A VB Declare statement inside a class is implicitly Shared and marshals strings as ANSI by
    ''' default, so callers can use frmPessoas.ConsisteInscricaoEstadual without an instance. The
    ''' native library must be loadable at call time, or the call throws DllNotFoundException.
    ''' </summary>
    Public Declare Function ConsisteInscricaoEstadual Lib "DllInscE32" (ByVal Insc As String, ByVal UF As String) As Integer

#End Region

End Class
