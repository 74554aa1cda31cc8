' Cancels an issued CT-e by sending a cancellation event, either through the Uninfe folder
' exchange or directly through the CTe library's web service, and leaves the outcome in the public
' cStat, xMotivo, nProt and erroRetorno fields. The constructor loads the service-versions XML
' that sits beside the Uninfe executable. XML_CancelamentoCTe reads every folder, the environment
' code and the certificate settings from row 0 of the shared dt_uninfeEmpresaSelecionada table,
' and reads the company tax ID and state from DadosEmpresaLogada, so both must be filled before
' the call. On the Uninfe path it clears old response files, drops the event XML into the
' validation folder, polls the return folder for Uninfe's answers and parses them. Failures
' surface as exceptions whose message carries the status and reason.
Imports System.Xml
Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.Threading.Thread
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Windows.Forms.MessageBoxButtons
Imports Microsoft.VisualBasic
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data
Imports Solar.Core
Imports System.Linq
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports System.Runtime.InteropServices
Imports CTe.Classes
Imports CTe.Classes.Inutilizacao
Imports CTe.Classes.Cte
Imports CTe.Classes.Enderecos
Imports CTe.Classes.Informacoes
Imports CTe.Classes.Informacoes.Complemento
Imports CTe.Classes.Informacoes.Balsa
Imports CTe.Classes.Informacoes.Container
Imports CTe.Classes.Informacoes.Documentos
Imports CTe.Classes.Informacoes.cobr
Imports CTe.Classes.Informacoes.cobr.dup
Imports CTe.Classes.Informacoes.infCTeNorm
Imports CTe.Classes.Informacoes.infCTeNorm.docAnt
Imports CTe.Classes.Informacoes.infCTeNorm.infDocAnt
Imports CTe.Classes.Informacoes.infCTeNorm.infCarga
Imports CTe.Classes.Informacoes.infCTeNorm.infCTeSub
Imports CTe.Classes.Informacoes.infCTeNorm.InfCTeNorm
Imports CTe.Classes.Informacoes.infCTeNorm.infDoc
Imports CTe.Classes.Informacoes.infCTeNorm.infServVinc
Imports CTe.Classes.Seguro
Imports CTe.Classes.Informacoes.Duplicata
Imports CTe.Classes.Informacoes.Avaria
Imports CTe.Classes.Informacoes.Peso
Imports CTe.Classes.Informacoes.Observacoes
Imports CTe.Classes.Informacoes.Modal
Imports CTe.Classes.Informacoes.Modal.Aereo
Imports CTe.Classes.Informacoes.Modal.AquaviarioCTe
Imports CTe.Classes.Informacoes.Modal.Dutoviario
Imports CTe.Classes.Informacoes.Modal.Ferroviario
Imports CTe.Classes.Informacoes.Modal.Rodoviario.OS
Imports CTe.Classes.Informacoes.Modal.Rodoviario
Imports CTe.Classes.Informacoes.Veiculo
Imports CTe.Classes.Informacoes.Detalhe
Imports CTe.Classes.Informacoes.Detalhe.tipoICMS
Imports CTe.Classes.Servicos.Tipos
Imports CTe.Classes.Servicos.Evento
Imports CTe.Classes.Servicos.Evento.Flags
Imports CTe.Utils

Imports CTe
Imports DFe.Classes
Imports DFe.Utils
Imports System.Reflection
Imports Cadastro.BLL
Imports Key.BLL
Imports Vendas.BLL
Imports EmailUnidanfe.BLL
''' <summary>
''' Each instance keeps the status fields of its last call, but the folder table is Shared, so every
''' instance in the process reads the same company configuration.
''' </summary>
Public Class GerarXML_CancelamentoCTe

    ''' <summary>
    ''' Form reused to show the error dialog raised by GravarArquivoParaEnvio; each error replaces
    ''' it with a new MetroMessageBox.
    ''' </summary>
    Dim frmModalGlobal As New System.Windows.Forms.Form

    ''' <summary>
    ''' Row 0 must hold the columns PastaValidar, PastaXmlRetorno, PastaXmlEnvio, PastaXmlEnviado,
    ''' AmbienteCodigo, CertificadoInstalado and CertificadoSerial; an empty table makes
    ''' XML_CancelamentoCTe fail on its first Rows(0) access.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable


    'Uninfe.
    Private Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"
    ''' <summary>
    ''' Full path of VersoesPadrao.xml, built in the constructor from the folder of the Uninfe
    ''' executable.
    ''' </summary>
    Dim ArquivoVersaoP As String = ""


