' Partial class that declares the form's controls, its disposal and its private and public state.
' The Dispose override releases the designer's component container before the base form disposes.
' The fields hold camera capture objects from DirectX.Capture, the captured image and the path it
' was saved to, lookup forms, business-object instances, and DataTables and a DataView that other
' members of the class share. Public fields and the Shared DataTable can be set by code outside
' the form.
#Region "Option"
Option Strict Off
Option Explicit On
#End Region

#Region "Imports"
Imports Key.BLL
Imports Cadastro.BLL
Imports Key.Entidades
Imports Financeiro.BLL
Imports Key.LOG
Imports View.Cadastros
Imports Solar
Imports System.Text.RegularExpressions
Imports DirectX.Capture
Imports Solar.Core
Imports Wia
Imports View.Financeiro.Extencoes_Solar
#End Region


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmConcBanco
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed components are
            ' left alone. The container is Nothing when the designer created no components that
            ' need it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form.Dispose releases the window handle and the child controls in the
            ' Controls collection, which is why these control fields are not disposed one by one
            ' here.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnDigitalizar As System.Windows.Forms.Button
    Friend WithEvents btnEscolhaCheque As System.Windows.Forms.Button
    Friend WithEvents dgvScanner As System.Windows.Forms.DataGridView
    Friend WithEvents lblMensagem As System.Windows.Forms.Button
    Friend WithEvents DOC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ORIGEM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Caminho As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DMov As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoAnexo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SolarUIButtonRodape7 As Solar.Core.SolarUIButtonRodape
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents picImagem As System.Windows.Forms.PictureBox
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents zoomSlider As System.Windows.Forms.TrackBar
    Friend WithEvents picImagemX As System.Windows.Forms.PictureBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents SolarUIButtonRodape2 As Solar.Core.SolarUIButtonRodape
    Friend WithEvents SolarUIButtonRodape1 As Solar.Core.SolarUIButtonRodape
    Friend WithEvents SolarUIButtonRodape3 As Solar.Core.SolarUIButtonRodape
    Friend WithEvents SolarUIButtonRodape9 As Solar.Core.SolarUIButtonRodape
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer

#Region "Proprieades Da Classe"
    ''' <summary>
    ''' Camera, CaptureInfo and CamContainer are three pieces of DirectX.Capture state: a single
    ''' capture Filter, a Capture object and a Filters collection.
    ''' </summary>
    Private Camera As DirectX.Capture.Filter
    Private CaptureInfo As Capture
    Private CamContainer As DirectX.Capture.Filters
    ''' <summary>
    ''' The captured Image and the path it was saved to are kept at class level, so other methods in
    ''' the class can reach them.
    ''' </summary>
    Private capturaImagem As Image
    Private caminhoImagemSalva As String
    Private frmModalGlobal As Form

    Private oFormContas As frmConsultaContaGerencial
    Private oFormBancos As frmConsultaBancos
    Private oFormPessoa As frmConsultaPessoas
    Private retorno As Boolean

    Private mecheucomData As Boolean
    Private CConta As Integer
    Private indexX As Integer
    ''' <summary>
    ''' Dim at class level declares Private fields, so these fields have the same access as the
    ''' Private ones around them.
    ''' </summary>
    Dim _idCX_BANCO As Integer
    Dim _cBCO_CX_BANCO As Integer
    Dim filtro As String
    Dim contaPadraoCX_VENDA As String
    Dim codigopadrao_empresa As String

    ''' <summary>
    ''' These tables are only declared here and stay Nothing until some method assigns them, so code
    ''' that reads them must run after they are filled.
    ''' </summary>
    Dim dtRelacaoFluxo As DataTable
    Dim dtTalao As DataTable
    Dim listaArquivosDeletar As List(Of String)

    ''' <summary>
    ''' None of the business-object fields is created with New here, so each is Nothing until it is
    ''' assigned.
    ''' </summary>
    Private _AlterarChaveKeySys As AlterarValorKey_SysBo
    Private _ObterRelacaoContas As ObterRelacaoContaGerencialBo
    Private _ObterRelacaoCentroDecustos As ObterRelacaoCentroDeCustosBo
    Private _ObterRelacaoCX_Caixa As ObterRelacaoCX_CaixaBo
    Private _AlterarCX_VENDABo As AlterarCX_VENDABo
    Private _IncluirKey_SysBo As IncluirKey_SysBo
    Private _ObterRelacaobancos As ObterRelacaobancosBo
    Private _ObterRelacaoAnexoBo As ObterRelacaoAnexoBo
    Private _ExcluirAnexosBo As ExcluirAnexosBo
    Private _ObterRelacaoControleDeTalao As ObterRelacaoControleDeTalaoBo
    Private _ObterRelacaoCX_BancoBo As ObterRelacaoCX_BancoBo
    Private _AlterarCX_BancoBo As AlterarCX_BancoBo
    Private _AdicionarCX_BANCOBo As AdicionarCX_BancoBO
    Private _Adicionar_AnexosBO As AdicionarAnexosBo
    Private _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Private _log As KeyLog
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Private _AlterarTaloes As AlterarTaloesBo
    Private _AlterarCX_PAGAS As AlterarCX_PAGASBo
    Private _AlterarCX_RECEBIDAS As AlterarCX_RECEBIDASBo
    Private _Pessoa As Pessoa
    Private _Cliente As Cliente
    Private _Funcionario As Funcionario
    Private _Fornecedor As Fornecedor

    Private dtBancos As DataTable
    Private dtContas As DataTable
    Private dtCentroDecustos As DataTable
    Private dtAnexos As DataTable
    Private dtMovBanco As DataTable
    Private dtPessoa As DataTable
    Private dv As DataView

    Private dgvAnexosTMP As DataGridView
    ''' <summary>
    ''' Public fields like these can be set by the code that creates the form, before it is shown.
    ''' </summary>
    Public DEMONIOCCLIFOR As Integer

    Public mOrigem1 As String
    Public idCaixa As Integer
    Public oAPeRC As String
    Public apenasVer As Boolean
    Public tipo_ As String
    Public porem_ As String

    ''' <summary>
    ''' The nullable DateTime lets "no date" be told apart from a real date. HasValue is False until
    ''' a value is assigned.
    ''' </summary>
    Public dtMOVCX As DateTime?
    Public executavelUninfe As String
    ''' <summary>
    ''' Because this field is Shared and created with New, every instance of frmConcBanco uses the
    ''' same DataTable. A change made through one form is seen by all the others.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public DadosEmpresaLogada As Key_Empresa
    Public usuario As Loguin.Entidades.Key_Usuario
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
#End Region

    ''' <summary>
    ''' drag holds a Boolean flag, and mousex and mousey hold two integer coordinates. All three
    ''' start as False and 0.
    ''' </summary>
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer

    Dim dataHoradeHj As DateTime
    Private imagemScaneada As String
    Private imgOriginal As Image

End Class
