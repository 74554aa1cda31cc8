' Declares the designer-generated half of a form class: its date pickers, labels, button and grid
' columns, plus fields for helper forms, data tables, business objects, entities, session settings
' and drag state.
Imports System.Windows.Forms
Imports Solar.Core.SolarTextBox_

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMeuVeic
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dtDMov As Solar.Core.SolarDataPicker_
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its prefix, this field is a DateTimePicker, so its Value property gives a DateTime
    ''' rather than text.
    ''' </summary>
    Friend WithEvents txtDGarantia As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Being WithEvents, these grid column fields can have handler methods attached to their events
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents CVeic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NVeic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DMov As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Doc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents qCOM2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Produto_Servico As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VTot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button13 As System.Windows.Forms.Button


#Region "VARIAVEIS GLOBAIS"

    ''' <summary>
    ''' These form references start as Nothing until code assigns them.
    ''' </summary>
    Private oFormPessoa As frmConsultaPessoas
    Private oFormPesquisaveiculoEmpresa As frmconsultaMeu_VEIC

    Private frmModalGlobal As System.Windows.Forms.Form
    ''' <summary>
    ''' Because these fields are Public, code outside the form can set or read them directly on the
    ''' form instance.
    ''' </summary>
    Public _looOut As Boolean
    Private msgLog As String
    Private retorno As Boolean

    'dataTable
    Dim dtPessoa As DataTable
    ''' <summary>
    ''' Class-level Dim fields are Private, and these tables hold Nothing until something assigns
    ''' them, so code reading them must fill them first.
    ''' </summary>
    Dim dtMeu_veic As DataTable
    Dim dtRelacao As DataTable
    Dim dtVeiculo As DataTable

    'Logs
    Dim _log As Key.LOG.KeyLog

    'DADOS
    Dim _DadosChave As Key.BLL.ObterValorChaveConfigBo

    'METODOS BO_____________________________________________________
    Dim _ObterRelacao_Meu_Veic As Cadastro.BLL.ObterRelacaoVeiculosEmpresaBo
    ''' <summary>
    ''' Each business-object field must be created before its methods are called, or the call throws
    ''' a NullReferenceException.
    ''' </summary>
    Dim _ObterObterControledaFrota As Cadastro.BLL.ObterControledaFrotaBo
    Dim _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Dim _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Private _obterRelacaoMeuVeic As Cadastro.BLL.ObterRelacaoMeu_VeicBo
    Dim _IncluirMovimento_ControleFrota As Cadastro.BLL.IncluirMovimento_ControleFrotaBo
    Dim _AlterarMovimento_ControleFrota As Cadastro.BLL.AlterarMovimento_ControleFrotaBo
    Dim _Deletar_Movimento_ControleFrota As Cadastro.BLL.Deletar_Movimento_ControleFrotaBo


    ''' <summary>
    ''' The entity fields are also unassigned references.
    ''' </summary>
    Dim _Pessoa As Key.Entidades.Pessoa
    Dim _Cliente As Key.Entidades.Cliente
    Dim _Funcionario As Key.Entidades.Funcionario
    Dim _Fornecedor As Key.Entidades.Fornecedor

    'SISTEMA-----------------------------------------------------
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String

    'LOGIN
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable

    'GLOBAIS
    Public executavelUninfe As String

#End Region

    ''' <summary>
    ''' The drag flag starts as False, and both coordinates start at zero until code assigns them.
    ''' </summary>
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer

End Class
