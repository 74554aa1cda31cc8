' Declares part of the frmProduto Windows form: its shared and per-instance data fields, a
' constructor that builds the designer controls, and a Dispose override that releases the
' component container before the base form.
Imports EmailUnidanfe.BLL
Imports Key.LOG
Imports Key.BLL
Imports Loguin.Entidades
Imports System.Drawing.Text
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json

Partial Public Class frmProduto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so every open frmProduto instance reads and writes this same table.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As DataTable = New DataTable
    Dim frmModalGlobal As Form = New Form
    Dim msgLog As String = String.Empty 'Utilizado para armazenar as informações
    ' que futuramente serão gravardas no log
    Dim dtProduto As DataTable = New DataTable
    Dim dtProdutoTmp As DataTable = New DataTable
    Dim blUsouNumero As Boolean = False
    Dim dvTodosProdutos As DataView = New DataView

    Dim larguraAnterior As Integer = 0
    Dim alturaAnterior As Integer = 0

    Private _CSTPADRAOpIS As String = ""

    Private _cstpADRAOcOFINS As String = ""

    Private dtPessoa As DataTable = New DataTable

    Private drag As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if releasing the components throws.
        Try
            ' Components are released only on an explicit Dispose, not during finalization, when
            ' managed objects may already be gone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer

End Class
