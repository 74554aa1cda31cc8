' Holds the form's per-instance working fields, a DataTable shared by all instances, the
' constructor that builds the designer controls, and disposal of designer components.
Imports System.Windows.Forms

Partial Public Class frmParametro
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Dim frmModalGlobal As New Form
    Dim idPadraoDReSelecionado As Integer = 0
    Dim msgLog As String = String.Empty
    Dim strContaMatrizReduzir As String = String.Empty
    Dim Natu As String = String.Empty
    Dim toCriando As Boolean = False
    Dim dtPadrao As New DataTable
    Dim dtModelo As New DataTable
    Dim dtContas As New DataTable
    Dim dtDReDOgRID As New DataTable
    Dim drag As Boolean = False

    ''' <summary>
    ''' Shared, so every instance of the form reads and writes this same table.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs the base Dispose even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
