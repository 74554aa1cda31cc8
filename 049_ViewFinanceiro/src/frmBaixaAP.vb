' Declares the fields of one part of a partial Windows Forms form: its controls, the columns of a
' DataGridView, business-layer objects, entity instances, data tables and lists, and scalar
' working state. Because these are fields rather than locals, every method of the class shares the
' same instances and values without passing them as arguments. Every reference field starts as
' Nothing, and every numeric, Boolean or Date field starts at its type default, until some method
' assigns it, so code that reads them must run after that assignment. The Public fields at the end
' of the region are the only members here that any class can read or replace; the Friend controls
' are reachable from code in the same assembly.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBaixaAP
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' Typed as a Button despite its prefix, so it raises button events such as Click, and code
    ''' must treat it as a Button.
    ''' </summary>
    Friend WithEvents lblMensagem As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so a Tick handler can update controls
    ''' directly, but a long handler blocks the form while it runs.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents picCalc1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents lblAguarde As System.Windows.Forms.Label
    Friend WithEvents Pb As Solar.Core.ProgressbarWithPercentage
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents dtDComp As System.Windows.Forms.DateTimePicker
    Friend WithEvents SolarUIButtonRodape9 As Solar.Core.SolarUIButtonRodape
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' An image column draws a picture per row from the cell value rather than showing text.
    ''' </summary>
    Friend WithEvents Situacao As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents TDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Doc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEmis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVenc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Atraso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CClifor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NClifor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Saldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pagar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Juro As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' In both combo box columns, a cell value that is not among the column's items makes the
    ''' DataGridView raise its DataError event instead of displaying the value.
    ''' </summary>
    Friend WithEvents Como As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DeForma As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents sinal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CConta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SaldoCredor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Origem1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CContaTrocada As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "Variaveis"
    ''' <summary>
    ''' Class-level Dim means Private in Visual Basic, so this and every other Dim field in this
    ''' class is visible only inside it.
    ''' </summary>
    Dim frmModalGlobal As Windows.Forms.Form
    Dim frmModalGlobalImput As Windows.Forms.Form

    Dim oFormContas As VIew.Cadastros.frmConsultaContaGerencial
    Dim oFormPessoa As VIew.Cadastros.frmConsultaPessoas

    Private filtro As String
    Private txtDoc As String
    Dim dv As DataView

    ''' <summary>
    ''' A Byte holds only 0 to 255, so converting a value outside that range into this field raises
    ''' OverflowException.
    ''' </summary>
    Private bytVincularUsuarioAOCaixaVenda As Byte
    Private viasRecibo As Integer
    ''' <summary>
    ''' These twelve Double fields start at 0.0, so a method that adds into one keeps the earlier
    ''' total unless it first sets the field back to zero.
    ''' </summary>
    Dim _otxtSD As Double
    Dim _otxtCX As Double
    Dim _otxtCF As Double
    Dim _otxtCT As Double
    Dim _otxtBOL As Double
    Dim _otxtTR As Double
    Dim _otxtCH As Double
    Dim _otxtJR As Double
    Dim _otxtDF As Double
    Dim _otxtTT As Double
    Dim _otxtCR As Double
    Dim _otxtDE As Double
    ''' <summary>
    ''' Until assigned, this holds the Date default, midnight on 1 January of year 1, which is not
    ''' Nothing and compares as earlier than any real date.
    ''' </summary>
    Dim dtMov As Date
    Dim eParcial As Boolean
    Dim juroManual As Boolean
    Dim maisDeumCLiente As Boolean
    Dim retorno As Boolean
    Dim FoiLancacoEmCaixa As Boolean
    Dim FoiLancacoEmPagas As Boolean
    Dim FoiLancacoEmRecebidas As Boolean
    Dim FoiLancacoEmBancos As Boolean
    Dim FoiLancacoEmCofres As Boolean
    Dim soChequeas As Boolean
    Private oCLifor As Integer
    Private contaPadraoCX_VENDA As String
    Private nomePessoaPadrao As String
    Private msgLog As String
    Private sngCliforCX As Integer
    Private idCliforPadrao As Integer
    Private aBucetadaConta As Integer
    Private _Pessoa As Key.Entidades.Pessoa
    Private _Cliente As Key.Entidades.Cliente
    Private _Funcionario As Key.Entidades.Funcionario
    Private _Fornecedor As Key.Entidades.Fornecedor

    Private _log As Key.LOG.KeyLog
    Private _ObtemSaldoAtualCofre As Global.Financeiro.BLL.ObtemSaldoAtualCofreBo
    ''' <summary>
    ''' This field and the one declared further down have the same type but are separate fields, so
    ''' assigning one leaves the other Nothing.
    ''' </summary>
    Private _ObterRelacaoContasAPagar As Global.Financeiro.BLL.ObterRelacaoContasAPagarBo
    Private _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Private _ObterRelacaoContas As Cadastro.BLL.ObterRelacaoContaGerencialBo
    Private _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Private _IncluirKey_SysBo As Key.BLL.IncluirKey_SysBo
    Private _AlterarChaveKeySys As Key.BLL.AlterarValorKey_SysBo
    Private _VerificarSeoNumeroOrigemEstaUsado As Global.Financeiro.BLL.VerificarSeoNumeroOrigemEstaUsadoBo
    Private _AdicionarCX_Cartao As Global.Financeiro.BLL.Adicionar_CX_CARTAOBo
    Private _AdicionarCX_Cheque As Global.Financeiro.BLL.AdicionarCX_CHEQUEBo
    Private _AdicionarCX_COFRE As Global.Financeiro.BLL.AdicionarCX_COFREBo
    Private _AdicionarCX_BancoBO As Global.Financeiro.BLL.AdicionarCX_BancoBO
    Private _AdicionarCX_CAIXA As Global.Financeiro.BLL.AdicionarCX_CAIXABo
    Private _AdicionarCX_PAGAS As Global.Financeiro.BLL.AdicionarCX_PAGASBo
    Private _ObterRelacaoContasAPagarBo As Global.Financeiro.BLL.ObterRelacaoContasAPagarBo
    Private _AlterarAPagarBo As Global.Financeiro.BLL.AlterarAPagarBo
    Private _ExcluirAPagarBo As Global.Financeiro.BLL.ExcluirAPagarBo
    Private _ObterUltimoReciboBo As Global.Financeiro.BLL.ObterUltimoReciboBo
    Private _Adicionar_Recibo As Global.Financeiro.BLL.Adicionar_ReciboBo
    Private _AdicionarAlteracaoParticipante As Cadastro.BLL.AdicionarAlteracaoParticipanteBo
    Private _ObterRelacaoCX_Caixa As Global.Financeiro.BLL.ObterRelacaoCX_CaixaBo


    ''' <summary>
    ''' Public, unlike the Dim tables after it, so code outside the form can read or replace this
    ''' table.
    ''' </summary>
    Public dtAPagar As DataTable
    Dim dtContas As DataTable
    Dim dtPessoa As DataTable
    Dim dtCorrentista As DataTable
    Dim dtBoleto As DataTable
    Dim dtContaAPagar As DataTable
    ''' <summary>
    ''' These five fields are generic lists, not DataTables, so they cannot be wrapped by a DataView
    ''' or given a RowFilter the way dv can.
    ''' </summary>
    Dim dtCaixa As List(Of Key.Entidades.CX_CAIXA)
    Dim dtBanco As List(Of Key.Entidades.CX_BANCO)
    Dim dtCofre As List(Of Key.Entidades.CX_COFRE)
    Dim dtCartão As List(Of Key.Entidades.CX_CARTAO)
    Dim dtCheque As List(Of Key.Entidades.CX_CHEQUE)

    Private _CX_CHEQUE As Key.Entidades.CX_CHEQUE
    Private _CX_CARTAO As Key.Entidades.CX_CARTAO
    Private _CX_COFRE As Key.Entidades.CX_COFRE
    Private _CX_BANCO As Key.Entidades.CX_BANCO
    Private _CX_CAIXA As Key.Entidades.CX_CAIXA
    Private _CX_PAGAS As Key.Entidades.CX_PAGAS
    ''' <summary>
    ''' Two fields of the same entity type hold independent references, and changing one leaves the
    ''' other as it was.
    ''' </summary>
    Private _CX_APagar As Key.Entidades.Apagar
    Private _APagar As Key.Entidades.Apagar

    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
#End Region

    ''' <summary>
    ''' With dtDComp, these make three DateTimePicker fields, and WithEvents lets handlers declared
    ''' with Handles attach to them.
    ''' </summary>
    Friend WithEvents dtCompe As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtEmis As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' These start as False and 0 and keep their last values between events until a method changes
    ''' them.
    ''' </summary>
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer

End Class
