' Declares the state of the frmMDFe Windows form: references to other forms, business-object and
' XML-generator instances, entity holders, public settings the creator assigns, and the designer's
' controls, grid columns and drawing shapes. None of these fields is given a value here, so every
' reference field is Nothing until other code of the class assigns it, and every Boolean starts
' False. The Imports supply the library, business and fiscal namespaces these field types come
' from.
Imports VIew.Cadastros
Imports System.Xml.Serialization
Imports System.Xml
Imports MDFe.Classes
Imports Compras.BLL
Imports Key.BLL
Imports Vendas.BLL
Imports Cadastro.BLL
Imports Key.Entidades
Imports Solar.Fiscal
Imports Key.LOG
Imports MDFe.Classes.Informacoes.Modal.Rodoviario.Lacre
Imports MDFe.Classes.Informacoes.Modal.Rodoviario
Imports MDFe.Classes.Informacoes.Modal
Imports MDFe.Classes.Informacoes.Carrega
Imports MDFe.Classes.Informacoes.Descarrega
Imports MDFe.Classes.Informacoes.Seguradora
Imports MDFe.Classes.Informacoes.Autorizados
Imports System.Web.Script.Serialization

Imports MDFe.Utils
Imports MDFe.Utils.Flags
Imports System.ComponentModel
Imports MDFe.Utils.Consulta
Imports MDFe.Utils.Cancelamento
Imports MDFe.Utils.Servicos
Imports MDFe.Utils.Configuracoes
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMDFe
    Inherits System.Windows.Forms.Form

#Region " Fields "
    ''' <summary>
    ''' Held as fields rather than locals, so these form references last as long as this form does
    ''' and are not tied to a single event handler.
    ''' </summary>
    Dim oFormPessoa As frmConsultaPessoas
    Dim oFormVeiculoCliente As frmVeiculoCliente


    ''' <summary>
    ''' A String field, so it is Nothing, not an empty string, until something assigns it.
    ''' </summary>
    Dim numeroMDFe As String
    Dim retorno As Boolean
    Dim temConexaocomInternet As Boolean
    ''' <summary>
    ''' Private Boolean flag that starts False when the form is created.
    ''' </summary>
    Private _JaPasseiPorIsso As Boolean
    ''' <summary>
    ''' Like the fields below it, this is declared without New, so it stays Nothing until assigned,
    ''' and any member access before that raises NullReferenceException.
    ''' </summary>
    Dim _log As KeyLog
    Dim _ObterRelacaoDFe As ObterMDFeBo
    Dim _IncluirKey_SysBo As IncluirKey_SysBo
    Dim _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Dim _ObterRelacaoCidades As ObterRelacaoCidadesBo
    Dim _ObterDadosCidadesIBGE As ObterCodigoIBGEBo
    Dim _ObterUltimoMDFe As ObterUltimoMDFeBo
    Dim _ModificoStatusUltimoNUmeroMDFe As AlterarSituacaoUltimoNumeroUsadoMDFeBo
    Dim _VerificoSeEsteNumeroMDFe_EstaUSado As VerificoSeEsteNumeroMDFE_EstaUSadoBO
    Dim _ExcluirUltimoNumeroUsadoMDFe As ExcluirUltimoNumeroUsadoMDFeBo
    Dim _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Dim _AdicionaMDFe As AdicionaMDFeBo
    Dim _ObterUltimoNSUInterno As ObterUltimaNSuBo
    Dim _AdicionarDFe As AdicionarDFeBo
    Dim _AlterarMDFeBo As AlterarMDFeBo
    ''' <summary>
    ''' The Global. prefix makes name lookup start at the root namespace, so MDFe resolves to the
    ''' imported library namespace and not to a nearer member with the same name.
    ''' </summary>
    Dim _MDFe As Global.MDFe.Classes.Informacoes.MDFe
    Dim _FiscalMDFe As GerarXMLMDFe
    Dim _FiscalMDFevento As GerarXML_EncerramentoMDFe
    Dim _FiscalMDFCancelamento As GerarXML_CancelamentoMDFe
    Dim _FiscalMDFeNaoEncerrados As ConsultaMDFeNaoEncerrado
    Dim _FiscalConsultaStatus As GerarXMLConsultaStatusServicoMDFe
    Dim _ObterRelacaoMDFeBo As ObterRelacaoMDFeBo
    Dim _FiscalConsultaMDFe As GerarXMLConsultaMDFe
    ''' <summary>
    ''' Entity holders of the Cliente, Pessoa, CLI_LOCAL and CLI_VEIC kinds, all Nothing until
    ''' assigned.
    ''' </summary>
    Dim DadosIBGE As CLI_IBGE
    Dim _Pessoa As Pessoa
    Dim _Cliente As Cliente
    Dim _Funcionario As Funcionario
    Dim _Fornecedor As Fornecedor
    Dim _Local As CLI_LOCAL
    Dim _Veiculo As CLI_VEIC
#End Region


#Region " Properties "
    ''' <summary>
    ''' Public fields rather than properties, so whoever creates the form can assign them directly
    ''' before showing it. Nothing in this part assigns them, so they start as Nothing or False.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    Public uninfeJaAberto As Boolean
#End Region


    ''' <summary>
    ''' Plain Integer fields that start at 0.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer

    ''' <summary>
    ''' A compile-time constant file name, fixed at build and shared by every instance.
    ''' </summary>
    Private Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"

    ''' <summary>
    ''' Designer-created container for components that are not controls.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to this control's events through Handles clauses. Assigning a
    ''' new object to the field moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer7 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape12 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape11 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape10 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer8 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape13 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer6 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape9 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer9 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape14 As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' Custom panel and combo box types from the Solar.Core library, used like standard controls.
    ''' </summary>
    Friend WithEvents SolarPanel4 As Solar.Core.SolarPanel
    Friend WithEvents optZeus As System.Windows.Forms.RadioButton
    Friend WithEvents optUninfe As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Grid columns declared as fields so code can refer to them by name rather than by index or
    ''' header text.
    ''' </summary>
    Friend WithEvents chMDFe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nProt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CaminhoMDFE_ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents pnZoon As System.Windows.Forms.Panel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridViewImageColumn3 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents txtCpf_CnpjCS As System.Windows.Forms.ComboBox
    Friend WithEvents SituacaoCteIMG As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents VerSituacao As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Doc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEMIS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SITUACAO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAVEMDFE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents protocolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CaminhoMDFE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents cbotpProdPred As Solar.Core.SolarComboBox_
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label

End Class
