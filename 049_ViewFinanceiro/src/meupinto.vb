' Declares, as a designer-generated partial class, the controls and state of a Windows Forms form
' whose grid columns describe receivable entries, with document, dates, client, value, balance,
' interest and selection data. Business-object fields are typed after queries and after add, alter
' and delete operations on receivables, cash records and people, and they sit beside entity fields
' of the matching types. Public fields hold the connection line, user, company and permission
' tables, and any code in the program can assign them.
Imports System.Windows.Forms
Imports Key.Entidades
Imports Cadastro.BLL
Imports Key.BLL
Imports Financeiro.BLL
Imports Key.LOG
Imports Solar.Core
Imports Solar.Form.Base
Imports VIew.Cadastros
Imports RPT.Financeiro.Areceber_1
Imports ClosedXML.Excel
Imports System.Net.Mail
Imports Loguin.Entidades
Imports System.ComponentModel
Imports Loguin.BLL

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class meupinto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Standard designer container for non-visual components.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to each control's events through Handles clauses, and Friend
    ''' makes the controls reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents Label23 As Label
    Friend WithEvents dtMov As DateTimePicker
    Friend WithEvents DataGridViewImageColumn1 As DataGridViewImageColumn
    Friend WithEvents DataGridViewImageColumn2 As DataGridViewImageColumn
    ''' <summary>
    ''' A BackgroundWorker started from the UI thread raises ProgressChanged and RunWorkerCompleted
    ''' back on that thread, which is where a control such as pbG can be updated.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents pbG As ProgressbarWithPercentage
    ''' <summary>
    ''' Image columns show a picture per row rather than editable text, like previsao further down.
    ''' </summary>
    Friend WithEvents Situacao As DataGridViewImageColumn
    Friend WithEvents TDoc As DataGridViewTextBoxColumn
    Friend WithEvents Doc As DataGridViewTextBoxColumn
    Friend WithEvents Origem2 As DataGridViewTextBoxColumn
    Friend WithEvents DEmis As DataGridViewTextBoxColumn
    Friend WithEvents DMov As DataGridViewTextBoxColumn
    Friend WithEvents DVenc As DataGridViewTextBoxColumn
    Friend WithEvents previsao As DataGridViewImageColumn
    Friend WithEvents DDesc As DataGridViewTextBoxColumn
    Friend WithEvents CClifor As DataGridViewTextBoxColumn
    Friend WithEvents NClifor As DataGridViewTextBoxColumn
    Friend WithEvents Apelido As DataGridViewTextBoxColumn
    Friend WithEvents CPFCNPJ As DataGridViewTextBoxColumn
    Friend WithEvents Valor As DataGridViewTextBoxColumn
    Friend WithEvents Saldo As DataGridViewTextBoxColumn
    Friend WithEvents Juro As DataGridViewTextBoxColumn
    Friend WithEvents Corrigido As DataGridViewTextBoxColumn
    ''' <summary>
    ''' A checkbox cell's new value stays in edit mode until the cell is left or CommitEdit is
    ''' called, so reading this column right after a click can still return the old state.
    ''' </summary>
    Friend WithEvents Selecionar As DataGridViewCheckBoxColumn
    Friend WithEvents sinal As DataGridViewTextBoxColumn
    Friend WithEvents Obs1 As DataGridViewTextBoxColumn
    Friend WithEvents COutro As DataGridViewTextBoxColumn
    Friend WithEvents ID As DataGridViewTextBoxColumn
    Friend WithEvents CConta As DataGridViewTextBoxColumn
    Friend WithEvents CCusto As DataGridViewTextBoxColumn
    Friend WithEvents atraso As DataGridViewTextBoxColumn
    Friend WithEvents CF As DataGridViewTextBoxColumn
    Friend WithEvents AIGPM As DataGridViewTextBoxColumn
    Friend WithEvents IGPM As DataGridViewTextBoxColumn
    Friend WithEvents Origem1 As DataGridViewTextBoxColumn
    Friend WithEvents NCOnta As DataGridViewTextBoxColumn
    Friend WithEvents CVend As DataGridViewTextBoxColumn
    Friend WithEvents NVend As DataGridViewTextBoxColumn
    Friend WithEvents lblQuantasCOntas As Label

    ''' <summary>
    ''' Dim at class level declares Private fields, so these form references, the business objects
    ''' and the entities below are hidden outside the class and hold Nothing until assigned.
    ''' </summary>
    Dim frmModalGlobal As Form
    Dim oFormPessoa As frmConsultaPessoas
    Dim oFormParcelas As frmRecebimento

    Dim oformGeneric As frmConsultaGenerica
    'Variáveis Calculo Media
    Dim indiceIGPM As Double?
    'Variável Relatório
    'Variável Abrir Produto
    'Variável Igpm de {mes} de 2016

    Dim filtro As String
    Dim bytVincularUsuarioAOCaixaVenda As Byte

    Dim sngCliforCX As Integer

    'Declara a variável da listagem
    Dim _ObterPrevisaoPR As ObterPrevisaoPRBo
    Dim _ObterRelacaoContasAReceber As ObterRelacaoContasAReceberBo
    Dim _ObterRelacaoContas As ObterRelacaoContaGerencialBo
    'Declara a variável global de permissão
    Dim _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Dim _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Dim _AdicionarCX_CAIXA As AdicionarCX_CAIXABo
    ''' <summary>
    ''' Declared Private explicitly, unlike its Dim neighbours, though both forms give the same
    ''' access.
    ''' </summary>
    Private _log As KeyLog
    Dim _IncluirKey_SysBo As IncluirKey_SysBo
    Dim _AlterarChaveKeySys As AlterarValorKey_SysBo
    Dim _AdicionarCX_RECEBIDAS As AdicionarCX_RECEBIDASBo
    Dim _AdicionarAReceberBo As AdicionarAReceberBo
    Dim _AlterarAReceber As AlterarAReceberBo
    Dim _ExcluirAReceber As ExcluirAReceberBo
    Dim _ObterRelacaoCentroDecustos As ObterRelacaoCentroDeCustosBo
    Dim _ObterRelacaoFonesCliente As ObterRelacaoTelefonesClienteBo
    Dim _ObterRelacaoEmailsCliente As ObterRelacaoEmailsClienteBo
    Dim _incluirFornecedor As AdicionarFornecedorBo
    Dim oFormContas As frmConsultaContaGerencial
    Dim _AlterarDadosSeletivosPessoa As AlterarDadosSeletivosPessoaBo
    'Variáveis Nova Arquitetura
    '===============================================================================================
    Dim _Pessoa As Key.Entidades.Pessoa
    Dim _Cliente As Key.Entidades.Cliente
    Dim _Funcionario As Key.Entidades.Funcionario
    Dim _Fornecedor As Key.Entidades.Fornecedor
    Dim _Areceber As AReceber
    Dim _CX_CAIXA As CX_CAIXA
    Dim _CX_RECEBIDAS As CX_RECEBIDAS
    '===============================================================================================

    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    ''' <summary>
    ''' usuario and DadosEmpresaLogada are Nothing until some code assigns them.
    ''' </summary>
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    ''' <summary>
    ''' The single As clause gives both permissaoUsuario and dtConfigGeral the DataTable type.
    ''' </summary>
    Public permissaoUsuario, dtConfigGeral As DataTable

    ''' <summary>
    ''' mousex and mousey start at zero until assigned.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
End Class
