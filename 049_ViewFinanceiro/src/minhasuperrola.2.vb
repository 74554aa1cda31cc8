' Defines the constructor, disposal and per-instance working state of a Windows Forms form,
' including data tables, a data view, totals held as text and loading flags.
Imports Key.BLL
Imports Key.Entidades
Imports View.Cadastros
Imports Extencoes_Solar
Imports RPT.Financeiro.Areceber_1


Partial Public Class minhasuperrola
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container exists only when the designer created components, so it is
            ' checked for Nothing, and it is released only during explicit disposal.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, base disposal still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer

    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Private calcMedia As Double = 0
    Dim temContaPadrao As Boolean = False
    ''' <summary>
    ''' Column totals are kept as strings and start empty.
    ''' </summary>
    Dim SomaColunaValor As String = ""
    Dim SomaColunaSaldo As String = ""

    Dim SomaColunaValorVencemHoje As String = ""
    Dim SomaColunaValorVencido As String = ""
    Dim SomaColunaValorVenceAmanha As String = ""

    Dim msgLog As String = ""
    Dim contaPadraoCX_VENDA As String = ""
    Dim oFormadeParcelamentoPadrao As String = ""

    Dim dv As New DataView
    Dim dtContas As New DataTable
    Dim dtApagar As New DataTable
    Dim dtSacado As New DataTable
    Dim dtParcelarOperacao As New DataTable
    Dim dtPessoa As New DataTable
    Dim dtCentroDecustos As New DataTable
    Public _converter As Boolean = False
    Private totalmenteCarregado As Boolean = False
    Private retorno As Boolean = False
    Private campoFiltroRetorno1 As Integer = 2
    Private drag As Boolean = False

End Class
