' Declares the fields of a Windows Forms screen whose names point to bank slips (boletos),
' receivables, banks, contacts and e-mail recipients. Child forms, data tables and entity objects
' are created as soon as an instance is built. The other fields stay Nothing until code elsewhere
' assigns them. The constructor builds the controls, and Dispose releases them together with the
' base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmChamaBoleto
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape

    ''' <summary>
    ''' Both counters start at zero for each new instance of the form.
    ''' </summary>
    Dim CConta As Integer = 0
    Dim CClifor As Integer = 0
    ''' <summary>
    ''' These two Form instances, like every field declared with New, are created before the
    ''' constructor body runs, so InitializeComponent already finds them in place.
    ''' </summary>
    Dim frmModalGlobalImput As New Form
    Dim frmModalGlobal As New Form
    Dim oFormParcelas As Solar.Form.Base.frmRecebimento

    Dim arquivoTemp As String
    Dim msgLog As String
    Dim linhaSelecionada As Integer

    ''' <summary>
    ''' Running total of type Double that starts at 0.0.
    ''' </summary>
    Dim VouAgruparOSaldoSelecionadoqueEemumaContaApenas As Double = 0.0
    ''' <summary>
    ''' This field and oListaEmailsdestino further down are two separate ToolStripComboBox objects,
    ''' so filling one leaves the other empty.
    ''' </summary>
    Private _oListaEmailsdestino As New ToolStripComboBox
    Private _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Private _ObterRelacaoEmailsCliente As Cadastro.BLL.ObterRelacaoEmailsClienteBo
    Private _ObterRelacaobancos As Financeiro.BLL.ObterRelacaobancosBo
    Private oListaEmailsdestino As New ToolStripComboBox
    Private _ObterRelacaoContasAReceber As Financeiro.BLL.ObterRelacaoContasAReceberBo
    Private _ObtemUltimoBoletoBancoSelecionadoBo As Financeiro.BLL.ObtemUltimoBoletoBancoSelecionadoBo
    Private _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Private _ObterRelacaoContas As Cadastro.BLL.ObterRelacaoContaGerencialBo
    Private _ObterRelacaoCentroDecustos As Cadastro.BLL.ObterRelacaoCentroDeCustosBo
    Private _ObterUltimoIDContasAReceber As Financeiro.BLL.ObterUltimoIDContasAReceberBo
    Private _ExcluirAReceber As Financeiro.BLL.ExcluirAReceberBo
    Private _log As Key.LOG.KeyLog
    ''' <summary>
    ''' These three forms are created with every instance of this form, even if none of them is ever
    ''' shown.
    ''' </summary>
    Dim oFormCarne As New BoletoBancario.frmCarne
    Dim oFormEntrega As New BoletoBancario.frmEntrega
    Dim oFormNormal As New BoletoBancario.frmNormal
    Dim oFormContas As VIew.Cadastros.frmConsultaContaGerencial
    Dim oFormPessoa As VIew.Cadastros.frmConsultaPessoas
    Dim oForm As View.Financeiro.frmConsultaAreceber

    Dim dtCentroDecustos As New DataTable
    Dim dtContas As New DataTable
    Dim dtEmails As New DataTable
    Dim dtAreceber As New DataTable
    Dim dtPessoa As New DataTable
    Dim dtSacado As New DataTable

    Private _AlterarBcoBo As Financeiro.BLL.AlterarBcoBo
    Private _AlterarAReceberBo As Financeiro.BLL.AlterarAReceberBo
    Private _AdicionarAReceberBo As Financeiro.BLL.AdicionarAReceberBo

    Public _AReceber As New Key.Entidades.AReceber
    Private _Bco As New Key.Entidades.Bco
    Private _Pessoa As New Key.Entidades.Pessoa

    Private _Cliente As New Key.Entidades.Cliente
    Private _Funcionario As New Key.Entidades.Funcionario
    Private _Fornecedor As New Key.Entidades.Fornecedor

    Private filtro As String
    Private mensagensPadraoBoleto As List(Of String)
    Private dv As New DataView
    Private _oBoleto As BoletoBancario.Boleto.BoletoSolar
    Private _tipCobranca As BoletoBancario.Boleto.Enumeradores.TipoCobranca
    ''' <summary>
    ''' Shared, so a single DataTable is used by every instance of this form, and a change made
    ''' through one instance is seen by all of them.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public _Doc As String
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Drag state for the mouse: the flag starts as False and the two coordinates start at zero.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

    ''' <summary>
    ''' Field initializers run after the base Form constructor and before InitializeComponent
    ''' creates and places the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even when disposing the
        ' components throws.
        Try
            ' The component container is released only when disposing is True, which is the call
            ' made through Dispose(). It is skipped when the form was built without a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
