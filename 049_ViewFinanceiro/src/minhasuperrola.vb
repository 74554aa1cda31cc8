' Declares the state of a Windows Forms form: its controls (date pickers, value text boxes,
' labels, buttons, line shapes, a grid's column definitions and a background worker), plus
' business-object and entity fields for payables, cash entries, people, accounts, cost centers and
' user permissions. Control fields are declared WithEvents, so handlers can attach to their events
' with Handles clauses. Public fields carry the connection line, user, company, permission and
' configuration data, and code that opens the form can assign them. Class-level Dim fields stay
' private to the form.
Imports System.Threading
Imports Cadastro.BLL
Imports Extencoes_Solar
Imports Financeiro.BLL
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports Loguin.Entidades
Imports Solar.Form.Base
Imports VIew.Cadastros

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class minhasuperrola
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container that, by Windows Forms convention, collects non-visual components so they are
    ''' disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnGravar As System.Windows.Forms.Button
    Friend WithEvents picInfoCoi As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' Although named like a label, it is declared as a Button, so it raises Click and can take
    ''' focus like any button.
    ''' </summary>
    Friend WithEvents lblMensagem As System.Windows.Forms.Button
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    ''' <summary>
    ''' These six fields use the Solar.Core text box type rather than the standard TextBox, so their
    ''' members are those of that type.
    ''' </summary>
    Friend WithEvents txtBaixar As Solar.Core.SolarTextBox_
    Friend WithEvents txtSaldo As Solar.Core.SolarTextBox_
    Friend WithEvents txtTotal As Solar.Core.SolarTextBox_
    Friend WithEvents txtVA As Solar.Core.SolarTextBox_
    Friend WithEvents txtVH As Solar.Core.SolarTextBox_
    Friend WithEvents txtVC As Solar.Core.SolarTextBox_
    ''' <summary>
    ''' Both range pickers use the Solar.Core picker type, unlike dtMov, which is a standard
    ''' DateTimePicker.
    ''' </summary>
    Friend WithEvents dtFim As Solar.Core.SolarDataPicker_
    Friend WithEvents dtInicio As Solar.Core.SolarDataPicker_
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Friend WithEvents lblVersao As System.Windows.Forms.Label
    ''' <summary>
    ''' A standalone CheckBox, separate from the Selecionar grid column declared below.
    ''' </summary>
    Friend WithEvents headerCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Each PowerPacks LineShape is drawn only inside a ShapeContainer, so every line shape needs
    ''' one of these containers as its parent.
    ''' </summary>
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents SolarPanel3 As System.Windows.Forms.Panel
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents SolarPanel1 As System.Windows.Forms.Panel
    Friend WithEvents SolarBarraMenu As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents dtMov As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' The column types decide each cell's content: Situacao shows images, Selecionar holds check
    ''' states, and the rest hold text.
    ''' </summary>
    Friend WithEvents Situacao As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents TDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Doc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Origem2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEmis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DMov As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVenc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CClifor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NClifor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Apelido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CPFCNPJ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Saldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Selecionar As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents sinal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obs1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COutro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CConta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Juro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCusto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents atraso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Origem1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NCONTA As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A BackgroundWorker runs DoWork on a thread-pool thread, so any control access from that work
    ''' must go through ReportProgress or RunWorkerCompleted, which run on the UI thread.
    ''' </summary>
    Friend WithEvents BackgroundWorker3 As System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Dim at class level declares Private fields, so these form and query fields are reachable
    ''' only from inside this class.
    ''' </summary>
    Dim frmModalGlobal As Form
    Dim oFormPessoa As frmConsultaPessoas

    Dim oFormParcelas As frmRecebimento

    Dim filtro As String

    ''' <summary>
    ''' A Byte holds only 0 to 255 and starts at 0 until it is assigned.
    ''' </summary>
    Dim bytVincularUsuarioAOCaixaVenda As Byte

    ''' <summary>
    ''' Declared as an Integer, so it holds whole numbers only and starts at 0.
    ''' </summary>
    Dim sngCliforCX As Integer

    ''' <summary>
    ''' Each business-object field starts as Nothing, and calling a member on one before it is
    ''' instantiated throws a NullReferenceException.
    ''' </summary>
    Dim _ObterRelacaoContasAPagar As ObterRelacaoContasAPagarBo
    Dim _ObterRelacaoContas As ObterRelacaoContaGerencialBo
    Dim _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Dim _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Dim _AdicionarCX_CAIXA As AdicionarCX_CAIXABo
    Dim _log As KeyLog
    Dim _IncluirKey_SysBo As IncluirKey_SysBo
    Dim _AlterarChaveKeySys As AlterarValorKey_SysBo
    Dim _ObterRelacaoCentroDecustos As ObterRelacaoCentroDeCustosBo
    Dim _AdicionarCX_PAGAS As AdicionarCX_PAGASBo
    Dim _AdicionarPagarBo As AdicionarPagarBo
    Dim _ExcluirAPagar As ExcluirAPagarBo
    Dim _AlterarAPagar As AlterarAPagarBo
    Dim _incluirFornecedor As AdicionarFornecedorBo
    Dim _AlterarDadosSeletivosPessoa As AlterarDadosSeletivosPessoaBo

    Dim oFormContas As frmConsultaContaGerencial

    ''' <summary>
    ''' Typed DataTables from the report dataset, whose rows hold the company data and the payables
    ''' listing for that report.
    ''' </summary>
    Dim dtEmpresa As Global.RPT.Financeiro.Apagar_1.dsDadosFinAp1.dtEmpresaDataTable
    Dim dtAPagar_1 As Global.RPT.Financeiro.Apagar_1.dsDadosFinAp1.dtPagar_1DataTable

    ''' <summary>
    ''' Entity fields that also start as Nothing; they hold a single person, client, employee,
    ''' supplier, payable, cash entry or paid-entry record at a time.
    ''' </summary>
    Dim _Pessoa As Pessoa
    Dim _Cliente As Cliente
    Dim _Funcionario As Funcionario
    Dim _Fornecedor As Fornecedor
    Dim _Apagar As Apagar
    Dim _CX_CAIXA As CX_CAIXA
    Dim _CX_PAGAS As CX_PAGAS

    ''' <summary>
    ''' Public string fields default to Nothing until the caller sets them, so code reading them
    ''' must tolerate an unset value.
    ''' </summary>
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String

    ''' <summary>
    ''' Public fields for the logged-in user, the company data, the permission rows and the general
    ''' configuration rows, all Nothing until assigned.
    ''' </summary>
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable


#Region "Local Variables - Drag nad Drop"
    ''' <summary>
    ''' Integer mouse coordinates kept under the drag-and-drop region, both starting at 0.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer
#End Region

End Class
