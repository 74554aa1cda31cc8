' Declares the fields of a Windows Forms window, as a designer-generated partial class, for
' recording cheques: its labels, text boxes, date pickers, combo box, grid columns, picture boxes,
' buttons and radio buttons, plus DirectX capture objects and image fields for pictures.
' Business-logic objects cover cheques, banks, people, management accounts, bank and cash entries
' and attachments, and sit beside typed report tables and entity objects. Public fields carry the
' connection string, application path, logged-in user, company data and permissions, and any code
' holding the form can set them. Fields declared with Dim are private to the class.
Imports System.Data.SqlClient
Imports RPT.Ficha.Pessoa.dsDiversos.dtChequesDataTable
Imports Solar.Core
Imports System.Data
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmChequesdeTerceiros
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these controls are declared WithEvents, handlers can bind to them with Handles
    ''' clauses, and assigning a new control to a field moves those bindings to the new object;
    ''' renaming a field breaks every Handles clause that names it.
    ''' </summary>
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As Solar.Core.SolarTextBox_
    Friend WithEvents pnCadastros As System.Windows.Forms.Panel
    Friend WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Friend WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Friend WithEvents mskDVenc As Solar.Core.SolarDataPicker_
    Friend WithEvents SolarLabel3 As Solar.Core.SolarLabel
    Friend WithEvents mskDEmis As Solar.Core.SolarDataPicker_
    Friend WithEvents SolarLabel2 As Solar.Core.SolarLabel
    Friend WithEvents mskDMov As Solar.Core.SolarDataPicker_
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SolarLabel5 As Solar.Core.SolarLabel
    Friend WithEvents txtBanco As Solar.Core.SolarTextBox_
    Friend WithEvents txtCCor As Solar.Core.SolarTextBox_
    Friend WithEvents SolarLabel7 As Solar.Core.SolarLabel
    Friend WithEvents txtAgencia As Solar.Core.SolarTextBox_
    Friend WithEvents SolarLabel6 As Solar.Core.SolarLabel
    Friend WithEvents SolarLabel8 As Solar.Core.SolarLabel
    Friend WithEvents txtCEmit As Solar.Core.SolarTextBox_
    Friend WithEvents SolarLabel10 As Solar.Core.SolarLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SolarLabel9 As Solar.Core.SolarLabel
    Friend WithEvents txtObs As Solar.Core.SolarTextBox_
    Friend WithEvents SolarLabel12 As Solar.Core.SolarLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SolarLabel14 As Solar.Core.SolarLabel
    ''' <summary>
    ''' Despite the prefix it shares with the date pickers, this field is typed as a SolarLabel, so
    ''' it has no date value of its own.
    ''' </summary>
    Friend WithEvents mskdEnvj As Solar.Core.SolarLabel
    Friend WithEvents mskDEnv As Solar.Core.SolarDataPicker_
    Friend WithEvents SolarLabel13 As Solar.Core.SolarLabel
    Friend WithEvents SolarLabel11 As Solar.Core.SolarLabel
    Friend WithEvents SolarLabel21 As Solar.Core.SolarLabel
    Friend WithEvents cboDesab As Solar.Core.SolarComboBox_
    Friend WithEvents SolarLabel15 As Solar.Core.SolarLabel
    Friend WithEvents SolarLabel16 As Solar.Core.SolarLabel
    Friend WithEvents SolarUIButtonRodape9 As Solar.Core.SolarUIButtonRodape
    Friend WithEvents picImagemX As System.Windows.Forms.PictureBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents picImagem As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' These columns are typed as DataGridView column objects; only desab is a check-box column, so
    ''' its cells hold a checked state rather than text.
    ''' </summary>
    Friend WithEvents Doc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Agencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Banco As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVenc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NPort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents desab As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents FOTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SolarLabel17 As Solar.Core.SolarLabel
    Friend WithEvents lstDocs As System.Windows.Forms.ListBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' These two options are plain RadioButtons; which one is checked is the only state they expose
    ''' here.
    ''' </summary>
    Friend WithEvents optApenasNaoEnviados As System.Windows.Forms.RadioButton
    Friend WithEvents optTodosCarteira As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' These hold references to lookup forms and stay Nothing until an instance is assigned.
    ''' </summary>
    Dim oFormContas As frmConsultaContaGerencial
    Dim oFormPessoa As frmConsultaPessoas

    ' FORMS GLOBAIS

    Dim Camera As DirectX.Capture.Filter
    Dim CaptureInfo As DirectX.Capture.Capture
    Dim CamContainer As DirectX.Capture.Filters
    Dim capturaImagem As Image
    Dim caminhoImagemSalva As String

    Dim _pathAppArquivostaner As String

    ''' <summary>
    ''' These public fields have no initializers, so each is Nothing until the code that creates the
    ''' form assigns it.
    ''' </summary>
    Public _cheque As String
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String

    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable


    Public executavelUninfe As String

    Dim retorno As Boolean

    ''' <summary>
    ''' Business-logic objects are declared without New, so each one is Nothing, and any member call
    ''' on it fails, until an instance is assigned.
    ''' </summary>
    Dim _log As Key.LOG.KeyLog
    Dim _DadosChave As Key.BLL.ObterValorChaveConfigBo 'MÉTODO PARA OBTER PATH DA PASTA APP.DATA
    Dim _ObterRelacaoChequesBo As Cadastro.BLL.ObterRelacaoChequesBo
    Dim _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Dim _ObterRelacaobancos As Financeiro.BLL.ObterRelacaobancosBo
    Dim _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Dim _AdicionarChequesTerceiros As Cadastro.BLL.AdicionarChequeTerceirosBo
    Dim _AlterarChequesTerceiros As Cadastro.BLL.AlterarChequeTerceirosBo
    Dim _ExcluirCHequeTerceiros As Cadastro.BLL.ExcluirChequeTerceirosBo
    Dim _IncluirCX_BANCO As Financeiro.BLL.AdicionarCX_BancoBO
    Dim _ObterRelacaoContas As Cadastro.BLL.ObterRelacaoContaGerencialBo
    Dim _AdicionarCX_CAIXA As Financeiro.BLL.AdicionarCX_CAIXABo
    Dim _AlterarCX_CAIXA As Financeiro.BLL.AlterarCX_VENDABo
    Dim _ObterRelacaoCX_BancoBo As Financeiro.BLL.ObterRelacaoCX_BancoBo
    Dim _ObterRelacaoAnexoBo As Cadastro.BLL.ObterRelacaoAnexoBo
    Dim _ExcluirAnexosBo As Cadastro.BLL.ExcluirAnexosBo

    ''' <summary>
    ''' These typed data tables come from the dsDiversos dataset and are Nothing until they are
    ''' created.
    ''' </summary>
    Dim dtCheques As RPT.Ficha.Pessoa.dsDiversos.dtChequesDataTable
    Dim dtempresa As RPT.Ficha.Pessoa.dsDiversos.dtEmpresaDataTable
    ' Entidades
    Dim _Pessoa As Key.Entidades.Pessoa
    Dim _Cliente As Key.Entidades.Cliente
    Dim _Funcionario As Key.Entidades.Funcionario
    Dim _Fornecedor As Key.Entidades.Fornecedor
    Dim _CX_BANCO As Key.Entidades.CX_BANCO
    Dim _CX_CAIXA As Key.Entidades.CX_CAIXA


    Dim mousex As Integer ' guarda posição do x que esta o mouse
    Dim mousey As Integer ' guarda posição do y que esta o mouse

    ''' <summary>
    ''' imgOriginal and caminhoImagem are private, so only members of this class can read or set the
    ''' kept image and its path.
    ''' </summary>
    Private imgOriginal As Image

    Private caminhoImagem As String

End Class
