Imports ClosedXML.Excel
Imports Solar.Utilitarios
Imports System.ComponentModel
Imports Key.Entidades
Imports System.Data.SqlClient
Imports Loguin.Entidades
Imports DirectX.Capture.Wia
Imports Solar.Cores
Imports Solar.Relatorios.Imagens
Imports Solar.Mensagens.Mensagem
Imports Key.BLL

Partial Public Class frmConcChequeTerceiros
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private frmModalGlobal As New Form
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Dim contaPadraoCX_VENDA As String = ""
    Dim msgLog As String = String.Empty
    Dim filtro As String = ""
    Dim caminhoImagem As String = ""
    Dim docCaixa As String = ""
    Dim codigoCaixa As Integer = 0
    Dim idCheque As Integer = 0
    Private totalmenteCarregado As Boolean = False
    Private dtChequeS As New DataTable
    Private dtNCM As New DataTable
    Private dtBancos As New DataTable
    Private dtPessoa As New DataTable
    Private dtContas As New DataTable
    Private dtVendedor As New DataTable
    Private dtMovBanco As DataTable = New DataTable

    Private dtAnexos As New DataTable
    Private dtRelacaoFluxo As New DataTable

    Dim dv As DataView = New DataView

    Public nCliforBCO As String = ""
    Public _valorCheque As Double = 0
    Public _cPortcheuqe As Integer = 0
    Public _HMOvcx As String = ""
    Public _dovCheque As Date? = Nothing
    Public dtCheque As New DataTable

    Dim drag As Boolean = False
    Dim imagemScaneada As String = ""

End Class
