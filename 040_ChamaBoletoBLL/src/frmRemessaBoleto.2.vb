' Holds the form's state (the shared selected-company table, per-instance data tables for payers,
' people, receivables and banks, entity objects and filter defaults), builds its controls in the
' constructor, and releases them in Dispose.
Imports Key.Entidades
Imports Cadastro.BLL
Imports Key.Bll
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Loguin.Entidades
Imports Boleto2Net
Imports BoletoBancario
Imports RetornoBoleto

Partial Public Class frmRemessaBoleto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so every instance of the form sees one table, and its contents outlive any single
    ''' form.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New System.Data.DataTable
    Private frmModalGlobalImput As New System.Windows.Forms.Form
    Private frmModalGlobal As New System.Windows.Forms.Form
    Private campoFiltroRetorno As Integer = 7
    Private campoFiltroRetorno1 As Integer = 2
    Private idCliforPadrao As Integer = 0
    Private nomePessoaPadrao As String = ""
    Private jefizisso As Boolean = False
    Private dv As New DataView
    Private dtSacado As New DataTable
    Private dtPessoa As New DataTable
    Private dtAreceber As New DataTable
    Private dtBancos As New DataTable
    Private _sCClifor As Integer = 0
    Private idBanco As Integer = 0
    Private _Pessoao As New Key.Entidades.Pessoa
    Private _Cliente As New Key.Entidades.Cliente
    Private _Funcionario As New Key.Entidades.Funcionario
    Private _Fornecedor As New Key.Entidades.Fornecedor
    Private _Areceber As New Key.Entidades.AReceber
    Private _CX_RECEBIDAS As New Key.Entidades.CX_RECEBIDAS
    Private drag As Boolean = False
    Private headerCheckBox As New CheckBox
    ' ArquivoRETORNO
    Dim strccontaBNet2 As String = String.Empty
    Dim strBCO As String = ""
    Dim arquivoRetornoBoletoNet2 As String = String.Empty

    ''' <summary>
    ''' InitializeComponent must run before any control on the form is read or written.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose, not during
            ' finalization, where they may already be gone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
