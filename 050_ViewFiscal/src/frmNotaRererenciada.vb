' Declares the fields of a Windows Form: the columns of a data grid, business-object instances
' used for data access, a logger, and public members for a connection line, a user, a company and
' configuration tables, which are public so code outside the class can assign them.
Imports Solar.Geral
Imports Key.Entidades
Imports Key.IO
Imports Key.BLL
Imports Solar.Core

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNotaRererenciada
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PIPI_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tpDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nNF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cUF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AAMM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CNPJ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents modelo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents serie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IE As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The only image column among the grid columns; all the others are text columns.
    ''' </summary>
    Friend WithEvents remover As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents finalidade As DataGridViewTextBoxColumn

#Region "Declaração de Objetos"

    ''' <summary>
    ''' Both flags start as False, the Boolean default, until code in the class sets them.
    ''' </summary>
    Private _looOut As Boolean
    Private retorno As Boolean

    'objetos de controle da classe
    Private _Pessoa As Pessoa
    Private _Funcionario As Funcionario
    Private _Fornecedor As Fornecedor
    Private _Cliente As Cliente

    Public executavelUninfe As String
    ''' <summary>
    ''' Holds an instance of the View.Cadastros.frmConsultaPessoas form, which is Nothing until
    ''' assigned.
    ''' </summary>
    Private oFormPessoa As View.Cadastros.frmConsultaPessoas

    ' classes de acesso aos dados
    Private _ObterRelacaoProdutosDocumento As Vendas.BLL.ObterRelacaoProdutosDocumentoBo
    ''' <summary>
    ''' These business-object fields, one per data source, are each Nothing until an instance is
    ''' created.
    ''' </summary>
    Private _ObterRelacaoCompras As Compras.BLL.ObterRelacaoComprasBo
    Private _ObterRelacaoFatura As Vendas.BLL.ObterRelacaoFaturaBo
    Private _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Private _DadosChave As Key.BLL.ObterValorChaveConfigBo

    Private _log As Key.LOG.KeyLog

    ''' <summary>
    ''' In Visual Basic a comma list before As gives every name that type, so _pathApp and
    ''' LinhaConexao are both String; the same holds for the two DataTable fields below.
    ''' </summary>
    Public _pathApp, LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario, dtConfigGeral As DataTable

    ''' <summary>
    ''' These hold a mouse position and a grid cell and row index as plain integers, each starting
    ''' at zero until assigned.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer
    Private currentCell As Integer
    Private currentRow As Integer

#End Region

End Class
