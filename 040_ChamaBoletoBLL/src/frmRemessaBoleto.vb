' Declares the fields of a Windows Forms window. Its grid columns, picture box and two date
' pickers are held WithEvents, so handler methods can bind to their events with Handles clauses.
' Private fields refer to business-object types whose names end in Bo, and Public fields hold
' connection, path, user and company data that outside code can assign. No field has an
' initializer, so object fields start as Nothing and integer fields start at zero until other code
' sets them.
Imports System.Data.SqlClient
Imports Key.BLL
Imports Key.Entidades
Imports Cadastro.BLL
Imports Key.LOG
Imports Financeiro.BLL
Imports System.Threading

Imports System.Diagnostics  'Start
Imports System.String    'Substring
Imports BoletoBancario
Imports BoletoBancario.Boleto
Imports BoletoBancario.Resources
Imports System.ComponentModel
Imports System.Threading.Thread
Imports BoletoBancario.Boleto.Enumeradores

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRemessaBoleto
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every grid column declared here is a text column except Escolha, which is a check box
    ''' column.
    ''' </summary>
    Friend WithEvents CConta As DataGridViewTextBoxColumn
    Friend WithEvents Doc As DataGridViewTextBoxColumn
    Friend WithEvents NNUMERO As DataGridViewTextBoxColumn
    Friend WithEvents DVencAR As DataGridViewTextBoxColumn
    Friend WithEvents Forma As DataGridViewTextBoxColumn
    Friend WithEvents CCusto As DataGridViewTextBoxColumn
    Friend WithEvents tem As DataGridViewTextBoxColumn
    Friend WithEvents ID As DataGridViewTextBoxColumn
    Friend WithEvents Origem1 As DataGridViewTextBoxColumn
    Friend WithEvents Origem2 As DataGridViewTextBoxColumn
    Friend WithEvents Documento As DataGridViewTextBoxColumn
    Friend WithEvents DEmis As DataGridViewTextBoxColumn
    Friend WithEvents DVenc As DataGridViewTextBoxColumn
    Friend WithEvents Saldo As DataGridViewTextBoxColumn
    Friend WithEvents CClifor As DataGridViewTextBoxColumn
    Friend WithEvents NClifor As DataGridViewTextBoxColumn
    Friend WithEvents Fant As DataGridViewTextBoxColumn
    Friend WithEvents Bco As DataGridViewTextBoxColumn
    Friend WithEvents Escolha As DataGridViewCheckBoxColumn
    Friend WithEvents CF As DataGridViewTextBoxColumn
    Friend WithEvents COutro As DataGridViewTextBoxColumn
    Friend WithEvents temnoarquivo As DataGridViewTextBoxColumn
    Friend WithEvents DMov As DataGridViewTextBoxColumn
    Friend WithEvents picFluxo As PictureBox

    ''' <summary>
    ''' msgLog is private form state and is not visible outside the class.
    ''' </summary>
    Private msgLog As String

    Private linhaSelecionada As Integer
    Private filtro As String
    Private odsRet As DataTable
    Private dtUltimaRemessaBanco As Integer
    ''' <summary>
    ''' Each of these fields, down to _AdicionarCX_CAIXA, is a reference of its own type. Each stays
    ''' Nothing until it is assigned, so a call through one before that raises a
    ''' NullReferenceException.
    ''' </summary>
    Private _CriarouAlterarCamposQuery As QueryCriarOuAltearCamposBo
    Private _oBoleto As BoletoSolar
    Private _oBoleto2 As BoletoSolar
    Private _tipCobranca As Enumeradores.TipoCobranca


    Private _CX_CAIXA As Key.Entidades.CX_CAIXA
    Private _CX_BANCO As Key.Entidades.CX_BANCO

    Private _VerificarSeoNumeroOrigemEstaUsado As VerificarSeoNumeroOrigemEstaUsadoBo
    Private _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Private _ObterRelacaobancos As ObterRelacaobancosBo
    Private _ObterRelacaoContasAReceber As ObterRelacaoContasAReceberBo
    Private _ObterUltimaRemessaBco As ObterUltimaRemessaBcoBo
    Private _VerificaUltimaRemessa As VerificaseSequenciaExisteRemessaBo
    Private _AdicionoSequenciaRemessa As AdcionarSequenciaRemessaBo
    Private _AlterarCaminhoRemessa As AlterarCaminhoRemessaBo
    Private _AlterarArecever As AlterarAReceberBo
    Private _AdicionarCX_RECEBIDAS As AdicionarCX_RECEBIDASBo
    Private _ExcluirAReceber As ExcluirAReceberBo
    Private _AdicionarCX_CAIXA As AdicionarCX_CAIXABo
    ''' <summary>
    ''' Dim at class level declares private fields, so _log and oFormPessoa are as hidden as the
    ''' Private fields above.
    ''' </summary>
    Dim _log As KeyLog
    Dim oFormPessoa As VIew.Cadastros.frmConsultaPessoas
    ''' <summary>
    ''' These Public fields can be set by the code that creates the form. Being public, they are the
    ''' only fields here that are reachable from outside the class.
    ''' </summary>
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' This picker is private but declared WithEvents, so handlers inside the class can bind to its
    ''' events.
    ''' </summary>
    Private WithEvents dtCompe As DateTimePicker

    ''' <summary>
    ''' Class-level Dim makes these private Integer fields that start at zero.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer

    Private WithEvents dtVenci As DateTimePicker
End Class
