' Builds, signs, validates and transmits a CT-e (document model 57), then copies the authorization
' result into the public fields cStat, xMotivo, nProt, chave, dhRecbto, caminProt and erroRetorno.
' XMLCTe is the entry point. With sinc False it hands the work to XMLCTe_A. Otherwise it derives
' the access key, clears leftover files in the company folders, and then either calls the web
' services in-process through the library's global ConfiguracaoServico (UsarQuem.Zeus) or writes
' the XML into a validation folder and polls the return folder for files produced by an outside
' process. Callers must fill dtConfigGeral, DadosEmpresaLogada and the shared
' dt_uninfeEmpresaSelecionada first, because row 0 of that table supplies every folder,
' certificate and environment setting.
Imports Solar.Fiscal
Imports CTe.Classes
Imports CTe.Classes.Servicos.Tipos
Imports CTe.Classes.Informacoes.Enderecos
Imports CTe.Classes.Informacoes.Emitente
Imports CTe.Classes.Informacoes.Tipos
Imports CTe.Classes.Informacoes.Identificacao
Imports CTe.Classes.Informacoes.Identificacao.Tipos
Imports CTe.Classes.Informacoes.Outros
Imports CTe.Classes.Informacoes.infCTeNorm
Imports CTe.Classes.Informacoes.InformacoesAdicionais
Imports CTe.Utils.CTe
Imports CTe.Classes.Servicos.Recepcao
Imports CTe.Classes.Servicos.Recepcao.Retorno
Imports CTe.Servicos.EnviarCte
Imports DFe.Utils
Imports Extencoes_Solar.Solar.Extencao
Imports FuncoesXml = Solar.Fiscal.FuncoesXml
Imports System.Xml.Serialization

Namespace Global.Calrato.Fiscal
''' <summary>
''' Each transmission stores its results in public instance fields and overwrites them as it goes,
''' so two runs on one instance would share and overwrite the same cStat, nProt, chave and
''' erroRetorno values.
''' </summary>
Public Class GerarXMLCTe

    ''' <summary>
    ''' Reused for every error dialog raised by GravarArquivoParaEnvio; a new message box replaces
    ''' the previous one each time an error occurs.
    ''' </summary>
    Dim frmModalGlobal As New Form

#Region "Para gerar nota Zeus:"
    ''' <summary>
    ''' Chooses the transmission path. Zeus configures the library singleton and calls the web
    ''' services directly. The default Uninfe is handled only by XMLCTe's file-exchange branch. In
    ''' XMLCTe_A a value other than Zeus skips every network step, so that method returns the
    ''' default False after the cleanup.
    ''' </summary>
    Enum UsarQuem
        Uninfe = 0
        Zeus = 1
    End Enum

    ''' <summary>
    ''' Each member's value is the numeric document model code. XmlEnum makes serialization write
    ''' that number as text. XMLCTe and XMLCTe_A pass ModeloDocumento.CTe (57) to
    ''' ChaveFiscal.ObterChave when building the access key.
    ''' </summary>
    Public Enum ModeloDocumento As Integer
        <XmlEnum("55")>
        NFe = 55
        <XmlEnum("58")>
        MDFe = 58
        <XmlEnum("65")>
        NFCe = 65
        <XmlEnum("57")>
        CTe = 57
        <XmlEnum("67")>
        CTeOS = 67
    End Enum
#End Region


#Region "Constantes"

    ''' <summary>
    ''' File name joined to the folder of the executable given to the constructor, which gives the
    ''' path of the layout-versions file loaded once at construction.
    ''' </summary>
    Private Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"

#End Region

