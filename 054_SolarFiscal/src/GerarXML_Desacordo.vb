' Sends a CT-e "service provision in disagreement" event for an access key to the SEFAZ web
' service through the CTe library, and records the response. The constructor loads service
' versions from an XML file next to the given executable. XML_Desacordo then reads folders,
' environment and certificate settings from row 0 of the shared DataTable, clears old return
' files, and configures the library's shared ConfiguracaoServico instance. It sends the event and,
' when the response is accepted, writes it into a month folder under Autorizados, leaving the
' outcome in the public fields cStat, xMotivo, nProt and erroRetorno.
Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports System.Xml
Imports CTe.Classes
Imports CTe.Classes.Servicos
Imports CTe.Classes.Servicos.Tipos
Imports CTe.Classes.Servicos.Evento
Imports CTe.Classes.Servicos.Evento.Flags
Imports CTe.Servicos
Imports CTe.Servicos.Eventos
Imports DFe.Utils
Imports Extencoes_Solar.Solar.Extencao

Public Class GerarXML_Desacordo
    ''' <summary>
    ''' Shared by every instance. XML_Desacordo reads only Rows(0), so the table must hold at least
    ''' one row with the columns PastaValidar, PastaXmlRetorno, PastaXmlEnvio, PastaXmlEnviado,
    ''' AmbienteCodigo, CertificadoInstalado and CertificadoSerial before it is called; an empty
    ''' table makes the call throw.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    ''' <summary>
    ''' Replaced by a new message box each time GravarArquivoParaEnvio catches an error, then shown
    ''' modally.
    ''' </summary>
    Private frmModalGlobal As New System.Windows.Forms.Form

#Region "Propriedades "

    ''' <summary>
    ''' Filled by XML_Desacordo and kept between calls. nProt is set only on an accepted response,
    ''' so after a failure it may still hold an earlier protocol.
    ''' </summary>
    Public cStat, xMotivo, nProt, erroRetorno As String

    ''' <summary>
    ''' Enumerador Informando que UniNfe ou Zeus, usara.
    ''' </summary>
    Public Enum UsarQuem
        Uninfe = 0
        Zeus = 1
    End Enum
#End Region

