' Declares the state of a Windows form: data tables and views, filter strings, selection indexes
' and public flags that other code can set or read. The constructor runs InitializeComponent, so
' the designer-built controls exist before any other member uses them. Dispose releases the
' designer's component container before the base form.
Partial Public Class frmProdutosImportadosNFe : Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so every instance of this form uses the same table instead of having one each.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Dim drag As Boolean = False
    Dim frmModalGlobal As Form = New Form
    Public retorno As Boolean = False
    Private filtroDVProdutos As String = ""
    Private msgLog As String = String.Empty
    Dim resultGSS As String = ""
    Dim txtCGru As String = ""
    Dim txtCSub As String = ""
    Dim txtCSec As String = ""
    Dim filtro As String = ""
    Dim _CSTPADRAOpIS As String = ""
    Dim _cstpADRAOcOFINS As String = ""
    Dim idPessoa As Integer = 0
    Dim qRowSelecionada As Int32 = 99999
    Dim qColSelecionada As Int32 = 0
    Dim ultimoProduto As Integer = 0

    Dim dtPessoa As New DataTable
    Dim dtProdutoPesquisa As New DataTable
    Dim dv As New DataView
    Dim dvProdutosVinculo As New DataView
    Dim clientePUTO As Boolean = False
    Public percentualAplicar As Double = 0
    Public apenasProdutos As Boolean = False
    Public CCOI As Integer = 0
    Public dtProdutosDGV As New DataTable
    Public infProt As New NFe.Classes.Protocolo.infProt
    Public tudoCadastradoeVinculado As Boolean = True
    Public concluiuprocesso As Boolean = False
    Public mostrarMensagemdeConclusão As Boolean = True

#Region "Finalizar Entrada"
    Private lastChangedRowIndex As Integer = -1
    Private changed As String = ""
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components are released only on an explicit Dispose call. When disposing is
            ' False, managed objects are left untouched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This call sits in Finally, so the base form is still disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer

End Class