#Region "Propriedades"

    ''' <summary>
    ''' Nome do(s) arquivo(s) XML(s) de controle das versões de layout utilizadas pelo UniNFe
    ''' </summary>
    Private ArquivoVersaoP As String = "" 'Nome do arquivo XML que controla as versões dos arquivos XML's

    ''' <summary>
    ''' Versoes de layout para serviços
    ''' </summary>
    ''' <remarks>
    ''' Hoje em dia (cte 3.00 | nfe 2.00) cada serviço de cada documento fiscal tem a sua versão de layout. Antigamente não era assim.
    ''' </remarks>
    Private versoes As Versoes

#End Region

#Region "Serialização"

    ''' <summary>
    ''' Serializar objeto para string XML
    ''' </summary>
    ''' <param name="versoes">Instancia de Versoes a ser serializada</param>
    Public Function ObterXmlString(versoes As Versoes) As String
        ' Turns the Versoes instance into XML text through FuncoesXml.ClasseParaXmlString.
        Return FuncoesXml.ClasseParaXmlString(versoes)
    End Function


    ''' <summary>
    ''' Carrega as versões a partir de uma string XML
    ''' </summary>
    ''' <param name="versoes">instancia que vai ser retornada com os dados carregados</param>
    ''' <param name="xmlString">string xml com os dados</param>
    Public Function CarregarDeXmlString(versoes As Versoes, xmlString As String) As Versoes
        ' Finds the element whose name equals the type name (Versoes) in the XML text and
        ' deserializes only that node. The returned object, not the argument, holds the loaded
        ' data.
        Dim doc = FuncoesXml.ObterNodeDeStringXml(GetType(Versoes).Name, xmlString)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(doc)
    End Function

    ''' <summary>
    ''' Carrega as versões de um arquivo xml
    ''' </summary>
    ''' <param name="versoes">instancia que vai ser retornada com os dados carregados</param>
    ''' <param name="arquivoXml">arquivo xml</param>
    Public Function CarregarDeArquivoXml(versoes As Versoes, arquivoXml As String) As Versoes
        ' Same as CarregarDeXmlString, but the Versoes node is read from a file path instead of
        ' from a string.
        Dim doc = FuncoesXml.ObterNodeDeArquivoXml(GetType(Versoes).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(doc)
    End Function


    ''' <summary>
    ''' Reads the retEnviCte node, the response to a batch submission, from an XML file and
    ''' deserializes it into a new object.
    ''' </summary>
    Public Function CarregarDeRetXL(versoes As retEnviCte, arquivoXml As String) As retEnviCte
        Dim doc = FuncoesXml.ObterNodeDeArquivoXml(GetType(retEnviCte).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of retEnviCte)(doc)
    End Function

    ''' <summary>
    ''' Reads the retConsReciCTe node, the receipt-query response, from a file. XMLCTe uses it on
    ''' the -pro-rec.xml file found in the return folder.
    ''' </summary>
    Public Function CarregarDeRetXLAssincrono(versoes As retConsReciCTe, arquivoXml As String) As retConsReciCTe
        Dim doc = FuncoesXml.ObterNodeDeArquivoXml(GetType(retConsReciCTe).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of retConsReciCTe)(doc)
    End Function


#End Region

    ''' <summary>
    ''' Loads the layout versions once, at construction, from VersoesPadrao.xml placed beside the
    ''' given executable. Later calls use the stored versoes and never reload it.
    ''' </summary>
    Public Sub New(executavelUninfe As String)
        'Verifica o arquivo XML que possui as versões dos arquivos XML da NFe e do ManifestoEletronico
        ArquivoVersaoP = PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe
        Dim vers As New Versoes
        versoes = CarregarDeArquivoXml(vers, ArquivoVersaoP)
    End Sub


    ''' <summary>
    ''' Result fields for the last run. cStat and xMotivo hold the status code and reason as text,
    ''' even where a number is assigned. nProt holds the protocol number, chave the access key,
    ''' dhRecbto the receipt time converted to text, and caminProt the stored file path or an empty
    ''' string.
    ''' </summary>
    Public cStat As String
    Public xMotivo As String
    Public nProt As String
    Public caminProt As String
    Public dhRecbto As String
    Public chave As String
    Public XMLString As String
    Public nRec As String
    ''' <summary>
    ''' Set to a readable message before most throws in the transmission paths, and cleared at the
    ''' start of each run, so a caller can show it after catching the exception.
    ''' </summary>
    Public erroRetorno As String
    Public RetornoAutorizacao As New retConsReciCTe
    Public _Cte As CTe.Classes.CTe
    Public executavelUninfe As String
    ''' <summary>
    ''' Shared by every instance. Only Rows(0) is ever read, so an empty table makes each access
    ''' throw. It supplies tpEmis, the folders (PastaValidar, PastaXmlEnvio, PastaXmlEnviado,
    ''' PastaXmlRetorno, PastaXmlErro), CertificadoInstalado, CertificadoSerial and AmbienteCodigo.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public _pathApp As String
#Region "Abaixo PROPRIEDADES criadas para acessar o banco"
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    ''' <summary>
    ''' Usuário logado no sistema por login valido.
    ''' </summary>
    Public usuario As Loguin.Entidades.Key_Usuario
    ''' <summary>
    ''' Empresa Logada no sistema
    ''' </summary>
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    ''' <summary>
    ''' tabela com informações das permissões aplicadas a esta empresa.
    ''' </summary>
    Public permissaoUsuario As DataTable
    ''' <summary>
    ''' Estrutura de tabela com todas as configurações cadastradas no banco, permite buscar ou alterar valores
    ''' </summary>
    Public dtConfigGeral As DataTable
#End Region

#Region "Protected Methods"

    ''' <summary>
    ''' Writes XML text to pasta plus a backslash plus Arquivo. The text is parsed into an
    ''' XmlDocument and saved again, so content that is not well-formed XML is never written. With
    ''' the default empty pasta the path becomes "\name", which is rooted at the current drive.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(Arquivo As String, Conteudo As String,
                                         Optional isUTF8 As Boolean = True, Optional pasta As String = "")


        Try
            ' An empty or Nothing file name is turned into an exception right away. The Catch
            ' below shows it in a dialog like any other error.
            If String.IsNullOrEmpty(Arquivo) Then
                Throw New Exception("Nome do arquivo deve ser informado")
            End If

            'Gerar arquivo para enviar
            Dim stream As IO.MemoryStream

            ' isUTF8 only picks which helper turns the string into a MemoryStream. Both results
            ' are then parsed the same way by XmlDocument.Load.
            If isUTF8 Then
                stream = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                stream = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStream(Conteudo)
            End If

            'O arquivo não é gerado para o UNINFe, e sim para outro local
            Dim n As New Xml.XmlDocument
            ' Load parses the stream and fails on malformed XML before anything is saved. Save
            ' then writes the parsed document to disk.
            n.Load(stream)
            n.Save(pasta & "\" & Arquivo)
        Catch ex As Exception
            ' Errors never reach the caller. They are shown in a modal message box and the method
            ' returns normally, so XMLCTe keeps waiting for a return file even when the write
            ' failed.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message, Solar.Core.MetroMessageBoxButtons.OK, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Batch-and-receipt flow. The document is sent as a batch of one through ServicoCTeRecepcao,
    ''' and then the receipt number is queried until a final status arrives. It returns True on
    ''' authorization or on a protocol consult that reports 100, returns False for status 204, and
    ''' throws with erroRetorno for everything else. All network work happens only when usarquem is
    ''' Zeus.
    ''' </summary>
    Public Function XMLCTe_A(Optional _FiscalCTeXml As CTe.Classes.CTe = Nothing,
                   Optional DELETARARQUIVOVALIDADO As Boolean = True, Optional numeroCTE As Integer = 0, Optional _serie As Integer = 1, Optional usarquem As UsarQuem = UsarQuem.Uninfe) As Boolean

        ' The timeout comes from the configuration row where CHAVE is 606: its Dados value is read
        ' as seconds and multiplied by 1000. For example, "30" gives 30000 ms. With no such row
        ' the timeout stays 0, and text that is not a number makes CType throw before the Try.
        Dim timoutConfig As Integer = 0
        Dim dv As DataView = New DataView(dtConfigGeral)
        Dim ln As String = "CHAVE = 606"
        dv.RowFilter = ln
        If dv.Count > 0 Then
            timoutConfig = CType(dv(0).Row("Dados").ToString, Integer) * 1000
        End If
        Dim tempoEsperaRetornoLoop As Integer = 1000 * 1
        erroRetorno = ""
        Dim XMLFoiAutorizadoAnterioemente As Boolean = False
        ' Layout version 3.00 is used both for the service configuration and for infCte.versao, so
        ' the signed document and the service agree.
        Dim versao As CTe.Classes.Servicos.Tipos.versao = CTe.Classes.Servicos.Tipos.versao.ve300
        Dim chv As Object
        Try
            ' Key inputs: the state of the logged company (its UF passed through meuCUF), model
            ' 57, the series, the CT-e number and the emission type. Any failure here, including a
            ' Nothing _FiscalCTeXml or an empty company table, is rethrown with a key-generation
            ' prefix.
            Dim estado As DFe.Classes.Entidades.Estado = CType(meuCUF(DadosEmpresaLogada.UF), DFe.Classes.Entidades.Estado)
            Dim modelo As ModeloDocumento = ModeloDocumento.CTe
            Dim tipoEmissao As Integer = CInt(dt_uninfeEmpresaSelecionada.Rows(0).Item("tpEmis").ToString)
            ' A stored emission type of 3 is passed to key generation as 7. Every other value is
            ' passed unchanged.
            If tipoEmissao.ToString = "3" Then tipoEmissao = 7
            ' chv is an Object, so Chave and DigitoVerificador are resolved late-bound wherever
            ' they are used below. The CT-e number is passed both as the document number and as
            ' the last argument.
            chv = DFe.Utils.ChaveFiscal.ObterChave(estado, _FiscalCTeXml.infCte.ide.dhEmi, DadosEmpresaLogada.CGC.ToString, modelo, _serie, CLng(numeroCTE), tipoEmissao, numeroCTE)
        Catch ex As Exception
            Throw New Exception("Erro em gerar a chave do CT-e" & vbCrLf & ex.Message)
        End Try


        ' Diagnostic copy at PastaXmlErro\<key>-xmlErroAnali.xml. Its content is replaced before
        ' and after signing so the last document state can be inspected after a failure.
        Dim caminhoXMLErroAnalisados As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlErro").ToString & "\" & chv.chave & "-xmlErroAnali.xml"


        Dim anoMes As String = ""
        ' anoMes is the current month padded to two digits followed by the four-digit year; month
        ' 7 gives "07" followed by the year. The date is written with the short-date format and
        ' parsed back with CDate, so both steps use the same culture. The result names the
        ' Autorizados subfolder.
        anoMes = FormatDateTime(Date.Now, vbShortDate)
        anoMes = Month(CDate(anoMes)).ToString.ZeroFill(2) & Year(CDate(anoMes)).ToString.ZeroFill(4)
        Dim nomeArquivoEnvio As String = String.Empty
        Dim nomeArquivoValidar As String = String.Empty
        Dim nomeArquivoValidado As String = String.Empty
        Dim nomeArquivoProtCTeRetorno As String = String.Empty
        Dim nomeArquivoDistribuicao As String = String.Empty
        Dim nomeArquivoEnviado As String = String.Empty
        Dim nomeArquivoRetornoAutorizacao As String = String.Empty
        Dim nomeArquivoRetornoAutorizacaoErr As String = String.Empty
        Dim nomeArquivoRetornoConsultaProtocolo As String = String.Empty
        Dim nomeArquivoRetornoEvento As String = String.Empty

        ' With key K, the paths are: K-cte.xml in PastaValidar, in PastaValidar\Validado and in
        ' PastaXmlEnvio; K-procCTe.xml in Autorizados\<anoMes>; and K-cte-ret.xml, K-cte.err,
        ' K-cte-ret.err and K-ret-cte.err in PastaXmlRetorno. Deleting stale copies means later
        ' existence checks only see files from this run. Any error stops the cleanup at that point
        ' and is ignored.
        Try
            nomeArquivoEnvio = chv.Chave & "-cte.xml"
            nomeArquivoValidar = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString & "\" & nomeArquivoEnvio
            nomeArquivoValidado = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString & "\Validado\" & nomeArquivoEnvio.ToString
            nomeArquivoEnviado = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & anoMes & "\" & nomeArquivoEnvio.Replace("-cte.xml", "-procCTe.xml")
            nomeArquivoProtCTeRetorno = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & nomeArquivoEnvio.Replace("-cte.xml", "-cte-ret.xml")
            nomeArquivoDistribuicao = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnvio").ToString & "\" & nomeArquivoEnvio
            nomeArquivoRetornoAutorizacaoErr = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & nomeArquivoEnvio.Replace("-cte.xml", "-cte.err")
            nomeArquivoRetornoConsultaProtocolo = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & nomeArquivoEnvio.Replace("-cte.xml", "-cte-ret.err")
            nomeArquivoRetornoEvento = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & nomeArquivoEnvio.Replace("-cte.xml", "-ret-cte.err")
            ' Starts as the return folder with a trailing backslash. Only XMLCTe's file-exchange
            ' branch replaces it with the -pro-rec.xml file it finds.
            nomeArquivoRetornoAutorizacao = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\"

            ' Creates the validation folder and the month folder under Autorizados ahead of time,
            ' so the later file writes into them do not fail.
            If Not IO.Directory.Exists(PegarPastadeumArquivo_PATH(nomeArquivoValidar.ToString)) Then
                IO.Directory.CreateDirectory(PegarPastadeumArquivo_PATH(nomeArquivoValidar.ToString))
            End If
            If Not IO.Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & anoMes) Then
                IO.Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & anoMes)
            End If

            If IO.File.Exists(nomeArquivoDistribuicao) Then
                IO.File.Delete(nomeArquivoDistribuicao)
            End If
            If IO.File.Exists(nomeArquivoProtCTeRetorno) Then
                IO.File.Delete(nomeArquivoProtCTeRetorno)
            End If
            If IO.File.Exists(nomeArquivoValidar) Then
                IO.File.Delete(nomeArquivoValidar)
            End If
            If IO.File.Exists(nomeArquivoValidado) Then
                IO.File.Delete(nomeArquivoValidado)
            End If
            If IO.File.Exists(nomeArquivoEnviado) Then
                IO.File.Delete(nomeArquivoEnviado)
            End If
            If IO.File.Exists(nomeArquivoRetornoAutorizacaoErr) Then
                IO.File.Delete(nomeArquivoRetornoAutorizacaoErr)
            End If
            If IO.File.Exists(nomeArquivoRetornoConsultaProtocolo) Then
                IO.File.Delete(nomeArquivoRetornoConsultaProtocolo)
            End If
            If IO.File.Exists(nomeArquivoRetornoEvento) Then
                IO.File.Delete(nomeArquivoRetornoEvento)
            End If

            ' These wildcard deletes remove matching files for every key in the folder, not just
            ' this CT-e. Two emissions running at once against the same folders would therefore
            ' delete each other's return files.
            Dim arraFiles As String() = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-pro-rec.xml")
            For Each arquivoPProfDEL As String In arraFiles
                If IO.File.Exists(arquivoPProfDEL) Then
                    IO.File.Delete(arquivoPProfDEL)
                End If
            Next

            Dim arraFilesAnaliz As String() = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlErro").ToString, "*-xmlErroAnali.xml")
            For Each arquivoAnaliDEL As String In arraFilesAnaliz
                If IO.File.Exists(arquivoAnaliDEL) Then
                    IO.File.Delete(arquivoAnaliDEL)
                End If
            Next


            ' The "*-rec.xml" pattern also matches "-pro-rec.xml" names, so this pass covers
            ' anything the earlier pass left behind.
            arraFiles = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-rec.xml")
            For Each arquivoRecDEL As String In arraFiles
                If IO.File.Exists(arquivoRecDEL) Then
                    IO.File.Delete(arquivoRecDEL)
                End If
            Next
            arraFiles = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-num-lot.xml")
            For Each arquivoNumLotDEL As String In arraFiles
                If IO.File.Exists(arquivoNumLotDEL) Then
                    IO.File.Delete(arquivoNumLotDEL)
                End If
            Next
            arraFiles = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-ped-eve-ret.xml")
            For Each arquivopedEveRETDEL As String In arraFiles
                If IO.File.Exists(arquivopedEveRETDEL) Then
                    IO.File.Delete(arquivopedEveRETDEL)
                End If
            Next
            arraFiles = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-sit.xml")
            For Each arquivositDEL As String In arraFiles
                If IO.File.Exists(arquivositDEL) Then
                    IO.File.Delete(arquivositDEL)
                End If
            Next

            ' Clearing every .err file matters because the file-exchange branch of XMLCTe treats
            ' any .err found later as the failure reason for the current run.
            arraFiles = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*.err")
            For Each arquivoerrDEL As String In arraFiles
                If IO.File.Exists(arquivoerrDEL) Then
                    IO.File.Delete(arquivoerrDEL)
                End If
            Next
        Catch ex As Exception

        End Try


        Dim resposta As String = ""
        Dim quantTentativasConsulta As Integer = 0
        ' Everything set on ConfiguracaoServico.Instancia below is process-wide library state. It
        ' stays in place after this call and is seen by any other code that uses the same
        ' singleton.
        If usarquem = UsarQuem.Zeus Then
            Dim certificado As New DFe.Utils.ConfiguracaoCertificado
            With certificado
                ' The stored text is compared with "false": that value selects a certificate from
                ' the A1 repository, and any other value, including an empty one, selects A3.
                If dt_uninfeEmpresaSelecionada.Rows(0).Item("CertificadoInstalado").ToString = "false" Then
                    .TipoCertificado = DFe.Utils.TipoCertificado.A1Repositorio
                Else
                    .TipoCertificado = DFe.Utils.TipoCertificado.A3
                End If


                ' The serial serves as both the certificate lookup key and the cache id, with
                ' caching on, so later calls with the same serial can reuse the loaded
                ' certificate.
                .Serial = dt_uninfeEmpresaSelecionada.Rows(0).Item("CertificadoSerial").ToString

                .CacheId = dt_uninfeEmpresaSelecionada.Rows(0).Item("CertificadoSerial").ToString
                .ManterDadosEmCache = True

            End With
            ConfiguracaoServico.Instancia.ConfiguracaoCertificado = certificado

            ' Timeout in milliseconds, taken from the configuration row read above; it is 0 when
            ' the row is missing.
            ConfiguracaoServico.Instancia.TimeOut = timoutConfig
            ConfiguracaoServico.Instancia.cUF = CType(meuCUF(DadosEmpresaLogada.UF), DFe.Classes.Entidades.Estado)
            ' Only AmbienteCodigo "1" selects production. Any other value, including an empty one,
            ' selects homologation.
            If dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo").ToString = "1" Then
                ConfiguracaoServico.Instancia.tpAmb = DFe.Classes.Flags.TipoAmbiente.Producao
            Else
                ConfiguracaoServico.Instancia.tpAmb = DFe.Classes.Flags.TipoAmbiente.Homologacao
            End If
            ConfiguracaoServico.Instancia.VersaoLayout = versao

            ' The schemas used by ValidaSchema are read from a SchemasCTe folder beside the
            ' running assembly. The location is uppercased before its directory is taken.
            Dim pathl As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim().ToUpper) & "\SchemasCTe"
            ConfiguracaoServico.Instancia.DiretorioSchemas = pathl
            ' The flag works in reverse: DELETARARQUIVOVALIDADO True turns the library's XML
            ' saving off, and False turns it on, with PastaXmlRetorno as the target folder.
            If DELETARARQUIVOVALIDADO = True Then
                ConfiguracaoServico.Instancia.IsSalvarXml = False
            Else
                ConfiguracaoServico.Instancia.IsSalvarXml = True
            End If
            ConfiguracaoServico.Instancia.DiretorioSalvarXml = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString
            ' Any tpEmis other than "1" selects teSVCRS for the service calls. The key above was
            ' built from the numeric value instead, with 3 mapped to 7.
            If dt_uninfeEmpresaSelecionada.Rows(0).Item("tpEmis").ToString <> "1" Then
                ConfiguracaoServico.Instancia.TipoEmissao = CTe.Classes.Informacoes.Tipos.tpEmis.teSVCRS
            Else
                ConfiguracaoServico.Instancia.TipoEmissao = CTe.Classes.Informacoes.Tipos.tpEmis.teNormal
            End If
            ' The QR code is added in homologation, and in production once the current date
            ' reaches a fixed cutoff. DateValue parses the literal with the current culture.
            If ConfiguracaoServico.Instancia.tpAmb = DFe.Classes.Flags.TipoAmbiente.Homologacao OrElse Date.Compare(DateValue(FormatDateTime(Date.Now, vbShortDate)), DateValue("26/08/2019")) >= 0 Then
                ConfiguracaoServico.Instancia.IsAdicionaQrCode = True
            End If

            ' From this point on, _Cte is the object that is signed, changed and transmitted, and
            ' that later goes into the stored cteProc.
            _Cte = _FiscalCTeXml

            ' Writes the unsigned document to the diagnostic path. Any error here is ignored so
            ' that it cannot block signing.
            Try
                Dim xmlNota As String = FuncoesXml.ClasseParaXmlString(_Cte.infCte)
                If IO.File.Exists(caminhoXMLErroAnalisados) Then
                    IO.File.Delete(caminhoXMLErroAnalisados)
                End If
                FuncoesXml.ClasseParaArquivoXml(_Cte, caminhoXMLErroAnalisados)

            Catch ex As Exception

            End Try

            ' The wait overlay is closed before each Show so only one message is shown at a time.
            Wait.BLL.Wait.Close()
            Wait.BLL.Wait.Show("Aguarde enquanto validamos seu arquivo !!!")

            Try
                ' The Id ("CTe" followed by the key), the layout version and the check digit are
                ' set before Assina, so the signed content already carries them.
                _Cte.infCte.Id = "CTe" & chv.Chave
                _Cte.infCte.versao = CTe.Classes.Servicos.Tipos.versao.ve300
                _Cte.infCte.ide.cDV = chv.DigitoVerificador
                ' Signs the document and then validates it against the schema folder. Any failure
                ' closes the overlay and is rethrown with only its message, also kept in
                ' erroRetorno.
                ExtCTe.Assina(_Cte, Nothing)
                ExtCTe.ValidaSchema(_Cte, Nothing)


            Catch ex As Exception
                Wait.BLL.Wait.Close()

                erroRetorno = ex.Message
                Throw New Exception(erroRetorno)

            End Try
            Wait.BLL.Wait.Close()
            Wait.BLL.Wait.Show("Arquivo Validado com Sucesso !!!" & vbCrLf & "Iniciando transmissão.")

            Dim ServCte As New CTe.Servicos.Recepcao.ServicoCTeRecepcao

            ' Replaces the diagnostic file with the signed document. Failures are ignored here
            ' too.
            Try
                Dim xmlNota As String = FuncoesXml.ClasseParaXmlString(_Cte)
                If IO.File.Exists(caminhoXMLErroAnalisados) Then
                    IO.File.Delete(caminhoXMLErroAnalisados)
                End If
                FuncoesXml.ClasseParaArquivoXml(_Cte, caminhoXMLErroAnalisados)

            Catch ex As Exception

            End Try

            Dim retorno As retEnviCte
            Dim XMLtoText As String = ""
            ' Serializing the whole signed document once before sending turns a serialization
            ' problem into a fixed error message instead of a service failure.
            Try
                XMLtoText = FuncoesXml.ClasseParaXmlString(_Cte)
            Catch ex As Exception
                erroRetorno = "ERRO AO SERIALIZAR TODO"
                Throw New Exception(erroRetorno)
            End Try

            ' The responsible-technician block is attached to infCte here, after signing and just
            ' before the batch is sent.
            Dim respTec As New CTe.Classes.Informacoes.infRespTec.infRespTec
            respTec.CNPJ = "00000000000000"
            respTec.email = "contato@empresa.example"
            respTec.fone = "0000000000"
            respTec.xContato = "RESPONSAVEL TECNICO"
            _Cte.infCte.infRespTec = respTec

            ' Send loop. Exceptions whose message contains "Referência" or "reference" are retried
            ' after one second while cont is below 50, which gives at most 50 attempts. Any other
            ' message throws at once with that text. A successful call leaves the loop through
            ' Exit Do.
            Dim cont As Integer = 0
            Do While True
                Try
                    Dim listaCte As New List(Of CTe.Classes.CTe)
                    listaCte.Add(_Cte)
                    ' The batch always holds this one document and uses lot number 1.
                    retorno = ServCte.CTeRecepcao(1, listaCte, Nothing)
                Catch Ex As Exception
                    If Ex.Message.Contains("Referência") Or Ex.Message.Contains("reference") Then
                        erroRetorno = "Pode ser que o serviço esteja paralizado..." & vbCrLf & "Tente novamente mais tarde."
                        cont += 1
                        If cont < 50 Then
                            Threading.Thread.Sleep(1000) ' a cada segundo vai tentar enviar depois reenviar para resolução da conexao...
                            GoTo TentaNovamense
                        End If
                    Else
                        erroRetorno = Ex.Message
                    End If
                    Wait.BLL.Wait.Close()
                    Throw New Exception(erroRetorno)
                End Try
                Exit Do
