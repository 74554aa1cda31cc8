' Holds the state of a Windows form: empty data tables and a view, filter and origin strings, a
' cash code, and flags, all created with the instance. The constructor builds the designer
' controls, and Dispose frees the designer components before the base form is disposed.
Partial Public Class frmChequesdeTerceiros
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Private frmModalGlobal As New Form
    Private listaArquivosDeletar As List(Of String) = New List(Of String)
    Private contaPadraoCX_VENDA As String = ""

    Private msgLog As String = String.Empty

    Private filtro As String = ""
    Private origem As String = ""
    Private codigoCaixa As Integer = 0

    Private totalmenteCarregado As Boolean = False

    ''' <summary>
    ''' Every table starts empty rather than Nothing, so code reading it before any load sees zero
    ''' rows.
    ''' </summary>
    Private ds As DataSet = New DataSet()
    Private dtNCM As DataTable = New DataTable()
    Private dtBancos As DataTable = New DataTable()
    Private dtPessoa As DataTable = New DataTable()
    Private dtContas As DataTable = New DataTable()
    Private dtVendedor As DataTable = New DataTable()
    Private dtMovBanco As DataTable = New DataTable()
    Private dtAnexos As DataTable = New DataTable()

    Private dv As DataView = New DataView()
    Public dtCheque As DataTable = New DataTable()

    Private drag As Boolean = False

    Private imagemScaneada As String = ""

    ''' <summary>
    ''' Shared, so every instance of this form reads and writes the same table.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' When disposing is False, the managed components are left alone and only the base
            ' class is disposed.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
