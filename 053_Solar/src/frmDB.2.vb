' Declares the working state of frmDB: flags, plain and dsCaminhos typed tables, and a print
' preview paired with a print document. It also holds a constructor that builds the designer
' controls and a Dispose that releases them.
Imports System.Runtime.InteropServices
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class frmDB
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Dim drag As Boolean = False
    Dim frmModalGlobal As Form = New Form
    Dim retorno As Boolean = False
    Dim msgLog As String = String.Empty
    Private dtPessoa As New DataTable
    Private dtLancamento As New DataTable
    Private ds As New DataSet
    Private dtAldeoes As New dsCaminhos.dtAldeoesDataTable
    Private dtCabecalho As New dsCaminhos.dtCabecalhoDataTable
    Private dtReciboSenso As New dsCaminhos.dtReciboSensoDataTable
    Private dtDadosImpressao As New dsCaminhos.dtDadosImpressaoDataTable
    Private dtChart As New dsCaminhos.dtChartDataTable
    Public temAniversariantes As Boolean = False
    Private WithEvents PrintPreviewDialog1 As New System.Windows.Forms.PrintPreviewDialog
    Private WithEvents PrintDocument1 As New System.Drawing.Printing.PrintDocument
    Private tonoutrabusca As Integer = 0
    ''' <summary>
    ''' Shared, so every frmDB instance and any other code read and write the same table.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    ''' <summary>
    ''' InitializeComponent creates the designer controls, so any code that uses them must run after
    ''' this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