TentaNovamense:
            Loop
            Dim contRET As Integer = 0
            Dim contErroSefaz As Integer = 0

            Try
                contErroSefaz = 0

                Dim cteprocTEXTO As String = String.Empty
                ' A Nothing response means no connection. A response without infRec (no receipt
                ' number) throws with the batch's own cStat and xMotivo.
                If Not retorno Is Nothing Then
                    If Not retorno.infRec Is Nothing Then
                        ' Receipt polling. Each pass queries the receipt number again. A response
                        ' without protCTe ends the run with the batch status. Otherwise the first
                        ' protocol decides the outcome.
                        Do
                            Dim servico As New CTe.Servicos.ConsultaRecibo.ConsultaReciboServico(retorno.infRec.nRec.ToString)
                            Dim retornoRecibo As New retConsReciCTe
                            retornoRecibo = servico.Consultar(Nothing)
                            If retornoRecibo.protCTe Is Nothing Then
                                erroRetorno = retornoRecibo.cStat & "-" & retornoRecibo.xMotivo
                                Throw New Exception(erroRetorno)
                            End If
                            Try
                                ' Val turns the first protocol's code into a number, which is
                                ' stored back as text. If reading the protocol fails, the
                                ' batch-level code is used instead. Select Case then compares
                                ' against numeric cases, so "100" matches Case 100.
                                cStat = Val(retornoRecibo.protCTe(0).infProt.cStat)
                            Catch ex As Exception
                                cStat = Val(retornoRecibo.cStat)
                            End Try
                            Select Case cStat
                                ' Authorized: a cteProc is built from the signed document, the
                                ' first protocol and the response version, and saved as
                                ' <chCTe>-procCTe.xml in Autorizados\<anoMes>. The result fields
                                ' are then filled and the method returns True.
                                Case 100 'Autorizado o uso da CT-e
                                    cteprocTEXTO = retornoRecibo.RetornoXmlString
                                    Dim cteProc As New CTe.Classes.cteProc
                                    cteProc.CTe = _Cte
                                    cteProc.protCTe = retornoRecibo.protCTe(0)
                                    cteProc.versao = retornoRecibo.versao
                                    Dim arquivo As String = String.Empty
                                    arquivo = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & anoMes & "\" & cteProc.protCTe.infProt.chCTe & "-procCTe.xml"
                                    FuncoesXml.ClasseParaArquivoXml(cteProc, arquivo)
                                    caminProt = nomeArquivoEnviado
                                    cStat = "100"
                                    xMotivo = "Autorizado o uso da CT-e"
                                    nProt = retornoRecibo.protCTe(0).infProt.nProt
                                    ' When the expected Autorizados file is missing, the path with
                                    ' "ENVIADO" replaced by "BACKUP" is tried. This replacement is
                                    ' case-sensitive. If that copy exists it is copied back and
                                    ' nProt is read from it.
                                    If Not IO.File.Exists(nomeArquivoEnviado) Then
                                        caminProt = nomeArquivoEnviado.Replace("ENVIADO", "BACKUP")
                                        If IO.File.Exists(caminProt) Then
                                            IO.File.Copy(caminProt, nomeArquivoEnviado)
                                            ' The node text is read from the copied file, and the
                                            ' namespaced opening tag is stripped from it to leave
                                            ' the protocol number.
                                            nProt = ObterNodeDeArquivoXml("nProt", nomeArquivoEnviado).ToString
                                            nProt = nProt.ToString.Replace("<nProt xmlns=""http://www.portalfiscal.inf.br/cte"">", "")
                                            caminProt = nomeArquivoEnviado
                                            cStat = "100"
                                            xMotivo = "Autorizado o uso da CT-e"
                                        End If
                                    End If
                                    ' caminProt ends up empty rather than pointing to a file that
                                    ' does not exist.
                                    If Not IO.File.Exists(caminProt) Then
                                        caminProt = ""
                                    End If
                                    dhRecbto = retornoRecibo.protCTe(0).infProt.dhRecbto.DateTime
                                    chave = retornoRecibo.protCTe(0).infProt.chCTe
                                    XMLString = ""
                                    Return True
                                ' Still processing: each 105 reply adds to the counter and waits
                                ' one second before the next query. The 50th such reply throws the
                                ' long message built below, so at most 50 receipt queries return
                                ' 105.
                                Case 105  'Lote Em Processamento
                                    contErroSefaz += 1
                                    If Not contErroSefaz < 50 Then
                                        erroRetorno = "Fizemos 50 tentativas de consultar o recibo : " & vbCrLf & retornoRecibo.nRec & " , e a chave : " & chv.Chave & vbCrLf &
                                                "Porém o seu CT-e ainda encontra-se em Processamento." & vbCrLf &
                                                "Esta mensagem geralmente aparece por alta demanda de consumo dos servidores do sefaz ou por alguma instabilidade no sistema deles." & vbCrLf &
                                                "Recomendamos esperar e tentar mais tarde pois esta instabilidade as vezes demora para estabilizar."
                                        Throw New Exception(erroRetorno)
                                    End If
                                    Threading.Thread.Sleep(1000)
                                ' For 204 and 539 the protocol is queried by key. For 539, when
                                ' the reason contains "[chCTe", the key is taken from that text:
                                ' the part from the marker on, with "[chCTe: " removed and cut to
                                ' 44 characters. Otherwise this run's own key is used.
                                Case 204, 539
                                    'Consulta protocolo
                                    Dim servConsultaProtocolo As New CTe.Servicos.ConsultaProtocolo.ConsultaProtcoloServico
                                    Dim retConsProtocolo As New CTe.Classes.Servicos.Consulta.retConsSitCTe
                                    Dim chaveConsulta As String = ""
                                    If Not retornoRecibo Is Nothing Then
                                        If retornoRecibo.protCTe.Count > 0 Then
                                            If retornoRecibo.protCTe(0).infProt.xMotivo.Contains("[chCTe") AndAlso retornoRecibo.protCTe(0).infProt.cStat = 539 Then
                                                chaveConsulta = ExtencaoSolar.Left(PegarParteDeUmaString(retornoRecibo.protCTe(0).infProt.xMotivo.Trim, "[chCTe").Replace("[chCTe: ", ""), 44)
                                            End If
                                        End If
                                    End If
                                    Try
                                        If chaveConsulta = "" Then
                                            retConsProtocolo = servConsultaProtocolo.ConsultaProtocolo(chv.Chave.ToString, Nothing)
                                        Else
                                            retConsProtocolo = servConsultaProtocolo.ConsultaProtocolo(chaveConsulta.Trim, Nothing)
                                        End If
                                        nProt = ""
                                        ' For 204 the method returns False with a warning in
                                        ' erroRetorno and chave taken from the queried protocol.
                                        ' No file is saved in this case.
                                        If cStat = "204" Then
                                            erroRetorno = xMotivo & vbCrLf & "Porém com uma resalva." & vbCrLf & vbCrLf &
                                                "Recomendamos que consulte a chave deste CT-e no Portal do CT-e para verificar se o Autorizado no portal tem os mesmos dados que você está tentando transmitir." & vbCrLf &
                                                "Caso não seja, entre imediatamente em contato com o suporte e informe o problema."
                                            chave = retConsProtocolo.protCTe.infProt.chCTe.Trim
                                            Return False
                                        End If
                                        cStat = retConsProtocolo.cStat.ToString.Trim
                                        xMotivo = retConsProtocolo.xMotivo.ToString.Trim
                                        erroRetorno = xMotivo & vbCrLf & "Porém com uma resalva." & vbCrLf & vbCrLf &
                                            "Recomendamos que consulte a chave deste CT-e no Portal do CT-e para verificar se o Autorizado no portal tem os mesmos dados que você está tentando transmitir." & vbCrLf &
                                            "Caso não seja, entre imediatamente em contato com o suporte e informe o problema."
                                        ' For the other code, a queried status of 100 saves the
                                        ' cteProc built from the queried protocol, clears every
                                        ' .xml file in the return folder and returns True. Any
                                        ' other status throws.
                                        If CInt(cStat) = 100 Then
                                            Dim protocolo As CTe.Classes.Protocolo.protCTe = retConsProtocolo.protCTe
                                            Dim cteProcConsulta As New CTe.Classes.cteProc
                                            cteProcConsulta.CTe = _Cte
                                            cteProcConsulta.protCTe = protocolo
                                            cteProcConsulta.versao = retConsProtocolo.versao
                                            Dim arquivoProc As String = String.Empty
                                            If Not cteProcConsulta.protCTe Is Nothing Then
                                                arquivoProc = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & anoMes & "\" & cteProcConsulta.protCTe.infProt.chCTe & "-procCTe.xml"
                                                FuncoesXml.ClasseParaArquivoXml(cteProcConsulta, arquivoProc)
                                            End If
                                            caminProt = nomeArquivoEnviado
                                            cStat = "100"
                                            xMotivo = "Autorizado o uso da CT-e"
                                            nProt = protocolo.infProt.nProt
                                            If Not IO.File.Exists(caminProt) Then caminProt = ""
                                            dhRecbto = protocolo.infProt.dhRecbto.DateTime
                                            chave = protocolo.infProt.chCTe
                                            XMLString = ""
                                            Dim arquivosRetorno As String() = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*.xml")
                                            For Each arquivoRetorno As String In arquivosRetorno
                                                Try
                                                    IO.File.Delete(arquivoRetorno)
                                                Catch exDel As Exception
                                                End Try
                                            Next
                                            XMLFoiAutorizadoAnterioemente = True
                                            Return True
                                        End If
                                        erroRetorno = retornoRecibo.cStat & "-" & retornoRecibo.xMotivo
                                        Throw New Exception(erroRetorno)
                                    Catch ex As Exception
                                        erroRetorno = retornoRecibo.cStat & "-" & retornoRecibo.xMotivo
                                        Throw New Exception(erroRetorno)
                                    End Try
                                ' Any other code is reported with the first protocol's own code
                                ' and reason. When that protocol is missing, the batch
                                ' submission's code and reason are used.
                                Case Else
                                    If Not retornoRecibo.protCTe(0) Is Nothing Then
                                        erroRetorno = retornoRecibo.protCTe(0).infProt.cStat.ToString & "-" & retornoRecibo.protCTe(0).infProt.xMotivo.ToString
                                    Else
                                        erroRetorno = retorno.cStat & "-" & retorno.xMotivo
                                    End If
                                    Throw New Exception(erroRetorno)
                            End Select
                        Loop
                    Else
                        erroRetorno = retorno.cStat & "-" & retorno.xMotivo
                        Throw New Exception(erroRetorno)
                    End If
                Else
                    erroRetorno = "Infelizmente não conseguimos nos conectar com o Sefaz, tente novamente em instantes."
                    Throw New Exception(erroRetorno)

                End If
            Catch ex As Exception
                ' Every exception from the polling stage is rethrown as a plain Exception carrying
                ' only its message, which is also kept in erroRetorno.
                erroRetorno = ex.Message
                Throw New Exception(erroRetorno)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Synchronous entry point. With sinc False the work goes to XMLCTe_A. Otherwise the Zeus
    ''' branch sends and waits through ServicoEnviarCte, and the default branch exchanges files with
    ''' an outside process through the company folders. Returns True on authorization, False for
    ''' some non-fatal outcomes, and throws with erroRetorno otherwise.
    ''' </summary>
    Public Function XMLCTe(Optional _FiscalCTeXml As CTe.Classes.CTe = Nothing,
                   Optional DELETARARQUIVOVALIDADO As Boolean = True, Optional numeroCTE As Integer = 0, Optional _serie As Integer = 1, Optional usarquem As UsarQuem = UsarQuem.Uninfe, Optional sinc As Boolean = True) As Boolean
        Dim resultado As Boolean = False
        ' resultado takes XMLCTe_A's result, and the jump to sali returns it unchanged.
        If sinc = False Then
            resultado = XMLCTe_A(_FiscalCTeXml, DELETARARQUIVOVALIDADO, numeroCTE, _serie, usarquem)
            GoTo sali
        End If
        ' Same timeout rule as in XMLCTe_A: seconds from the configuration row where CHAVE is 606,
        ' times 1000, or 0 when the row is missing.
        Dim timoutConfig As Integer = 0
        Dim dv As DataView = New DataView(dtConfigGeral)
        Dim ln As String = "CHAVE = 606"
        dv.RowFilter = ln
        If dv.Count > 0 Then
            timoutConfig = CType(dv(0).Row("Dados").ToString, Integer) * 1000
        End If
        ' Declared above the restart label, so it keeps growing across restarts. It sets both the
        ' file-poll interval and the restart limit.
        Dim tempoEsperaRetornoLoop As Integer = 1000 * 1
