' Holds the per-instance state of the frmNFSe window (helper forms, Boolean flags, strings, Double
' and Integer values and DataTables, each given a starting value), plus one table shared by every
' instance, and handles construction and disposal of the form.
Imports Cadastro.BLL
Imports NFe.Classes
Imports Solar.Core.NFSe
Imports System.Xml.Serialization
Imports Solar.Fiscal
Imports DFe.Classes

Imports RPT.NFSe.SOLLEMEX.MT

Partial Public Class frmNFSe
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Private frmModalGlobal As New Form()
    ''' <summary>
    ''' These helper forms are created whenever a frmNFSe is constructed, because VB runs field
    ''' initializers before the rest of the constructor body.
    ''' </summary>
    Private frmModalGlobalImput As New Form()
    Private oFormConverter As New frmConverte()
    Private oFormOBS As New frmObservacao()
    Private oFormParcelas As New frmRecebimento()
    Private temConexaocomInternet As Boolean = False
    Private usarBloqueioEmVendas As Boolean = False
    Private toEmusoaindaAnimal As Boolean = False
    Private deuRUIM As Boolean = False
    Private retorno As Boolean = False
    Private blUsouNumero As Boolean = False
    Private jaAviseiaAnta As Boolean = True
    Private obsConversao As String = ""
    Private obsCoi As String = ""
    Private MotivoBloqueio As String = ""
    Private msgLog As String = ""
    Private ultimaNFse As String = ""
    Private ultimoRPS As Integer = 0
    Private sCaminProt As String = ""
    Private sChaveNFe As String = ""
    Private snProt As String = ""
    Private sStatusNFe As String = ""
    Private contaPadraoCX_VENDA As String = ""
    Private strUFNF As String = ""
    Private bloquearVendasquandooValorforSueriorA As Double = 0.0
    Private AliquotaISSQN As Double = 0.0
    Private otxtValorPis As Double = 0.0
    Private otxtValorCofins As Double = 0.0
    Private otxtValorInss As Double = 0.0
    Private otxtValorIr As Double = 0.0
    Private otxtValorCsll As Double = 0.0
    Private otxtValorDeducoes As Double = 0.0
    Private aliqPis As Double = 0.0
    Private aliqCofins As Double = 0.0
    Private oTotalDescontos As Double = 0.0
    Private BloquearClienteQueEstiverVencidoAMaisDe As Integer = 9999
    Private contaTmNet As Integer = 0
    Private cLocal As Integer = 0
    Private forcarEnviodeEmail As Integer = 99
    Private idFormaParcelamentoPadrao As Integer = 160
    Private lixo As New ToolStripComboBox()
    Private oListaArquivosAnexo As New ToolStripComboBox()
    Private dtFaturas As New DataTable()
    Private dtCOI As New DataTable()
    Private dtServicosNF As New DataTable()
    Private dtItemlei As New DataTable()
    Private dtPessoa As New DataTable()
    Private dtCentroDecustos As New DataTable()
    Private dtVendedor As New DataTable()
    Private dtLocalCliente As New DataTable()
    Private dtEmails As New DataTable()
    Private dtProdutoTmp As New DataTable()
    Private dtParcelarOperacao As New DataTable
    Private dtServicosNota As New DataTable
    Private dv As New DataView()
    Private drag As Boolean = False

    ''' <summary>
    ''' Being Shared, this single DataTable belongs to the class rather than to an instance, so
    ''' every open frmNFSe reads and writes the same rows, and they remain after a form closes.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable()

    ''' <summary>
    ''' The field initializers above have already run when InitializeComponent builds the designer
    ''' controls, so the helper forms and tables exist before any control is created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form disposal still runs if disposing the
        ' component container throws.
        Try
            ' Components are released only on an explicit Dispose call (disposing is True), not
            ' from the finalizer, and only when the designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
