' Declares the fields behind a Windows Forms screen for third-party cheque records: the
' designer-placed controls, webcam capture objects from the DirectX.Capture library,
' business-layer objects from the Financeiro, Cadastro, Key and Loguin namespaces, and entity
' objects. The Public fields are the form's input surface: any caller holding the instance can
' assign connection, user, company, configuration and permission data before using it. Every
' reference field starts as Nothing, every Integer as 0 and every Boolean as False until assigned.
' Because the class is Partial, code in other parts of the same class reads and writes these
' fields directly.
Imports Solar.Core.Util
Imports Solar.Core.Validadores
Imports Solar.Form
Imports System.Data
Imports DirectX.Capture
Imports Solar.Core
Imports System.Data.DataTable
Imports Loguin.BLL
Imports Solar.Core.Atualizador
Imports Loguin.Entidades
Imports View.Cadastros
Imports Key.LOG
Imports DirectX.Capture.Filters
Imports Key.BLL
Imports System.Net.Mail
Imports View.Cadastros.frmConsultaPessoas
Imports Loguin.Conex
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Key.Entidades
Imports Loguin.Enumeradores
Imports Cadastro.Entidades
Imports Key.BLL.GerarEmail

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmConcChequeTerceiros
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Friend WithEvents lets any part of this partial class attach handlers with Handles clauses,
    ''' and assigning a new control to one of these fields moves those handlers to the new instance
    ''' automatically; Friend also exposes each control to the rest of the assembly.
    ''' </summary>
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Friend WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Both timers are WinForms timers, so their Tick handlers run on the UI thread and can update
    ''' controls without marshalling.
    ''' </summary>
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents tm2 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblDTEmis As System.Windows.Forms.Label
    Friend WithEvents picEditOrigem As System.Windows.Forms.PictureBox
    Friend WithEvents lblOrigem As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents txtOrigem As Solar.Core.SolarTextBox_
    Friend WithEvents dtDTEmis As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' A PowerPacks LineShape is drawn only while it belongs to a ShapeContainer, so each line here
    ''' has to stay paired with its container.
    ''' </summary>
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SolarLabel2 As Solar.Core.SolarLabel
    Friend WithEvents mskDMov As Solar.Core.SolarDataPicker_
    Friend WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Friend WithEvents SolarLabel5 As Solar.Core.SolarLabel
    Friend WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Friend WithEvents mskDVenc As Solar.Core.SolarDataPicker_
    Friend WithEvents SolarLabel9 As Solar.Core.SolarLabel
    Friend WithEvents SolarLabel8 As Solar.Core.SolarLabel
    Friend WithEvents SolarLabel10 As Solar.Core.SolarLabel
    Friend WithEvents SolarLabel7 As Solar.Core.SolarLabel
    Friend WithEvents SolarLabel6 As Solar.Core.SolarLabel
    Friend WithEvents SolarLabel12 As Solar.Core.SolarLabel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnDigitalizar As System.Windows.Forms.Button
    Friend WithEvents picImagem As System.Windows.Forms.PictureBox
    Friend WithEvents picImagemX As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SolarLabel16 As Solar.Core.SolarLabel
    Friend WithEvents txtObsBanco As Solar.Core.SolarTextBox_
    Friend WithEvents SolarLabel15 As Solar.Core.SolarLabel
    Friend WithEvents txtDocBanco As Solar.Core.SolarTextBox_
    Friend WithEvents SolarLabel14 As Solar.Core.SolarLabel
    Friend WithEvents mskdEnvj As Solar.Core.SolarLabel
    Friend WithEvents mskDEnv As Solar.Core.SolarDataPicker_
    Friend WithEvents btnGravar As System.Windows.Forms.Button
    ''' <summary>
    ''' The grid's columns are held as fields, so code can reach them by field reference rather than
    ''' by column-name strings, and renaming a column's Name does not break those references.
    ''' </summary>
    Friend WithEvents dgvScanner As System.Windows.Forms.DataGridView
    Friend WithEvents DOC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ORIGEM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Caminho As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DMov As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoAnexo As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Although its name suggests a label, this is declared as a Button, so it exposes Button
    ''' members and Click events.
    ''' </summary>
    Friend WithEvents lblMensagem As System.Windows.Forms.Button
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtEnv As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

    'caso o form deseja abrir um form modal

    'caso o form deseja abrir o form de pessoa será atribuido um valor
    Dim oFormPessoa As frmConsultaPessoas

    'caso o form deseja abrir o form de contas gerencias será atribuido um valor
    Dim oFormContas As frmConsultaContaGerencial

    'variaveis para a camera
    Dim Camera As Filter
    ''' <summary>
    ''' These DirectX.Capture objects are Nothing until assigned, so any capture code must create or
    ''' select them before use.
    ''' </summary>
    Dim CaptureInfo As Capture
    Dim CamContainer As Filters
    ''' <summary>
    ''' Image is a reference type that implements IDisposable, so overwriting this field without
    ''' disposing the previous image holds its GDI+ resources until finalization.
    ''' </summary>
    Dim capturaImagem As Image 'ONDE SERA ARMAZENADA A IMAGEM CAPTUTA
    ''' <summary>
    ''' As a String field, this is Nothing rather than empty until a save path is assigned.
    ''' </summary>
    Dim caminhoImagemSalva As String


    'variavel para setar o caixa padrão do sistema

    'responsavel por receber o numero do caixa
    Dim codigopadrao_empresa As Integer
    'Variavel para armazernar a ID  do cheque
    ''' <summary>
    ''' This starts as False, as does totalmenteCarregado. Code that reads either one before it is
    ''' set sees False.
    ''' </summary>
    Dim retorno As Boolean

    ''' <summary>
    ''' Nothing until a KeyLog instance is assigned, so logging calls made before that would fail.
    ''' </summary>
    Dim _log As KeyLog


    'BLL INICIALIZADOS PARA CARREGAR AS RELAÇÕES NECESSÁRIAS PARA O FORMULÁRIO
    Dim _ObterRelacaoCX_Caixa As ObterRelacaoCX_CaixaBo
    ''' <summary>
    ''' Within a class, a member declared with Dim is Private, so the Dim and Private business-layer
    ''' fields here all have the same access level.
    ''' </summary>
    Private _DadosChave As ObterValorChaveConfigBo
    Dim _ObterRelacaoChequesBo As ObterRelacaoChequesBo
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Private _ObterRelacaobancos As ObterRelacaobancosBo
    Dim _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Dim _AdicionarChequesTerceiros As AdicionarChequeTerceirosBo
    Dim _AlterarChequesTerceiros As AlterarChequeTerceirosBo
    Dim _ExcluirCHequeTerceiros As ExcluirChequeTerceirosBo
    Private _IncluirCX_BANCO As AdicionarCX_BancoBO
    Dim _ObterRelacaoContas As ObterRelacaoContaGerencialBo
    Private _AdicionarCX_CAIXA As AdicionarCX_CAIXABo
    Private _AlterarCX_CAIXA As AlterarCX_VENDABo
    Private _ObterRelacaoCX_BancoBo As ObterRelacaoCX_BancoBo
    Dim _ObterRelacaoAnexoBo As ObterRelacaoAnexoBo
    Dim _ExcluirAnexosBo As ExcluirAnexosBo
    Private _IncluirKey_SysBo As IncluirKey_SysBo
    Private _AlterarCX_VENDABo As AlterarCX_VENDABo
    Private _AlterarCX_Cheque As Alterar_CX_CHEQUEBo
    Private _Adicionar_AnexosBO As AdicionarAnexosBo
    Private _AdicionarCX_Cheque As AdicionarCX_CHEQUEBo
    Private _AlterarChaveKeySys As AlterarValorKey_SysBo


    'ESTANCIANDO AS RELAÇÃO NECESSÀRIAS

    Dim _Pessoa As Pessoa
    ''' <summary>
    ''' These entity references are Nothing until loaded or created, so code reading their
    ''' properties depends on an earlier assignment.
    ''' </summary>
    Dim _Cliente As Cliente
    Dim _Funcionario As Funcionario
    Dim _Fornecedor As Fornecedor
    Dim _CX_BANCO As CX_BANCO
    Dim _CX_CAIXA As CX_CAIXA

    ' DECLARAÇÂO DE PARAMETROS DE ENTRADA DE DADOS FORM
    Public oAPeRC As String
    ''' <summary>
    ''' With no assignment from the caller, idCaixa stays 0, apenasVer stays False and the String
    ''' fields stay Nothing.
    ''' </summary>
    Public idCaixa As Integer
    Public mOrigem1 As String
    Public tipo_ As String
    Public apenasVer As Boolean
    Public _cheque As String

    ''' <summary>
    ''' These DataTables are Nothing unless the caller assigns them, so reading their Rows before
    ''' that would throw.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String

    ''' <summary>
    ''' Both coordinates start at 0 and are plain Integers, so they hold no value until code assigns
    ''' them.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer


    ''' <summary>
    ''' Image is a reference type, so assigning this field from capturaImagem, or the reverse,
    ''' shares one object rather than copying it, and disposing either one affects both.
    ''' </summary>
    Private imgOriginal As Image


End Class
