' Declares the form's working state (data tables, a data view, flags, counters and string lists),
' all starting empty, zero or False, along with a constructor that builds the designer controls
' and disposal that frees the component container before the base form.
Imports Solar.Fiscal
Imports Solar.Fiscal.clsUtilFiscal
Imports Solar.Fiscal.Conversao
Imports Solar.Fiscal.NFe
Imports Solar.Fiscal.NFe.clsNFeEnum
Imports NFe.Classes
Imports NFe.Classes.Informacoes.Transporte
Imports NFe.Classes.Informacoes.Transporte.Vol
Imports NFe.Classes.Informacoes.Total
Imports NFe.Classes.Informacoes.Detalhe
Imports Cadastro.BLL
Imports NFe.Classes.Informacoes
Imports NFe.Classes.Informacoes.Identificacao
Imports NFe.Classes.Informacoes.Cobranca
Imports Key.LOG
Imports Key.BLL

Partial Public Class frmConverte
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because this is Shared, every instance of the form sees the same table, and it outlives any
    ''' single instance.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    ''' <summary>
    ''' A separate Form object is created along with each instance of this form.
    ''' </summary>
    Private frmModalGlobal As Form = New Form
    Public temDados As Boolean = False
    Dim msgLog As String = String.Empty

    Dim dtPessoa As New DataTable
    Dim dtCFOP As New DataTable
    Dim dtCST As New DataTable
    Dim dtProdutoTmp As New DataTable
    Dim dtCOICFOP As New DataTable
    Dim dtICMS_UF As New DataTable
    Dim dtVendas As New DataTable
    Dim dtProdutos As New DataTable
    Dim dtRelacaoProdutos As New DataTable
    Dim dtProduto As New DataTable
    Public _oCVend As Integer = 0
    Public _oCClifor As Integer = 0
    Public _oCLocal As Integer = 0
    Public _DocsConversao As New List(Of String)
    Public _DocsOBs As New List(Of String)

#Region "COI"
    Public dtCOI As New DataTable
    Public dvProdutos As New DataView
#End Region

    Private drag As Boolean = False
    Private resetRow As Boolean = False
    Private tocoventendoGeral As Boolean = False

    'Exigido pelo Windows Form Designer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, the call comes from finalization, so managed components are
            ' not touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is still released if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
