' Declares the state of a Windows Forms dialog: the designer-generated controls, business-object
' references, product, user and company data, numeric Double fields and Boolean flags. The
' controls are declared WithEvents so that event handlers can attach to them through Handles
' clauses. The Public fields are the surface that code creating the form can fill in before
' showing it.
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.Entidades
Imports Loguin.Entidades
Imports Solar
Imports RPT.Ficha.Pessoa
Imports Wait.BLL
Imports Solar.Fiscal
Imports Key.LOG
Imports Extencoes_Solar

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCalculoRapidoPreco
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A WithEvents field raises its control's events to every handler declared with Handles on it,
    ''' and assigning a new control to the field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents Check1 As System.Windows.Forms.RadioButton
    Friend WithEvents ChromeRadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents txtFabIPI As Solar.Core.SolarTextBox_
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents NsGroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents SolarUIButton1 As Solar.Core.SolarUIButton
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents cboFormula As Solar.Core.SolarComboBox_
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents NsGroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents NsGroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents txtAsTrib As Solar.Core.SolarTextBox_
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents optSTPercent As System.Windows.Forms.RadioButton
    Friend WithEvents optStReais As System.Windows.Forms.RadioButton

    Private msgLog As String
    Private _log As KeyLog

    ''' <summary>
    ''' Public fields, unlike properties, run no validation, so whatever a caller assigns is kept as
    ''' given; numeric fields start at zero and reference fields start as Nothing until they are
    ''' assigned.
    ''' </summary>
    Public SubTitle As String
    Public _pathApp As String
    Public dtConfigGeral As DataTable
    Public AlterarPreco As Boolean
    Public idProduto As Int32
    Public cstPisCofins As String
    Public mb5291DE As Double
    Public mb5291FE As Double
    Public strDE_FE As String
    Public permissaoUsuario As DataTable

    ''' <summary>
    ''' These references start as Nothing, so each one must be assigned before any member is called
    ''' on it; otherwise a NullReferenceException is thrown.
    ''' </summary>
    Private _IncluirKey_SysBo As IncluirKey_SysBo
    Private oPreco As AlterarPrecoDeVendaBo
    Private oPrecoSebrae As AlterarPrecoVenda_SebraeBo
    Private _ObterRelacaoProdutos As ObterRelacaoProdutosBo
    Private _AlterarProduto As AlterarProdutoBo

    Private _produto As PRODUTO

    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa

    Private frmModalGlobal As Form

    Private dtProdutoTmp As DataTable
    Private formuladePreco As Int32
    Private sAlicPISN As Double
    Private sAlicCOFINSN As Double

    ''' <summary>
    ''' Each Double here starts at 0.0 and each Boolean at False until code sets it.
    ''' </summary>
    Private dblagSTPadaro As Double
    Private dblASimples As Double
    Private dblAComis As Double
    Private dblOutro As Double
    Private dblICMSUF As Double
    Private dblMAV As Double
    Private dblMAP As Double
    Private dblMPromo As Double
    Private dblMin As Double
    Private bytOptanteSimplesNacional As Boolean
    Private retorno As Boolean
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer
End Class
