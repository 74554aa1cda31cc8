' Declares, as one part of the partial form class, the controls and state fields the form works
' with; no methods appear here. Every control field is declared WithEvents, so handlers elsewhere
' in the class can bind to it with Handles clauses, and assigning a new instance rebinds those
' handlers to it. The public fields at the end start as Nothing until code outside the form
' assigns them.
Imports Financeiro.BLL
Imports Solar.Utilitarios
Imports CrystalDecisions.CrystalReports.Engine
Imports Cadastro.BLL
Imports GENERIC.BLL
Imports Solar.Core
Imports System.Data.OleDb
Imports View.Xml
Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports System.Windows.Forms.DataVisualization.Charting
Imports Key.BLL

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmConsultaAreceber
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents optDoc As System.Windows.Forms.RadioButton
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents SolarTextBox1 As Solar.Core.SolarTextBox_
    Friend WithEvents optCConta As System.Windows.Forms.RadioButton
    Friend WithEvents btnGravar As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch controls
    ''' directly, but a long handler freezes the form.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents pnSelecionado As Solar.Core.SolarPanel
    Friend WithEvents txtSelecionado As Solar.Core.SolarTextBox_
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtExceto As Solar.Core.SolarTextBox_
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The two LineShape fields can only be drawn when hosted inside a ShapeContainer like this
    ''' one.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so controls may be updated only from ProgressChanged or
    ''' RunWorkerCompleted, which are raised on the creating thread.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    ''' <summary>
    ''' The column fields from here through ID set the grid's cell layout, and cells can be
    ''' addressed by each column's Name.
    ''' </summary>
    Friend WithEvents Situacao As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents TDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Doc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Origem2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEmis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DMov As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVenc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CClifor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NClifor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Apelido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CPFCNPJ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Saldo As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A check box cell commits its value only when it leaves edit mode, so code reading it right
    ''' after a click can still see the old value.
    ''' </summary>
    Friend WithEvents Selecionar As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents sinal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obs1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COutro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label

#Region "Variaveis Publicas"


#End Region

#Region "Variaveis"
    ''' <summary>
    ''' These three business objects and the form field start as Nothing, and calling into any of
    ''' them before it is assigned raises NullReferenceException.
    ''' </summary>
    Private _ObterRelacaoContasAReceber As ObterRelacaoContasAReceberBo
    Private _ObterRelacaoContas As ObterRelacaoContaGerencialBo
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Private oFormContas As VIew.Cadastros.frmConsultaContaGerencial

    ''' <summary>
    ''' Nome do executável do uninfe
    ''' </summary>
    Public executavelUninfe As String

    Public _pathApp As String


    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String

    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    ''' <summary>
    ''' DataTable is a reference type, so assigning a table here shares it with the caller and row
    ''' changes are seen on both sides.
    ''' </summary>
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

    ''' <summary>
    ''' Class-level Dim fields are private to this class and both start at 0.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
#End Region


End Class
