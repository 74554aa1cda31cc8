' Declares the fields of a Windows Forms class that inherits Form. The fields fall into three
' groups: controls and grid columns held WithEvents, references to business-rule objects and
' entities for receivables, cash-box entries, receipts, key settings and logging, and public
' fields for paths, connection, user, company and configuration data. No methods run here, so each
' field starts as Nothing or zero until other code of the class assigns it. Because the class is
' Partial, any other declaration of frmBaixaAR shares these same fields.
Imports NsExtensoes.View.Forms
Imports VIew.Cadastros
Imports Key.Entidades
Imports Key.LOG
Imports Cadastro.BLL
Imports Financeiro.BLL


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBaixaAR
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets a method of this class handle this control's events through a Handles
    ''' clause, and the same holds for every WithEvents field below.
    ''' </summary>
    Friend WithEvents txtBaixaPorValor As Solar.Core.SolarTextBox_
    Friend WithEvents Pb As Solar.Core.ProgressbarWithPercentage
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtDE As Solar.Core.SolarTextBox_
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtJR As Solar.Core.SolarTextBox_
    Friend WithEvents txtDF As Solar.Core.SolarTextBox_
    Friend WithEvents txtSD As Solar.Core.SolarTextBox_
    Friend WithEvents txtTT As Solar.Core.SolarTextBox_
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents chkRecibo As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents dtDComp As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Situacao holds images, Como and DeForma are combo-box columns whose cells offer a list of
    ''' choices, and the other columns down to CContaTrocada hold text.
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
    Friend WithEvents Receber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Juro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Como As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DeForma As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents sinal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CConta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SaldoCredor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Origem1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CContaTrocada As System.Windows.Forms.DataGridViewTextBoxColumn


    ' Variaveis Globais de Modal

    ' Forma dos Forms Que São chamados por essa forma
    Private oFormContas As frmConsultaContaGerencial
    Private oFormPessoa As frmConsultaPessoas


    ''' <summary>
    ''' Dim at class level declares a Private field, so dv is visible only inside this class and is
    ''' Nothing until assigned.
    ''' </summary>
    Dim dv As DataView

    ''' <summary>
    ''' DateTime is a value type, so dtMov starts at DateTime.MinValue rather than Nothing.
    ''' </summary>
    Dim dtMov As DateTime
    ''' <summary>
    ''' Byte holds 0 to 255 and starts at 0.
    ''' </summary>
    Dim bytVincularUsuarioAOCaixaVenda As Byte

    ' Variavel de Controle 

    Private sngCliforCX, idCliforPadrao As Integer


    ''' <summary>
    ''' These four references have distinct entity types and are independent of each other, so any
    ''' of them can be Nothing while another is set.
    ''' </summary>
    Private _Pessoa As Pessoa
    Private _Cliente As Cliente
    Private _Funcionario As Funcionario
    Private _Fornecedor As Fornecedor

    'Objeto De Log
    Private _log As KeyLog

    'Objeto de Regra de Negócio
    Private _ObtemSaldoAtualCofre As ObtemSaldoAtualCofreBo
    ''' <summary>
    ''' This field has the same type as _ObterRelacaoContasAReceberBo declared further down, but the
    ''' two are separate fields that can hold different instances.
    ''' </summary>
    Private _ObterRelacaoContasAReceber As ObterRelacaoContasAReceberBo
    ''' <summary>
    ''' Key.BLL and GENERIC.BLL are written out in full because neither namespace is in the Imports
    ''' list.
    ''' </summary>
    Private _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Private _ObterRelacaoContas As ObterRelacaoContaGerencialBo
    Private _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Private _IncluirKey_SysBo As Key.BLL.IncluirKey_SysBo
    Private _AlterarChaveKeySys As Key.BLL.AlterarValorKey_SysBo
    Private _AlterarTabela As GENERIC.BLL.AlterarTabelaBo

    'Caixas
    Private _AdicionarCX_Cartao As Adicionar_CX_CARTAOBo
    Private _AdicionarCX_Cheque As AdicionarCX_CHEQUEBo
    Private _AdicionarCX_COFRE As AdicionarCX_COFREBo
    Private _AdicionarCX_BancoBO As AdicionarCX_BancoBO
    Private _AdicionarCX_CAIXA As AdicionarCX_CAIXABo
    Private _AdicionarCX_RECEBIDAS As AdicionarCX_RECEBIDASBo

    ' Regras Pratitulo
    Private _ObterRelacaoContasAReceberBo As ObterRelacaoContasAReceberBo
    Private _AlterarAReceberBo As AlterarAReceberBo
    Private _ExcluirAReceberBo As ExcluirAReceberBo
    Private _ObterUltimoReciboBo As ObterUltimoReciboBo
    Private _Adicionar_Recibo As Adicionar_ReciboBo
    Private _ObterRelacaoCX_Caixa As ObterRelacaoCX_CaixaBo
    ''' <summary>
    ''' These entity fields share name suffixes with the Adicionar business objects above.
    ''' </summary>
    Private _CX_CHEQUE As CX_CHEQUE
    Private _CX_CARTAO As CX_CARTAO
    Private _CX_COFRE As CX_COFRE
    Private _CX_BANCO As CX_BANCO
    Private _CX_CAIXA As CX_CAIXA
    Private _CX_RECEBIDAS As CX_RECEBIDAS
    ''' <summary>
    ''' One As String clause covers all four names, so each is a Public String field that starts as
    ''' Nothing.
    ''' </summary>
    Public executavelUninfe, _pathApp, LinhaConexao, pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    ''' <summary>
    ''' The single As DataTable clause makes both permissaoUsuario and dtConfigGeral DataTable
    ''' fields.
    ''' </summary>
    Public permissaoUsuario, dtConfigGeral As DataTable
    ''' <summary>
    ''' These two date pickers sit outside the control block above, but they are still WithEvents
    ''' fields.
    ''' </summary>
    Friend WithEvents dtCompe As DateTimePicker
    Friend WithEvents dtEmis As DateTimePicker
    ''' <summary>
    ''' mousex and mousey are class-level Integers starting at 0, so their values persist between
    ''' calls of any methods that use them.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
End Class
