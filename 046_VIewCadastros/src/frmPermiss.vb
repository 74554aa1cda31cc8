' Declares the fields of the frmPermiss form: the columns of two grids, labels, two date pickers,
' a progress bar, entity and business-object references, and public settings. One set of columns
' covers a user code and name, a client or supplier code and name, days, a password date, an admin
' check box, department, password and bank. The dgvSolicit grid's columns cover action, system
' user, Windows user, date and time. Because the class is partial, every field here is shared by
' all parts of frmPermiss.
Imports Key.Entidades
Imports Key.LOG
Imports Key.BLL
Imports Cadastro.BLL
Imports Loguin.BLL

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPermiss
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in any part of the class attach to these controls' events with
    ''' Handles clauses, and assigning a new instance moves those handlers to it.
    ''' </summary>
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Cusuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NUsuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CClifor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NClifor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dias As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DSenha As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Unlike the text columns around it, Admin is a check box column.
    ''' </summary>
    Friend WithEvents Admin As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Depart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Senha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BANCO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents dtFim As Solar.Core.SolarDataPicker_
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents dtInicio As Solar.Core.SolarDataPicker_
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblIncluir As System.Windows.Forms.Label
    Friend WithEvents lblAlterar As System.Windows.Forms.Label
    Friend WithEvents lblExcluir As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape8 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents lblMensagemSolicit As System.Windows.Forms.Button
    Friend WithEvents dgvSolicit As System.Windows.Forms.DataGridView
    Friend WithEvents acao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UsuarioSistema As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UsuarioWindows As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Data As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hora As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pbG As Solar.Core.ProgressbarWithPercentage

    Private oFormPessoa As frmConsultaPessoas

    ''' <summary>
    ''' At class level, Dim declares Private fields, so dv and rowNew are visible only inside
    ''' frmPermiss and stay Nothing until assigned.
    ''' </summary>
    Dim dv As DataView
    Dim rowNew As DataRow


    Dim _Pessoa As Pessoa
    Dim _Cliente As Cliente
    Dim _Funcionario As Funcionario
    Dim _Fornecedor As Fornecedor
    Dim _log As KeyLog
    ''' <summary>
    ''' These business-object references are Private and start as Nothing, so each one must be
    ''' created before any of its methods is called.
    ''' </summary>
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Private _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Private _IncluirKey_SysBo As IncluirKey_SysBo
    Private _ObtemRelacaoModulos As ObterKeyModuloBo
    Private _InformacoesUsuarioLogado As InformacoesUsuarioLogadoBo
    Private _AlterarPermissaoUsuario As AlterarPermissaoUsuarioBo
    Private _IncluirKey_PERMIS As IncluirKey_PERMISBo
    Private _IncluirKey_Usuario As AdicionarKey_UsuarioBo
    Private _AlterarDadosKey_Usuario As AlterarDadosKey_UsuarioBo


    ''' <summary>
    ''' These fields are Public, so the code that creates the form can set the paths, connection
    ''' line, user, company and tables before showing it. Each one stays Nothing until set.
    ''' </summary>
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String

    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

#Region "Mover Formulario"
#Region "Codigo para mover formulario sem bordas com o Mouse"
    ''' <summary>
    ''' These are Private Integers that hold an x and y pair and start at zero.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer


#End Region
#End Region

#Region "Variaveis Globais para Selecao de Modulos ou Usuarios"
#End Region


End Class
