' Declares the fields of a Windows form: per-instance data tables, a data view and a business
' object, one table shared across instances, and the designer's construction and disposal.
Imports System.Drawing
Imports Outros.BLL
Imports Cadastro.BLL
Imports System.Data
Imports System.Data.OleDb
Imports VIew.Funcoes
Imports Loguin.BLL
Imports Vendas.BLL
Imports EmailUnidanfe.BLL
Imports VIew.Promoção
Imports Relatorio.Produtos
Imports Newtonsoft.Json
Imports Funcoes_Modais
Imports Ext_Produto_Etiqueta


Partial Public Class frmConsultaProdutos
    Inherits System.Windows.Forms.Form

    '"components" é exigido pelo Windows Form Designer

#Region "Atributos"
    Public toUsandoFiltrodoCaralho As Boolean = False
    Public listaProdutosDoCaralho As List(Of String) = New List(Of String)

    Dim UsarBloqueioDeEstoqueNegativo As Integer = 0

    '##frmModalGlobal
    Dim frmModalGlobal As New Form
    Dim dv As DataView = New DataView

    Dim _ObterRelacaoProdutos_2Bo As New Cadastro.BLL.ObterRelacaoProdutos_2Bo

    Dim dtPessoa As DataTable = New DataTable
    Dim msgLog As String = String.Empty


#End Region

#Region "Personalizar Controle"
    Public dtProduto As DataTable = New DataTable
    Public dtProdutoA As DataTable = New DataTable
#End Region

    ''' <summary>
    ''' Being Shared, this one table is seen by every instance of the form.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As DataTable = New DataTable


    Private drag As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally ensures the base form is disposed even if disposing the container throws.
        Try
            ' The component container is released only on explicit disposal and only when it
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
