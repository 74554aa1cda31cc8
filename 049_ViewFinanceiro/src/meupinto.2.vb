' Holds the state of a partial Windows Forms form: report data tables, working DataTables, a
' business object, flags, string totals and a timer. The constructor builds the designer controls
' and Dispose releases them. Instance fields are created before the constructor body runs. The
' shared table declared above is one object for every instance of the form.
Imports Key.BLL
Imports Solar
Imports Solar.extentencoes
Imports VIew.Cadastros
Imports Financeiro.BLL
Imports Compras.BLL
Imports WIA
Imports System.Drawing
Imports System.Windows.Forms

Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Printing


Partial Public Class meupinto
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    Dim calcMedia As Double = 0
    Dim temContaPadrao As Boolean = False
    Dim clienteRamoImobiliario As Boolean = False

    Private toImprimindoessaPorra As Boolean = False
#Region "atributos"

    Private _oProduto As Integer = 0
    Private _oPedido As String = ""
    Private _oNProd As String = ""
    Private _oref As String = ""
    Dim igpmMesAno As String = ""

    ''' <summary>
    ''' Column totals are kept as strings that start empty, so any code reading them must handle ""
    ''' before it parses a number.
    ''' </summary>
    Private SomaColunaValor As String = ""
    Private SomaColunaSaldo As String = ""
    Private SomaColunaValorVencemHoje As String = ""
    Private anovaOrigem2doDoc As String = ""
    Private SomaColunaValorVencido As String = ""
    Private SomaColunaValorVenceAmanha As String = ""
    Private msgLog As String = ""
    Private contaPadraoCX_VENDA As String = ""
    Private oFormadeParcelamentoPadrao As String = ""
    Dim carregararecebernoloadform As Byte = 0

    ''' <summary>
    ''' Each form instance gets its own typed tables from the dsDadosFinAr2 dataset, so report data
    ''' is not shared between open forms.
    ''' </summary>
    Private dtEmpresa As New RPT.Financeiro.Areceber_1.dsDadosFinAr2.dtEmpresaDataTable
    Private dtAreceber_1 As New RPT.Financeiro.Areceber_1.dsDadosFinAr2.dtAreceber_1DataTable
    Private dtEndereco As New RPT.Financeiro.Areceber_1.dsDadosFinAr2.dtEnderecoDataTable
    Private dtPrevisao As New RPT.Financeiro.Areceber_1.dsDadosFinAr2.dtPrevisaoDataTable

    Private dtEmailCli As New RPT.Financeiro.Areceber_1.dsDadosFinAr2.dtEmailCliDataTable
    Private dtFoneCli As New RPT.Financeiro.Areceber_1.dsDadosFinAr2.dtFoneCliDataTable
    Private dtClientes As New RPT.Financeiro.Areceber_1.dsDadosFinAr2.dtClientesDataTable

    ''' <summary>
    ''' These typed tables come from two other report datasets, DSCarneeDPL and TMP_HPC, and each
    ''' one starts empty.
    ''' </summary>
    Private dtDPL As New RPT.Financeiro.Areceber_1.DSCarneeDPL.dtDPLDataTable
    Private dtEmpresaCarne As New RPT.Financeiro.Areceber_1.DSCarneeDPL.dtEmpresaDataTable
    Private dtCarne As New RPT.Financeiro.Areceber_1.DSCarneeDPL.dtCarneDataTable
    Private dtEmpresaPG As New RPT.Financeiro.Areceber_1.TMP_HPC.dtEmpresaDataTable
    Private dtParametroPG As New RPT.Financeiro.Areceber_1.TMP_HPC.dtParametrosDataTable
    Private dtDadosPG As New RPT.Financeiro.Areceber_1.TMP_HPC.TMP_HPCDataTable


    ''' <summary>
    ''' The business object is created when the field is initialized, so it already exists when
    ''' InitializeComponent runs.
    ''' </summary>
    Private _ObterRelacaoContasRecebidas As ObterrelacaoContasRecebidasBo = New ObterrelacaoContasRecebidasBo
    Private dv As DataView = New DataView
    Private dtEmails As DataTable = New DataTable
    Private dtFones As DataTable = New DataTable
    Private dtContas As DataTable = New DataTable
    Private dtAreceber As DataTable = New DataTable
    Private dtSacado As DataTable = New DataTable
    Private dtParcelarOperacao As DataTable = New DataTable
    Private dtPessoa As DataTable = New DataTable
    Private dtCentroDecustos As DataTable = New DataTable
    Private dtprevisaoR As DataTable = New DataTable
    Private dtRecebidas As DataTable = New DataTable

    Public _converter As Boolean = False
    Private totalmenteCarregado As Boolean = False
    Private retorno As Boolean = False


    Private campoFiltroRetorno1 As Integer = 2

    Private dtEmisDocPesq As String = ""

    Private drag As Boolean = False

    ''' <summary>
    ''' The interval is 4000 ms, but a new System.Timers.Timer does not run until it is started. Its
    ''' Elapsed event fires on a thread-pool thread unless SynchronizingObject is set.
    ''' </summary>
    Private tempopg As System.Timers.Timer = New System.Timers.Timer(4000)

#End Region

    ''' <summary>
    ''' VB runs the field initializers before this body, so InitializeComponent sees every field
    ''' already created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs if disposing the components
        ' throws.
        Try
            ' Components are only released on an explicit Dispose, not during finalization, and
            ' only if the designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
