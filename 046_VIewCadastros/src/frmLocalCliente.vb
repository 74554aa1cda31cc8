' Declares the designer half of the frmLocalCliente window form, plus the fields it keeps for its
' lifetime. The constructor builds the controls, and Dispose releases the designer's component
' container before the base form. The fields hold business objects, data tables, shared static
' values and connection settings, so all of them start empty except those with initializers.
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLocalCliente
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers such as frmModalGlobal and msgLog run before InitializeComponent, so
    ''' those fields are already set when the controls are built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the components throws.
        Try
            ' Components are only released on an explicit Dispose (disposing True) and only when
            ' the designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SolarSeparator1 As Solar.Core.SolarSeparator
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

    ''' <summary>
    ''' A separate, hidden Form instance is created for each new frmLocalCliente.
    ''' </summary>
    Private frmModalGlobal As Form = New System.Windows.Forms.Form

    Private _looOut As Boolean
    Private msgLog As String = String.Empty
    Private retorno As Boolean

    Dim _log As KeyLog
    Dim oFormGeneric As frmConsultaPessoas

    Dim ObterRelacaoClientes As ObterRelacaoClientesBo
    Dim _LocalCliente As ObterLocalClienteBo
    Dim _Cli_Local As CLI_LOCAL
    Dim _Fornecedor As Fornecedor
    Dim _CLiente As Cliente
    Dim _Pessoa As Pessoa
    Dim _Cli_Veic As CLI_VEIC
    Dim _Funcionario As Funcionario
    Dim ObterRelacaoLocalClientes As ObterLocalClienteBo
    Dim ObterRelacaoCidades As ObterRelacaoCidadesBo
    Dim _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Dim _ExcluirLocalCliente As ExcluirLocalClienteBo
    Dim _IncluirLocalCliente As AdicionarLocalClienteBo
    Dim _AlterarLocalCliente As AlterarLocalClienteBo

    Dim dtLocal As DataTable
    Dim dtCadastros As DataTable
    ''' <summary>
    ''' These shared fields belong to the type, so every open instance reads and overwrites the same
    ''' values.
    ''' </summary>
    Public Shared _sCLocal As String
    Public Shared _sNLocal As String
    Public Shared _CClifor As Integer
    Public Shared _NClifor As String
#Region "Variaveis Conexao"
    ''' <summary>
    ''' Created once for the type and shared by all instances, so its rows persist after a form
    ''' closes.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    Public _pathApp As String
    Public dtConfigGeral As DataTable
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
#End Region

#Region "Form - Prorpiedade de Aparencia"
    ''' <summary>
    ''' Instance field that is reset to False for each new form.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

#End Region

End Class