#Region "Variaveis Privadas"
    ''' <summary>
    ''' Assigned once in the constructor from the versions file; later calls do not reload it.
    ''' </summary>
    Private versoes As Versoes = Nothing
    Private Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"
    Private ArquivoVersaoP As String = ""
    Public executavelUninfe As String

    '_Sistema
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String

    '_Usuario
    Public usuario As Loguin.Entidades.Key_Usuario

    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario, dtConfigGeral As DataTable
#End Region

#Region "CarregarArquivoVersao"

    ''' <summary>
    ''' Builds the versions path by joining the folder returned by PegarPastadeumArquivo_PATH
    ''' directly to "VersoesPadrao.xml", with no separator added here. Any read or parse failure is
    ''' not caught, so it escapes the constructor.
    ''' </summary>
    Sub New(executavelUninfe As String)
        ArquivoVersaoP = ExtencaoSolar.PegarPastadeumArquivo_PATH(executavelUninfe) + ArquivoVersoesServicosUninfe
        Dim v As New Versoes()
        versoes = CarregarDeArquivoXml(v, ArquivoVersaoP)
    End Sub

    ''' <summary>
    ''' Extracts the node named after the Versoes type ("Versoes") from the file and deserializes
    ''' that node alone. The result depends only on the file's contents.
    ''' </summary>
    Public Function CarregarDeArquivoXml(versoes As Versoes, arquivoXml As String) As Versoes
        Dim xmlString As String = FuncoesXml.ObterNodeDeArquivoXml(GetType(Versoes).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(xmlString)
    End Function

    ''' <summary>
    ''' Parses Conteudo as XML before saving it, so text that is not well-formed XML is never
    ''' written. Errors are shown in a dialog and not rethrown, so callers cannot tell whether the
    ''' save happened. With the default empty pasta the target becomes "\" &amp; Arquivo, which is
    ''' relative to the root of the current drive.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(Arquivo As String, Conteudo As String, Optional isUTF8 As Boolean = True, Optional pasta As String = "")
        Try
            If String.IsNullOrEmpty(Arquivo) Then
                Throw New Exception("Nome do arquivo deve ser informado")
            End If
            Dim Streamconteudo As MemoryStream
            If isUTF8 Then
                Streamconteudo = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                Streamconteudo = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStream(Conteudo)
            End If

            Dim xmlDoc As New XmlDocument()
            xmlDoc.Load(Streamconteudo)

            xmlDoc.Save(pasta & "\" & Arquivo)
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message, Solar.Core.MetroMessageBox.MessageIcons.erro)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Função que obtém o conteúdo do Versoes
    ''' </summary>
    ''' <param name="versoes"></param>
    ''' <returns></returns>
    Public Function ObterXmlString(versoes As Versoes) As String
        ' Serializes the Versoes object back to XML text, the reverse of CarregarDeArquivoXml.
        Return FuncoesXml.ClasseParaXmlString(versoes)
    End Function


    ''' <summary>
    ''' DISCORDAR DE UMA CTe ENVIADA
    ''' </summary>
    ''' <param name="chave"></param>
    ''' <param name="justificativa"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function XML_Desacordo(chave As String, Optional ByVal justificativa As String = "CTe emitido com dados incorretos") As Boolean
        '-----------------------------------------------------------------------------------------------------
        'VARIAVEIS
        '-----------------------------------------------------------------------------------------------------
        Dim codigoDoUsuario As Integer = 1000
        Dim AutorizadoEnviado As Boolean = False

        ' Every path below either returns True or throws, so the function never returns False;
        ' callers must treat any exception as failure.
        Try
            Dim DiaAtual As String = ""
            DiaAtual = FormatDateTime(Date.Now, DateFormat.ShortDate)
            ' Reparses the short date and keeps month and year, zero-filled. A month of 3 yields
            ' "03", followed by the four-digit year, giving the six-digit folder name used under
            ' Autorizados.
            DiaAtual = ExtencaoSolar.ZeroFill(Month(DiaAtual).ToString, 2) & ExtencaoSolar.ZeroFill(Year(DiaAtual).ToString, 4)

            '-----------------------------------------------------------------------------------------------------
            'GERAR ARQUIVO PARA DISCORDAR 
            '(TESTADOS NO UNINFE)
            '-----------------------------------------------------------------------------------------------------
            Dim arquivoParaGerarCancelamento As String
            Dim arquivoParaValidar As String
            Dim arquivoPastaValidado As String
            Dim arquivoXmlRetorno_Cancelamento As String
            Dim arquivoXmlEnvio As String
            Dim arquivoErro As String
            Dim arquivoXmlProtocoloRetorno As String
            Dim aquivosRetornoCancelamento As Integer

            '_____________________________________________________________________
            'CAMINHO PASTAS NECESSARIAS
            '_____________________________________________________________________
            arquivoParaGerarCancelamento = chave & "-ped-eve.xml"
            arquivoParaValidar = ""
            arquivoPastaValidado = ""
            arquivoXmlRetorno_Cancelamento = ""
            arquivoXmlEnvio = ""
            arquivoErro = ""
            arquivoXmlProtocoloRetorno = ""
            aquivosRetornoCancelamento = 0

            'caminho do arquivo que será gerado
            '-----------------------------------------------------------------------------------------------------
            arquivoParaGerarCancelamento = chave & "-ped-eve.xml"
            ' All paths derive from the key's file name. For a key K the request is K-ped-eve.xml,
            ' and the return folder may hold K-eve.xml, K-ped-eve.err and K-ped-eve-ret.xml.
            arquivoParaValidar = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\" & arquivoParaGerarCancelamento
            arquivoPastaValidado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\Validado\" & arquivoParaGerarCancelamento.ToString()
            arquivoXmlRetorno_Cancelamento = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & arquivoParaGerarCancelamento.Replace("-ped-eve.xml", "-eve.xml")
            arquivoXmlEnvio = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString & "\" & arquivoParaGerarCancelamento
            arquivoErro = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & arquivoParaGerarCancelamento.Replace("-ped-eve.xml", "-ped-eve.err")
            arquivoXmlProtocoloRetorno = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & arquivoParaGerarCancelamento.Replace("-ped-eve.xml", "-ped-eve-ret.xml")

            '_____________________________________________________________________
            'DELETAR ARQUIVOS DE RETORNO ANTIGOS
            '_____________________________________________________________________
            'arquivos ped-eve-ret
            '-----------------------------------------------------------------------------------------------------
            For Each arquivo As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-ped-eve-ret.xml")
                If (File.Exists(arquivo)) Then File.Delete(arquivo)
            Next

            'arquivos eve.xml
            '-----------------------------------------------------------------------------------------------------
            For Each arquivo As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-eve.xml")
                If (File.Exists(arquivo)) Then File.Delete(arquivo)
            Next

            'arquivos err
            '-----------------------------------------------------------------------------------------------------
            For Each arquivo As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*.err")
                If (File.Exists(arquivo)) Then File.Delete(arquivo)
            Next


            ' Only the validation folder and the month folder under Autorizados are created; the
            ' other folders must already exist.
            If Not System.IO.Directory.Exists(ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoParaValidar.ToString)) Then
                System.IO.Directory.CreateDirectory(ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoParaValidar.ToString))
            End If

            ' Created ahead of time so the accepted response can later be written into this folder
            ' without a missing-directory failure.
            If Not System.IO.Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & DiaAtual) Then
                System.IO.Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & DiaAtual)
            End If


            ' Removes this key's own request and return files from each folder so they start empty
            ' for this send.
            If File.Exists(arquivoXmlEnvio) Then File.Delete(arquivoXmlEnvio)
            If File.Exists(arquivoParaValidar) Then
                File.Delete(arquivoParaValidar)
            End If

            If File.Exists(arquivoPastaValidado) Then
                File.Delete(arquivoPastaValidado)
            End If

            If File.Exists(arquivoXmlRetorno_Cancelamento) Then
                File.Delete(arquivoXmlRetorno_Cancelamento)
            End If

            If File.Exists(arquivoErro) Then
                File.Delete(arquivoErro)
            End If

            If File.Exists(arquivoXmlProtocoloRetorno) Then
                File.Delete(arquivoXmlProtocoloRetorno)
            End If

            'DELETAR ARQUIVOS NA PASTA RETORNO
            Dim arquivosDaPastaRetorno() As String

            'Deletar arquivos terminados em sit.xml
            arquivosDaPastaRetorno = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-sit.xml")
            For Each arquivo As String In arquivosDaPastaRetorno
                Try
                    File.Delete(arquivo)
                Catch ex As Exception
                End Try
            Next

            'Deletar arquivos terminados err
            arquivosDaPastaRetorno = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*.err")
            For Each arquivo As String In arquivosDaPastaRetorno
                Try
                    File.Delete(arquivo)
                Catch ex As Exception
                End Try
            Next

            'Deletar arquivos terminados eve.xml
            arquivosDaPastaRetorno = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-eve.xml")
            For Each arquivo As String In arquivosDaPastaRetorno
                Try
                    File.Delete(arquivo)
                Catch ex As Exception
                End Try
            Next

            'Deletar arquivos terminados ret.xml
            arquivosDaPastaRetorno = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-ret.xml")
            For Each arquivo As String In arquivosDaPastaRetorno
                Try
                    File.Delete(arquivo)
                Catch ex As Exception
                End Try
            Next

            ' The layout version is set again further down, after the certificate settings.
            ConfiguracaoServico.Instancia.VersaoLayout = versao.ve300

            Dim tipoevento As CTeTipoEvento = Nothing
            tipoevento = CTeTipoEvento.PrestacaoDoServicoEmDesacordo
            Dim nseqevento As Integer = 1
            Dim ambiente As DFe.Classes.Flags.TipoAmbiente

            If CInt(dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString) = 1 Then
                ambiente = 1
            Else
                ambiente = 2
            End If

            Dim evPrestDesacordo As New evPrestDesacordo() With {
                .descEvento = "Prestação do Serviço em Desacordo",
                .indDesacordoOper = "1",
                .xObs = justificativa
            }

            ' The ID is "ID" followed by the numeric event type, then the 44-character key, then
            ' the sequence as two digits. With nseqevento = 1, D2 produces "01".
            Dim strIdEvento As New StringBuilder("ID")
            strIdEvento.Append(CInt(tipoevento))
            strIdEvento.Append(chave)
            strIdEvento.Append(nseqevento.ToString("D2"))

            ' cOrgao takes the first two characters of the key as an integer, so a key shorter
            ' than two characters or with a non-numeric prefix throws here.
            Dim cancCte = New eventoCTe() With {
                .versao = versao.ve300,
                .infEvento = New infEventoEnv() With {
                    .tpAmb = ambiente,
                    .CNPJ = DadosEmpresaLogada.CGC,
                    .cOrgao = CInt(ExtencaoSolar.Left(chave, 2)),
                    .chCTe = chave,
                    .dhEvento = DateTime.Now,
                    .nSeqEvento = nseqevento,
                    .tpEvento = tipoevento,
                    .detEvento = New detEvento() With {
                        .versaoEvento = versao.ve300,
                        .EventoContainer = evPrestDesacordo
                                          },
                    .Id = strIdEvento.ToString()
                                        }
                                   }

            Dim eventoCancelamento As New eventoCTe
            eventoCancelamento = cancCte
            Dim stringXml = FuncoesXml.ClasseParaXmlString(Of eventoCTe)(eventoCancelamento)
            Dim ConfiguracaoCertificado As New ConfiguracaoCertificado
            With ConfiguracaoCertificado
                ' The comparison is exact and case-sensitive: only the text "false" selects an A1
                ' certificate from the repository, and any other value, including "False", selects
                ' A3.
                If dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoInstalado").ToString = "false" Then
                    .TipoCertificado = TipoCertificado.A1Repositorio
                Else
                    .TipoCertificado = TipoCertificado.A3
                End If

                ' The same serial is used as the cache id. With ManterDadosEmCache set, the
                ' library can reuse the loaded certificate on later calls with that serial.
                .Serial = dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString
                .CacheId = dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString
                .ManterDadosEmCache = True
            End With

            ' These settings go on the library's shared singleton, so they affect every later CT-e
            ' call in the process and must be in place before Discordar runs.
            ConfiguracaoServico.Instancia.ConfiguracaoCertificado = ConfiguracaoCertificado
            ConfiguracaoServico.Instancia.TimeOut = 60000
            ' The state code comes from the logged-in company's UF, not from the key's first two
            ' digits used for cOrgao.
            ConfiguracaoServico.Instancia.cUF = CInt(ExtencaoSolar.meuCUF(DadosEmpresaLogada.UF))

            If dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString = "1" Then
                ConfiguracaoServico.Instancia.tpAmb = DFe.Classes.Flags.TipoAmbiente.Producao
            Else
                ConfiguracaoServico.Instancia.tpAmb = DFe.Classes.Flags.TipoAmbiente.Homologacao
            End If
            ConfiguracaoServico.Instancia.VersaoLayout = versao.ve300

            ' The schemas folder sits beside the running assembly. The path is upper-cased, which
            ' Windows file paths tolerate.
            Dim pasta As String = Path.GetDirectoryName([System].Reflection.Assembly.GetExecutingAssembly().Location.Trim().ToUpper) & "\SchemasCTe"
            ConfiguracaoServico.Instancia.DiretorioSchemas = pasta

            'Nao salvar o xml, o componente só salva o xml do LOTE... por isso eu salvo ele manualmente + abaixo (FuncoesXml.ClasseParaArquivoXml(retorno, pastaRetorno)
            ConfiguracaoServico.Instancia.IsSalvarXml = False
            ConfiguracaoServico.Instancia.DiretorioSalvarXml = ""

            ' The sequence is fixed at 1 and the indicator at "1", matching nSeqEvento and
            ' indDesacordoOper above. Discordar performs the web service call using the shared
            ' configuration set above and returns the retEventoCTe response, or Nothing.
            Dim cancelar As New EventoDesacordo(1, chave, DadosEmpresaLogada.CGC, "1", justificativa)
            Dim evetoParaCancelar = cancelar.Discordar()

            '-----------------------------------------------------------------------------------------------------
            'Enviar Desacordo e tratar o Retorno
            '-----------------------------------------------------------------------------------------------------
            If evetoParaCancelar IsNot Nothing Then

                ' ToString and Trim assume infEvento, cStat and xMotivo are present. A missing
                ' element raises a null-reference error, which the catch below turns into the
                ' "service stopped" message.
                cStat = evetoParaCancelar.infEvento.cStat.ToString.Trim
                xMotivo = evetoParaCancelar.infEvento.xMotivo.ToString.Trim
                erroRetorno = cStat & "-" & xMotivo

                Try
                    ' Val returns 0 for non-numeric text, so only a status of 135 or a reason
                    ' containing "Duplicidade" (case-sensitive) counts as accepted.
                    If Val(cStat) = 135 OrElse xMotivo.Trim.Contains("Duplicidade") Then
                        'SE já foi autorizado no sefaz, da erro (duplicidade),
                        'mas eu preciso pegar o protocolo que está na resposta
                        'E GRAVAR na pasta de autorizados
                        nProt = evetoParaCancelar.infEvento.nProt.ToString.Trim


                        ''_________________________________________________________________________________________
                        '  GRAVAR O DESACORDO NA PASTA DE AUTORIZADOS
                        ''_________________________________________________________________________________________
                        Dim PastaXML_Em_Autorizados As String = String.Empty

                        If evetoParaCancelar IsNot Nothing Then
                            ' The response is written as key & "-Evento_Cancelamento_CTe.xml" in
                            ' Autorizados\MMYYYY under PastaXmlEnviado.
                            PastaXML_Em_Autorizados = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & DiaAtual & "\" & chave & "-Evento_Cancelamento_CTe.xml"

                            FuncoesXml.ClasseParaArquivoXml(Of retEventoCTe)(evetoParaCancelar, PastaXML_Em_Autorizados)

                        End If

                        Return True
                    Else
                        ' A rejected status leaves as an exception carrying "cStat-xMotivo", for
                        ' example "217-reason", which the catch below rethrows.
                        Throw New Exception(erroRetorno)
                    End If
                Catch ex As Exception
                    ' Any message containing "Referência" is replaced by a message asking the user
                    ' to retry later. Every other message becomes erroRetorno unchanged.
                    If ex.Message.Contains("Referência") Then
                        erroRetorno = "Pode ser que o serviço esteja paralizado..." & vbNewLine & "Tente novamente mais tarde."
                    Else
                        erroRetorno = ex.Message
                    End If

                    Throw New Exception(erroRetorno)
                End Try
            Else
                ' A Nothing response throws with the default exception text. erroRetorno then
                ' still holds whatever the previous call left in it, or Nothing.
                Throw New Exception()
            End If

        Catch ex As Exception
            ' The outer catch prepends erroRetorno. When the inner catch already threw
            ' erroRetorno, the final message is that text twice, separated by a line break, for
            ' example "217-reason" newline "217-reason".
            Throw New Exception(erroRetorno & vbNewLine & ex.Message)
        End Try

    End Function


End Class