' Restart point for temporary-folder failures in the file-exchange branch. Each restart adds 1000
' ms to tempoEsperaRetornoLoop and only happens while the result stays below 10000. Starting from
' 1000, this allows at most eight restarts (2000 through 9000).
QUIRUGICOnaxReceberChave:
        erroRetorno = ""
        Dim versao As CTe.Classes.Servicos.Tipos.versao = CTe.Classes.Servicos.Tipos.versao.ve300
        Dim chv As Object
        Try
            Dim estado As DFe.Classes.Entidades.Estado = CType(meuCUF(DadosEmpresaLogada.UF), DFe.Classes.Entidades.Estado)
            Dim modelo As ModeloDocumento = ModeloDocumento.CTe
            Dim tipoEmissao As Integer = CInt(dt_uninfeEmpresaSelecionada.Rows(0).Item("tpEmis").ToString)
            If tipoEmissao.ToString = "3" Then tipoEmissao = 7
            ' The key is rebuilt on every restart from the same inputs, so it comes out the same
            ' as long as the document and company data are unchanged.
            chv = DFe.Utils.ChaveFiscal.ObterChave(estado, _FiscalCTeXml.infCte.ide.dhEmi, DadosEmpresaLogada.CGC.ToString, modelo, _serie, CLng(numeroCTE), tipoEmissao, numeroCTE)
        Catch ex As Exception
            Throw New Exception("Erro em gerar a chave do CT-e" & vbCrLf & ex.Message)
        End Try


        ' Diagnostic path for this key, rewritten before and after signing, as in XMLCTe_A.
        Dim caminhoXMLErroAnalisados As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlErro").ToString & "\" & chv.chave & "-xmlErroAnali.xml"


        Dim anoMes As String = ""
        anoMes = FormatDateTime(Date.Now, vbShortDate)
        anoMes = Month(CDate(anoMes)).ToString.ZeroFill(2) & Year(CDate(anoMes)).ToString.ZeroFill(4)
        Dim nomeArquivoEnvio As String = String.Empty
        Dim nomeArquivoValidar As String = String.Empty
        Dim nomeArquivoValidado As String = String.Empty
        Dim nomeArquivoProtCTeRetorno As String = String.Empty
        Dim nomeArquivoDistribuicao As String = String.Empty
        Dim nomeArquivoEnviado As String = String.Empty
        Dim nomeArquivoRetornoAutorizacao As String = String.Empty
        Dim nomeArquivoRetornoAutorizacaoErr As String = String.Empty
        Dim nomeArquivoRetornoConsultaProtocolo As String = String.Empty
        Dim nomeArquivoRetornoEvento As String = String.Empty

        ' Same per-key paths and stale-file cleanup as XMLCTe_A. Here the cleanup also runs again
        ' on every restart, before the document is written again.
        Try
            nomeArquivoEnvio = chv.Chave & "-cte.xml"
            nomeArquivoValidar = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString & "\" & nomeArquivoEnvio
            nomeArquivoValidado = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString & "\Validado\" & nomeArquivoEnvio.ToString
            nomeArquivoEnviado = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & anoMes & "\" & nomeArquivoEnvio.Replace("-cte.xml", "-procCTe.xml")
            nomeArquivoProtCTeRetorno = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & nomeArquivoEnvio.Replace("-cte.xml", "-cte-ret.xml")
            nomeArquivoDistribuicao = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnvio").ToString & "\" & nomeArquivoEnvio
            nomeArquivoRetornoAutorizacaoErr = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & nomeArquivoEnvio.Replace("-cte.xml", "-cte.err")
            nomeArquivoRetornoConsultaProtocolo = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & nomeArquivoEnvio.Replace("-cte.xml", "-cte-ret.err")
            nomeArquivoRetornoEvento = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & nomeArquivoEnvio.Replace("-cte.xml", "-ret-cte.err")
            nomeArquivoRetornoAutorizacao = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\"

            If Not IO.Directory.Exists(PegarPastadeumArquivo_PATH(nomeArquivoValidar.ToString)) Then
                IO.Directory.CreateDirectory(PegarPastadeumArquivo_PATH(nomeArquivoValidar.ToString))
            End If
            If Not IO.Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & anoMes) Then
                IO.Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & anoMes)
            End If

            If IO.File.Exists(nomeArquivoDistribuicao) Then
                IO.File.Delete(nomeArquivoDistribuicao)
            End If
            If IO.File.Exists(nomeArquivoProtCTeRetorno) Then
                IO.File.Delete(nomeArquivoProtCTeRetorno)
            End If
            If IO.File.Exists(nomeArquivoValidar) Then
                IO.File.Delete(nomeArquivoValidar)
            End If
            If IO.File.Exists(nomeArquivoValidado) Then
                IO.File.Delete(nomeArquivoValidado)
            End If
            If IO.File.Exists(nomeArquivoEnviado) Then
                IO.File.Delete(nomeArquivoEnviado)
            End If
            If IO.File.Exists(nomeArquivoRetornoAutorizacaoErr) Then
                IO.File.Delete(nomeArquivoRetornoAutorizacaoErr)
            End If
            If IO.File.Exists(nomeArquivoRetornoConsultaProtocolo) Then
                IO.File.Delete(nomeArquivoRetornoConsultaProtocolo)
            End If
            If IO.File.Exists(nomeArquivoRetornoEvento) Then
                IO.File.Delete(nomeArquivoRetornoEvento)
            End If

            Dim arraFiles As String() = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-pro-rec.xml")
            For Each arquivoPProfDEL As String In arraFiles
                If IO.File.Exists(arquivoPProfDEL) Then
                    IO.File.Delete(arquivoPProfDEL)
                End If
            Next

            Dim arraFilesAnaliz As String() = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlErro").ToString, "*-xmlErroAnali.xml")
            For Each arquivoAnaliDEL As String In arraFilesAnaliz
                If IO.File.Exists(arquivoAnaliDEL) Then
                    IO.File.Delete(arquivoAnaliDEL)
                End If
            Next


            arraFiles = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-rec.xml")
            For Each arquivoRecDEL As String In arraFiles
                If IO.File.Exists(arquivoRecDEL) Then
                    IO.File.Delete(arquivoRecDEL)
                End If
            Next
            arraFiles = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-num-lot.xml")
            For Each arquivoNumLotDEL As String In arraFiles
                If IO.File.Exists(arquivoNumLotDEL) Then
                    IO.File.Delete(arquivoNumLotDEL)
                End If
            Next
            arraFiles = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-ped-eve-ret.xml")
            For Each arquivopedEveRETDEL As String In arraFiles
                If IO.File.Exists(arquivopedEveRETDEL) Then
                    IO.File.Delete(arquivopedEveRETDEL)
                End If
            Next
            arraFiles = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-sit.xml")
            For Each arquivositDEL As String In arraFiles
                If IO.File.Exists(arquivositDEL) Then
                    IO.File.Delete(arquivositDEL)
                End If
            Next

            arraFiles = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*.err")
            For Each arquivoerrDEL As String In arraFiles
                If IO.File.Exists(arquivoerrDEL) Then
                    IO.File.Delete(arquivoerrDEL)
                End If
            Next
        Catch ex As Exception

        End Try


        Dim resposta As String = ""
        Dim quantTentativasConsulta As Integer = 0
        ' Zeus branch: the global service configuration is set up as in XMLCTe_A. The difference
        ' is the send call, which returns the batch reply, the receipt reply and the assembled
        ' cteProc together.
        If usarquem = UsarQuem.Zeus Then
            Dim certificado As New DFe.Utils.ConfiguracaoCertificado
            With certificado
                If dt_uninfeEmpresaSelecionada.Rows(0).Item("CertificadoInstalado").ToString = "false" Then
                    .TipoCertificado = DFe.Utils.TipoCertificado.A1Repositorio
                Else
                    .TipoCertificado = DFe.Utils.TipoCertificado.A3
                End If


                .Serial = dt_uninfeEmpresaSelecionada.Rows(0).Item("CertificadoSerial").ToString

                .CacheId = dt_uninfeEmpresaSelecionada.Rows(0).Item("CertificadoSerial").ToString
                .ManterDadosEmCache = True

            End With
            ConfiguracaoServico.Instancia.ConfiguracaoCertificado = certificado

            ConfiguracaoServico.Instancia.TimeOut = timoutConfig
            ConfiguracaoServico.Instancia.cUF = CType(meuCUF(DadosEmpresaLogada.UF), DFe.Classes.Entidades.Estado)
            If dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo").ToString = "1" Then
                ConfiguracaoServico.Instancia.tpAmb = DFe.Classes.Flags.TipoAmbiente.Producao
            Else
                ConfiguracaoServico.Instancia.tpAmb = DFe.Classes.Flags.TipoAmbiente.Homologacao
            End If
            ConfiguracaoServico.Instancia.VersaoLayout = versao

            Dim pathl As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim().ToUpper) & "\SchemasCTe"
            ConfiguracaoServico.Instancia.DiretorioSchemas = pathl
            ' The reversed flag also matters here: the later <key>-sit.xml read expects a file in
            ' PastaXmlRetorno.
            If DELETARARQUIVOVALIDADO = True Then
                ConfiguracaoServico.Instancia.IsSalvarXml = False
            Else
                ConfiguracaoServico.Instancia.IsSalvarXml = True
            End If
            ConfiguracaoServico.Instancia.DiretorioSalvarXml = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString
            If dt_uninfeEmpresaSelecionada.Rows(0).Item("tpEmis").ToString <> "1" Then
                ConfiguracaoServico.Instancia.TipoEmissao = CTe.Classes.Informacoes.Tipos.tpEmis.teSVCRS
            Else
                ConfiguracaoServico.Instancia.TipoEmissao = CTe.Classes.Informacoes.Tipos.tpEmis.teNormal
            End If
            If ConfiguracaoServico.Instancia.tpAmb = DFe.Classes.Flags.TipoAmbiente.Homologacao OrElse Date.Compare(DateValue(FormatDateTime(Date.Now, vbShortDate)), DateValue("26/08/2019")) >= 0 Then
                ConfiguracaoServico.Instancia.IsAdicionaQrCode = True
            End If

            _Cte = _FiscalCTeXml

            Try
                Dim xmlNota As String = FuncoesXml.ClasseParaXmlString(_Cte.infCte)
                If IO.File.Exists(caminhoXMLErroAnalisados) Then
                    IO.File.Delete(caminhoXMLErroAnalisados)
                End If
                FuncoesXml.ClasseParaArquivoXml(_Cte, caminhoXMLErroAnalisados)

            Catch ex As Exception

            End Try

            Wait.BLL.Wait.Close()
            Wait.BLL.Wait.Show("Aguarde enquanto validamos seu arquivo !!!")

            ' Sets the Id, version and check digit, then signs and schema-validates. Failures
            ' close the overlay and are rethrown with their message.
            Try
                _Cte.infCte.Id = "CTe" & chv.Chave
                _Cte.infCte.versao = CTe.Classes.Servicos.Tipos.versao.ve300
                _Cte.infCte.ide.cDV = chv.DigitoVerificador
                ExtCTe.Assina(_Cte, Nothing)
                ExtCTe.ValidaSchema(_Cte, Nothing)


            Catch ex As Exception
                Wait.BLL.Wait.Close()

                erroRetorno = ex.Message
                Throw New Exception(erroRetorno)

            End Try
            Wait.BLL.Wait.Close()
            Wait.BLL.Wait.Show("Arquivo Validado com Sucesso !!!" & vbCrLf & "Iniciando transmissão.")

            Dim ServCte As New ServicoEnviarCte

            Try
                Dim xmlNota As String = FuncoesXml.ClasseParaXmlString(_Cte)
                If IO.File.Exists(caminhoXMLErroAnalisados) Then
                    IO.File.Delete(caminhoXMLErroAnalisados)
                End If
                FuncoesXml.ClasseParaArquivoXml(_Cte, caminhoXMLErroAnalisados)

            Catch ex As Exception

            End Try

            Dim retorno As RetornoEnviarCte
            Dim XMLtoText As String = ""
            Try
                XMLtoText = FuncoesXml.ClasseParaXmlString(_Cte)
            Catch ex As Exception
                erroRetorno = "ERRO AO SERIALIZAR TODO"
                Throw New Exception(erroRetorno)
            End Try

            ' Same retry rule as in XMLCTe_A: a "Referência" or "reference" message retries after
            ' one second while cont is below 50, and any other failure throws at once.
            Dim cont As Integer = 0
            Do While True
                Try
                    ' Sends the single signed document with lot number 1 and gets back one
                    ' combined result object.
                    retorno = ServCte.Enviar(Convert.ToInt32(1), _Cte, Nothing)
                Catch Ex As Exception
                    If Ex.Message.Contains("Referência") Or Ex.Message.Contains("reference") Then
                        erroRetorno = "Pode ser que o serviço esteja paralizado..." & vbCrLf & "Tente novamente mais tarde."
                        cont += 1
                        If cont < 50 Then
                            Threading.Thread.Sleep(1000) ' a cada segundo vai tentar enviar depois reenviar para resolução da conexao...
                            GoTo TentaNovamense
                        End If
                    Else
                        erroRetorno = Ex.Message
                    End If
                    Wait.BLL.Wait.Close()
                    Throw New Exception(erroRetorno)
                End Try
                Exit Do
