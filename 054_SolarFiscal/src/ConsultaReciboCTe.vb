' Looks up the result of a CT-e batch receipt through the CTe library. On authorization, it saves
' the processed CT-e file and fills the public protocol fields. ConsultaReciboNFe configures the
' library's shared ConfiguracaoServico instance from row 0 of the shared
' dt_uninfeEmpresaSelecionada table and from DadosEmpresaLogada, then queries the receipt. It
' rebuilds the protocol from the -sit.xml file in the return folder and joins it with the CT-e
' passed in. Callers read cStat, xMotivo, nProt, chave, dhRecbto, caminProt and XMLString after a
' True result; failures come back as an exception carrying erroRetorno.
Imports System.IO
Imports CTe.Classes
Imports DFe.Utils
Imports Extencoes_Solar.Solar.Extencao

Public Class ConsultaReciboCTe

    Dim frmModalGlobal As New Form

    Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"
    Private ArquivoVersaoP As String = ""
    Public RetornoConsulta As New CTe.Classes.Servicos.Consulta.retConsSitCTe

    Public cStat As String
    Public xMotivo As String
    Public nProt As String
    Public caminProt As String
    Public dhRecbto As String
    Public chave As String
    Public XMLString As String
    Public nRec As String
    Public erroRetorno As String

    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String

    ''' <summary>
    ''' Shared across instances; row 0 supplies the certificate, environment and folder settings and
    ''' must be loaded before a query.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

    ''' <summary>
    ''' Returns True only for cStat 100; every other outcome throws.
    ''' </summary>
    Public Function ConsultaReciboNFe(ByVal nRecibo As String, _FiscalCTeXml As CTe.Classes.CTe, schave As String, caminho As String) As Boolean
        ConsultaReciboNFe = False
        Try

            Dim anoMes As String = ""
            anoMes = FormatDateTime(Date.Now, DateFormat.ShortDate)

            ' The month zero-filled to two digits, followed by the four-digit year; month 3 gives
            ' "03" plus the year. This names the Autorizados subfolder.
            anoMes = ExtencaoSolar.ZeroFill(Month(anoMes).ToString(), 2) & ExtencaoSolar.ZeroFill(Year(anoMes).ToString(), 4)

            Dim configCert As New DFe.Utils.ConfiguracaoCertificado
            With configCert
                ' Only the exact text "false" selects an A1 certificate from the store; anything
                ' else selects A3.
                If dt_uninfeEmpresaSelecionada.Rows(0).Item("CertificadoInstalado").ToString = "false" Then
                    .TipoCertificado = DFe.Utils.TipoCertificado.A1Repositorio
                Else
                    .TipoCertificado = DFe.Utils.TipoCertificado.A3
                End If
                .Serial = dt_uninfeEmpresaSelecionada.Rows(0).Item("CertificadoSerial").ToString
                .CacheId = dt_uninfeEmpresaSelecionada.Rows(0).Item("CertificadoSerial").ToString
                .ManterDadosEmCache = True
            End With

            ' The library's single shared instance is changed, so these settings stay in force for
            ' later CT-e calls in the process.
            CTe.Classes.ConfiguracaoServico.Instancia.ConfiguracaoCertificado = configCert
            CTe.Classes.ConfiguracaoServico.Instancia.TimeOut = 60000
            CTe.Classes.ConfiguracaoServico.Instancia.cUF = ExtencaoSolar.meuCUF(DadosEmpresaLogada.UF)

            If dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo").ToString = "1" Then
                CTe.Classes.ConfiguracaoServico.Instancia.tpAmb = DFe.Classes.Flags.TipoAmbiente.Producao
            Else
                CTe.Classes.ConfiguracaoServico.Instancia.tpAmb = DFe.Classes.Flags.TipoAmbiente.Homologacao
            End If

            CTe.Classes.ConfiguracaoServico.Instancia.VersaoLayout = CTe.Classes.Servicos.Tipos.versao.ve300

            Dim schemaPath As String = Path.GetDirectoryName([System].Reflection.Assembly.GetExecutingAssembly().Location.Trim.ToUpper) & "\SchemasCTe"
            CTe.Classes.ConfiguracaoServico.Instancia.DiretorioSchemas = schemaPath

            ' The library is told to save exchanged XML in PastaXmlRetorno, the folder where the
            ' -sit.xml file is looked for below.
            CTe.Classes.ConfiguracaoServico.Instancia.IsSalvarXml = True
            CTe.Classes.ConfiguracaoServico.Instancia.DiretorioSalvarXml = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString

            Dim ObjetoCTexml As CTe.Classes.CTe = _FiscalCTeXml

            Dim servicoCTe As New CTe.Servicos.ConsultaRecibo.ConsultaReciboServico(nRecibo)
            Dim retorno As CTe.Classes.Servicos.Recepcao.Retorno.retConsReciCTe = servicoCTe.Consultar()

            Threading.Thread.Sleep(1000)
            cStat = retorno.cStat
            xMotivo = retorno.xMotivo
            erroRetorno = cStat & vbCrLf & xMotivo

            nProt = ""

            ' A status text containing PROCESSAMENTO means the batch is still pending; the Catch
            ' replaces this message with erroRetorno.
            If xMotivo.ToUpper.Contains("PROCESSAMENTO") = True Then

                Throw New Exception("Seu lote ainda encontra-se em processamento." & vbCrLf & "Tente consulta-lo mais tarde novamente.")

            End If

            ' 100 is the only status handled as authorized.
            If cStat = "100" Then

                Dim pSit As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & schave & "-sit.xml"

                ' Extracts the protCTe element from the schave-sit.xml file and strips its version
                ' and namespace attributes so it deserializes. The file is then rewritten with
                ' just the protocol and reread.
                Dim xStr = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.ExtrairParteXML("protCTe", pSit, "", True)

                xStr = xStr.Replace(" versao=""3.00"" xmlns=""http://www.portalfiscal.inf.br/cte""", "")
                FuncoesXml.ClasseParaArquivoXml(Of CTe.Classes.Protocolo.protCTe)(FuncoesXml.XmlStringParaClasse(Of CTe.Classes.Protocolo.protCTe)(xStr), pSit)

                Dim ProtocoloCTe As CTe.Classes.Protocolo.protCTe = FuncoesXml.ArquivoXmlParaClasse(Of CTe.Classes.Protocolo.protCTe)(pSit)

                ' Joins the CT-e passed in with the protocol into a cteProc that carries the
                ' version of the receipt answer.
                Dim cteProc1 As CTe.Classes.cteProc = New CTe.Classes.cteProc With {
                   .CTe = ObjetoCTexml,
                    .protCTe = ProtocoloCTe,
                    .versao = retorno.versao
                }

                Dim arquivoRetornoProt As String = String.Empty

                If cteProc1.protCTe IsNot Nothing Then

                    ' Saved as PastaXmlEnviado\Autorizados\<month and year>\<CT-e
                    ' key>-procCTe.xml.
                    arquivoRetornoProt = String.Concat(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\" & "Autorizados" & "\" & anoMes, "\",
                                                       cteProc1.protCTe.infProt.chCTe, "-procCTe.xml")

                    FuncoesXml.ClasseParaArquivoXml(Of CTe.Classes.cteProc)(cteProc1, arquivoRetornoProt)

                End If
                Dim natualCTe As String = ""
                natualCTe = arquivoRetornoProt
                caminProt = natualCTe

                ' cStat and xMotivo are overwritten with fixed authorized values.
                cStat = "100"
                xMotivo = "Autorizado o uso da CT-e"
                nProt = ProtocoloCTe.infProt.nProt

                ' caminProt is left blank when no protocol file was written.
                If File.Exists(caminProt) = False Then caminProt = ""
                dhRecbto = ProtocoloCTe.infProt.dhRecbto.DateTime
                chave = ProtocoloCTe.infProt.chCTe

                XMLString = FuncoesXml.XMLtoString(caminProt)

                ' Every .xml file in PastaXmlRetorno is removed, including the -sit.xml just used;
                ' a file that cannot be deleted is skipped silently.
                Dim afile() As String = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*.xml")

                For Each arquivo As String In afile
                    Try
                        File.Delete(arquivo)
                    Catch ex As Exception

                    End Try

                Next

                ConsultaReciboNFe = True
                Return True

            Else
                Throw New Exception(erroRetorno)
            End If

        Catch ex As Exception
            ' Only erroRetorno is rethrown, so callers see cStat and xMotivo rather than the inner
            ' exception's text.
            Throw New Exception(erroRetorno)

        End Try

    End Function

End Class
