Imports Loguin.Entidades
Imports Solar.Core.Funcoes
Imports Solar.Core
Imports Key.Entidades
Imports Key.BLL
Imports Financeiro.BLL
Imports Cadastro
Imports VIew.Cadastros
Imports Key.LOG
Imports Extencoes_Solar
Imports Cadastro.BLL


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRecebimento
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the component list throws, so the
        ' window handle and controls are still released.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' must not be touched then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkPergunt As System.Windows.Forms.CheckBox
    Friend WithEvents Documento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Parcela As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dias As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vencimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' In a combo box column, a cell value missing from the column's items raises the grid's
    ''' DataError event. Values written to this column must come from that list.
    ''' </summary>
    Friend WithEvents Tipo As System.Windows.Forms.DataGridViewComboBoxColumn

    Private frmModalGlobal As System.Windows.Forms.Form

    'Controla a varredura do dataGrid
    Dim pRow As Integer

    'variaveis para jogar dados aa form de configração de vencimentos
    Public valorDias As String
    Public valorAlias As String
    ' variaveis criadas para receber mensagem de erro e log dos métodos.
    Dim msgLog As String
    ''' <summary>
    ''' Boolean fields start as False, so each of these flags is off until set.
    ''' </summary>
    Dim perguntarquantoparcelaavista As Boolean
    'Declaração utilizada na pergunta que antecede a rotina de preparo de parcelas,
    'na opção caixa

    Dim temEntrada As Boolean
    Dim jadoidecidido As Boolean
    Public OcultarColunaEscolha As Boolean

    Public sairLiteralImpresso As Boolean
    Public temDados As Boolean
    Public toPesquisando As Boolean
    Private Alterarvencimentos As Boolean

    ''' <summary>
    ''' Shared, so this single table is used by every instance of this form. Rows changed by one
    ''' open window are seen by all the others.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    'Dados passado pela frmCX quando rotinas de pagamento em bloco
    Private oDocumento As String
    Public oDtPessoa As DataTable
    Public aOrigem As String
    Public oCClifor As Integer
    Public oNClifor As String
    Private filtro As String
    Private dv As DataView

    Public manter As Boolean     'para fechar a janela ao usar o botao sair da manipulacao de parcelas sem chamar dialog

    Public toRenegiciando As Boolean

    Public executavelUninfe As String

    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable

    Public dtConfigGeral As DataTable

    Private _ExcluirCaixa As Financeiro.BLL.ExcluirCX_CAIXABo
    Private _ExcluirParcelas As Financeiro.BLL.ExcluirParcelasBo
    Private _DadosChave As Key.BLL.ObterValorChaveConfigBo

    Private _ExcluirAPagar As Financeiro.BLL.ExcluirAPagarBo
    Private _ExcluirPagas As Financeiro.BLL.Excluircx_PagasBo

    Private _AdicionarPagarBo As Financeiro.BLL.AdicionarPagarBo
    Private _AdicionarCX_PAGAS As Financeiro.BLL.AdicionarCX_PAGASBo
    Private _AdicionarCX_CAIXA As Financeiro.BLL.AdicionarCX_CAIXABo

    Private _ObterFormaDeParcelamento As Cadastro.BLL.ObterFormasDeParcelamentoBo

    Private oFormParcelamento As frmConsultaFormasDeParcelamento


    'Campos
    Private _Apagar As Apagar
    Private _CX_PAGAS As CX_PAGAS
    Private _CX_CAIXA As CX_CAIXA
    Private oForm As VIew.Cadastros.frmFormasDeParcelamento
    Private _log As KeyLog

    ''' <summary>
    ''' These tables start as Nothing until something assigns them. Any code that reads them must
    ''' handle that case.
    ''' </summary>
    Public dtFormadeParcelamento As DataTable
    Public dtParcelas As DataTable
    Public dtCOI As DataTable
    Public dtPessoa As DataTable

    Dim retorno As Boolean

    Private travarLivreDigitacaoParcelamento As Boolean ' usado para prevenir usos de campos e botões de alteração de valores.

    ''' <summary>
    ''' Declared WithEvents so Handles clauses can bind to it. Assigning a new picker moves those
    ''' handlers to the new object and detaches them from the old one.
    ''' </summary>
    Private WithEvents dtCompe As System.Windows.Forms.DateTimePicker

#Region "Variáveis necessárias para o Drag and Drop do Grid"

    Dim mousex As Integer
    Dim mousey As Integer

    Dim currentRow As Integer
    Dim currentCell As Integer

#End Region
End Class
