' Declares the form's controls, its entity and business-object fields, values shared by every
' instance, and a flag with two coordinates that starts False. The constructor builds the controls
' through InitializeComponent, and Dispose releases the component container before passing control
' to the base form. Field initializers run before the constructor body, so the New Form and the
' shared DataTable exist as soon as the type or instance is created.
Imports Cadastro.BLL
Imports Key.LOG
Imports Solar.Core.Utils
Imports Extencoes_Solar
Imports Solar.Core
Imports Key.BLL
Imports Key.Entidades
Imports Key.Enumeradores

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmVeiculoCliente
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents tm2 As System.Windows.Forms.Timer
    Friend WithEvents SolarSeparator1 As Solar.Core.SolarSeparator
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

#Region "Vaiaveis"

    ''' <summary>
    ''' A separate Form object is created for each frmVeiculoCliente instance, before the
    ''' constructor body runs.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Dim msgLog As String = String.Empty

    Private _looOut As Boolean
    Dim _log As KeyLog
    Dim retorno As Boolean
    'Formulário Generico
    Dim oFormGenericLocal As frmConsultaLocais
    Dim oFormGeneric As frmConsultaPessoas
    Private _Funcionario As Key.Entidades.Funcionario
    Private _Fornecedor As Key.Entidades.Fornecedor
    Private _CLiente As Key.Entidades.Cliente
    Private _Pessoa As Key.Entidades.Pessoa
    Private _Cli_Veic As Key.Entidades.CLI_VEIC
    Private _Cli_Local As Key.Entidades.CLI_LOCAL
    Private ObterRelacaoClientes As ObterRelacaoClientesBo
    Private ObterRelacaoCidades As ObterRelacaoCidadesBo
    Private ObterRelacaoVeiculoCliente As ObterVeiculosClienteBo
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Private _ExcluirVeiculoCliente As ExcluirVeiculoClienteBo
    Private _IncluirVeiculoCliente As AdicionarVeiculoClienteBo
    Private _AlterarVeiculoCliente As AlterarVeiculoClienteBo
    Private _LocalCliente As ObterLocalClienteBo
    Dim dtVeiculo As DataTable
    Dim dtCadastros As DataTable
    ''' <summary>
    ''' Shared fields hold one value for the whole type, so every open instance of this form reads
    ''' and overwrites the same identifiers and table.
    ''' </summary>
    Public Shared idCVeic As Integer
    Public Shared _CClifor As Integer
    Public Shared _NClifor As String
    ''' <summary>
    ''' This DataTable is created once, when the type is first used, and not again for each new
    ''' form.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
#End Region

#Region "PropriedadesDoForm"
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if releasing the component
        ' container throws.
        Try
            ' Components are released only on explicit disposal. The step is skipped when
            ' disposing is False or when the container is Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
