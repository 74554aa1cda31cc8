' Issues an NF-e correction-letter event for one access key and sequence number, and returns
' success as a Boolean. The status is left in the public cStat, xMotivo and erroRetorno fields.
' GerarXML sends the event in one of two ways: directly through the ServicosNFe library on the
' Zeus path, or on the Uninfe path by serializing an envEvento, writing it with
' GravarArquivoParaEnvio into the validation folder and polling the return folders for the
' response files another process writes. Every folder path and the environment code come from row
' 0 of the shared dt_uninfeEmpresaSelecionada table, and DadosEmpresaLogada must be set before the
' call. Errors raised during an attempt are shown in a modal message box instead of reaching the
' caller.
Imports System.Data.SqlClient
Imports System.Xml
Imports NFe.Classes
Imports NFe.Classes.Informacoes
Imports NFe.Classes.Informacoes.Detalhe
Imports NFe.Classes.Informacoes.Detalhe.Tipos
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Extencoes_Solar.Solar.Extencao.Funcoes
Imports Extencoes_Solar.Solar.Extencao.Classes
Imports System.Web.Script.Serialization
Imports NFe.Servicos.Retorno
Imports System.Reflection
Imports NFe.Utils.AssinaturaDigital
Imports NFe.Servicos
Imports NFe.Utils
Imports NFe.Classes.Informacoes.Identificacao.Tipos
Imports NFe.Utils.Evento
Imports NFe.Classes.Servicos.Evento
Imports Solar.Core

