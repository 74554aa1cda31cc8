' Declares the state of a user-registration form: drag flags and mouse coordinates, references to
' business-object classes from Key.BLL, Loguin.BLL and EmailUnidanfe.BLL, and public fields such
' as a connection string, the application path and the user's data.
Imports Key.BLL
Imports Key.Entidades
Imports System.Data.SqlClient
Imports Solar.Core
Imports Key.LOG
Imports Loguin.Entidades
Imports Loguin.BLL
Imports EmailUnidanfe.BLL

Public Class frmCadUsuarios
#Region "Dados do Form"
#Region "Mover Tela"
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer

    ''' <summary>
    ''' Dim at class level declares Private fields, so only the form's own code reaches these
    ''' business-object references; the Public fields below are what other code can assign.
    ''' </summary>
    Dim _ListarUsuario As ListarTodosUsuarioBo
    Dim _ObterDadosUsuario As ObterDadosUsuarioBo
    Dim _AlterarDadosUsuario As AlterarDadosUsuarioBo
    Dim _IncluirDadosUsuario As IncluirDadosUsuarioBo

    Dim _IncluirHistoricoSenha As IncluirHistoricoSenhaBo

    Dim _Email As EmailBo
    Dim ConEmail As ConfiguracaoDadosEmailBo

    Dim _ctrlUsurioSoftwareHouse As EnviarDadosUsuarioAoSincronizarBo

    Dim _alterarioUsurioSoftwareHouse As AlterarDadosUsuarioSincronizacaoSHBo

    Dim _key_usuario_software As Key_Usuario_Software
    Dim _key_empresa As Key_Empresa

    Dim DadosAcesso As BLL.ObterRelacaoAreaBo

    Public guidUsuarioBD As String

    Dim _ObterIDUsuario As Loguin.BLL.ObterIdUsuarioNovoBo

    Dim AlterarUsuarioCloud As Loguin.BLL.AlterarDadosUsuarioCloudBo
#End Region

    Public DadosUsuario As Key_Usuario
    Public EmailUsuario As String
    Public sStringDeConecao As String
    Public _pathApp As String
    Public valorEmpresaFilha As String
    Public contatoSuporte As String

    Dim _log As KeyLog
    ''' <summary>
    ''' Booleans start as False and Strings as Nothing until assigned, so uninfe_copiaMSG and
    ''' primeirologin read False by default.
    ''' </summary>
    Public uninfe_copiaMSG As Boolean

    Public LinhaConexao As String
    Public usuarioLogadoGeral As String

    Public primeirologin As Boolean

    Public emailSincronizacao As String

#End Region
End Class
