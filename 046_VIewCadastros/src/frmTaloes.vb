' Declares the state of one part of a partial Windows Forms class: its designer controls, camera
' capture objects, a log, business-layer objects, entity references and configuration values. No
' code runs here. Every field except the shared DataTable starts as Nothing, False or zero, so
' each object must be created or assigned before any handler uses it. The shared DataTable is
' created once and is the same object for every instance of the form, while all other fields
' belong to each instance.
Imports Solar
Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports System.Text.RegularExpressions
Imports DirectX.Capture
Imports Solar.UTF8
Imports System.Drawing.Imaging

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTaloes
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets other code in the same assembly reach these controls; WithEvents means that
    ''' assigning a new control to one of these fields moves Handles-bound handlers from the old
    ''' control to the new one.
    ''' </summary>
    Friend WithEvents SolarLabel7 As Solar.Core.SolarLabel
    Friend WithEvents dtDTUso As System.Windows.Forms.DateTimePicker
    Friend WithEvents SolarLabel8 As Solar.Core.SolarLabel
    Friend WithEvents SolarLabel9 As Solar.Core.SolarLabel
    Friend WithEvents SolarLabel11 As Solar.Core.SolarLabel
    Friend WithEvents SolarLabel12 As Solar.Core.SolarLabel
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents optDesabN As System.Windows.Forms.RadioButton
    Friend WithEvents optDesab As System.Windows.Forms.RadioButton
    Friend WithEvents optAgencia As System.Windows.Forms.RadioButton
    Friend WithEvents optConta As System.Windows.Forms.RadioButton
    Friend WithEvents SolarUIButtonRodape7 As Solar.Core.SolarUIButtonRodape
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A TrackBar's Value is an Integer kept between its Minimum and Maximum, so whatever reads it
    ''' gets whole-number steps within that range.
    ''' </summary>
    Friend WithEvents zoomSlider As System.Windows.Forms.TrackBar
    Friend WithEvents SolarLabel13 As Solar.Core.SolarLabel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents PictureBox3X As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Of the seven grid columns declared below, only usada is a check-box column, so its cells
    ''' hold a check state while the others hold text.
    ''' </summary>
    Friend WithEvents dgvFolhas As System.Windows.Forms.DataGridView
    Friend WithEvents CCor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents digCC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CBanco As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NBco As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Folha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DocOrigem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents usada As System.Windows.Forms.DataGridViewCheckBoxColumn

    'intância de outros formulários
    Dim oFormPessoa As frmConsultaPessoas
    'Form utilizado para abrir tela modal que serão abertas pela tela formInserirDadosSimplePesquisa e frmCadPessoas.

    Public _looOut As Boolean 'Váriavel usada internamente no Form


    'Váriavel para controle de retorno de métodos.
    Private retorno As Boolean



#Region "DataTable"

#End Region


#Region "Câmera"

    ''' <summary>
    ''' Camera holds a single device Filter, CamContainer a Filters collection and CaptureInfo a
    ''' DirectX.Capture Capture object; all three start as Nothing and must be set before any
    ''' capture call.
    ''' </summary>
    Private Camera As Filter
    Private CaptureInfo As DirectX.Capture.Capture
    Private CamContainer As Filters
    ''' <summary>
    ''' These two fields are kept apart from imgOriginal and caminhoImagem at the end of the class,
    ''' so two images and two paths can be held at once.
    ''' </summary>
    Private capturaImagem As Image
    Private caminhoImagemSalva As String

#End Region


#Region "Key.LOG"

    'Log.
    Private _log As KeyLog

#End Region

#Region "Seção de Instâncias "

#Region "Key_BLL"

    'Consultar.
    Private _DadosChave As ObterValorChaveConfigBo
    ''' <summary>
    ''' The business-layer objects below are only declared; each stays Nothing until it is created,
    ''' and a call on one before that raises a NullReferenceException.
    ''' </summary>
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
#End Region

#Region "Financeiro_BLL"

    Private _ObterRelacaobancos As Financeiro.BLL.ObterRelacaobancosBo

#End Region

#Region "Cadastro_BLL"

    Private ObterRelacaoCidades As Cadastro.BLL.ObterRelacaoCidadesBo

    'Consultar.
    Private _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo

    'Adicionar.
    Private _AdicionarBancoBo As Cadastro.BLL.AdicionarBancoBo
    Private _AdicionarTaloes As Cadastro.BLL.AdicionarTaloesBo

    'Alterar.
    Private _AlterarTaloes As Cadastro.BLL.AlterarTaloesBo

    'Alterar.
    Private _AlterarBanco As Cadastro.BLL.AlterarBancoBo

    'Remover.
    Private _ExcluirBanco As Cadastro.BLL.ExcluirBancoBo
    Private _ExcluirTalao As Cadastro.BLL.ExcluirFolhaTalaoBo

    'Consultar.
    Private _ObterRelacaoControleTalao As Cadastro.BLL.ObterRelacaoControleDeTalaoBo
    Private _ObterRelacaoAnexoBo As Cadastro.BLL.ObterRelacaoAnexoBo

    'Remover.
    Private _ExcluirAnexosBo As Cadastro.BLL.ExcluirAnexosBo

#End Region

#End Region

#Region "Decalração de Variáveis"

    Private _Pessoa As Key.Entidades.Pessoa
    Private _Cliente As Key.Entidades.Cliente
    Private _Funcionario As Key.Entidades.Funcionario
    Private _Fornecedor As Key.Entidades.Fornecedor

    ''' <summary>
    ''' These public fields are Nothing until the caller assigns them, so the caller must fill them
    ''' before any code reads them.
    ''' </summary>
    Public dtConfigGeral As DataTable 'COPIADO DA TELA PRINCIPAL.
    Public _pathApp As String         'COPIADO DA TELA PRINCIPAL.
    Public LinhaConexao As String         'COPIADO DA TELA PRINCIPAL.
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario 'COPIADO DA TELA PRINCIPAL.
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa 'COPIADO DA TELA PRINCIPAL.
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
#End Region

#Region "Declaração de Variáveis Globais da Tela Toda"
    'VARIÁVEIS GLOBAIS DA TELA TODA.
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    Private mousex As Integer
    Private mousey As Integer
    ''' <summary>
    ''' Keeping a separate Image reference here lets a control show a different image while this one
    ''' stays as it was.
    ''' </summary>
    Private imgOriginal As Image
    Private caminhoImagem As String
#End Region

End Class
