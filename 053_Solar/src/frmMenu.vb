' Declares the fields of one part of a partial Windows Forms class, so every other part of the
' class shares this state. The fields fall into groups: business-layer objects from the imported
' libraries, DataTables and DataSets for permissions, configuration and chart data, Boolean flags
' for permissions, chart visibility and connectivity, and strings for connection, expiry and
' warning text. Shared fields hold one value per process instead of one per form, and Public
' fields can be read and set from other classes. Option Explicit On makes the compiler reject any
' variable that has not been declared.
Option Explicit On
Imports System.Resources
Imports Key.BLL
Imports Key.Entidades
Imports Key.EmpresaBLL
Imports Loguin.Entidades
Imports System.Data.SqlClient
Imports System.Net
Imports Loguin.BLL
Imports System.Xml.Serialization
Imports Vendas.BLL
Imports ConsultaSintegra
Imports Financeiro.BLL
Imports System.ComponentModel
Imports Solar.Core
Imports Key.LOG
Imports Comandos.BLL
Imports Key.Cript
Imports EmailUnidanfe.BLL
Imports System.Net.Mail
Imports System.Net.Http
Imports ImportarNFe.BLL
Imports System.Timers
Imports DFe.Utils
Imports NFe.Classes.Informacoes.Det.Prod
Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Services.Protocols
Imports System.Xml
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Win32
Imports Solar.frmBuscaInventario
Imports Solar.frmConversorUnidadeMedida
Imports System.Web.Script.Serialization


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    Private m_X509Certificado As X509Certificate2
    Private WCuninfe As FuncoesLocal
    Private WCAvisos As FuncoesLocal
    Private oFormDFe As Form
    Public chamarFormNovamente As Boolean

    Private frmModalGlobal As Form
    Private frmColetarChave As frmColetarChave

    ''' <summary>
    ''' At class level Dim declares a Private field, the same as the Private keyword used on the
    ''' other fields.
    ''' </summary>
    Dim toNOtxtBusca As Boolean
    Dim lst As AutoCompleteStringCollection

    Private uriOrigem As Object
    Dim tamanhoarquivo As String

    Private downloading As WebClient
    Private ultimologuinstring As String

    Private ArraydeControles As ArrayList
    Private iTotalItens As Integer
    Private iTopAtual As Integer
    Private iLeft As Integer
    Private iLocalHeight As Integer
    Private iWidth As Integer

    Private iniciaraoLoguin As Int32
    Private tempoAtualizacao As Int32
    Private vaiVerificarOnline As Boolean
    Private resolucao As String

    Private dsGraficos As DataSet
    Private dtVendedor As DataTable
    Private complementoPastaUninfe As String
    Private serviconouninfe As String

    ''' <summary>
    ''' Inside this class the names Hour, Minute and Second resolve to these String fields, so the
    ''' Visual Basic DateAndTime functions with the same names must be qualified here.
    ''' </summary>
    Private Hour As String
    Private Minute As String
    Private Second As String
    Private dataEsperada As String

    Private _Dolar As String

    Public LinhaConexao As String
    Private retornoSiteSolar As String
    Private expira As String
    Private aviso As String
    Private retornoChecou As String

    Private CNPJChaveLocal As String
    Private msgLog As String
    Public CGC As String

    Private senhaXXX As String
    Private tempo As Integer
    Private loops As Integer

    Private idComando As Integer
    Private pnLocalLeft As Integer

    Private strID As String
    Private strSenha As String
    ''' <summary>
    ''' The array is declared without bounds, so it stays Nothing until an array is assigned to it.
    ''' </summary>
    Private _strResultadoTW() As String
    Private _DadosChave As ObterValorChaveConfigBo

    Public DadosEmpresaLogada As Key_Empresa
    ''' <summary>
    ''' Being Shared, this reference is the same for every instance of the form, and assigning it
    ''' through one instance changes it for all of them.
    ''' </summary>
    Public Shared ObterDadosEmpresaLogada As ObtemDadosEmpresaLogadaBo

    Private chaveLocal As UsuarDto
    Private th_chaveRemota As DataSet
    Private _AlterarStatusSecaoUsuarioBo As AlterarStatusSecaoUsuarioBo
    Private _loguinBo As LoguinBO
    Private _PermisssoesBo As PermissoesBo
    Private _VencimentoSenhaBo As VencimentoSenhaBo

    Private _InformacoesUsuario As InformacoesUsuarioLogadoBo
    Private _ObterChaveLocal As ObterDadosChaveBo

    Private _ObterGraficoClassCOI_Linhas_Ano_Mes_Dia As ObterGraficoClassCOI_Linhas_Ano_Mes_DiaBo

    Private _ObterAreceberVencido_VenceHoje_Avencer As ObterAreceberVencido_VenceHoje_AvencerBo
    Private _ObterAPagarVencido_VenceHoje_Avencer As ObterAPagarVencido_VenceHoje_AvencerBo

    Private _ObterGraficoAPagasRecebidasMesAMes As ObterGraficoPagasRecebidasMesAMesBo
    Private _ObterGraficoAPagasRecebidasDiaADia As ObterGraficoAPagasRecebidasDiaADiaBo

    Private _log As KeyLog

    Private _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Private _Pessoa As Pessoa
    Private _Cliente As Cliente
    Private _Funcionario As Funcionario
    Private _Fornecedor As Fornecedor

    Private dt_uninfeEmpresaSelecionada As DataTable

    Public validadeSenha As ValidadeSenha
    Public usuario As Loguin.Entidades.Key_Usuario

    Public permissaoUsuario As DataTable
    Public informacoesUsuario As DataTable

    ''' <summary>
    ''' Shared like the field above, so one alias is held for the whole process and not per form.
    ''' </summary>
    Public Shared aliasConexao As String

    Public _pathApp As String

    Public dtConfigGeral As DataTable

    Private emailUD As EmailUnidanfe.BLL.emailExt
    Private dtCaminhos As dsCaminhos.dtCaminhosDataTable

    Private _listaDepartamentosUsuario As System.Windows.Forms.ToolStripComboBox

    ''' <summary>
    ''' ReadOnly means it can only be assigned in its declaration or in a constructor of this class.
    ''' </summary>
    Private ReadOnly _path As String
    ''' <summary>
    ''' Ends with "Data Source=", so appending a database file path yields a complete Jet OLEDB 4.0
    ''' connection string.
    ''' </summary>
    Private Const Provedor As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="
    ''' <summary>
    ''' Both file names begin with a backslash, so they can be appended directly to a folder path
    ''' that has no trailing separator.
    ''' </summary>
    Private Const ArquivoConfiguracao As String = "\Conexao.xml"
    Private Const ArquivoVersoesServicosUninfe As String = "\VersoesPadrao.xml"

    Private caminhoconfig As String
    Private ofrmBuscaPessoa As VIew.Cadastros.frmConsultaPessoas
    Private ds As DataSet
    Private dtResultado As DataTable

    Private dtGrafico As DataTable
    Private dtGraficoFAR As DataTable
    Private dtGraficoFAP As DataTable
    Private dtGraficoPRDD As DataTable
    Private dtGraficoPRMM As DataTable

    Private pastaUninfedaEmpresaSelecionada As String

    Private permissaoGraficosFinanceiro As Boolean
    Private permissaoGraficosEstoque As Boolean
    Private permissaoGraficosVendas As Boolean
    Private permissaoGraficos As Boolean
    Private permissaoAtualizar As Boolean

    Private mostrarGrafivoV1 As Boolean
    Private mostrarGraficoF1 As Boolean
    Private mostrarGraficoF2 As Boolean
    Private mostrarGraficoF3 As Boolean
    Private vendasExternas As Boolean
    Public temConexaocomInternet As Boolean
    Private verificarManualmente As Boolean
    Private verificarTudo As Boolean
    Private ClienteBloqueado As Boolean
    Private naochecouusuario As Boolean
    Private bloqueado As Boolean
    Private _looOut As Boolean

    Private statusComando As Boolean
    Private iniciarnoTray As Boolean
    Private atualizadorRodando As Boolean
    Public comandoExecutado As Boolean
    Private _AlterarStatusUsuarioCNPJ As AlterarStatusUsuarioCNPJBo
    Private AllFiles As ArrayList
    Private drag As Boolean
    ''' <summary>
    ''' A single declaration makes both mousex and mousey Integer fields.
    ''' </summary>
    Private mousex, mousey As Integer
    Private contaSegundos As Int32
    Private aFuncaoComando As Object
    Private objRetBuscaComando As Object

    Private versaoCliente As Object
    Private taRodandoLibera As Boolean
    Private lblSistemaExpiras As String
    Private validoAte As String

    Private lblAvisoBloqueios As String
    Private criacaochave As String
    Private temconexaositesolar As Boolean
    Private retorno As Boolean
    Private enviaremailXMLContadorAutomatico As Boolean

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods handle the worker's DoWork, ProgressChanged and RunWorkerCompleted
    ''' events with Handles clauses. DoWork runs on a thread-pool thread, so form controls should be
    ''' updated from ProgressChanged or RunWorkerCompleted and not from DoWork.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
End Class