#Region "Versões"

    ''' <summary>
    ''' Service versions parsed from ArquivoVersaoP when the object is constructed.
    ''' </summary>
    Dim versoes As Versoes

#End Region


    ''' <summary>
    ''' Status code of the last response; 135, or a reason that mentions Duplicidade, is treated as
    ''' success.
    ''' </summary>
    Public cStat As String
    Public xMotivo As String
    ''' <summary>
    ''' Protocol number of the registered event; it is assigned only on the success branches.
    ''' </summary>
    Public nProt As String
    ''' <summary>
    ''' Status joined to reason, or the text of an error file; it is also prefixed to the message of
    ''' every exception leaving XML_CancelamentoCTe.
    ''' </summary>
    Public erroRetorno As String
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    ''' <summary>
    ''' Must be set before XML_CancelamentoCTe runs: CGC becomes the event's CNPJ, and UF selects
    ''' cUF on the Zeus path.
    ''' </summary>
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable

    Public dtConfigGeral As DataTable

    ''' <summary>
    ''' Nothing here catches errors, so a failure while reading the versions file propagates out of
    ''' New.
    ''' </summary>
    Public Sub New(ByVal executavelUninfe As String)
        ' The helper's result is concatenated directly with the file name, and no separator is
        ' added here.
        ArquivoVersaoP = PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe

        Dim novaVersoes As New Versoes
        versoes = CarregarDeArquivoXml(novaVersoes, ArquivoVersaoP) 'Carrigando o arquivo de Versão...
    End Sub


    'Carregar Arquivo XML de versões.
    Public Function CarregarDeArquivoXml(ByVal versoes As Versoes, ByVal arquivoXml As String) As Versoes

        Dim NodeVersoes As String = FuncoesXml.ObterNodeDeArquivoXml(GetType(Versoes).Name, arquivoXml)
        versoes = FuncoesXml.XmlStringParaClasse(Of Versoes)(NodeVersoes)

        Return versoes
    End Function
    ''' <summary>
    ''' Writes the content to pasta\Arquivo by first loading it into an XmlDocument, so the text
    ''' must be well-formed XML. A parse or write error is shown in a dialog and swallowed, and the
    ''' caller carries on as if the file had been written.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(ByVal Arquivo As String, ByVal Conteudo As String, Optional ByVal isUTF8 As Boolean = True,
                                         Optional ByVal pasta As String = "")
        Try
            ' An empty name is rejected through the same Catch, so it also produces only the
            ' dialog.
            If String.IsNullOrEmpty(Arquivo) Then
                Throw New Exception("Nome do arquivo deve ser informado")
            End If

            Dim FS As IO.MemoryStream
            ' isUTF8 only chooses which helper turns the string into a stream for parsing.
            If isUTF8 Then
                FS = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                FS = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStream(Conteudo)
            End If

            Dim doc As New XmlDocument
            doc.Load(FS)
            doc.Save(pasta & "\" & Arquivo)

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro!", ex.Message, 2, MetroButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Inverse of CarregarDeArquivoXml: turns a Versoes object back into XML text.
    ''' </summary>
    Public Function ObterXmlString(ByVal versoes As Versoes) As String
        Return FuncoesXml.ClasseParaXmlString(Of Versoes)(versoes)
    End Function

    ''' <summary>
    ''' A normal return carries True; in the code here, every failure path ends in an exception
    ''' whose message includes erroRetorno. _Cte is used only on the Zeus path, and the default
    ''' justification is sent when the caller gives none.
    ''' </summary>
    Public Function XML_CancelamentoCTe(ByVal chave As String,
                                                 ByVal numeroProtocolo As String,
                                               Optional ByVal justificativa As String = "ESTE CTE PRECISA SER CANCELADO POIS O MESMO ESTA EM DISCORDANCIA COM O PROCESSO QUE DEVERIA TER DE FATO OCORRIDO",
                                               Optional ByVal usarquem As UsarQuem = UsarQuem.Uninfe,
                                               Optional _Cte As CTe.Classes.CTe = Nothing
                                                          ) As Boolean
        ' Serves both as a retry budget and as a wait time. It starts at 1000 and grows by 1000 on
        ' each Temp-folder failure, and the Do loop restarts while it stays below 10000. That
        ' gives 8 restarts (2000 through 9000), and the 9th such failure throws. It is also the
        ' pause in milliseconds before waiting for the event result.
        Dim ContFalha As Integer = 1000
        Do


            ' Reset on every pass of the Do loop, so a restarted attempt starts out as not
            ' cancelled.
            XML_CancelamentoCTe = False
            Try
                Dim MesAnoAtual As String = ""
                ' The date is formatted as a short date string and parsed back by Month and Year,
                ' then zero-filled to two and four positions. Month 7 therefore gives 07 followed
                ' by the four-digit year, naming the Autorizados subfolder.
                MesAnoAtual = FormatDateTime(Now, vbShortDate)
                MesAnoAtual = ZeroFill(Month(MesAnoAtual).ToString(), 2) & ZeroFill(Year(MesAnoAtual).ToString(), 4)

                ' All Uninfe file names derive from the access key: the request is
                ' key-ped-eve.xml, the validation answer key-ped-eve-ret.xml, the error
                ' key-ped-eve.err and the event result key-eve.xml.
                Dim nomeArquivo As String = chave & "-ped-eve.xml"
                Dim NomeEArquivo_XML_Validar As String = ""
                Dim NomeEArquivo_XML_Validado As String = ""
                Dim NomeEArquivo_XML_EventoRetornado As String = ""
                Dim NomeEArquivo_XML_EventoEnviado As String = ""
                Dim NomeEArquivo_XML_EventoRetornado_ERRO As String = ""
                Dim NomeEArquivo_XML_EventoERetorno = ""
                Dim Tentativa As Integer = 0

                nomeArquivo = chave & "-ped-eve.xml"
                NomeEArquivo_XML_Validar = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\" & nomeArquivo
                ' Uninfe leaves the checked request in the Validado subfolder of the validation
                ' folder, and it is moved from there into the send folder later.
                NomeEArquivo_XML_Validado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\Validado\" & nomeArquivo.ToString
                NomeEArquivo_XML_EventoRetornado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.Replace("-ped-eve.xml", "-eve.xml")
                NomeEArquivo_XML_EventoEnviado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString & "\" & nomeArquivo
                NomeEArquivo_XML_EventoRetornado_ERRO = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.Replace("-ped-eve.xml", "-ped-eve.err")
                NomeEArquivo_XML_EventoERetorno = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.Replace("-ped-eve.xml", "-ped-eve-ret.xml")


                ' Old answers for any key are removed first because the wait loops below accept
                ' any file with these suffixes, not only this key's.
                For Each XML As String In IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-ped-eve-ret.xml")
                    If IO.File.Exists(XML) Then
                        IO.File.Delete(XML)
                    End If
                Next
                For Each XML As String In IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-eve.xml")
                    If IO.File.Exists(XML) Then
                        IO.File.Delete(XML)
                    End If
                Next

                For Each XML As String In IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*.err")
                    If IO.File.Exists(XML) Then
                        IO.File.Delete(XML)
                    End If
                Next


                ' Creates the validation folder and this month's Autorizados folder if they are
                ' missing; the Autorizados folder receives the archived result on the Zeus path.
                If Not IO.Directory.Exists(PegarPastadeumArquivo_PATH(NomeEArquivo_XML_Validar.ToString)) Then
                    IO.Directory.CreateDirectory(PegarPastadeumArquivo_PATH(NomeEArquivo_XML_Validar.ToString))
                End If
                If Not IO.Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & MesAnoAtual) Then
                    IO.Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & MesAnoAtual)
                End If


                'Limpar XMLS CASO JÁ EXISTAM...
                If IO.File.Exists(NomeEArquivo_XML_EventoEnviado) Then
                    IO.File.Delete(NomeEArquivo_XML_EventoEnviado)
                End If
                If IO.File.Exists(NomeEArquivo_XML_Validar) Then
                    IO.File.Delete(NomeEArquivo_XML_Validar)
                End If
                If IO.File.Exists(NomeEArquivo_XML_Validado) Then
                    IO.File.Delete(NomeEArquivo_XML_Validado)
                End If
                If IO.File.Exists(NomeEArquivo_XML_EventoRetornado) Then
                    IO.File.Delete(NomeEArquivo_XML_EventoRetornado)
                End If
                If IO.File.Exists(NomeEArquivo_XML_EventoRetornado_ERRO) Then
                    IO.File.Delete(NomeEArquivo_XML_EventoRetornado_ERRO)
                End If
                If IO.File.Exists(NomeEArquivo_XML_EventoERetorno) Then
                    IO.File.Delete(NomeEArquivo_XML_EventoERetorno)
                End If


                ' This second sweep ignores per-file delete errors, so a locked file does not
                ' abort the cancellation; the earlier sweeps have no such guard.
                For Each XML As String In IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-sit.xml")
                    Try
                        IO.File.Delete(XML)
                    Catch ex As Exception
                    End Try
                Next

                For Each XML As String In IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*.err")
                    Try
                        IO.File.Delete(XML)
                    Catch ex As Exception
                    End Try
                Next

                For Each XML As String In IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-eve.xml")
                    Try
                        IO.File.Delete(XML)
                    Catch ex As Exception

                    End Try
                Next


                For Each XML As String In IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-ret.xml")
                    Try
                        IO.File.Delete(XML)
                    Catch ex As Exception

                    End Try
                Next

                ' ConfiguracaoServico.Instancia is a shared object, so the settings written to it
                ' stay in effect for other callers in the process.
                CTe.Classes.ConfiguracaoServico.Instancia.VersaoLayout = 1

                Dim tipoEvento As CTe.Classes.Servicos.Evento.Flags.CTeTipoEvento
                ' tipoEvento feeds both the Id and tpEvento of the event XML written for Uninfe;
                ' the Zeus path builds its own event from the arguments.
                tipoEvento = CTe.Classes.Servicos.Evento.Flags.CTeTipoEvento.CartaCorrecao

                ' Always the first event in the sequence, so it appears as 01 in the Id.
                Dim sequencialEvento = 1

                Dim tipoAmbiente As DFe.Classes.Flags.TipoAmbiente
                ' AmbienteCodigo 1 selects production and any other number selects homologation; a
                ' non-numeric value makes CInt throw.
                If CInt(dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString) = 1 Then
                    tipoAmbiente = DFe.Classes.Flags.TipoAmbiente.Producao
                Else
                    tipoAmbiente = DFe.Classes.Flags.TipoAmbiente.Homologacao
                End If



                '2 - Carregar o numero do protocolo 
                'EX : 531140005183112
                '3 - Carregar Justificativa
                'Sempre deixar essa justificativa carregada :"ESTE CTE PRECISA SER CANCELADO POIS O MESMO ESTA EM DISCORDANCIA COM O PROCESSO QUE DEVERIA TER DE FATO OCORRIDO"


                'Criação do tipo evento... neste caso é o cancelamento.
                Dim eventoEnviar = New evCancCTe()
                eventoEnviar.nProt = numeroProtocolo
                eventoEnviar.xJust = justificativa

                ' The Id is the text ID followed by the event type, the key and the sequence as
                ' two digits (1 gives 01).
                Dim IdRet = New StringBuilder("ID")
                IdRet.Append(tipoEvento)
                IdRet.Append(chave)
                IdRet.Append(sequencialEvento.ToString("D2"))

                ' cOrgao takes the first two characters of the key, and dhEvento is the local
                ' clock at the moment the event is built.
                Dim evento = New CTe.Classes.Servicos.Evento.eventoCTe() With {
                       .versao = 1,
                       .infEvento = New CTe.Classes.Servicos.Evento.infEventoEnv() With {
                            .tpAmb = tipoAmbiente,
                            .CNPJ = DadosEmpresaLogada.CGC,
                            .cOrgao = ExtencaoSolar.Left(chave, 2),
                            .chCTe = chave,
                            .dhEvento = DateTime.Now,
                            .nSeqEvento = sequencialEvento,
                            .tpEvento = tipoEvento,
                            .detEvento = New detEvento() With {
                                 .versaoEvento = 1,
                                 .EventoContainer = eventoEnviar
                            },
                            .Id = IdRet.ToString()
                       }
                }


                ' flag ends up referencing evento, and its serialisation is the text written for
                ' Uninfe.
                Dim flag = New eventoCTe
                flag = evento
                Dim eventoXmlString = FuncoesXml.ClasseParaXmlString(Of eventoCTe)(flag)


                ' Zeus path: calls the web service through the CTe library and uses the folders
                ' only to archive a successful result.
                If usarquem = UsarQuem.Zeus Then

                    Dim ConfiguracaoCerti As New DFe.Utils.ConfiguracaoCertificado
                    With ConfiguracaoCerti
                        ' The comparison is case-sensitive: only the exact text false selects type
                        ' 0, and anything else, including False, selects type 2.
                        If dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoInstalado").ToString = "false" Then
                            .TipoCertificado = 0
                        Else
                            .TipoCertificado = 2
                        End If
                        .Serial = dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString
                        ' The serial doubles as the cache key, and ManterDadosEmCache keeps the
                        ' loaded certificate cached between calls.
                        .CacheId = dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString
                        .ManterDadosEmCache = True
                    End With
                    CTe.Classes.ConfiguracaoServico.Instancia.ConfiguracaoCertificado = ConfiguracaoCerti
                    ' Timeout of 60000 ms, that is 60 seconds per request.
                    CTe.Classes.ConfiguracaoServico.Instancia.TimeOut = 60000
                    CTe.Classes.ConfiguracaoServico.Instancia.cUF = ExtencaoSolar.meuCUF(DadosEmpresaLogada.UF)

                    If dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString = "1" Then
                        CTe.Classes.ConfiguracaoServico.Instancia.tpAmb = 1
                    Else
                        CTe.Classes.ConfiguracaoServico.Instancia.tpAmb = 2
                    End If
                    CTe.Classes.ConfiguracaoServico.Instancia.VersaoLayout = 1
                    ' Schemas are expected in a SchemasCTe folder beside the running assembly; the
                    ' upper-casing is harmless because Windows paths are case-insensitive.
                    Dim pasta = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location().Trim.ToUpper) + "\SchemasCTe"
                    CTe.Classes.ConfiguracaoServico.Instancia.DiretorioSchemas = pasta
                    ' Library-side XML saving is turned off, so the only archived copy is the one
                    ' written below on success.
                    CTe.Classes.ConfiguracaoServico.Instancia.IsSalvarXml = False
                    CTe.Classes.ConfiguracaoServico.Instancia.DiretorioSalvarXml = ""

                    ' _Cte is passed as given, including the default Nothing, together with the
                    ' sequence, protocol and justification.
                    Dim servico = New CTe.Servicos.Eventos.EventoCancelamento(_Cte, sequencialEvento, numeroProtocolo, justificativa)
                    Dim EventoCancelamentoCTeZeus = servico.Cancelar(Nothing)

                    'Retorno do Webservice ...
                    If EventoCancelamentoCTeZeus IsNot Nothing Then
                        ' Status and reason are trimmed, and erroRetorno joins them with a hyphen,
                        ' for example 135-reason.
                        cStat = EventoCancelamentoCTeZeus.infEvento.cStat.ToString.Trim
                        xMotivo = EventoCancelamentoCTeZeus.infEvento.xMotivo.ToString.Trim
                        erroRetorno = cStat & "-" & xMotivo


                        Try
                            ' Success is status 135 or a reason that mentions Duplicidade, so a
                            ' document already cancelled also counts as cancelled.
                            If Val(cStat) <> 135 AndAlso Not xMotivo.Trim.Contains("Duplicidade") Then
                                Throw New Exception(erroRetorno)
                            Else
                                nProt = EventoCancelamentoCTeZeus.infEvento.nProt.ToString.Trim
                                Dim NomeArquivoDestino As String = String.Empty
                                If EventoCancelamentoCTeZeus IsNot Nothing Then

                                    ' The response is archived as key-Evento_Cancelamento_CTe.xml
                                    ' under Autorizados plus the month and year folder.
                                    NomeArquivoDestino = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & MesAnoAtual & "\" & chave & "-Evento_Cancelamento_CTe.xml"
                                    FuncoesXml.ClasseParaArquivoXml(Of retEventoCTe)(EventoCancelamentoCTeZeus, NomeArquivoDestino)

                                End If
                                Return True
                            End If

                        Catch ex1 As Exception
                            ' A message containing Referência is reported as a possible service
                            ' outage, and any other message is passed on unchanged. The rethrow
                            ' reaches the outer Catch, which prefixes erroRetorno once more.
                            If ex1.Message.Contains("Referência") Then
                                erroRetorno = "Pode ser que o serviço esteja paralizado..." & vbCrLf & "Tente novamente mais tarde."
                            Else
                                erroRetorno = ex1.Message
                            End If
                            Throw New Exception(erroRetorno)
                        End Try

                    Else
                        ' A null response raises an exception with no message of its own, so the
                        ' caller sees whatever erroRetorno holds plus the default exception text.
                        Throw New Exception()
                    End If


                Else

                    ' Uninfe path: writing into the validation folder is what makes Uninfe check
                    ' the request. If the write fails, only the dialog appears and the wait below
                    ' runs until it times out.
                    GravarArquivoParaEnvio(nomeArquivo, eventoXmlString, True, dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString)


                    ' Waits up to about 40 seconds. Each pass sleeps 1 s and pumps UI messages so
                    ' the form stays responsive, then leaves one second after any
                    ' *-ped-eve-ret.xml file is listed.
                    Tentativa = 0
                    While Tentativa < 40
                        System.Threading.Thread.Sleep(1000)
                        System.Windows.Forms.Application.DoEvents()

                        If Tentativa >= 40 Then
                            Exit While
                        End If

                        For Each XML As String In IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-ped-eve-ret.xml")

                            System.Threading.Thread.Sleep(1000)
                            If Tentativa >= 40 Then
                                Exit While
                            End If

                            If IO.File.Exists(XML) Then
                                Exit While
                            End If
                            Tentativa = Tentativa + 1
                        Next
                        Tentativa = Tentativa + 1
                    End While

                    ' The file is read even after a timeout. The helper's result starts with the
                    ' namespaced opening tag, and that exact text is removed so that cStat and
                    ' xMotivo hold the values.
                    cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", NomeEArquivo_XML_EventoERetorno).ToString
                    cStat = cStat.ToString.Replace("<cStat xmlns=""http://www.portalfiscal.inf.br/cte"">", "")
                    xMotivo = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", NomeEArquivo_XML_EventoERetorno)
                    xMotivo = xMotivo.ToString.Replace("<xMotivo xmlns=""http://www.portalfiscal.inf.br/cte"">", "")
                    erroRetorno = cStat & " - " & xMotivo

                    ' An answer that contains a \Temp\ path, other than a schema validation error,
                    ' is treated as a transient Uninfe problem. The answer files are deleted and
                    ' the whole attempt restarts from the folder clean-up, within the ContFalha
                    ' limit.
                    If erroRetorno.Contains("\Temp\") AndAlso Not xMotivo.Trim.Contains("Ocorreu um erro ao validar o XML") Then
                        ContFalha = ContFalha + 1000
                        If ContFalha < 10000 Then
                            IO.File.Delete(NomeEArquivo_XML_EventoERetorno)
                            IO.File.Delete(NomeEArquivo_XML_EventoRetornado_ERRO)
                            Continue Do
                        Else
                            Throw New Exception(erroRetorno)
                        End If
                    End If


                    ' Status 1 in the validation answer means Uninfe accepted the request. Moving
                    ' it from Validado into the send folder starts transmission. The code then
                    ' pauses ContFalha ms (1000 on the first attempt, 2000 after one restart) and
                    ' waits about 40 s for any *-eve.xml.
                    If Val(cStat) = 1 Then
                        IO.File.Move(NomeEArquivo_XML_Validado, NomeEArquivo_XML_EventoEnviado)
                        System.Threading.Thread.Sleep(ContFalha)
                        Tentativa = 0
                        While Tentativa < 40
                            System.Threading.Thread.Sleep(1000)
                            System.Windows.Forms.Application.DoEvents()
                            If Tentativa >= 40 Then
                                Exit While
                            End If
                            For Each XML As String In IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-eve.xml")
                                If IO.File.Exists(XML) Then
                                    Exit While
                                Else
                                    System.Threading.Thread.Sleep(1000)
                                    If Tentativa >= 40 Then
                                        Exit While
                                    End If
                                End If
                                Tentativa = Tentativa + 1
                            Next
                            Tentativa = Tentativa + 1
                        End While
                    Else
                        ' Same Temp-folder retry rule for an answer that was not validated; if it
                        ' does not apply, execution falls through and the event result file is
                        ' read anyway.
                        If erroRetorno.Contains("\Temp\") AndAlso Not xMotivo.Trim.Contains("Ocorreu um erro ao validar o XML") Then
                            ContFalha = ContFalha + 1000
                            If ContFalha < 10000 Then
                                IO.File.Delete(NomeEArquivo_XML_EventoERetorno)
                                IO.File.Delete(NomeEArquivo_XML_EventoRetornado_ERRO)
                                Continue Do
                            Else
                                Throw New Exception(erroRetorno)
                            End If
                        End If
                    End If

                    ' An extra 3 s pause before key-eve.xml is read.
                    System.Threading.Thread.Sleep(3000)
                    Dim NomeEArquivo_EventoRetornado_XML_String As String
                    Dim NomeEArquivo_EventoRetornado_Class As New CTe.Classes.Servicos.Evento.retEventoCTe


                    ' The root node is located by the type name retEventoCTe and deserialised; a
                    ' result that comes back as Nothing takes the last failure branch below.
                    NomeEArquivo_EventoRetornado_XML_String = FuncoesXml.ObterNodeDeArquivoXml(GetType(retEventoCTe).Name, NomeEArquivo_XML_EventoRetornado)
                    Dim EventoRepostaClass As retEventoCTe = FuncoesXml.XmlStringParaClasse(Of retEventoCTe)(NomeEArquivo_EventoRetornado_XML_String)

                    If EventoRepostaClass IsNot Nothing Then
                        If EventoRepostaClass.infEvento IsNot Nothing Then
                            cStat = EventoRepostaClass.infEvento.cStat
                            xMotivo = EventoRepostaClass.infEvento.xMotivo
                            erroRetorno = cStat & " - " & xMotivo

                            If Val(cStat) = 135 OrElse xMotivo.Trim.Contains("Duplicidade") Then 'Evento registrado é códio 135.. , permite recuperar o nProt para autorizar a regularização
                                If EventoRepostaClass.infEvento.nProt IsNot Nothing Then
                                    nProt = EventoRepostaClass.infEvento.nProt
                                Else
                                    ' When the response has no nProt, it is taken from the reason
                                    ' text: the part found after nProt, minus the nProt: label,
                                    ' cut to 15 characters.
                                    nProt = PegarParteDeUmaString(xMotivo.Trim, "nProt")
                                    nProt = nProt.Replace("nProt:", "")
                                    nProt = ExtencaoSolar.Left(nProt, 15)
                                End If

                                ' Success deletes both response files, so the error-file check at
                                ' the end of the Do body finds nothing left by this run.
                                XML_CancelamentoCTe = True
                                IO.File.Delete(NomeEArquivo_XML_EventoRetornado_ERRO)
                                IO.File.Delete(NomeEArquivo_XML_EventoRetornado)
                            Else
                                ' Any other status deletes both response files before throwing, so
                                ' a later run cannot mistake them for its own answer.
                                IO.File.Delete(NomeEArquivo_XML_EventoRetornado_ERRO)
                                IO.File.Delete(NomeEArquivo_XML_EventoRetornado)
                                Throw New Exception(erroRetorno)
                            End If

                        Else
                            ' Without infEvento, the reported status and reason come from the
                            ' validation answer instead.
                            cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", NomeEArquivo_XML_EventoERetorno).ToString
                            cStat = cStat.ToString.Replace("<cStat xmlns=""http://www.portalfiscal.inf.br/cte"">", "")
                            xMotivo = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", NomeEArquivo_XML_EventoERetorno)
                            xMotivo = xMotivo.ToString.Replace("<xMotivo xmlns=""http://www.portalfiscal.inf.br/cte"">", "")
                            erroRetorno = cStat & " - " & xMotivo
                            IO.File.Delete(NomeEArquivo_XML_EventoRetornado_ERRO)
                            IO.File.Delete(NomeEArquivo_XML_EventoRetornado)
                            Throw New Exception(erroRetorno)
                        End If
                    Else

                        ' Same fallback when the event result could not be deserialised at all.
                        cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", NomeEArquivo_XML_EventoERetorno).ToString
                        cStat = cStat.ToString.Replace("<cStat xmlns=""http://www.portalfiscal.inf.br/cte"">", "")
                        xMotivo = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", NomeEArquivo_XML_EventoERetorno)
                        xMotivo = xMotivo.ToString.Replace("<xMotivo xmlns=""http://www.portalfiscal.inf.br/cte"">", "")
                        erroRetorno = cStat & " - " & xMotivo
                        IO.File.Delete(NomeEArquivo_XML_EventoRetornado_ERRO)
                        IO.File.Delete(NomeEArquivo_XML_EventoRetornado)
                        Throw New Exception(erroRetorno)

                    End If
                End If

                ' If an error file exists at this point, its whole text becomes the exception
                ' message and both response files are removed.
                If IO.File.Exists(NomeEArquivo_XML_EventoRetornado_ERRO) Then
                    Dim sr As New System.IO.StreamReader(NomeEArquivo_XML_EventoRetornado_ERRO)
                    Dim streanXML As String = sr.ReadToEnd

                    sr.Close()
                    sr.Dispose()
                    sr = Nothing

                    IO.File.Delete(NomeEArquivo_XML_EventoRetornado_ERRO)
                    IO.File.Delete(NomeEArquivo_XML_EventoRetornado)
                    erroRetorno = streanXML
                    Throw New Exception(erroRetorno)
                End If

            Catch ex As Exception
                ' Every failure is rethrown as a new exception whose message is erroRetorno, a
                ' line break, and the original message; the original exception is not attached as
                ' the inner exception.
                Throw New Exception(erroRetorno & vbCrLf & ex.Message)
            End Try
            ' A pass that neither returned, threw nor restarted leaves the loop here, so the Do
            ' repeats only through Continue Do.
            Exit Do
        Loop
        Return XML_CancelamentoCTe
    End Function

#Region "Enumeradores"
    ''' <summary>
    ''' Selects the transport: Uninfe, the default, exchanges files through the company folders, and
    ''' Zeus calls the service through the CTe library.
    ''' </summary>
    Public Enum UsarQuem
        Uninfe
        Zeus
    End Enum
#End Region

End Class
