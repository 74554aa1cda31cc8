' Holds the input data and output fields for producing an NF-e electronic invoice XML, and helpers
' that read and write the XML around it. The constructor loads the Versoes settings from a
' VersoesPadrao.xml beside the executable path it is given. GravarArquivoParaEnvio parses XML text
' and saves it into a folder. The loader functions deserialize Versoes or SEFAZ return documents
' through the NFe.Utils FuncoesXml helpers. The public DataTables, lists and enum-typed properties
' carry the invoice data, and the public string fields carry SEFAZ return values such as cStat,
' xMotivo and nProt.
Imports System.Drawing
Imports System.Xml
Imports System.IO
Imports NFe.Classes
Imports NFe.Classes.Informacoes
Imports NFe.Classes.Informacoes.Identificacao
Imports NFe.Classes.Informacoes.Identificacao.Tipos
Imports NFe.Classes.Informacoes.Emitente
Imports NFe.Classes.Informacoes.Cobranca
Imports NFe.Classes.Informacoes.Detalhe
Imports NFe.Classes.Informacoes.Detalhe.Tipos
Imports NFe.Classes.Informacoes.Detalhe.Tributacao
Imports NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual
Imports NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.Tipos
Imports NFe.Classes.Informacoes.Detalhe.Tributacao.Federal.Tipos
Imports NFe.Classes.Informacoes.Observacoes
Imports NFe.Classes.Informacoes.Pagamento
Imports NFe.Classes.Informacoes.Totais
Imports NFe.Classes.Informacoes.Transporte
Imports NFe.Classes.Informacoes.Assinatura
Imports NFe.Classes.Servicos.Recepcao
Imports NFe.Classes.Servicos.Recepcao.Retorno
Imports NFe.Classes.Servicos.Tipos
Imports NFe.Classes.Informacoes.Detalhe.Tributacao.Federal
Imports NFe.Utils
Imports NFe.Utils.NFe
Imports DFe.Utils
Imports System.Web.Services
Imports NFe.Imprimir.Danfe
Imports NFe.Servicos
Imports System.Windows.Forms
Imports Solar.Core
Imports Cadastro.BLL
Imports Vendas.BLL
Imports Key.Entidades
Imports Key.BLL
Imports Loguin.Entidades
Imports Utils
Imports Wait.BLL
Imports NFe.Classes.Informacoes.Total
Imports NFe.Utils.Tipos
Imports Solar.Fiscal.AppImput.GerarXMLProduto
Imports Solar.Fiscal.AppImput

Partial Public Class GerarXMLNF

    ''' <summary>
    ''' Shared, so every GerarXMLNF instance in the process reads and changes this same table.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    ''' <summary>
    ''' Reused to hold whatever modal dialog is currently shown; the error handler below replaces it
    ''' with a new message box.
    ''' </summary>
    Private frmModalGlobal As New Form
    Private frmModalGlobalImput As New Form

