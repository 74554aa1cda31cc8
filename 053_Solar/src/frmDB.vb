' Declares the state of a form: integer ID fields for aldeia, aldeão, motivoDesligamento, período
' and lançamento records, entity objects of types Pessoa, Funcionario, Fornecedor, Cliente and
' PRODUTO, and private references to Cadastro.BLL and Key.BLL business-object classes for those
' records. Public fields hold paths, the connection line, the logged-in user and company, and the
' DataTables permissaoUsuario and dtConfigGeral.
Imports NFe.Classes
Imports NFe.Danfe
Imports Solar.Core
Imports System.Data.SqlClient
Imports Key.BLL
Imports System.Management
Imports System.Net.Mail
Imports System.Net.Mime
Imports System.Data.DataTableExtensions
Imports System.Drawing.Printing
Imports Cadastro.BLL
Imports Key.Entidades

Partial Public Class frmDB
#Region "Dados do Form"
#Region "Mover Tela"
    Dim mousex As Integer
    Dim mousey As Integer

    ''' <summary>
    ''' Integer fields start at 0 until assigned, so each of these IDs reads 0 before code stores a
    ''' value in it.
    ''' </summary>
    Dim iODAldeiA As Integer
    Dim iODAldeaO As Integer
    Dim oIDmotivoDesligamento As Integer
    Dim oIDperiodo As Integer
    Dim oIDperiodoBusca As Integer

    Dim oIDLancamento As Integer


    Dim _Pessoa As Pessoa
    Dim _Funcionario As Funcionario
    Dim _Fornecedor As Fornecedor
    Dim _Cliente As Cliente
    Dim _Produto As PRODUTO

    ''' <summary>
    ''' Key.LOG is not imported in this file, so KeyLog is written with its full namespace; the same
    ''' holds for Loguin.Entidades on the usuario field.
    ''' </summary>
    Dim _log As Key.LOG.KeyLog

    Dim _DadosChave As ObterValorChaveConfigBo
    Dim _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo

    Dim _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Dim _ObterRelacaoAldeias As Cadastro.BLL.ObterRelacaoAldeiasBo
    Dim _IncluirAldeia As Cadastro.BLL.IncluirAldeiaBo
    Dim _AlterarAldeia As Cadastro.BLL.AlterarAldeiaBo
    Dim _ExcluirAldeia As Cadastro.BLL.ExcluirAldeiaBo

    Dim _ObterRelacaoAldeoes As Cadastro.BLL.ObterRelacaoAldeoesBo
    Dim _IncluirAldeao As Cadastro.BLL.AdicionarAldeoesBo
    Dim _AlterarAldeao As Cadastro.BLL.AlterarAldeaoBo
    Dim _DeletarAldeao As Cadastro.BLL.DeletarAldeaoBo
    Dim _Excluirlancamento As Cadastro.BLL.ExcluirlancamentoBo


    Dim _ObterMotivoDesligamento As Cadastro.BLL.ObterMotivoDesligamentoBo
    Dim _IncluirMotivoDesligamento As Cadastro.BLL.IncluirMotivoDesligamentoBo
    Dim _DeletarMotivoDesligamento As Cadastro.BLL.DeletarMotivoDesligamentoBo

    Dim _ObterPeriodos As Cadastro.BLL.ObterPeriodosBo
    Dim _ObterRelacaoLancamentos As Cadastro.BLL.ObterRelacaoLancamentosBo

    Dim _ExcluirPeriodos As Cadastro.BLL.ExcluirPeriodosBo
    Dim _AdicionarLancamento As Cadastro.BLL.AdicionarLancamentoBo
    Dim _AlterarLancamento As Cadastro.BLL.AlterarLancamentoBo
    Dim _IncluirPeriodo As Cadastro.BLL.IncluirPeriodoBo

#End Region

    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String

    Public pastaUninfedaEmpresaSelecionada As String

    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa

    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

    Public deolhonoimposto As String

#End Region

End Class