Public Class GerarCardaDeCorrecao

    ''' <summary>
    ''' Holds whichever message box was last shown; each error replaces it with a new
    ''' MetroMessageBox before ShowDialog.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"
    Dim ArquivoVersaoP As String = ""
    Public _RetornoRecepcaoEvento As RetornoRecepcaoEvento
    ''' <summary>
    ''' Results of the last GerarXML call, set on both paths so callers can read the status after
    ''' the Boolean comes back.
    ''' </summary>
    Public cStat, xMotivo, nProt As String
    Public erroRetorno As String
    Public executavelUninfe, _pathApp As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    ''' <summary>
    ''' Shared by every instance, so one assignment configures them all. GerarXML reads only row 0,
    ''' using the columns PastaValidar, PastaXmlRetorno, PastaXmlEnviado, PastaXmlEnvio and
    ''' AmbienteCodigo, so the table must hold at least one row first.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public dtConfigGeral As DataTable

    ''' <summary>
    ''' Chooses the transmission path in GerarXML; Zeus falls back to Uninfe when the library
    ''' reports the service as unavailable for the state.
    ''' </summary>
    Public Enum UsarQuem
        Uninfe = 0
        Zeus = 1
    End Enum
    Public Function ObterXmlString(ByVal versoes As Versoes) As String
        Return FuncoesXml.ClasseParaXmlString(versoes)
    End Function

    ''' <summary>
    ''' Extracts the element named after the Versoes type from the string and deserializes only that
    ''' node, so surrounding wrapper elements are tolerated.
    ''' </summary>
    Public Function CarregarDeXmlString(ByVal versoes As Versoes, ByVal xmlString As String) As Versoes
        Dim xml = FuncoesXml.ObterNodeDeStringXml(GetType(Versoes).Name, xmlString)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(xml)
    End Function

    Public Function CarregarDeArquivoXml(ByVal versoes As Versoes, ByVal arquivoXml As String) As Versoes
        Dim xml = FuncoesXml.ObterNodeDeArquivoXml(GetType(Versoes).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(xml)
    End Function
    ''' <summary>
    ''' Same node-then-deserialize pattern as the loaders above, reading the RetornoRecepcaoEvento
    ''' element from a file on disk.
    ''' </summary>
    Public Function CarregarDeRetXL(ByVal versoes As RetornoRecepcaoEvento, ByVal arquivoXml As String) As RetornoRecepcaoEvento
        Dim xml = FuncoesXml.ObterNodeDeArquivoXml(GetType(RetornoRecepcaoEvento).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of RetornoRecepcaoEvento)(xml)
    End Function
    ''' <summary>
    ''' Used by GerarXML to parse the -ret-env-cce.xml response into a retEnvEvento, so the
    ''' per-event status can be read.
    ''' </summary>
    Public Function CarregarDeRetXML(ByVal versoes As retEnvEvento, ByVal arquivoXml As String) As retEnvEvento
        Dim xml = FuncoesXml.ObterNodeDeArquivoXml(GetType(retEnvEvento).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of retEnvEvento)(xml)
    End Function
    ''' <summary>
    ''' Writes Conteudo as an XML file at pasta\Arquivo by parsing it first, so malformed XML fails
    ''' here instead of producing a broken file for the watching process. Failures are shown in a
    ''' modal box and never rethrown, which means GerarXML carries on polling even if the write
    ''' failed.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(ByVal Arquivo As String, ByVal Conteudo As String, Optional ByVal isUTF8 As Boolean = True, Optional ByVal pasta As String = "")
        Try
            If String.IsNullOrEmpty(Arquivo) Then Throw New Exception("Nome do arquivo deve ser informado")

            'COLOCADO O IF APENAS POR QUE O CTRCE INUTILIZA ESTA DECLARAÇÃO,
            'EM VEZ DA 2DA DE ISO-8859-1
            'INSERIDO EM 2013/01/26
            Dim objMemoryStream As System.IO.MemoryStream

            ' isUTF8 picks which helper turns the string into a stream; GerarXML always takes the
            ' default UTF-8 branch.
            If isUTF8 Then
                objMemoryStream = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                objMemoryStream = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStream(Conteudo)
            End If

            'carrega em um objeto xml o conteúdo convertido
            Dim oXml As New Xml.XmlDocument
            ' With no resolver, loading does not fetch any external DTD or entity the content
            ' references.
            oXml.XmlResolver = Nothing
            oXml.Load(objMemoryStream)

            'salva o arquivo XML na pasta de envio para que o UniNFe possa ver
            oXml.Save(pasta & "\" & Arquivo)

        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro!", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Builds and submits a correction letter. The Do loop exists only for retries: the Zeus path
    ''' falling back to Uninfe, and a temporary-file error on the Uninfe path. Every other route
    ''' reaches Exit Do, so the loop runs once. The result stays False unless an accepted event
    ''' status is seen.
    ''' </summary>
    Public Function GerarXML(ByVal Doc_Sec As String, ByVal Correcao As String, ByVal Seq As Integer, ByVal ChaveNFe As String, Optional ByVal usarquem As GerarCardaDeCorrecao.UsarQuem = GerarCardaDeCorrecao.UsarQuem.Uninfe, Optional ByVal versaoEmissaoNFe As String = "4.00") As Boolean
        Dim resultado As Boolean
        Dim objMD As EmailUnidanfe.BLL.emailExt
        Dim arquivoAux As String
        Do
            resultado = False
            ' Created fresh on each pass; it is used only to write the auxiliary file in the
            ' monthly Autorizados folder.
            objMD = New EmailUnidanfe.BLL.emailExt
            objMD.DadosEmpresaLogada = DadosEmpresaLogada
            arquivoAux = ""
            Try
                ' Turns today's date into a month-then-year folder name; month 7 becomes "07"
                ' followed by the four-digit year.
                Dim PastaMesCorrente = FormatDateTime(Date.Now, DateFormat.ShortDate)
                PastaMesCorrente = ZeroFill(CDate(PastaMesCorrente).Month.ToString(), 2) & ZeroFill(CDate(PastaMesCorrente).Year.ToString(), 4)

                ' The send file name joins the key and a two-digit sequence with no separator,
                ' e.g. Seq 3 gives key & "03-env-cce.xml". Every response name below is derived
                ' from it by replacing that suffix.
                Dim arquivo = (ChaveNFe & ZeroFill(Seq.ToString(), 2)) & "-env-cce.xml"
                ' Unlike the send name, the archived name puts an underscore between the key and
                ' the two-digit sequence.
                Dim arquivoSemExtensao = ChaveNFe & "_" & ZeroFill(Seq.ToString, 2)
                Dim arquivoParaEnvio = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString() & "\" & arquivo
                Dim arquivoParaErro = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & arquivo.ToString.Replace("-env-cce.xml", "-eve.err")
                Dim arquivoParaErro2 = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & arquivo.ToString.Replace("-env-cce.xml", "-ret-env-cce.err")
                Dim arquivoRetorno = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & arquivo.ToString.Replace("-env-cce.xml", "-ret-env-cce.xml")
                Dim arquivoRetorno2 = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & arquivo.ToString.Replace("-env-cce.xml", "-env-cce-ret.xml")
                Dim arquivoEnvioRetorno = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString() & "\Validado\" & arquivo.ToString
                Dim arquivoProcEvento = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & arquivo.ToString.Replace("-env-cce.xml", "-procEventoNFe.xml")
                Dim arquivoProcEvento2 = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & PastaMesCorrente & "\" & arquivoSemExtensao & "-procEventoNFe.xml"
                Dim ArquivoProcessoEmProcessamento = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString() & "\" & arquivo

                ' Makes sure the Validado subfolder and this month's Autorizados folder exist
                ' before any file is written or moved into them.
                If IO.Directory.Exists(PegarPastadeumArquivo_PATH(arquivoEnvioRetorno.ToString())) = False Then
                    IO.Directory.CreateDirectory(PegarPastadeumArquivo_PATH(arquivoEnvioRetorno.ToString()))
                End If
                If IO.Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & PastaMesCorrente) = False Then
                    IO.Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & PastaMesCorrente)
                End If


                ' Removes leftovers from any earlier attempt with the same key and sequence, so
                ' the polling loop cannot mistake a stale response for the new one.
                If IO.File.Exists(arquivoParaEnvio) Then IO.File.Delete(arquivoParaEnvio)
                If IO.File.Exists(arquivoParaErro) Then IO.File.Delete(arquivoParaErro)
                If IO.File.Exists(arquivoParaErro2) Then IO.File.Delete(arquivoParaErro2)
                If IO.File.Exists(arquivoRetorno) Then IO.File.Delete(arquivoRetorno)
                If IO.File.Exists(arquivoEnvioRetorno) Then IO.File.Delete(arquivoEnvioRetorno)
                If IO.File.Exists(ArquivoProcessoEmProcessamento) Then IO.File.Delete(ArquivoProcessoEmProcessamento)
                If IO.File.Exists(arquivoProcEvento) Then IO.File.Delete(arquivoProcEvento)
                If IO.File.Exists(arquivoRetorno2) Then IO.File.Delete(arquivoRetorno2)
                If IO.File.Exists(arquivoProcEvento2) Then IO.File.Delete(arquivoProcEvento2)
                ' Old -num-lot.xml files for this key are removed one by one; a file that cannot
                ' be deleted is skipped silently instead of aborting the send.
                Dim files() = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString(), "*" & ChaveNFe & "-num-lot.xml")
                For Each fIle In files
                    Try
                        IO.File.Delete(fIle)
                    Catch ex As Exception
                    End Try
                Next

                ' Zeus path. It either returns from inside this block or throws, so the file-based
                ' code below runs only on the Uninfe path, including after a fallback.
                If usarquem = GerarCardaDeCorrecao.UsarQuem.Zeus Then
                    Dim servicoNfe As New ConfiguracaoApp
                    ' Loads the schemas from a SchemasNFe folder next to the executing assembly,
                    ' and passes the company data and the shared settings table.
                    servicoNfe = ConfiguraZeusNF.ConfigurarZeusNF("CartadeCorrecao", IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper) & "\SchemasNFe", "", False, dt_uninfeEmpresaSelecionada, DadosEmpresaLogada, 10000, DFe.Classes.Flags.ModeloDocumento.NFe, versaoEmissaoNFe)
                    Dim cfgServicoNfe = servicoNfe.CfgServico
                    Dim nfse As New NFe.Servicos.ServicosNFe(cfgServicoNfe, Nothing)
                    Try
                        ' Sends a one-event batch with lot id 1; the CNPJ is passed through
                        ' PreparaStringNFe before use.
                        Dim retornoEvento = nfse.RecepcaoEventoCartaCorrecao(1, Seq, ChaveNFe, Correcao, PreparaStringNFe(DadosEmpresaLogada.CGC, True, True), Nothing)
                        cStat = retornoEvento.Retorno.cStat.ToString.Trim
                        xMotivo = retornoEvento.Retorno.xMotivo.ToString.Trim
                        erroRetorno = cStat & "-" & xMotivo
                        ' From here xMotivo holds the combined "cStat-xMotivo" text, not the bare
                        ' reason.
                        xMotivo = erroRetorno
                        Try
                            ' Only batch status 128 leads to reading the first event's own status;
                            ' any other batch status is thrown as "cStat-xMotivo".
                            If cStat = 128 Then
                                cStat = retornoEvento.Retorno.retEvento(0).infEvento.cStat.ToString.Trim
                                xMotivo = retornoEvento.Retorno.retEvento(0).infEvento.xMotivo.ToString.Trim
                                erroRetorno = cStat & "-" & xMotivo
                                xMotivo = erroRetorno
                                ' Event status 135 or 573 counts as success, and the processed
                                ' event (event plus reply) is saved as key_NN-procEventoNFe.xml in
                                ' the monthly Autorizados folder.
                                If cStat = 135 OrElse cStat = 573 Then
                                    Dim procEventoNFe As New NFe.Classes.Servicos.Consulta.procEventoNFe
                                    procEventoNFe.evento = retornoEvento.ProcEventosNFe(0).evento
                                    procEventoNFe.retEvento = retornoEvento.ProcEventosNFe(0).retEvento
                                    procEventoNFe.versao = retornoEvento.ProcEventosNFe(0).versao
                                    Dim arquivo3 As String = String.Empty
                                    If Not procEventoNFe.evento Is Nothing Then
                                        arquivo3 = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & PastaMesCorrente & "\" & ChaveNFe & "_" & ZeroFill(Seq.ToString, 2) & "-procEventoNFe.xml"
                                        FuncoesXml.ClasseParaArquivoXml(procEventoNFe, arquivo3)
                                    End If
                                    resultado = True
                                Else
                                    resultado = False
                                End If
                                Return resultado
                            Else
                                erroRetorno = cStat & "-" & xMotivo
                                Throw New Exception(erroRetorno)
                            End If
                        Catch ex As Exception
                            erroRetorno = ex.Message
                            ' Rethrowing through both catches keeps only the message text, which
                            ' the outer handler scans for the unavailable-for-state wording.
                            Throw New Exception(erroRetorno)
                        End Try
                    Catch ex As Exception
                        erroRetorno = ex.Message
                        Throw New Exception(erroRetorno)
                    End Try

                End If
                Dim versoes As Object
                ' By default the layout version is the requested emission version; it is replaced
                ' only for versions other than 4.00.
                Dim versaoP As Object = versaoEmissaoNFe

                If versaoEmissaoNFe.Trim <> "4.00" Then
                    ' Outside 4.00, the version depends on state and environment. In production MT
                    ' and PR use VersaoP5 and BA uses VersaoP1; in homologation PR uses VersaoP5
                    ' and MT and BA use VersaoP1. Other states keep the requested version.
                    Select Case DadosEmpresaLogada.UF.Trim
                        Case "MT", "PR", "BA"
                            If dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString() = "1" Then
                                If DadosEmpresaLogada.UF.Trim <> "BA" Then
                                    versaoP = versoes.VersaoP5
                                Else
                                    versaoP = versoes.VersaoP1
                                End If
                            Else
                                If DadosEmpresaLogada.UF.Trim <> "PR" Then
                                    versaoP = versoes.VersaoP1
                                Else
                                    versaoP = versoes.VersaoP5
                                End If
                            End If
                    End Select
                End If

                Dim detEvento As New NFe.Classes.Servicos.Evento.detEvento
                ' The same versaoP is stamped on detEvento, verEvento, evento and envEvento, so
                ' all four version attributes agree.
                detEvento.versao = versaoP
                detEvento.xCorrecao = Correcao
                detEvento.xJust = Nothing

                Dim tpAmb As DFe.Classes.Flags.TipoAmbiente
                ' AmbienteCodigo 1 selects production; any other numeric value selects
                ' homologation.
                If CInt(dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString()) = 1 Then
                    tpAmb = DFe.Classes.Flags.TipoAmbiente.Producao
                Else
                    tpAmb = DFe.Classes.Flags.TipoAmbiente.Homologacao
                End If
                Dim infEvento As New NFe.Classes.Servicos.Evento.infEventoEnv With
                {
                    .cOrgao = CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(ChaveNFe.Trim, 2)),
                    .tpAmb = tpAmb,
                    .chNFe = ChaveNFe,
                    .dhEvento = DateTime.Now,
                    .tpEvento = NFe.Classes.Servicos.Tipos.NFeTipoEvento.TeNfeCartaCorrecao,
                    .nSeqEvento = Seq,
                    .verEvento = versaoP,
                    .detEvento = detEvento
                    }
                infEvento.CNPJ = PreparaStringNFe(DadosEmpresaLogada.CGC, True, True)

                Dim evento As New NFe.Classes.Servicos.Evento.evento With {
                    .versao = versaoP,
                    .infEvento = infEvento
                }
                ' The fixed conditions-of-use text sent with every correction letter, written
                ' without accents to match the sanitizing applied to the XML below.
                evento.infEvento.detEvento.xCondUso = "A Carta de Correcao e disciplinada pelo paragrafo 1o-A do art. 7o do Convenio S/N, de 15 de dezembro de 1970 e pode ser utilizada para regularizacao de erro ocorrido na emissao de documento fiscal, desde que o erro nao esteja relacionado com: I - as variaveis que determinam o valor do imposto tais como: base de calculo, aliquota, diferenca de preco, quantidade, valor da operacao ou da prestacao; II - a correcao de dados cadastrais que implique mudanca do remetente ou do destinatario; III - a data de emissao ou de saida."


                Dim listaEvento As New List(Of NFe.Classes.Servicos.Evento.evento)
                listaEvento.Add(evento)
                Dim envEvento As New NFe.Classes.Servicos.Evento.envEvento With {
                    .versao = versaoP,
                    .idLote = 1,
                    .evento = listaEvento
                    }
                ' Builds each event Id as "ID", then the numeric event type, then the key, then
                ' the sequence padded to two digits. For Seq 3 the Id ends in the key followed by
                ' "03".
                For Each evento In listaEvento
                    evento.infEvento.Id = "ID" & CInt(evento.infEvento.tpEvento) & evento.infEvento.chNFe & evento.infEvento.nSeqEvento.ToString.PadLeft(2, "0")
                Next

                Dim xmlEnvEvento = envEvento.ObterXmlString()
                ' Replaces ç, ã and á first, then TirarAcento handles any remaining accented
                ' characters before the file is written.
                xmlEnvEvento = TirarAcento(xmlEnvEvento.ToString.Replace("ç", "c").Replace("ã", "a").Replace("á", "a"))

                ' Writes into PastaValidar under the send name; the external process picks the
                ' file up from there.
                GravarArquivoParaEnvio(arquivo, xmlEnvEvento, , dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString())

                Dim arquivoRetornoCompleto = ""

                Dim tempoMaximoXmlProcessamento = 40
                Dim countD = 0

                ' Waits up to 40 one-second ticks, calling DoEvents so the UI keeps repainting.
                ' Error files are checked first, and only they set arquivoRetornoCompleto. Any
                ' other recognized response just ends the wait.
                While countD < tempoMaximoXmlProcessamento
                    System.Threading.Thread.Sleep(1000)
                    Application.DoEvents()
                    If countD >= tempoMaximoXmlProcessamento Then
                        Exit While
                    Else
                        If IO.File.Exists(arquivoParaErro) Then
                            arquivoRetornoCompleto = arquivoParaErro
                            Exit While
                        ElseIf IO.File.Exists(arquivoParaErro2) Then
                            arquivoRetornoCompleto = arquivoParaErro2
                            Exit While
                        ElseIf IO.File.Exists(arquivoEnvioRetorno) Then
                            Exit While
                        ElseIf IO.File.Exists(arquivoRetorno2) Then
                            Exit While
                        ElseIf IO.File.Exists(arquivoRetorno) Then
                            Exit While
                        ElseIf IO.File.Exists(arquivoProcEvento) Then
                            Exit While
                        End If
                    End If
                    countD = countD + 1
                End While

                ' An error file becomes the exception message after being read and deleted, so a
                ' later attempt starts clean.
                If IO.File.Exists(arquivoRetornoCompleto) Then
                    Dim sw As New IO.StreamReader(arquivoRetornoCompleto)
                    Dim _erro = sw.ReadToEnd
                    sw.Close()
                    sw.Dispose()
                    sw = Nothing

                    IO.File.Delete(arquivoRetornoCompleto)
                    erroRetorno = _erro
                    Throw New Exception(erroRetorno)
                End If

                ' -env-cce-ret.xml carries the validation outcome: cStat "1" lets the validated
                ' file go on to transmission, and anything else is reported as an error.
                If IO.File.Exists(arquivoRetorno2) Then
                    ' Any earlier auxiliary copy (key prefixed with "aux-") is deleted before
                    ' CriarArquivoAuxiliar writes a new one in the monthly folder.
                    arquivoAux = arquivoProcEvento2.Replace(ChaveNFe, ("aux-" & ChaveNFe))

                    If System.IO.File.Exists(arquivoAux) Then
                        System.IO.File.Delete(arquivoAux)
                    End If
                    objMD.CriarArquivoAuxiliar(ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoProcEvento2), "aux-" & arquivoSemExtensao & "-procEventoNFe.xml", "", 1, "RETRATO", "")
                    cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivoRetorno2)
                    xMotivo = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arquivoRetorno2)

                    System.IO.File.Delete(arquivoRetorno2)
                    ' The destination is cleared first because File.Move throws when the target
                    ' file already exists.
                    System.IO.File.Delete(ArquivoProcessoEmProcessamento)

                    If cStat = "1" Then

                        ' Moves the validated file from Validado into PastaXmlEnvio and then waits
                        ' up to another 40 seconds for -ret-env-cce.xml.
                        System.IO.File.Move(arquivoEnvioRetorno, ArquivoProcessoEmProcessamento)

                        Dim tempoMaximoXmlProcessamentoDois = 40
                        Dim countDDDD = 0

                        'aqui checa se o arquivo destino aparece
                        While countDDDD < tempoMaximoXmlProcessamentoDois
                            System.Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            If countDDDD >= tempoMaximoXmlProcessamentoDois Then
                                Exit While
                            Else
                                If IO.File.Exists(arquivoRetorno) Then
                                    Exit While
                                End If
                            End If
                            countDDDD = countDDDD + 1
                        End While

                        'aqui filtra o arquivo de export de forma que mostre o cstat do arquivo
                        Dim teste As New NFe.Classes.Servicos.Evento.retEnvEvento
                        Dim arg As retEnvEvento = CarregarDeRetXML(teste, arquivoRetorno)
                        With arg

                            Try
                                ' When the reply has no retEvento list, the batch-level status is
                                ' used. Otherwise the first event's status is used, and only 135
                                ' counts as success. A parsing failure leaves resultado False and
                                ' keeps the batch-level message.
                                If arg.retEvento Is Nothing Then
                                    cStat = arg.cStat
                                    erroRetorno = arg.cStat & vbNewLine & arg.xMotivo
                                    xMotivo = arg.xMotivo
                                Else
                                    cStat = arg.retEvento(0).infEvento.cStat
                                    erroRetorno = arg.retEvento(0).infEvento.cStat & vbNewLine & arg.retEvento(0).infEvento.xMotivo
                                    xMotivo = arg.retEvento(0).infEvento.xMotivo
                                End If

                                If cStat = 135 Then
                                    resultado = True
                                Else
                                    resultado = False
                                End If
                            Catch ex As Exception
                                erroRetorno = arg.cStat & vbNewLine & arg.xMotivo
                                xMotivo = arg.xMotivo
                            End Try

                            System.IO.File.Delete(arquivoRetorno)
                        End With

                    Else
                        ' On a rejected validation, leftovers are removed and cStat with xMotivo
                        ' becomes the error message.
                        System.IO.File.Delete(arquivoProcEvento)
                        System.IO.File.Delete(arquivoEnvioRetorno)
                        erroRetorno = cStat & vbNewLine & xMotivo
                        ' A missing temporary file triggers a retry after one more second. countD
                        ' is the number of polling ticks before a response appeared, so the retry
                        ' happens only when that count plus one is below 10; countD is declared
                        ' again as 0 at the start of each pass.
                        If erroRetorno.Trim.Contains("Não foi possível localizar o arquivo") Then
                            If erroRetorno.Trim.Contains("Temp") Then

                                System.Threading.Thread.Sleep(1000)
                                Application.DoEvents()

                                countD = countD + 1
                                If countD < 10 Then Continue Do

                            End If
                        End If
                        Throw New Exception(erroRetorno)
                    End If
                    ' Both deletes run after a successful transmission step; File.Delete does not
                    ' throw when the file is already gone, as with the validated file moved
                    ' earlier.
                    System.IO.File.Delete(arquivoProcEvento)
                    System.IO.File.Delete(arquivoEnvioRetorno)
                End If

                ' A -ret-env-cce.xml that is still present here means no -env-cce-ret.xml was
                ' found. Its cStat and xMotivo are turned into an exception, whatever their
                ' values.
                If IO.File.Exists(arquivoRetorno) Then
                    Dim ercstat As String = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivoRetorno)
                    Dim erxmotivo As String = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arquivoRetorno)
                    System.IO.File.Delete(arquivoRetorno)
                    erroRetorno = ercstat & vbNewLine & erxmotivo
                    Throw New Exception(erroRetorno)
                End If
            Catch ex As Exception
                ' Any error carrying the unavailable-for-state wording reruns the whole attempt on
                ' the Uninfe path. Every other error is shown in the modal box and the function
                ' returns the current resultado.
                If ex.Message.Contains("não disponível para a UF") Then
                    usarquem = GerarCardaDeCorrecao.UsarQuem.Uninfe
                    Continue Do
                End If
                Me.frmModalGlobal = New MetroMessageBox("Erro!", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
            Exit Do
        Loop
        ' Returns False whenever the wait ended on a validated or processed-event file without a
        ' readable reply, and also after a timeout with no response file.
        Return resultado
    End Function

End Class
