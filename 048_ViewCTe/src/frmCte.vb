' Holds the declarations for one part of the CT-e form: the controls on it, working values for the
' form's logic, business-object and fiscal XML helper references, and public configuration fields.
' It declares no methods, so every field begins at its type's default (Nothing, False or 0) until
' other code assigns it.
Imports System.Drawing.Color
Imports Vendas.BLL
Imports Cadastro.BLL
Imports Solar
Imports Key.BLL
Imports CTe.Classes
Imports Solar.Fiscal
Imports Solar.Fiscal.FiscalUtils
Imports Key.Entidades
Imports System.ComponentModel
Imports Key.LOG
Imports Loguin.Entidades
Imports CTe.NFe
Imports Compras.BLL
Imports DFe.Classes
Imports DFe.Utils

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCte
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Friend makes these controls visible across the assembly, and WithEvents lets methods attach
    ''' to their events through Handles clauses.
    ''' </summary>
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents chkSinc As System.Windows.Forms.CheckBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtPlaca As Solar.Core.SolarTextBox_
    Friend WithEvents optplaca As System.Windows.Forms.RadioButton
    Friend WithEvents btnImportarNFe As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button

    Dim frmIFPS As frmInicioFimPS
    Dim caminhoProt As String
    ''' <summary>
    ''' These six strings come in UF, municipality and IBGE groups for the IPS and FPS sides. They
    ''' stay Nothing until assigned, so code that reads them must allow for that.
    ''' </summary>
    Dim outroUFIPS As String
    Dim outroMunIPS As String
    Dim outroIBGEIPS As String
    Dim outroUFFPS As String
    Dim outroMunFPS As String
    Dim outroIBGEFPS As String


    ''' <summary>
    ''' Fixed Portuguese text saying the CT-e was issued in the homologation environment and has no
    ''' fiscal value. Because it is a Const, it cannot change per company or at run time.
    ''' </summary>
    Const razaoSocial As String = "CT-E EMITIDO EM AMBIENTE DE HOMOLOGACAO - SEM VALOR FISCAL"

    Dim oFormPessoa As VIew.Cadastros.frmConsultaPessoas
    Dim oFormCST As VIew.Cadastros.frmConsultaCST
    Dim oFormCFOP As VIew.Cadastros.frmConsultaCFOP

    ''' <summary>
    ''' Starts at 0 until something records a CT-e number here.
    ''' </summary>
    Dim ultimaCTe As Integer

    ''' <summary>
    ''' Nullable, so Nothing can mean that no default has been picked, which is different from a
    ''' stored value of zero.
    ''' </summary>
    Dim intCstPadrao As Nullable(Of Integer)
    Dim intCFOPPadrao As Nullable(Of Integer)
    Dim intDOIPadrao As Nullable(Of Double)

    Dim filtro As String

    Dim retorno As Boolean
    Dim temConexaocomInternet As Boolean
    ''' <summary>
    ''' Defaults to False. It is a one-way marker only if the code that sets it never resets it.
    ''' </summary>
    Dim _JaPasseiPorIsso As Boolean

    '#############################################################################
    '# USANDO CTE.Classes E SEUS MODEL DE MAPLEMENTOS PARA GERA O X
    '#############################################################################

    'Models'
#Region "MODELS"
    ''' <summary>
    ''' Dim at class level is Private, the same as the explicitly Private fields below. All of these
    ''' references stay Nothing until they are created.
    ''' </summary>
    Dim _log As KeyLog
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Private _ObterRelacaoCTe As ObterRelacaoCTeBo
    Private _AtualizarStatusCTe As AtualizarStatusCTeBo
    Private _ModificoStatusUltimoNUmeroCTe As AlterarSituacaoUltimoNumeroUsadoCTeBo
    Private _IncluirKey_SysBo As IncluirKey_SysBo
    Private _ObterUltimoCte As ObterUltimoCTeBo
    Private _AdicionarNumeradoresCTE As AdicionarNumeradoresCTEBo
    Private _ExcluirUltimoNumeroCTEMenorQUEBo As ExcluirUltimoNumeroCTEMenorQUEBo
    Private _ObterRelacaoEmailsCliente As ObterRelacaoEmailsClienteBo
    Private _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Private _ObterRelacaoCST As ObterRelacaoCSTBo
    Private _ObterRelacaoCFOP As ObterRelacaoCFOPBo
    Private _VerificoSeEsteNumeroCTE_EstaUSado As VerificoSeEsteNumeroCTE_EstaUSadoBO
    Private _ExcluirNumeradorUsadoCTe As ExcluirUltimoNumeroUsadoCTeBo
    Private _AdicionarCTeBo As AdicionarCTeBo
    Private _ObterRelacaoDFe As ObterMDFeBo
    Private _ObterUltimoNSUInterno As ObterUltimaNSuBo
    Private _AdicionarDFe As AdicionarDFeBo
#End Region

    'dataTable Model'
#Region "DATA TABLES"

#End Region

    'Classe Entidades '
#Region "ENTIDADES"
    Dim _Pessoa As Pessoa
    Dim _Funcionario As Funcionario
    Dim _Fornecedor As Fornecedor
    Dim _Cliente As Cliente
#End Region


    'CTe
    Dim _Cte As Global.CTe.Classes.CTe

    'Componentes do XML e Eventos'
#Region "COMPONENTES FISCAL"
    ''' <summary>
    ''' Fiscal components that build CT-e XML for issuing, cancellation, disagreement, receipt and
    ''' status queries, and number voiding requests.
    ''' </summary>
    Private _FiscalCte As GerarXMLCTe
    Private _FiscalCancelarCte As GerarXML_CancelamentoCTe
    Private _FiscalDersacordoCte As GerarXML_Desacordo
    Dim _FiscalCR As ConsultaReciboCTe
    Dim _Fiscal As GerarXMLConsultaCte
    Dim _FiscalConsultaStatus As GerarXMLConsultaStatusServicoCte
    Dim _FiscalPedidodeInutilizacao As GerarXMLInutilizacaoCte
#End Region

    Private _AdicionaDetalhesCte As AdicionaDetalhesCteBo
    ''' <summary>
    ''' Has the same type as _VerificoSeEsteNumeroCTE_EstaUSado but is a separate field, so each one
    ''' must be assigned on its own.
    ''' </summary>
    Private _VerificaSeoCTEjanaoFoiUsado As VerificoSeEsteNumeroCTE_EstaUSadoBO

    ''' <summary>
    ''' These Public fields can be written by any code that holds the form instance. They are
    ''' Nothing or False until set.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    Public uninfeJaAberto As Boolean


    ''' <summary>
    ''' Holds only a file name with no folder, so whatever path it is combined with decides which
    ''' file is read.
    ''' </summary>
    Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"

    ''' <summary>
    ''' Default to 0. They hold integer mouse coordinates between events.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer


End Class
