' Declares, as part of a designer-generated partial form class, the controls, grid columns, lookup
' and report form references, entity holders, business-object fields and public settings that the
' form's other code works with. Nothing here creates or initializes any of them: reference fields
' start as Nothing and numeric fields start as zero until other code assigns them. The public
' fields are the route by which outside code hands in user, company, connection and configuration
' data, so they need values before any code reads them.
#Region "Imports"
Imports Key.BLL
Imports Key.LOG
Imports Key.Entidades
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports Loguin.Entidades
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports RPT.Financeiro.Recebidas_1
Imports GENERIC.BLL
Imports Loguin.BLL
Imports System.Windows.Forms
#End Region
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmContasRecebidas
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declared WithEvents so handler methods in the class can bind to these controls' events
    ''' through Handles clauses, and Friend so other code in the same assembly can reach them.
    ''' </summary>
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTJ As Solar.Core.SolarTextBox_
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' Three separate instances of the same crFim type, each with its own events and state.
    ''' </summary>
    Friend WithEvents crFim1 As crFim
    Friend WithEvents crFim2 As crFim
    Friend WithEvents crFim3 As crFim
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btnCancelarItem As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    ''' <summary>
    ''' The order of these column declarations does not set the display order; that comes from how
    ''' the columns are added to the grid's column collection.
    ''' </summary>
    Friend WithEvents TDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Doc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Origem1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DMov As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEmis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVenc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents atraso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Recebido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Juro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CConta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NConta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CClifor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NClifor As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A check box column keeps a value in each cell, while a button column stores no state and
    ''' reports clicks through the grid's cell events.
    ''' </summary>
    Friend WithEvents estornar As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents estornarb As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents sinal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CBco As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NBco As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCor As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "Fields"

    ''' <summary>
    ''' Held as fields so one instance of each form can be kept and reused; each stays Nothing until
    ''' it is created.
    ''' </summary>
    Private oFormPessoa As VIew.Cadastros.frmConsultaPessoas
    Private oFormContas As VIew.Cadastros.frmConsultaContaGerencial
    Private oFormPrinter As RPT.Financeiro.Recebidas_1.frmParametro


    'variaveis

    Private calcMedia As Double,
        SomaColunaValor As Double,
        SomaColunaRecebido As Double,
        SomaColunaValorAtraso As Double,
        SomaColunaValoremDia As Double,
        SomaColunaValoAntecipado As Double, msgLog As String
    ''' <summary>
    ''' Holds Nothing until assigned; VB comparison and concatenation treat Nothing like an empty
    ''' string, but calling a string method on it raises a NullReferenceException.
    ''' </summary>
    Private filtro As String


    'flags

    ' datatable

    'dataView

    'dataset

    'entidades
    Private _Pessoa As Pessoa
    ''' <summary>
    ''' Each entity holder is Nothing until filled, so it must be assigned before any member is
    ''' read.
    ''' </summary>
    Private _Cliente As Cliente
    Private _Funcionario As Funcionario
    Private _Fornecedor As Fornecedor
    Private _Areceber As AReceber
    Private _CX_CAIXA As CX_CAIXA
    Private _CX_CARTAO As CX_CARTAO
    Private _CX_BANCO As CX_BANCO
    Private _CX_COFRE As CX_COFRE
    Private _CX_CHEQUE As CX_CHEQUE
    Private _CX_RECEBIDAS As CX_RECEBIDAS

    ' objetos de negocio
    Private _ObterRelacaoContas As ObterRelacaoContaGerencialBo
    ''' <summary>
    ''' These business objects are only declared here, so each needs an instance before any of its
    ''' methods can be called.
    ''' </summary>
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Private _ObterRelacaoContasRecebidas As Global.Financeiro.BLL.ObterrelacaoContasRecebidasBo
    Private _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Private _AdicionarAReceberBo As Global.Financeiro.BLL.AdicionarAReceberBo
    Private _ExcluirCX_CAIXA As Global.Financeiro.BLL.ExcluirCX_CAIXABo
    Private _ExcluirCX_CARTAO As Global.Financeiro.BLL.ExcluirCX_CARTAObo
    Private _ExcluirCX_Banco As Global.Financeiro.BLL.ExcluirCX_BancoBo
    Private _ExcluirCX_Cofre As Global.Financeiro.BLL.ExcluirCX_CofreBo
    Private _ExcluirCX_CHEQUE As Global.Financeiro.BLL.ExcluirCX_CHEQUEBo
    Private _ObterRelacaoContasAReceber As Global.Financeiro.BLL.ObterRelacaoContasAReceberBo
    Private _AlterouContasaReceber As Global.Financeiro.BLL.AlterarAReceberBo
    Private _ExcluirRecebidas As Global.Financeiro.BLL.ExcluirCX_RecebidasBo


    ''' <summary>
    ''' The Global prefix resolves Financeiro from the root namespace, so a nested namespace with
    ''' the same name cannot capture the reference.
    ''' </summary>
    Private _ObterRelacaoCX_Caixa As Global.Financeiro.BLL.ObterRelacaoCX_CaixaBo
    Private _ObterRelacaoCX_ChequeBo As Global.Financeiro.BLL.ObterRelacaoCX_ChequeBo
    Private _ObterRelacaoCX_Cartao As Global.Financeiro.BLL.ObterRelacaoCX_CartaoBo
    Private _ObterRelacaoCX_Banco As Global.Financeiro.BLL.ObterRelacaoCX_BancoBo
    Private _ObterRelacaoCX_Cofre As Global.Financeiro.BLL.ObterRelacaoCX_CofreBo
    Private _log As KeyLog
#End Region

    ''' <summary>
    ''' Public fields like this one are assigned directly by the code that creates the form;
    ''' unassigned, numbers read as zero and references as Nothing.
    ''' </summary>
    Public putodeCliente As Integer

    Public executavelUninfe As String


    Public usuario As Key_Usuario

    Public _pathApp As String

    Public DadosEmpresaLogada As Key_Empresa

    ''' <summary>
    ''' Permission and configuration data arrive as DataTable references; until they are assigned,
    ''' any row access on them fails.
    ''' </summary>
    Public permissaoUsuario As DataTable

    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public dtConfigGeral As DataTable


    ''' <summary>
    ''' Both coordinates start at zero until other code stores a position in them.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer

End Class
