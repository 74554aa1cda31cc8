' Holds the designer half of a Windows Forms dialog: the disposal override, the control fields,
' and the state that other code fills in or reads. That state includes the logged-in user and
' company, configuration and permission tables, the connection string, and public registration
' fields such as name, address, IBGE code, UF, CNAE and status dates. The constructor only calls
' InitializeComponent. Field initializers such as the modal form, the DataView and the CNPJResult
' therefore already exist before the controls are built.
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.Entidades
Imports Loguin.Entidades
Imports Solar.Core
Imports Solar.Core.Consulta
Imports Solar.Core.Consulta.CNPJ.Models
Imports Solar.Core.Consulta.CPF.BO
Imports Solar.Core.Consulta.CPF.DAO
Imports Solar.Fiscal
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmColetarDadosOnline
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes base disposal run even if disposing the component container throws,
        ' and components are released only when disposing is True, not on the finalizer path.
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

    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents NsLabel2 As System.Windows.Forms.Label
    Friend WithEvents ttbLetras As System.Windows.Forms.TextBox
    Friend WithEvents picLetras As System.Windows.Forms.PictureBox
    Friend WithEvents btnTrocarImagem As System.Windows.Forms.Button
    Friend WithEvents SolarPanel3 As Solar.Core.SolarPanel
    Friend WithEvents optZeus As System.Windows.Forms.RadioButton
    Friend WithEvents optUninfe As System.Windows.Forms.RadioButton
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents bkgInternet As System.ComponentModel.BackgroundWorker

	Dim temConexaocomInternet As Boolean = False
	Dim contaEspera As Int32 = 0
	Public usuario As Key_Usuario
	Public DadosEmpresaLogada As Key_Empresa
	Public executavelUninfe As String

	Dim frmModalGlobal As New Form()

	Dim DadosIBGE As CLI_IBGE
	Dim ObterDadosCidadesIBGE As ObterCodigoIBGEBo
	Dim _DadosChave As ObterValorChaveConfigBo
	Dim _FuncaoGeraConsCad As GerarXMLConsultaCadastro
	Dim _IncluirKey_SysBo As IncluirKey_SysBo
	Public dtConfigGeral As DataTable
	Public _pathApp As String

	Public LinhaConexao As String
	Public pastaUninfedaEmpresaSelecionada As String
	Public permissaoUsuario As DataTable
	''' <summary>
	''' Native call into the DllInscE32 library, which is resolved on first use, so a missing DLL
	''' shows up as an exception at the call and not when the form loads.
	''' </summary>
	Declare Function ConsisteInscricaoEstadual Lib "DllInscE32" _
		Alias "ConsisteInscricaoEstadual" (ByVal Insc As String, ByVal UF As String) As Integer

	Dim dv As New DataView()
	Dim CPF As String
	Dim NOME As String
	Dim caminhoImagem As String
	Dim COD_CONTROLE As String
	Dim DATA_DE_NASCIMENTO As String
	Dim SITUACAO_CADASTRAL As String
	Dim DATA_DA_INSCRICAO As String
	Dim DIGITO_VERIFICADOR As String
	Dim EMISSAO As String
	Dim filtro As String
	''' <summary>
	''' There is no As clause here, so the type is String under Option Infer On and Object
	''' otherwise.
	''' </summary>
	Dim versaoEmissaoNFe = "3.10"
	''' <summary>
	''' The single As String at the end gives every name in this list the String type.
	''' </summary>
	Public xIE, xNome, xFant, xEnder, nro, xCpl, xBairro, xMun, IBGE, UF, CEP,
	   xRegApur, IEUnica, IEAtual, cSit, CNAE As String
	Private dBaixa As String
	Public dUltSit, dIniAtiv As String
	''' <summary>
	''' Being Shared, this table is seen by every instance of the form, and its rows persist from
	''' one opening to the next.
	''' </summary>
	Public Shared dt_uninfeEmpresaSelecionada As New DataTable()

	Public Sub New()
		InitializeComponent()
	End Sub

	Private drag As Boolean = False
	Dim mousex As Integer
	Dim mousey As Integer

	Dim ConsultarCPNJ As CNPJResult = New CNPJResult

End Class
