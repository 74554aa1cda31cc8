' Holds the state of a Windows form: grid columns, labels, text boxes and two timers, plus
' business objects for accounts payable, CX_FOLHA records, persons, accounts and HP lookups. It
' also holds typed report tables from dsFolha and public values, such as the connection string,
' logged-in company and user, that other code sets on the instance. None of these objects is
' created in this file, so each is Nothing until assigned. Dispose is the only method here; it
' releases the designer's component container and then the base Form.
Imports VIew.Cadastros.frmDefinirPessoa
Imports Key.Entidades
Imports Key.BLL
Imports Cadastro.BLL
Imports Loguin.Entidades
Imports System.IO
Imports System.Drawing.Printing
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFolhadePagamento
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Form's Dispose run even if disposing the component container
        ' throws.
        Try
            ' Components are disposed only on an explicit Dispose call (disposing = True) and only
            ' if the container was created. During finalization other managed objects may already
            ' be gone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing on lets the base Form release its own handle and child controls in
            ' the same mode.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents optGerar As System.Windows.Forms.RadioButton
    Friend WithEvents SolarSeparator2 As Solar.Core.SolarSeparator
    Friend WithEvents dasdsa As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtValor As Solar.Core.SolarTextBox_
    Friend WithEvents lblID As System.Windows.Forms.Label
    ''' <summary>
    ''' The grid columns from CHP through NClifor are text columns. Only deletar, the image column,
    ''' differs in type.
    ''' </summary>
    Friend WithEvents CHP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NHp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Natu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Debito As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Credito As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Saldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obs As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents deletar As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCliFor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DMov As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Origem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desab As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NClifor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblSaldo As System.Windows.Forms.Label
    ''' <summary>
    ''' Two independent WinForms timers. Each raises Tick on the UI thread, but only once it is
    ''' enabled.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents txtTCred As Solar.Core.SolarTextBox_
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtDeb As Solar.Core.SolarTextBox_

#Region "Definições Iniciais"

    ''' <summary>
    ''' Lookup forms kept as fields, so one instance can be reused instead of built on every use.
    ''' </summary>
    Dim oFormContas As frmConsultaContaGerencial
    Dim oFormPessoa As frmConsultaPessoas
    Dim oFormHP As frmConsultaHP

    ''' <summary>
    ''' Business-object fields are only declared here. Calling any of them before it is assigned
    ''' raises a NullReferenceException.
    ''' </summary>
    Private _ObterServicos_Tecnico As Vendas.BLL.ObterServicos_TecnicoBo
    Private _ObterDadosDocumento As Vendas.BLL.ObterDadosDocumentoBo
    Private _AdicionarPagarBo As Financeiro.BLL.AdicionarPagarBo
    Private _ObterRelacaoContas As ObterRelacaoContaGerencialBo
    Private _ExcluirAPagar As Financeiro.BLL.ExcluirAPagarBo
    Private _ObterRelacaoContasAPagar As Financeiro.BLL.ObterRelacaoContasAPagarBo

    Private _ObterRelacaoHPBo As ObterRelacaoHPBo

    Private _ExcluirCX_Folha As Cadastro.BLL.ExcluirCX_FOlhaBo
    Private _AlterarCX_FOLHA As Cadastro.BLL.AlterarCX_FolhaBo
    Private _ObterRelacaoCX_FOLHA As Cadastro.BLL.ObterRelacaoCX_FolhaBo
    Private _IncluirKey_SysBo As Key.BLL.IncluirKey_SysBo
    Private _Adicionar_CX_FOLHABO As AdicionarCX_FolhaBo

    Private _log As Key.LOG.KeyLog
    Private _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo

    Private _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Private _Pessoa As Key.Entidades.Pessoa
    Private _Cliente As Key.Entidades.Cliente
    Private _Funcionario As Key.Entidades.Funcionario
    Private _Fornecedor As Key.Entidades.Fornecedor
    Private _Apagar As Key.Entidades.Apagar

#End Region

    ''' <summary>
    ''' Typed tables from the dsFolha dataset, with their columns fixed by that dataset's schema.
    ''' </summary>
    Private dtEmpresa As RPT.Ficha.Pessoa.dsFolha.dtEmpresaDataTable
    Private dtParametro As RPT.Ficha.Pessoa.dsFolha.dtParametrosDataTable
    Private dtfolha As RPT.Ficha.Pessoa.dsFolha.dtFolhaDataTable

#Region "Propriedades Públicas"

    ''' <summary>
    ''' Shared, so one table instance is created once and seen by every instance of this form.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable 'Seta o path da AppPath da pasta uninfe selecionada
    Public executavelUninfe As String
    Public _pathApp As String 'Path global do Aplicativo
    Public LinhaConexao As String 'Stribng de Conexão global do Aplicativo, a linha de conexão é setada no formLoguin antes da instanciação qo formPrincipal
    Public pastaUninfedaEmpresaSelecionada As String
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa 'Armazana os dados completos da empresa logada
    ''' <summary>
    ''' Public fields, not properties, so callers assign them directly before the form uses them.
    ''' </summary>
    Public usuario As Key_Usuario
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
#End Region

#Region "Variaveis Lpcais"

    ''' <summary>
    ''' Integer fields start at zero until assigned.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer

#End Region

End Class