TentaNovamense:
            Loop
            Dim contRET As Integer = 0
            Dim contErroSefaz As Integer = 0

            Try
                Dim cteprocTEXTO As String = String.Empty
                If Not retorno Is Nothing Then
                    ' Enters this block unless cteProc is missing and the receipt code is 105 or
                    ' 106. A present cteProc is handled by the first protocol's code. A missing
                    ' cteProc with any other code goes to the inner loop. The 105/106 case skips
                    ' both and goes to the receipt polling further down.
                    If Not (retorno.CteProc Is Nothing AndAlso (retorno.RetConsReciCTe.cStat = 105 OrElse retorno.RetConsReciCTe.cStat = 106)) Then
                        If Not retorno.CteProc Is Nothing Then
                            Select Case retorno.RetConsReciCTe.protCTe(0).infProt.cStat
                                ' Authorized on the first reply: the cteProc is saved as
                                ' <chCTe>-procCTe.xml in Autorizados\<anoMes>, with the same
                                ' BACKUP fallback and result fields as XMLCTe_A, and the method
                                ' returns True.
                                Case 100 'Autorizado o uso da CT-e
                                    cteprocTEXTO = retorno.RetConsReciCTe.RetornoXmlString
                                    Dim cteProc As New CTe.Classes.cteProc
                                    cteProc.CTe = _Cte
                                    cteProc.protCTe = retorno.CteProc.protCTe
                                    cteProc.versao = retorno.CteProc.versao
                                    Dim arquivo As String = String.Empty
                                    If Not cteProc.protCTe Is Nothing Then
                                        arquivo = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & anoMes & "\" & cteProc.protCTe.infProt.chCTe & "-procCTe.xml"
                                        FuncoesXml.ClasseParaArquivoXml(cteProc, arquivo)

                                    End If
                                    caminProt = nomeArquivoEnviado
                                    cStat = "100"
                                    xMotivo = "Autorizado o uso da CT-e"
                                    nProt = retorno.CteProc.protCTe.infProt.nProt
                                    If Not IO.File.Exists(nomeArquivoEnviado) Then
                                        caminProt = nomeArquivoEnviado.Replace("ENVIADO", "BACKUP")
                                        If IO.File.Exists(caminProt) Then
                                            IO.File.Copy(caminProt, nomeArquivoEnviado)
                                            nProt = ObterNodeDeArquivoXml("nProt", nomeArquivoEnviado).ToString
                                            nProt = nProt.ToString.Replace("<nProt xmlns=""http://www.portalfiscal.inf.br/cte"">", "")
                                            caminProt = nomeArquivoEnviado
                                            cStat = "100"
                                            xMotivo = "Autorizado o uso da CT-e"
                                        End If
                                    End If
                                    If Not IO.File.Exists(caminProt) Then
                                        caminProt = ""
                                    End If
                                    dhRecbto = retorno.CteProc.protCTe.infProt.dhRecbto.DateTime
                                    chave = retorno.CteProc.protCTe.infProt.chCTe
                                    XMLString = ""
                                    Return True
                                ' Waits two seconds. Without a receipt number it throws with a
                                ' pointer to the return folder. Otherwise it leaves the Select and
                                ' continues into the receipt polling loop below.
                                Case 105  'Lote Em Processamento
                                    Threading.Thread.Sleep(2000)
                                    If retorno.RetEnviCte.infRec Is Nothing Then
                                        erroRetorno = "Lamentamos mais não conseguimos encontrar nem um arquivo de retorno que forneça informações precisas para você." & vbCrLf &
                                                "Você pode procurar mais informações lendo manualmente os arquivos que estão na pasta " & vbCrLf &
                                                dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString
                                        Throw New Exception(erroRetorno)
                                    End If

                                ' Other codes throw using whatever values the cStat and xMotivo
                                ' fields currently hold.
                                Case Else
                                    erroRetorno = cStat & "-" & xMotivo
                                    Throw New Exception(erroRetorno)

                            End Select
                        Else
                            ' No cteProc: the first protocol's code and reason become the result
                            ' fields. Only 204 is handled further; every other code throws with
                            ' code and reason.
                            contErroSefaz = 0
                            Do
                                Wait.BLL.Wait.Close()
                                cStat = retorno.RetConsReciCTe.protCTe(0).infProt.cStat
                                xMotivo = retorno.RetConsReciCTe.protCTe(0).infProt.xMotivo
                                erroRetorno = retorno.RetConsReciCTe.protCTe(0).infProt.cStat & " - " & retorno.RetConsReciCTe.protCTe(0).infProt.xMotivo
                                Dim strChaveCorrigido As String = ""
                                Select Case cStat
                                    ' For 204 the protocol is queried by the key reported in the
                                    ' first protocol. A reply is saved as <key>-protCTe.xml in
                                    ' Autorizados\<anoMes> after any older aux-<key> file is
                                    ' removed, and the method returns True with status 100.
                                    Case "204"
                                        nProt = ""
                                        chave = retorno.RetConsReciCTe.protCTe(0).infProt.chCTe
                                        strChaveCorrigido = pegaNUmerodeumaString(ExtencaoSolar.Left(xMotivo, 58).ToString)

                                        'Consulta protocolo
                                        Dim servConsultaProtocolo = New CTe.Servicos.ConsultaProtocolo.ConsultaProtcoloServico
                                        Try
                                            Dim retConsProtocolo As CTe.Classes.Servicos.Consulta.retConsSitCTe

                                            retConsProtocolo = servConsultaProtocolo.ConsultaProtocolo(chave, Nothing)
                                            If Not retConsProtocolo Is Nothing Then
                                                cStat = retConsProtocolo.protCTe.infProt.cStat
                                                xMotivo = retConsProtocolo.protCTe.infProt.xMotivo.ToString.Trim
                                                erroRetorno = cStat & "-" & xMotivo
                                                nProt = retConsProtocolo.protCTe.infProt.nProt


                                                Dim NomeArquivoVaidadoEnviado As String = String.Empty

                                                NomeArquivoVaidadoEnviado = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & anoMes & "\" & chave & "-procCTe.xml"
                                                Dim arquivos As String = ""
                                                Try
                                                    arquivos = NomeArquivoVaidadoEnviado.Replace(chave, "aux-" & chave)
                                                    If IO.File.Exists(arquivos) Then
                                                        IO.File.Delete(arquivos)
                                                    End If

                                                    Dim cteProc As New CTe.Classes.cteProc
                                                    cteProc.CTe = _Cte
                                                    cteProc.protCTe = retConsProtocolo.protCTe
                                                    cteProc.versao = retConsProtocolo.versao
                                                    If Not retConsProtocolo.protCTe Is Nothing Then

                                                        NomeArquivoVaidadoEnviado = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & anoMes & "\" & chave & "-protCTe.xml"

                                                        FuncoesXml.ClasseParaArquivoXml(cteProc, NomeArquivoVaidadoEnviado)
                                                    End If
                                                    cStat = "100"
                                                    xMotivo = "Autorizado o uso da CT-e"


                                                    caminProt = NomeArquivoVaidadoEnviado
                                                    resultado = True
                                                    If Not IO.File.Exists(caminProt) Then caminProt = ""

                                                    caminProt = NomeArquivoVaidadoEnviado
                                                    dhRecbto = retConsProtocolo.protCTe.infProt.dhRecbto.DateTime
                                                    chave = chave
                                                    XMLString = ""
                                                    Return True

                                                Catch ex As Exception
                                                    erroRetorno = ex.Message
                                                    Throw New Exception(erroRetorno)
                                                End Try
                                            End If
                                            ' Reached only when the protocol query returned
                                            ' Nothing. Leaving the loop leads to the throw below,
                                            ' which uses the last erroRetorno.
                                            Exit Do

                                        Catch ex As Exception
                                            ' Messages containing "Referência", "objeto" or
                                            ' "reference" retry every second while the counter
                                            ' stays below 50. Any other failure throws with the
                                            ' message followed by the code and reason.
                                            If ex.Message.Contains("Referência") Or ex.Message.Contains("objeto") Or ex.Message.Contains("reference") Then
                                                erroRetorno = "Pode ser que o serviço esteja paralizado..." & vbCrLf & "Tente novamente mais tarde."
                                                contErroSefaz += 1
                                                If contErroSefaz < 50 Then
                                                    Threading.Thread.Sleep(1000) ' a cada segundo vai tentar enviar depois reenviar para resolução da conexao...
                                                    Continue Do
                                                End If
                                            Else
                                                erroRetorno = ex.Message
                                            End If
                                            Wait.BLL.Wait.Close()
                                            erroRetorno = ex.Message & vbCrLf & cStat & "-" & xMotivo
                                            Throw New Exception(erroRetorno)
                                        End Try

                                    Case Else
                                        erroRetorno = cStat & "-" & xMotivo
                                        Throw New Exception(erroRetorno)

                                End Select
                            Loop
                            Throw New Exception(erroRetorno)
                        End If
                    End If

                    ' Receipt polling for batches still being processed. Each pass waits one
                    ' second and queries the receipt number again. The batch code is taken first
                    ' and then replaced by the first protocol's code when a protocol is present.
                    Do
                        Dim numeroDoRecibo As String = retorno.RetEnviCte.infRec.nRec
                        Dim servico = New CTe.Servicos.ConsultaRecibo.ConsultaReciboServico(numeroDoRecibo)
                        Threading.Thread.Sleep(1000)
                        Dim resup As Object
                        Try
                            resup = servico.Consultar(Nothing)
                            cStat = resup.cStat
                            xMotivo = resup.xMotivo
                            erroRetorno = "105 - Lote em Processamento" & vbCrLf & cStat & vbCrLf & xMotivo
                        Catch ex As Exception
                            ' Connection-type messages retry while contErroSefaz is below 50.
                            ' Other failures only record the message here and then continue with
                            ' the status checks that follow.
                            If ex.Message.Contains("Referência") Or ex.Message.Contains("reference") Then
                                erroRetorno = "Pode ser que o serviço esteja paralizado..." & vbCrLf & "Tente novamente mais tarde."
                                contErroSefaz += 1
                                If contErroSefaz < 50 Then
                                    Threading.Thread.Sleep(1000) ' a cada segundo vai tentar enviar depois reenviar para resolução da conexao...
                                    Continue Do
                                End If
                            Else
                                erroRetorno = ex.Message
                            End If
                            Try
                                cStat = resup.protCTe(0).infProt.cStat
                                xMotivo = resup.protCTe(0).infProt.xMotivo
                                erroRetorno = cStat & vbCrLf & xMotivo & vbCrLf & ex.Message
                            Catch exAux As Exception
                                erroRetorno = cStat & vbCrLf & xMotivo & vbCrLf & exAux.Message
                            End Try
                        End Try
                        nProt = ""
                        ' Resetting the counter after each completed query means the limit of 50
                        ' counts consecutive failures only, not failures over the whole polling.
                        contErroSefaz = 0
                        If Not resup.protCTe Is Nothing Then
                            If resup.protCTe.Count > 0 Then

                                cStat = resup.protCTe(0).infProt.cStat
                                xMotivo = resup.protCTe(0).infProt.xMotivo
                                erroRetorno = cStat & vbCrLf & xMotivo
                                nProt = ""
                            End If
                        End If
                        ' Codes 105 and 106 keep polling while contRET is at most 50, which allows
                        ' 51 queries before moving on. Codes 100 and 204 move on at once to the
                        ' protocol query. Any other code leaves the loop and the method returns
                        ' False with cStat and xMotivo set and no exception.
                        Select Case cStat
                            Case "105", "100", "204", "106"
                                contRET += 1
                                If cStat = 100 Or cStat = 204 Then
                                    contRET += 1
                                Else
                                    If Not contRET > 50 Then
                                        Threading.Thread.Sleep(1000)
                                        Continue Do
                                    End If
                                End If
                            Case Else
                                Exit Do
                        End Select

                        'Consulta protocolo
                        Dim retConsultaProtocolo As Object
                        ' Queries the protocol by this run's key. A status other than 100 jumps to
                        ' the exhausted-attempts message. Connection-type failures retry every
                        ' second up to the same consecutive limit.
                        Do
                            Dim servConsultaProtocolo = New CTe.Servicos.ConsultaProtocolo.ConsultaProtcoloServico
                            Try
                                retConsultaProtocolo = servConsultaProtocolo.ConsultaProtocolo(CStr(chv.Chave), Nothing)
                                nProt = ""
                                cStat = retConsultaProtocolo.cStat.ToString.Trim
                                xMotivo = retConsultaProtocolo.xMotivo.ToString.Trim
                                erroRetorno = cStat & "-" & xMotivo
                                If Not CInt(cStat) = 100 Then GoTo TentativasEsgotadas
                                Exit Do
                            Catch ex As Exception
                                If ex.Message.Contains("Referência") Or ex.Message.Contains("objeto") Or ex.Message.Contains("reference") Then
                                    erroRetorno = "Pode ser que o serviço esteja paralizado..." & vbCrLf & "Tente novamente mais tarde."
                                    contErroSefaz += 1
                                    If contErroSefaz < 50 Then
                                        Threading.Thread.Sleep(1000) ' a cada segundo vai tentar enviar depois reenviar para resolução da conexao...
                                        Continue Do
                                    End If
                                Else
                                    erroRetorno = ex.Message
                                End If
                                Exit Do
                            End Try
                        Loop

                        ' Reads the protCTe element from <key>-sit.xml in the return folder and
                        ' strips its version and namespace attributes so it deserializes. The file
                        ' is rewritten with only the protocol, and then loaded back as a protCTe
                        ' object.
                        Dim arquivoSit As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & chv.chave & "-sit.xml"
                        Dim protCTeXml As String = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.ExtrairParteXML("protCTe", arquivoSit, "", True)
                        protCTeXml = protCTeXml.Replace(" versao=""3.00"" xmlns=""http://www.portalfiscal.inf.br/cte""", "")
                        FuncoesXml.ClasseParaArquivoXml(FuncoesXml.XmlStringParaClasse(Of CTe.Classes.Protocolo.protCTe)(protCTeXml), arquivoSit)
                        Dim protocolo As CTe.Classes.Protocolo.protCTe = FuncoesXml.ArquivoXmlParaClasse(Of CTe.Classes.Protocolo.protCTe)(arquivoSit)
                        Dim cteProcConsulta As New CTe.Classes.cteProc
                        cteProcConsulta.CTe = _Cte
                        cteProcConsulta.protCTe = protocolo
                        ' The cteProc combines the signed document, the protocol read from the
                        ' file and the version from the protocol query, and is saved as
                        ' <chCTe>-procCTe.xml under Autorizados\<anoMes>.
                        cteProcConsulta.versao = retConsultaProtocolo.versao
                        Dim arquivoProc As String = String.Empty
                        If Not cteProcConsulta.protCTe Is Nothing Then
                            arquivoProc = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & anoMes & "\" & cteProcConsulta.protCTe.infProt.chCTe & "-procCTe.xml"
                            FuncoesXml.ClasseParaArquivoXml(cteProcConsulta, arquivoProc)
                        End If
                        caminProt = nomeArquivoEnviado
                        cStat = "100"
                        xMotivo = "Autorizado o uso da CT-e"
                        nProt = protocolo.infProt.nProt
                        If Not IO.File.Exists(caminProt) Then caminProt = ""
                        dhRecbto = protocolo.infProt.dhRecbto.DateTime
                        chave = protocolo.infProt.chCTe
                        XMLString = ""
                        ' After success every .xml file in the return folder is deleted. Per-file
                        ' failures are ignored, so one locked file does not block the rest.
                        Dim arquivosRetorno As String() = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*.xml")
                        For Each arquivoRetorno As String In arquivosRetorno
                            Try
                                IO.File.Delete(arquivoRetorno)
                            Catch exDel As Exception
                            End Try
                        Next
                        resultado = True
                        Return True

