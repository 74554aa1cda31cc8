Imports System.Data.SqlClient
Imports Solar.Fiscal
Imports Key.BLL
Imports Key.Entidades
Imports Key.ConnectionType
Imports Key.GeralRN
Imports Key.Utilities.File
Imports NFe.Classes
Imports Number2String.FormasDePagamento
Imports System.Threading
Imports Key.Utilities.Web
Imports Solar.Core
Imports Key.LOG
Imports Wait.BLL
Imports Key.Utilities
Imports DFe.Classes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRecebimento
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the component container throws.
        ' Without it, the form and its child controls would not be released.
        Try
            ' components stays Nothing when the designer adds no container-owned component. When
            ' disposing is False, the call comes from the finalizer and managed objects must not
            ' be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPergunt As System.Windows.Forms.CheckBox

    '/// Variaveis para Controle dos Objetos no Formulário comuns a todos os Objetos  ///
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    ''' <summary>
    ''' A new Form is created for every instance when this form is constructed, whether or not it is
    ''' ever shown.
    ''' </summary>
    Private frmModalGlobal As New Form
    ''' <summary>
    ''' Field initializers run in the constructor before InitializeComponent, so these defaults are
    ''' already set when control events fire during initialization.
    ''' </summary>
    Private pRow As Integer = 0
    Private perguntarquantoparcelaavista As Boolean = True
    Private temEntrada As Boolean = False
    Private jadoidecidido As Boolean = False
    Public valorDias As String
    Public valorAlias As String

    'Variável para Esconder as colunas do Grid conforme suas escolhas do usuário.
    Public OcultarColunaEscolha As Boolean = False
    Public omitirFaturasNFe As Boolean = True

    Public sairLiteralImpresso As Boolean

    'ToTapagando Dados no Sistema
    Public temDados As Boolean = False

    'Variável correspondente ao botão de Pesquisar(Permite müúltiplas seleções Múltiplas 
    'na Consulta e Limita Resultados conforme o cmbFiltro
    Public toPesquisando As Boolean = False
    Public oDtCoi As DataTable
    Public oDtPessoa As DataTable

    Private filtro As String
    ''' <summary>
    ''' The view starts with no Table, so it yields no rows until a table is assigned to it.
    ''' </summary>
    Private dv As DataView = New DataView()

    Public executavelUninfe As String

    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    Private _DadosChave As ObterValorChaveConfigBo
    Private _ObterFormaDeParcelamento As Cadastro.BLL.ObterFormasDeParcelamentoBo
    'View's para Pesquisar e Cadastrar Formas de Pagamento
    Private oFormParcelamento As VIew.Cadastros.frmConsultaFormasDeParcelamento
    Private oForm As VIew.Cadastros.frmFormasDeParcelamento

    'Log de Erros.
    Private _log As KeyLog


    Public dtFormadeParcelamento As New DataTable
    ''' <summary>
    ''' Dim at class level declares a Private field, so this flag is visible only inside this form.
    ''' </summary>
    Dim retorno As Boolean
    Private travarLivreDigitacaoParcelamento As Boolean = False

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Because this is a WithEvents field, its Handles clauses are attached when
    ''' InitializeComponent assigns the picker. They move to the new picker if the field is
    ''' reassigned.
    ''' </summary>
    Friend WithEvents dtCompe As System.Windows.Forms.DateTimePicker
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer

    Private currentRow As Integer
    Private currentCell As Integer

    Private resetRow As Boolean = False
#End Region

    ''' <summary>
    ''' InitializeComponent must run first. Every WithEvents control field is Nothing until it
    ''' assigns them, so code that touches controls belongs after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
