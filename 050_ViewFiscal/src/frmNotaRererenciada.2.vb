Imports Cadastros.BLL
Imports Cadastros.cls
Imports Compras.BLL
Imports EmailUnidanfe.BLL
Imports ImportarNFe.BLL
Imports Key.BLL.ACBrNFe
Imports Key.BLL
Imports Key.CamadaNegocio
Imports Key.Entidades
Imports NFe.Classes
Imports Solar.Fiscal.Classe
Imports Wait.BLL

Partial Public Class frmNotaRererenciada
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    ''' <summary>
    ''' Shared, so one table serves every instance of this window and keeps its rows after a window
    ''' closes.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Dim listaNF As New List(Of String)
    Dim frmModalGlobal As New Form
    Dim dtPessoa As New DataTable
    Dim dtFaturas As New DataTable
    Dim dtRelacaoProdutos As New DataTable
    Dim dtProdutos As New DataTable
    Dim msgLog As String = String.Empty
    Dim itemFiltrado As String = String.Empty
    Dim linhaItemFiltrado As Integer = 99999
    Public obsReferente As New List(Of String)
    ' Variáveis para definir se tem dados selecionados ao fechar a view
    Public temDados As Boolean = False
    Public toPesquisando As Boolean = False

    ' Verificação de drag and drop de item
    Dim drag As Boolean = False
    Dim resetRow As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, not from the finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form still disposes even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
