Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports Solar.Funcoes
Imports Cadastro.BLL
Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports Loguin.Entidades
Imports Financeiro.BLL
Imports GENERIC.BLL
Imports EmailUnidanfe.BLL


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPlanoDeContaGerencial
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds designer-created components that are not child controls, so they are disposed with the
    ''' form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkBancos As System.Windows.Forms.CheckBox
    Friend WithEvents chkFolha As System.Windows.Forms.CheckBox
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Shared, so one value is held for the whole process and every instance of this form reads and
    ''' overwrites the same field; it can also be read without holding a form reference.
    ''' </summary>
    Public Shared CCOnta As String
    Public Shared NCOnta As String

#Region "Variaveis"
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so it can be appended to or compared without
    ''' a null check.
    ''' </summary>
    Private msgLog As String = String.Empty
    Private retorno As Boolean
    ''' <summary>
    ''' Starts False; retorno above also defaults to False.
    ''' </summary>
    Private passeiPorTudo As Boolean = False
    ''' <summary>
    ''' These objects are not created in the declaration, so each stays Nothing until assigned and
    ''' must be set before any call goes through it.
    ''' </summary>
    Private _log As KeyLog
    Private _RelacaoContaGerencial As ObterRelacaoContaGerencialBo
    Private _IncluirContaGerencial As AdicionarContaGerencialBo
    Private _AlterarContaGerencial As AlterarContaGerencialBo
    Private _ExcluirContaGerencial As ExcluirContaGerencialBo
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo

    Private _CX_CONTA As CX_CONTA
    ''' <summary>
    ''' Configurações gerais
    ''' </summary>
    ''' <remarks></remarks>
    Public dtConfigGeral As DataTable

    ''' <summary>
    ''' Caminho da aplicação.
    ''' </summary>
    ''' <remarks></remarks>
    Public _pathApp As String

    ''' <summary>
    ''' Instantanea da Linha de conexão da aplicação.
    ''' </summary>
    ''' <remarks></remarks>
    Public LinhaConexao As String

    ''' <summary>
    ''' Pasta UAinfe da empresa selecionada.
    ''' </summary>
    ''' <remarks></remarks>
    Public pastaUninfedaEmpresaSelecionada As String

    ''' <summary>
    ''' Tabela DtUninfe da Empresa Selecionada
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    ''' <summary>
    ''' Dados do usuário logado.
    ''' </summary>
    ''' <remarks></remarks>
    Public usuario As Key_Usuario

    ''' <summary>
    ''' Objeto do Empresa logada no sistema.
    ''' </summary>
    ''' <remarks></remarks>
    Public DadosEmpresaLogada As Key_Empresa

    ''' <summary>
    ''' Permissão do Usuário.
    ''' </summary>
    ''' <remarks></remarks>
    Public permissaoUsuario As DataTable

    ''' <summary>
    ''' Executavel Uninfe
    ''' </summary>
    ''' <remarks></remarks>
    Public executavelUninfe As String

    ''' <summary>
    ''' Variável global para forms modais.
    ''' </summary>
    ''' <remarks></remarks>
    Private frmModalGlobal As New Form

#End Region
#Region "Interface"

    ''' <summary>
    ''' Start as False and zero until changed.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer

#End Region

    ''' <summary>
    ''' InitializeComponent must run first: every WithEvents control field is Nothing until it
    ''' creates and assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally guarantees the base Dispose runs even if disposing the component container
        ' throws, so the window handle and child controls are still released.
        Try
            ' disposing is False on the finalizer path, where other managed objects must not be
            ' touched; components stays Nothing when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
