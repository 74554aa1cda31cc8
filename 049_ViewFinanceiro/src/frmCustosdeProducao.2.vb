' Holds the state for a production-cost form, plus its construction and disposal. The state
' includes typed report tables, entity objects, and flags. Shared fields are used by every
' instance of the form. The constructor runs InitializeComponent before anything touches the
' controls. Dispose releases designer components before the base form cleans up.
Imports ClosedXML.Excel
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Solar.Core.Extensions

Partial Public Class frmCustosdeProducao
    Inherits System.Windows.Forms.Form

    Private drag As Boolean = False
    ''' <summary>
    ''' Shared fields belong to the class, so every open instance of this form reads and changes the
    ''' same table and flag.
    ''' </summary>
    Public Shared dtPessoa As New DataTable
    Public Shared toPesquisando As Boolean = False
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    Dim frmModalGlobal As Form = New Form
    Dim contaPadraoCX_VENDA As Integer = 0
    Dim codCliforPadraoCX_VENDA As Integer = 0
    Dim qRowSelecionada As Integer = 0
    Dim oID As Integer = 0

    Dim usarSaldoHistoricodeCaixa As Boolean = False
    Dim retorno As Boolean = False
    Private filtro As String = String.Empty
    Dim dv As New DataView()
    ''' <summary>
    ''' Typed tables from the report dataset, created empty along with the form.
    ''' </summary>
    Dim dtParametros As New RPT.Financeiro.Pagas_1.dsPagas.dtParametrosDataTable
    Dim dtEmpresa As New RPT.Financeiro.Pagas_1.dsPagas.dtEmpresaDataTable
    Dim dtCustoProducao As New RPT.Financeiro.Pagas_1.dsPagas.dtCustoProducaoDataTable
    Dim _Pessoao As New Key.Entidades.Pessoa

    Dim _Cliente As New Key.Entidades.Cliente
    Dim _Funcionario As New Key.Entidades.Funcionario
    Dim _Fornecedor As New Key.Entidades.Fornecedor
    Dim _Pessoa As New Key.Entidades.Pessoa

    Dim msgLog As String = String.Empty
    Public temDados As Boolean = False

    'Exigido pelo Windows Form Designer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit dispose, and only when the components
            ' field is set.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still disposes even if releasing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
