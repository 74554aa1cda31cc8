' Holds the shared state of a Windows Forms form split across partial class files: designer-placed
' grid columns, buttons, line shapes, labels, a check box and two progress bars, plus private
' numeric, flag and entity fields, business-object references and public fields that outside code
' can assign. The fields carry no logic of their own. Any field not yet assigned holds its type's
' default: zero for numbers, False for Boolean, and Nothing for object and nullable fields.
Imports Solar.Core.Extensao
Imports System.Data.SqlClient
Imports System.IO.File
Imports System.Runtime.InteropServices
Imports System.Security
Imports System.Net.Mail
Imports System
Imports System.Drawing.Printing
Imports Wait.BLL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmConverte
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these columns WithEvents lets handlers elsewhere in the partial class attach
    ''' through Handles clauses. Assigning a new instance to one of these fields moves those
    ''' handlers to the new object.
    ''' </summary>
    Friend WithEvents vUnCom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents deletar As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Documento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents concluido As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PFISICO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PFISCAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkMostrat As System.Windows.Forms.CheckBox
    Friend WithEvents lblAguarde As System.Windows.Forms.Label
    ''' <summary>
    ''' Both progress bars use the Solar.Core control type rather than the standard ProgressBar.
    ''' </summary>
    Friend WithEvents Pb As Solar.Core.ProgressbarWithPercentage
    Friend WithEvents Pb2 As Solar.Core.ProgressbarWithPercentage
    Friend WithEvents Doc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEmis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CClifor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NClifor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents buceta As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Conv As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Converter As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Marcado As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents CLocal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CVend As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obs As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label

    ''' <summary>
    ''' These Double fields read as 0 until assigned. Any arithmetic that runs before they are set
    ''' works with zero instead of failing.
    ''' </summary>
    Private dblAICMSVendaDE As Double
    Private dblAICMSVendaFE As Double

    Private impostoestadual As Double
    Private impostofederal As Double

    Private bc5295DE As Double
    Private bc5295FE As Double

    Private dblMAV As Double
    Private dblMAP As Double
    Private dblMPromo As Double
    Private dblMin As Double

    ''' <summary>
    ''' These entity references start as Nothing. Reading a member through one before it is assigned
    ''' throws a NullReferenceException.
    ''' </summary>
    Private _Pessoa As Key.Entidades.Pessoa
    Private _Funcionario As Key.Entidades.Funcionario
    Private _Fornecedor As Key.Entidades.Fornecedor
    Private _Cliente As Key.Entidades.Cliente
    Private _Produto As Key.Entidades.PRODUTO
    ''' <summary>
    ''' These plain Boolean fields start as False. Code cannot tell a value that was never set from
    ''' one set to False.
    ''' </summary>
    Private _looOut As Boolean
    Private retorno As Boolean
    Private blUsouNumero As Boolean
    ''' <summary>
    ''' Being nullable, this flag has three states. It stays Nothing until first assigned, so a
    ''' check must handle Nothing separately from True and False.
    ''' </summary>
    Private blProibepropostaParaNF As Boolean?

    Private dblASimples As Double
    Private sAlicPISN As Double
    Private sAlicCOFINSN As Double
    Private dblagSTPadaro As Double
    Private dblAComis As Double


    ''' <summary>
    ''' A single form reference is kept in a field, so each assignment replaces the one held before.
    ''' </summary>
    Private oFormPessoa As VIew.Cadastros.frmConsultaPessoas


    Private _log As Key.LOG.KeyLog


    'Chave de configuraçao
    Private _DadosChave As Key.BLL.ObterValorChaveConfigBo
    ''' <summary>
    ''' Like the other business-object fields below, this starts as Nothing and must be created
    ''' before any call through it.
    ''' </summary>
    Private _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo


    Private _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Private _LocalCliente As Cadastro.BLL.ObterLocalClienteBo
    Private _ObterRelacaoCFOP As Cadastro.BLL.ObterRelacaoCFOPBo
    Private _ObterRelacaoCST As Cadastro.BLL.ObterRelacaoCSTBo
    Private _ObterRelacaoProduto As Cadastro.BLL.ObterRelacaoProdutosBo
    Private _ObterRelacaoCOICFOP As Cadastro.BLL.ObterRelacaoCOICFOPBo
    Private _ObterRelacaoICMS_UF As Cadastro.BLL.ObterRelacaoICMS_UFBo
    Private _ObterRelacaoDocumentos As Vendas.BLL.ObterRelacaoDocumentosBo
    Private _ObterRelacaoDocumentosOSA As Vendas.BLL.ObterRelacaoDocumentosOSABo
    Private _ObterRelacaoProdutosDocumento As Vendas.BLL.ObterRelacaoProdutosDocumentoBo
    Private _ObterRelacaoProdutosDocumentoOSA As Vendas.BLL.ObterRelacaoProdutosDocumentoOSABo

    ''' <summary>
    ''' These are public fields, not properties. Any holder of the form can overwrite them at any
    ''' moment, with no notification to the form.
    ''' </summary>
    Public UsarBloqueioDeEstoqueNegativo As Integer
    ''' <summary>
    ''' One statement declares two String fields here, and both start as Nothing.
    ''' </summary>
    Public executavelUninfe, _pathApp As String

    Public LinhaConexao As String

    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    ''' <summary>
    ''' These DataTable fields are shared references. A caller that keeps the same table sees any
    ''' rows changed through the form, and the reverse.
    ''' </summary>
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    Public deolhonoimposto As String

    ''' <summary>
    ''' These Integers start at 0. Since 0 is also a valid first row or cell index, a value of 0
    ''' does not show whether the field was ever set.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer
    Private currentCell As Integer
    Private currentRow As Integer
End Class
