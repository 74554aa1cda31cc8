' Declares the form's state: public fields for configuration and permission tables, connection
' string, logged user, company, code and name values and person-related entities, plus private
' fields for a filter, business objects, mouse coordinates and a timer.
Imports Key.BLL
Imports Key.Entidades
Imports Cadastro.BLL
Imports Solar.Core
Imports Key.LOG
Imports System.Drawing.Printing
Imports Extencoes_Solar.Functions

Partial Public Class frmConsultaProdutos
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    ''' <summary>
    ''' Both Integer fields start at zero until assigned.
    ''' </summary>
    Public _CAgru, _CProd As Integer
    Public _NProd As String
    Public _Pessoa As Key.Entidades.Pessoa
    Public _Cliente As Key.Entidades.Cliente
    Public _Funcionario As Key.Entidades.Funcionario
    Public _Fornecedor As Key.Entidades.Fornecedor
    Dim filtro As String
    Dim _ObterRelacaoClientes As ObterRelacaoClientesBo
    Dim _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Dim _produto As Key.Entidades.PRODUTO

    Dim retorno As Boolean
    Private mousex As Integer
    Private mousey As Integer
    ''' <summary>
    ''' This timer raises Elapsed on a thread-pool thread, not the UI thread.
    ''' </summary>
    Dim _Timer As System.Timers.Timer
    Dim _Start As DateTime
End Class
