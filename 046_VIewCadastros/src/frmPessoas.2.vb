' Holds the state of a Windows Forms form for people: data tables, flags and text fields that each
' new instance creates empty, plus one table that all instances share. It also has the constructor
' and the disposal that build and release the form's designer components.
Imports VIew.Suporte
Imports System.Runtime.InteropServices
Imports Cadastro.BLL
Imports System.Data.SqlClient
Imports Key.Entidades
Imports Key.BLL
Imports Solar.Core.Consulta
Imports Solar.Core.Consulta.CEP.Models
Imports ViaCEP = Solar.Core.Consulta.CEP.Models
Imports Solar.Core.Consulta.CNPJ.Models
Imports Solar.Core

Partial Public Class frmPessoas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because this is Shared, every open instance of the form reads and writes the same table, and
    ''' the table outlives any single form.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New Data.DataTable

    'Exigido pelo Windows Form Designer

    Dim oFormContas As New frmConsultaContaGerencial
    Dim frmModalGlobal As New Form
    Dim msgLog As String = String.Empty
    Dim filtro As String = ""
    Dim nomeOld As String = ""
    Dim dv As New DataView
    Dim dtCliente As New DataTable
    Dim clienteRamoImobiliario As Boolean = False
    Dim retorno As Boolean = False
    Dim dtContas As New DataTable
    Dim dtCadastros As New DataTable
    Dim dtPessoaPesquisada As New DataTable
    Dim dtEmails As New DataTable
    Dim dtFones As New DataTable


    Dim drag As Boolean = False
    Dim S1ck As Boolean = False
    Dim S2ck As Boolean = False

    Dim ConsultarCPNJ As New Solar.Core.Consulta.CNPJ.Models.CNPJResult

    ''' <summary>
    ''' InitializeComponent must run here before any control on the form is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if releasing the components throws.
        Try
            ' Components are released only on an explicit Dispose (disposing is True) and only
            ' when the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
