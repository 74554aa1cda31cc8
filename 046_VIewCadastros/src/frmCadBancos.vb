' Holds the designer half of a Windows Forms class: disposal of its component container plus
' fields for business-layer helpers, data tables, logged-in user and company data, and
' mouse-tracking state. Field initializers run before the constructor body, so the tables and the
' extra form exist before InitializeComponent builds the controls.
Imports System.Security
Imports Key.BLL
Imports Key.Entidades
Imports Solar.Core
Imports Financeiro.BLL
Imports Key.Enumes
Imports Cadastro.BLL
Imports GENERIC.BLL
Imports Loguin.Entidades
Imports Loguin.BLL
Imports Key.LOG
Imports Key.View

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCadBancos
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Form disposal run even when releasing the components throws.
        Try
            ' Components are released only on explicit disposal, and components stays Nothing when
            ' no designer component was added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach to these controls with Handles clauses.
    ''' </summary>
    Friend WithEvents tm2 As System.Windows.Forms.Timer
    Friend WithEvents Button2 As System.Windows.Forms.Button

    Private oFormPessoa As frmConsultaPessoas
    ''' <summary>
    ''' A separate Form instance is created for every frmCadBancos as soon as it is constructed.
    ''' </summary>
    Private frmModalGlobal As New Form
    ''' <summary>
    ''' Shared, so one value is seen by all instances of this form.
    ''' </summary>
    Public Shared _looOut As Boolean

    Private msgLog As String = String.Empty
    Private retorno As Boolean
    ''' <summary>
    ''' Starts as an empty table rather than Nothing, so it can be read before any data is loaded.
    ''' </summary>
    Private dtPessoa As DataTable = New DataTable
    Private dtBancos As DataTable = New DataTable

    Private _log As KeyLog
    Private _DadosChave As ObterValorChaveConfigBo
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Private _ObterRelacaobancos As ObterRelacaobancosBo
    Private ObterRelacaoCidades As ObterRelacaoCidadesBo
    Private _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Private _AdicionarBancoBo As AdicionarBancoBo
    Private _AlterarBanco As AlterarBancoBo
    Private _ExcluirBanco As ExcluirBancoBo

    Private _Pessoa As Pessoa
    Private _Cliente As Cliente
    Private _Funcionario As Funcionario
    Private _Fornecedor As Fornecedor

    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Shared and created once, so all instances read and write the same table.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As DataTable = New DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    'descricao: caminho do programa uninfe do usuario
    Public pastaUninfedaEmpresaSelecionada As String
    'descricao: parametros do usuario logado
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    'descricao: permissoes do usuario
    Public permissaoUsuario As DataTable
    'descricao: armazena o nome do executavel do uninfe
    Public executavelUninfe As String

    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