#Region "Gravar arquivo de NF-e no HD"
    '''<summary>
    ''' Grava o conteúdo do xml passado para um arquivo e caminho específicos
    ''' para ser enviada a Sefaz
    '''</summary>
    '''<param name="Arquivo">Nome do arquivo a ser salvo</param>
    '''<param name="Conteudo">XML a ser salvo</param>
    '''<remarks></remarks>
    Protected Sub GravarArquivoParaEnvio(ByVal Arquivo As String, ByVal Conteudo As String, Optional ByVal isUTF8 As Boolean = True, Optional ByVal pasta As String = "")
        ' Every failure is caught here and shown in a modal box, including the missing-name check.
        ' The exception does not reach the caller, so callers cannot tell from the call whether
        ' the file was written.
        Try
            If String.IsNullOrEmpty(Arquivo) Then
                Throw New Exception("Nome do arquivo deve ser informado")
            End If

            Dim conteudoMS As MemoryStream

            ' isUTF8 defaults to True, so the UTF-8 conversion is used unless the caller passes
            ' False.
            If isUTF8 Then
                conteudoMS = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                conteudoMS = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStream(Conteudo)
            End If

            Dim c As New XmlDocument
            ' With no resolver, the document does not fetch external DTDs or entities while
            ' loading.
            c.XmlResolver = Nothing
            ' Loading parses the text, so malformed XML throws here and nothing is saved. The file
            ' written is the document re-serialized by Save, not the original string.
            c.Load(conteudoMS)

            ' A backslash is always inserted, so pasta should have no trailing one; for example
            ' pasta "C:\nfe" and Arquivo "a.xml" give "C:\nfe\a.xml".
            c.Save(pasta & "\" & Arquivo)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro!", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

#End Region


    Public Property dtPessoa As New DataTable
    Public Property dtLocalCliente As New DataTable
    Public Property dtVolumes As New DataTable
    Public Property dtTransporte As New DataTable
    Public Property cbotTributo As String
    Public Property observacoes As New List(Of obsCont)
    Public Property observacoesXX As New List(Of obsCont)
    Public Property obfFisco As String

    Public Property dtProdutoOperacao As New DataTable
    Public Property dtParcelarOperacao As New DataTable

    Public Property dtNotasReferenciadas As New DataTable

    Public Property cboAutXML As New List(Of String)
    Public Property Placa As String
    Public Property UFPlaca As String

    ''' <summary>
    ''' These defaults apply to any invoice whose caller does not set the property, for example no
    ''' freight and a normal emission.
    ''' </summary>
    Public Property fretePorConta As ModalidadeFrete = ModalidadeFrete.mfSemFrete
    Public Property _PresencaComprador As PresencaComprador = PresencaComprador.pcOutros
    Public Property _ConsumidorFinal As ConsumidorFinal = ConsumidorFinal.cfConsumidorFinal
    Public Property _TipoEmissao As TipoEmissao = TipoEmissao.teNormal
    Public Property _FinalidadeNFe As FinalidadeNFe = FinalidadeNFe.fnNormal
    Public Property _TipoImpressao As TipoImpressao = TipoImpressao.tiRetrato
    Public Property _IndicadorPagamento As IndicadorPagamento = IndicadorPagamento.ipOutras

    Public Property _TipoNFe As TipoNFe
    Public Property dtFones As New DataTable
    Public Property NatOP As String
    Public Property Serie As String
    Public Property NumeroDoc As String
    ''' <summary>
    ''' Default contingency justification text, used unless the caller assigns another.
    ''' </summary>
    Public Property xJust As String = "EMITIDA EM CONTINGENCIA DEVIDO PROBLEMAS TECNICOS E A MESMA SERA TRANSMITIDA POSTERIORMENTE"
    Public Property _temEnderecoCobranca As Boolean = False
    Public Property _temLocal As Boolean = False
    ''' <summary>
    ''' Only the file name is fixed here; the constructor joins it to the folder of the executable
    ''' path.
    ''' </summary>
    Private Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"
    Private ArquivoVersaoP As String = ""
    Private numeroDIrepetido As String = ""
    Private _ObterDadosCidadesIBGE As ObterCodigoIBGEBo
    Private DadosIBGE As CLI_IBGE
    Private enderretirada As NFe.Classes.Informacoes.entrega
    Private cBenefX As String = ""
    Private mesmoDIparaTodososItens As Boolean = False
    Private versoes As Versoes
    Public _nfe As New NFe.Classes.NFe
    Public xPed As String = ""
    Private _omitirFaturasNFe As Boolean = False
    Private _modelo As ModeloDocumento
    Private _destinoOperacao As DestinoOperacao
    Private _CRT As CRT
    Private _versao As String

    Private _oNumeroDoc As String
    Private _aPicCPF As String = String.Empty
    Private _picIE As String = String.Empty

    ''' <summary>
    ''' These public fields hold results of sending an invoice, such as status code, reason,
    ''' protocol number and access key, for the caller to read afterwards.
    ''' </summary>
    Public sCaminhoArquivoValidado As String
    Public cStat As String = ""
    Public xMotivo As String = ""
    Public nProt As String = ""
    Public dhRecbto As String = ""
    Public chNFe As String = ""
    Public NRemNFe As String = ""
    Public CaminProt As String = ""

    Private dtEmails As New DataTable
    Private dtFonesx As New DataTable

    ''' <summary>
    ''' One holds the return of a synchronous send (retEnviNFe), and the other the receipt query
    ''' used in asynchronous sending (retConsReciNFe).
    ''' </summary>
    Public RetornoEnvio As New retEnviNFe
    Public RetornoEnvioAssincrono As New retConsReciNFe

    Private _ObterRelacaoEmailsCliente As ObterRelacaoEmailsClienteBo
    Private _ObterRelacaoFonesCliente As ObterRelacaoTelefonesClienteBo

    Public obultarDHEntSaiNFe As Boolean = False


    Public dtCOI As New DataTable
    Public erroRetorno As String = ""
    Public executavelUninfe As String
    Public _pathApp As String

    Public LinhaConexao As String
    Public temassinatura As Boolean = True
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa

    Public permissaoUsuario As DataTable

    Public dtConfigGeral As DataTable
    Public retitadadiferente As Boolean = False

    Private aPrazo As Boolean = True


    Public Sub New(executavelUninfe As String)
        ' The executable's folder is joined directly with "VersoesPadrao.xml", so the settings
        ' file is looked up beside the executable.
        ArquivoVersaoP = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe
        Dim vers As New Versoes
        ' The loaded Versoes is kept in the private versoes field; an unreadable file makes the
        ' constructor throw.
        versoes = CarregarDeArquivoXml(vers, ArquivoVersaoP)
    End Sub

    ''' <summary>
    ''' Serializes the given Versoes to an XML string; CarregarDeXmlString reverses this.
    ''' </summary>
    Public Function ObterXmlString(versoes As Versoes) As String
        Return FuncoesXml.ClasseParaXmlString(Of Versoes)(versoes)
    End Function

    Public Function CarregarDeXmlString(versoes As Versoes, xmlString As String) As Versoes
        ' Looks up the node named by the type name, "Versoes", so the string may be a larger
        ' document that contains that element.
        Dim _xmlString = FuncoesXml.ObterNodeDeStringXml(GetType(Versoes).Name, xmlString)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(_xmlString)
    End Function

    Public Function CarregarDeArquivoXml(versoes As Versoes, arquivoXml As String) As Versoes
        ' Same node extraction as CarregarDeXmlString, but it reads the XML from a file path.
        Dim _xmlString = FuncoesXml.ObterNodeDeArquivoXml(GetType(Versoes).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(_xmlString)
    End Function
    Public Function CarregarDeRetXL(versoes As retEnviNFe, arquivoXml As String) As retEnviNFe
        ' Reads the retEnviNFe element from a saved SEFAZ return file. The first argument is not
        ' used to build the result.
        Dim _xmlString = FuncoesXml.ObterNodeDeArquivoXml(GetType(retEnviNFe).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of retEnviNFe)(_xmlString)
    End Function

    Public Function CarregarDeRetXLAssincrono(versoes As retConsReciNFe, arquivoXml As String) As retConsReciNFe
        ' Same pattern for the receipt query return, retConsReciNFe.
        Dim _xmlString = FuncoesXml.ObterNodeDeArquivoXml(GetType(retConsReciNFe).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of retConsReciNFe)(_xmlString)
    End Function

    ''' <summary>
    ''' Returns True when at least one public property reads as Nothing under VB comparison, where
    ''' an empty string also equals Nothing. An object with every property set returns False, so the
    ''' result is the opposite of what the name suggests.
    ''' </summary>
    Public Shared Function AllPropertiesValid(obj As Object) As Boolean
        Return Not obj.[GetType]().GetProperties().All(Function(q) q.GetValue(obj, Nothing) <> Nothing)
    End Function


    Private _IncluirKey_Empresa As IncluirKey_EmpresaBo

End Class
