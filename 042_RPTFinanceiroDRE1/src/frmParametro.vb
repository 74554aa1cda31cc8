' Declares the state of a Windows Forms form, split across partial class parts, that works with
' DRE standards and models. Grid columns, check boxes, radio buttons and buttons are declared
' WithEvents, so event handlers can be bound to them with Handles clauses. Public fields carry the
' configuration, connection line, logged user, company, permissions and paths that callers assign
' after construction. Private business objects cover DRE standards, DRE models, managerial
' accounts, user permissions, and paid, received and cash/bank listings. A log object and two
' mouse coordinates complete the shared state.
Imports System.Data.SqlClient
Imports Solar.Utilitario.FuncoesStr
Imports Solar.Core

Imports System.Runtime.InteropServices
Imports VIew.Basicos
Imports VIew.Cadastros
Imports Solar.Utilitario
Imports Key.LOG
Imports Loguin.Entidades
Imports Cadastro.BLL
Imports Extencoes_Solar

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmParametro
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Although the name starts with lbl, the control is a Button, so its click event can be
    ''' handled like any other button.
    ''' </summary>
    Friend WithEvents lblMensagemDre As System.Windows.Forms.Button
    ''' <summary>
    ''' Each grid column is declared WithEvents so its events can be bound by Handles clauses; the
    ''' CDre-suffixed group below forms a second, separate set of columns.
    ''' </summary>
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_Padrao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_matriz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CConta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Operador As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' An image column; its cells show an image rather than text, and clicks on it arrive through
    ''' the grid's cell events.
    ''' </summary>
    Friend WithEvents remover As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents daContaMatriz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NConta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents xPorCento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Natur As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkExcluirJuros As System.Windows.Forms.CheckBox
    Friend WithEvents SolarLabel7 As Solar.Core.SolarLabel
    Friend WithEvents optVerNao As System.Windows.Forms.RadioButton
    Friend WithEvents optVersim As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents chkCustoSVS As System.Windows.Forms.CheckBox
    Friend WithEvents DescricaoCDre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OpeadorCDre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorCDre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CContaCDre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents daContaMatrizCDre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents xPorCentoCDre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NatuCDre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idCDre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NContaCDre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_MatrizCDre As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A check box column, so its cell values are Boolean-like rather than text, unlike the
    ''' neighbouring text columns.
    ''' </summary>
    Friend WithEvents Provisao As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents OP_Provisao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    ''' <summary>
    ''' PowerPacks shape containers host the line shapes drawn on the form; each LineShape must
    ''' belong to one container to be painted.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

#Region "Variavel"

    ''' <summary>
    ''' Public fields carry no value until a caller assigns them, so reference types stay Nothing
    ''' until then.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    Public pastaUninfedaEmpresaSelecionada As String

    ''' <summary>
    ''' Reference to a managerial account query form; it is Nothing until an instance is created and
    ''' assigned.
    ''' </summary>
    Dim oFormContas As frmConsultaContaGerencial


#End Region


#Region "BLL"
    ''' <summary>
    ''' Class-level Dim fields are Private; each business object stays Nothing until it is
    ''' constructed, and calling a member before that raises NullReferenceException.
    ''' </summary>
    Dim _ObterRelacaoPadraoDreBo As ObterRelacaoPadraoDreBo
    Dim _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Dim _ExcluirPadraoDREbo As ExcluirPadraoDREBo
    Dim _AdicionarPadraoDRe As AdicionarPadraoDReBo
    Dim _AlterarPadrao_PadraoDreDBo As AlterarPadrao_PadraoDreBo
    Dim _ObterRelacaoContas As ObterRelacaoContaGerencialBo
    Dim _ObterModelo_PadraoDReBo As ObterModelo_PadraoDReBo

    Dim _ExcluirDeModeloDreBo As ExcluirDeModeloDreBo
    Dim _AdicionarModelos_DRe As AdicionarModelos_DReBo


#End Region

#Region "DAO"
    ''' <summary>
    ''' These three objects are fully qualified through Global.Financeiro.BLL, which avoids clashes
    ''' with any other namespace reachable from the imports.
    ''' </summary>
    Dim _ObterRelacaoPagasBo As Global.Financeiro.BLL.ObterrelacaoContasPagasBo
    Dim _ObterRelacaoRecebidasBo As Global.Financeiro.BLL.ObterrelacaoContasRecebidasBo
    Dim _ObterRelacaoCX_Banco As Global.Financeiro.BLL.ObterRelacaoCX_BancoBo

#End Region

#Region "Variavel"

    ''' <summary>
    ''' Log object shared by the form's code; it stays Nothing until it is created.
    ''' </summary>
    Dim _log As Key.LOG.KeyLog

    ''' <summary>
    ''' Integer fields that start at 0 until they are assigned.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer

#End Region

End Class