' Reached only through the GoTo above, when the protocol query reports a status other than 100.
TentativasEsgotadas:
                        erroRetorno = "Fizemos 50 tentativas de consultar o recibo : " & vbCrLf & retorno.RetEnviCte.infRec.nRec & " , e a chave : " & chv.Chave & vbCrLf &
                                "Porém o seu CT-e ainda encontra-se em Processamento." & vbCrLf &
                                "Esta mensagem geralmente aparece por alta demanda de consumo dos servidores do sefaz ou por alguma instabilidade no sistema deles." & vbCrLf &
                                "Recomendamos esperar e tentar mais tarde pois esta instabilidade as vezes demora para estabilizar."
                        Throw New Exception(erroRetorno)
                    Loop
                Else
                    Wait.BLL.Wait.Close()
                    erroRetorno = "Não encontramos o arquivo de Retorno para leitura."
                    Throw New Exception(erroRetorno)

                End If
            Catch ex As Exception
                ' Any failure in the Zeus polling closes the overlay and is rethrown with only its
                ' message.
                Wait.BLL.Wait.Close()
                erroRetorno = ex.Message
                Throw New Exception(erroRetorno)
            End Try

        Else

            ' File-exchange branch: the Id, version and check digit are set and the document is
            ' serialized without signing. It is then written as K-cte.xml into PastaValidar for
            ' the outside process to pick up.
            _FiscalCTeXml.infCte.Id = "CTe" + chv.Chave
            _FiscalCTeXml.infCte.versao = CTe.Classes.Servicos.Tipos.versao.ve300

            _FiscalCTeXml.infCte.ide.cDV = chv.DigitoVerificador
            Dim xmlNota As String = FuncoesXml.ClasseParaXmlString(_FiscalCTeXml)
            ' GravarArquivoParaEnvio shows write errors in a dialog instead of throwing, so the
            ' wait below still runs when the write failed.
            GravarArquivoParaEnvio(nomeArquivoEnvio, xmlNota, , dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString) 'Grava o arquivo na pasta de Validar para que o Uniinfe pegue ele de lá também
            ' Waits five seconds and then polls every tempoEsperaRetornoLoop ms for K-cte-ret.xml.
            ' The counter starts at timoutConfig, and the loop throws a timeout message, which
            ' mentions A3 card certificates, once the counter exceeds that value.
            Dim cont As Integer = timoutConfig
            Threading.Thread.Sleep(5000)
            Do While Not IO.File.Exists(nomeArquivoProtCTeRetorno)
                Threading.Thread.Sleep(tempoEsperaRetornoLoop)
                If cont > timoutConfig Then
                    erroRetorno = "Ultrapassado o tempo limite de espera." & vbCrLf & "Se seu certificado for do tipo A3 (de Cartão) certifique-se de que já tenha digitado a senha solicitada."
                    Throw New Exception(erroRetorno)
                End If
                cont += 1
            Loop
            Dim arquivoErr As String = String.Empty

            If IO.File.Exists(nomeArquivoProtCTeRetorno) Then

                ' Status and reason come from the validation reply, which is deleted right after
                ' being read so a restart cannot see it again.
                cStat = ObterNodeDeArquivoXml("cStat", nomeArquivoProtCTeRetorno)
                xMotivo = ObterNodeDeArquivoXml("xMotivo", nomeArquivoProtCTeRetorno)
                IO.File.Delete(nomeArquivoProtCTeRetorno)
                ' A reason that mentions a \Temp\ path, and is not the XML validation error,
                ' restarts from key generation with a longer wait, up to the restart limit.
                If xMotivo.Contains("\Temp\") Then
                    If Not xMotivo.Trim.Contains("Ocorreu um erro ao validar o XML") Then
                        tempoEsperaRetornoLoop += 1000
                        If tempoEsperaRetornoLoop < 10000 Then
                            GoTo QUIRUGICOnaxReceberChave

                        End If
                    End If
                End If
                ' Status "1" means validation passed. The validated copy in PastaValidar\Validado
                ' is then moved to PastaXmlEnvio for sending, and the code waits one poll
                ' interval.
                If cStat = "1" Then

                    'Ok, gerou XML da Autorização.

                    IO.File.Move(nomeArquivoValidado, nomeArquivoDistribuicao)
                    Threading.Thread.Sleep(tempoEsperaRetornoLoop)

                    'Vamos verificar se retornou o arquivo -pro-rec.xml (processo Ok então) ou 
                    'se retornou o arquivo -rec.xml com rejeição (processo de envio teve erro)
                    cStat = ""
                    xMotivo = ""
                    erroRetorno = ""
                    cont = 0
                    Dim arraFiles As String()
                    ' Polls once per second, up to timoutConfig passes, with DoEvents keeping the
                    ' UI responsive. A *-pro-rec.xml file means the batch was processed: the .err
                    ' files are cleared and control jumps to proximo. A *-rec.xml whose reason
                    ' contains "Rejei" throws with its code and reason. With a timeout of 0 the
                    ' loop never runs.
                    While cont < timoutConfig
                        Threading.Thread.Sleep(1000)
                        Application.DoEvents()
                        If cont >= timoutConfig Then Exit While

                        arraFiles = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-pro-rec.xml")
                        For Each arquivopro As String In arraFiles
                            If IO.File.Exists(arquivopro) Then
                                nomeArquivoRetornoAutorizacao = arquivopro
                                arraFiles = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*.err")
                                For Each arquivoErrDEL As String In arraFiles
                                    If IO.File.Exists(arquivoErrDEL) Then IO.File.Delete(arquivoErrDEL)
                                Next
                                GoTo proximo
                            End If
                        Next
                        arraFiles = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-rec.xml")
                        For Each arquivoRecibo As String In arraFiles
                            If IO.File.Exists(arquivoRecibo) Then
                                'Já foi gerado o ERR porquê ocorreu erro na validação (Rejeição do Uninfe)
                                xMotivo = ObterNodeDeArquivoXml("xMotivo", arquivoRecibo)
                                If xMotivo.Trim.Contains("Rejei") Then
                                    'Deletar os arquivos .ERR
                                    arraFiles = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*.err")
                                    For Each arquivoErrDEL As String In arraFiles
                                        If IO.File.Exists(arquivoErrDEL) Then IO.File.Delete(arquivoErrDEL)
                                    Next
                                    cStat = ObterNodeDeArquivoXml("cStat", arquivoRecibo)
                                    erroRetorno = cStat & "-" & xMotivo
                                    Throw New Exception(erroRetorno)
                                End If

                            End If
                        Next
                        cont += 1

                    End While
' Any .err file left in the return folder is taken as the send failure. Its whole text becomes the
' error, and the file is deleted first so it is not reported again by the next run.
proximo:
                    'Verificar se retornou alguma informação na pasta de retorno
                    'Se tiver o arquivo de erro, não tem retorno válido
                    arraFiles = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*.err")
                    For Each arquivoErrEncontrado As String In arraFiles

                        If IO.File.Exists(arquivoErrEncontrado) Then
                            arquivoErr = arquivoErrEncontrado
                            Exit For
                        End If
                    Next
                    'Se foi gerado o ERR de Erro de envio Lote, Ler o conteúdo e retorna para janela de envio...
                    If IO.File.Exists(arquivoErr) Then
                        Dim ler As New IO.StreamReader(arquivoErr)
                        Dim conteudo As String = ler.ReadToEnd
                        ler.Close()
                        ler.Dispose()
                        ler = Nothing
                        IO.File.Delete(arquivoErr)
                        erroRetorno = conteudo
                        Throw New Exception(erroRetorno)

                    End If

                    Threading.Thread.Sleep(3000)
                    Dim valor = New retConsReciCTe

                    Dim objLote = CarregarDeRetXLAssincrono(valor, nomeArquivoRetornoAutorizacao)

                    Try
                        Dim doc = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.ExtrairParteXML("protCTe", nomeArquivoRetornoAutorizacao, nomeArquivoRetornoAutorizacao, False)
                        Dim prot As New CTe.Classes.Protocolo.protCTe
                        ' The protCTe node is read from the -pro-rec file and its version and
                        ' namespace attributes are removed so it deserializes into the protocol
                        ' class.
                        Dim casa = FuncoesXml.ObterNodeDeArquivoXml(GetType(CTe.Classes.Protocolo.protCTe).Name, nomeArquivoRetornoAutorizacao)
                        prot = FuncoesXml.XmlStringParaClasse(Of CTe.Classes.Protocolo.protCTe)(casa.Replace(" versao=""3.00"" xmlns=""http://www.portalfiscal.inf.br/cte""", ""))
                        ' Without infProt, the code and reason are read as raw nodes, their
                        ' namespaced opening tags are stripped, and the result is thrown as "code
                        ' - reason".
                        If Not prot.infProt Is Nothing Then
                            cStat = prot.infProt.cStat
                            xMotivo = prot.infProt.xMotivo
                        Else
                            cStat = ObterNodeDeArquivoXml("cStat", nomeArquivoRetornoAutorizacao).ToString
                            cStat = cStat.ToString.Replace("<cStat xmlns=""http://www.portalfiscal.inf.br/cte"">", "")
                            xMotivo = ObterNodeDeArquivoXml("xMotivo", nomeArquivoRetornoAutorizacao)
                            xMotivo = xMotivo.ToString.Replace("<xMotivo xmlns=""http://www.portalfiscal.inf.br/cte"">", "")
                            erroRetorno = cStat & " - " & xMotivo
                            Throw New Exception(erroRetorno)
                        End If
                        ' Only 100, 204 and 631 continue. Any other code deletes the -pro-rec file
                        ' and throws "code - reason".
                        If cStat <> "100" And cStat <> "204" And cStat <> "631" Then
                            IO.File.Delete(nomeArquivoRetornoAutorizacao)
                            erroRetorno = cStat & " - " & xMotivo
                            Throw New Exception(erroRetorno)
                        End If
                        ' A protocol without a readable nProt leaves nProt empty instead of
                        ' failing the run.
                        Try
                            nProt = prot.infProt.nProt
                        Catch ex As Exception
                            nProt = ""
                        End Try

                        caminProt = nomeArquivoEnviado

                        ' caminProt falls back first to a name derived from the Autorizados path
                        ' and then to the BACKUP copy. When the BACKUP copy exists it is copied
                        ' into Autorizados, and nProt and the status are taken from it.
                        If Not IO.File.Exists(nomeArquivoEnviado) Then
                            caminProt = nomeArquivoEnviado.Replace("-procCTe.xml", "cte.xml")
                        End If

                        If Not IO.File.Exists(nomeArquivoEnviado) Then
                            caminProt = nomeArquivoEnviado.Replace("ENVIADO", "BACKUP")
                            If IO.File.Exists(caminProt) Then
                                IO.File.Copy(caminProt, nomeArquivoEnviado)
                                nProt = ObterNodeDeArquivoXml("nProt", nomeArquivoEnviado).ToString
                                nProt = nProt.ToString.Replace("<nProt xmlns=""http://www.portalfiscal.inf.br/cte"">", "")
                                caminProt = nomeArquivoEnviado
                                cStat = "100"
                                xMotivo = "Autorizado o uso da CT-e"
                            End If
                        End If


                        If Not IO.File.Exists(caminProt) Then
                            caminProt = ""
                        End If
                        dhRecbto = prot.infProt.dhRecbto.DateTime
                        chave = prot.infProt.chCTe
                        If cStat = "100" Or cStat = "204" Then
                            If IO.File.Exists(caminProt) Then
                                XMLString = ""
                            Else
                                XMLString = ""
                            End If
                        Else
                            XMLString = ""
                        End If
                        ' Success is reported through resultado, which the jump to sali returns.
                        ' The files at caminProt and the -pro-rec path are then deleted.
                        resultado = True
                        If caminProt.Trim <> "" Then IO.File.Delete(caminProt)
                        If nomeArquivoRetornoAutorizacao.Trim <> "" Then IO.File.Delete(nomeArquivoRetornoAutorizacao)

                    Catch ex As Exception
                        ' Any failure while reading the protocol is rethrown with only the current
                        ' code and reason. The Finally still tries to delete the validation reply.
                        erroRetorno = cStat & vbCrLf & xMotivo
                        xMotivo = xMotivo
                        Throw New Exception(erroRetorno)
                    Finally
                        IO.File.Delete(nomeArquivoProtCTeRetorno)
                    End Try

                Else
                    ' Validation did not pass. A \Temp\ reason restarts while the restart limit
                    ' allows and throws once it is used up. Any other reason, including the XML
                    ' validation error, skips the throw, so the method returns False with
                    ' erroRetorno set.
                    erroRetorno = cStat & vbCrLf & xMotivo
                    xMotivo = xMotivo
                    erroRetorno = cStat & vbCrLf & xMotivo
                    If erroRetorno.Contains("\Temp\") Then
                        If Not xMotivo.Trim.Contains("Ocorreu um erro ao validar o XML") Then
                            tempoEsperaRetornoLoop += 1000
                            If tempoEsperaRetornoLoop < 10000 Then
                                GoTo QUIRUGICOnaxReceberChave

                            End If

                            Throw New Exception(erroRetorno)
                        End If
                    End If


                End If

            Else
                ' Reached only when the validation reply is missing after the wait. The same
                ' \Temp\ restart rule is applied to the current code and reason.
                erroRetorno = cStat & vbCrLf & xMotivo
                If erroRetorno.Contains("\Temp\") Then
                    If Not xMotivo.Trim.Contains("Ocorreu um erro ao validar o XML") Then
                        tempoEsperaRetornoLoop += 1000
                        If tempoEsperaRetornoLoop < 10000 Then
                            GoTo QUIRUGICOnaxReceberChave

                        End If

                        Throw New Exception(erroRetorno)
                    End If
                End If


            End If
        End If
' Common exit. resultado is still False unless a success path or XMLCTe_A set it; the Zeus success
' paths return True directly instead of coming here.
sali:
        Return resultado

    End Function
End Class

End Namespace
