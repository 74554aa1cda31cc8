' Holds the state of a Windows Forms window class. Designer-placed controls and grid columns are
' declared WithEvents, so methods with Handles clauses can receive their events. Private fields
' hold business objects from the imported BLL namespaces and references to three lookup forms.
' Public fields carry connection, company, user and permission data, and any code that can reach
' an instance can assign them directly.
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports Cadastro.BLL
Imports Loguin.Entidades
Imports System.Data.SqlClient
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports Solar.Core
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCOI
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields rewire Handles-bound handlers when reassigned: the old control's events
    ''' are detached and the new control's are attached. This is why controls are swapped through
    ''' the field and not replaced behind it.
    ''' </summary>
    Friend WithEvents chkComis As System.Windows.Forms.CheckBox
    Friend WithEvents chkConv As System.Windows.Forms.CheckBox
    Friend WithEvents chkTransf As System.Windows.Forms.CheckBox
    Friend WithEvents chkDevol As System.Windows.Forms.CheckBox
    Friend WithEvents chkDiverso As System.Windows.Forms.CheckBox
    Friend WithEvents chkCXV As System.Windows.Forms.CheckBox
    Friend WithEvents chkDesab As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The type name ends in an underscore and is used here as it stands from Solar.Core.
    ''' </summary>
    Friend WithEvents cboTipo_ As Solar.Core.SolarComboBox_
    Friend WithEvents SolarSeparator1 As Solar.Core.SolarSeparator
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents lblLeft As Windows.Forms.Label
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents TabCoiCFOP As Windows.Forms.TabPage
    Friend WithEvents lblOCOi As Windows.Forms.Label
    Friend WithEvents CST As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NST As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SelecionarCST As Windows.Forms.DataGridViewCheckBoxColumn
    ''' <summary>
    ''' Both fields are declared as Button even though their names begin with lbl, so they raise
    ''' Button events such as Click and not Label ones.
    ''' </summary>
    Friend WithEvents lblMensagem2 As Windows.Forms.Button
    Friend WithEvents lblmensagem1 As Windows.Forms.Button
    Friend WithEvents CSTV As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCFOPDE As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCFOPFE As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NCFOP As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Remover As Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ID As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OCCOI As Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Shared means one value is common to every frmCOI instance and can be read without an
    ''' instance; it starts False.
    ''' </summary>
    Public Shared _looOut As Boolean

    Private retorno As Boolean
    Private _log As KeyLog
    Private _DadosChave As ObterValorChaveConfigBo

    Private _ObterOperacoesInternas As ObterUltimaOperacaoInternaBo

    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo

    Private _OperacoesInternas As ObterOperacoesInternasBo
    Private _IncluirOperacaoInterna As AdicionarOperacoesInternasBo
    Private _AlterarOperacaoInterna As AlterarOperacoesInternasBo
    Private _ExcluirOperacacaoInter As ExcluirOperacoesInternasBo
    Private ObterRelacaoCentroDecustos As ObterRelacaoCentroDeCustosBo
    Private ObterRelacaoContaGerencial As ObterRelacaoContaGerencialBo
    Private ObterRelacaoCST As ObterRelacaoCSTBo

    Private _ObterRelacaoCOICFOPBo As ObterRelacaoCOICFOPBo
    Private _ObterRelacaoCFOP As ObterRelacaoCFOPBo
    Private _AdicionarCOICFOP As AdicionarCOICFOPBo
    Private _ExcluirCOICFOP As ExcluirCOICFOPBo


    ''' <summary>
    ''' At class level, Dim declares a Private field, so these three lookup-form references have the
    ''' same access as the Private fields above and are Nothing until assigned.
    ''' </summary>
    Dim oFormGeneric As frmConsultaContaGerencial
    Dim oFormGeneric2 As frmConsultaCST
    Dim oFormCFOP As frmConsultaCFOP

    Private _COI As COI

    ''' <summary>
    ''' This table stays Nothing until some code assigns it, so reading it first throws
    ''' NullReferenceException.
    ''' </summary>
    Public dtConfigGeral As DataTable

    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable

    ' Variável de classe
    Public executavelUninfe As String
    Public _CCOI As String
    Public _NCOI As String

    ''' <summary>
    ''' Both coordinates start at 0 until assigned.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer

End Class
