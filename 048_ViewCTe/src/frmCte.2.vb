' Holds one part of the frmCte form's state: one table shared by every instance, plus per-instance
' counters, text fields, tables and views that start zero, empty or False, and a constructor that
' builds the designer controls.
Partial Public Class frmCte
    ''' <summary>
    ''' Shared, so every frmCte instance reads the same table; replacing or clearing it affects all
    ''' of them.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

#Region "Declaração de Variáveis"
    'ini va
    Private frmModalGlobal As New Form
    Private frmModalGlobalImput As New Form
    Private contaTmNet As Integer = 0
    Private codigoSeguradora As Integer = 0
    Private campoFiltroRetorno As Integer = 1
    Private OptantePeloSimplesNacional As Integer = 0
    Private msgLog As String = String.Empty
    Private MotivoBloqueio As String = String.Empty
    Dim situacaoColuna As String = ""
    Private numeroCte As String = ""
    Private achaveCte As String = ""
    Private xmlPath As String = ""
    Private oxmlString As String = ""
    Private xmlBackup As String = ""
    Dim CaminhoGuardar As String = ""
    Dim obsSt1 As String = ""
    Dim obsSt2 As String = ""
    Private ssaChave As String = ""
    Dim sCaminProt As String = ""
    Private nProt As String = ""
    Private numeroapolicesegurosCTEMDFE As String = ""
    Private obsPadraoCte As String = ""
    Private _passeiPorumProcessoDeTroca As Boolean = False
    Private blUsouNumero As Boolean = False
    Dim dtRelacaoCTe As New DataTable
    Dim dtRemetente As New DataTable
    Dim dtRecebedor As New DataTable
    Dim dtDestinatario As New DataTable
    Dim dtExpeditor As New DataTable
    Dim dtTomador As New DataTable
    Dim dtEmails As New DataTable
    Dim dtInfQ As New DataTable
    Dim dtDocRef As New DataTable
    Dim dtCST As New DataTable
    Dim dtCFOP As New DataTable
    ''' <summary>
    ''' These views are created without a table, so one must be assigned before they can filter or
    ''' sort rows.
    ''' </summary>
    Dim dv As New DataView
    Dim dvTodasCST As New DataView
    Dim dvTodasCFOP As New DataView
    Dim ArquivoVersaoP As String = ""
    Dim drag As Boolean = False


    'fim va


#End Region

    ''' <summary>
    ''' InitializeComponent runs first so the designer-created controls exist before any other code
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
