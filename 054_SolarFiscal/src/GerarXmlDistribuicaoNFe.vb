' Queries the national NF-e distribution service for documents addressed to the logged-in company,
' lists them as rows of dtGridNF, sends recipient manifestation events and downloads full invoice
' XML. Two transports exist side by side. ObtermaxNSU, NotasDestinadas and Download write a
' request XML into PastaValidar and then poll the return and error folders once a second for files
' that another process leaves there. The methods ending in Zeus call NFe.Servicos.ServicosNFe
' directly. The request methods take folders and environment from the first row of the shared
' dt_uninfeEmpresaSelecionada, the company from DadosEmpresaLogada and the versions file from the
' folder of executavelUninfe, so these must be set before any call. Results come back mainly
' through public fields such as cStat, xMotivo, erroRetorno, NinNSU and oXMLpathObtido, because
' most methods catch their own errors and show them in a modal MetroMessageBox instead of
' throwing.
Imports System.IO
Imports NFe.Utils
Imports NFe.Classes
Imports NFe.Classes.Informacoes
Imports DFe.Utils

''' <summary>
''' Each request method (ObtermaxNSU, NotasDestinadas, Download and the Zeus ones) first blanks
''' cStat, xMotivo, nProt, NinNSU, oXMLstringObtido and oXMLpathObtido and then refills them, so a
''' caller must read those fields after the call that set them and before starting another.
''' erroRetorno, erroConsumoIndevido and dtGridNF are not blanked and carry over between calls.
''' </summary>
Public Class GerarXmlDistribuicaoNFe
    ''' <summary>
    ''' Reused for every error dialog: each handler replaces it with a new MetroMessageBox and calls
    ''' ShowDialog, which is modal, so a method that shows an error does not return until the user
    ''' closes the dialog.
    ''' </summary>
    Dim frmModalGlobal As New Form
    ''' <summary>
    ''' Name of the versions file. The request methods append it directly to the folder returned for
    ''' executavelUninfe, with no separator added, and the file-based requests take their request
    ''' version from its VersaoP6.
    ''' </summary>
    Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"
    Dim ArquivoVersaoP As String = ""
    ''' <summary>
    ''' Set only by CarregarDeRetXL(retDistDFeInt) when a distribution response cannot be
    ''' deserialized, holding the raw nfeProc node text from CarregarprocNFeXML. NotasDestinadas and
    ''' Download look in it for "Rejeicao: Consumo Indevido". Nothing else here clears it, so an
    ''' earlier failed read keeps its value until the next failure overwrites it.
    ''' </summary>
    Dim erroConsumoIndevido As String = ""

    Public _RetretDistDFeInt As NFe.Classes.Servicos.DistribuicaoDFe.retDistDFeInt
    ''' <summary>
    ''' Status code of the last response, kept as text and compared with "1", "135", "138", "650" or
    ''' with numbers such as 137 depending on the method. Comparing it with an Integer makes VB
    ''' convert the string, and that conversion throws when it is empty or not numeric.
    ''' </summary>
    Public cStat As String
    Public xMotivo As String
    Public nProt As String
    Public DSNotas As DataSet
    ''' <summary>
    ''' NotasDestinadas and NotasDestinadasZeus append their grid rows here and return this same
    ''' table. It is created without columns, so before calling, the caller must add the column
    ''' names the row assignments use (NSU_USADO, ciencia, confirma_operacao, desconhecimento,
    ''' operacao_nao_realisada, minhasnotas, nuvem, download, TipoDocumento, XmlString, XmlPath,
    ''' nNF, serie, ModeloDocumento, DMov, CNPJ, IE, EMITENTE, Valor, chave_acesso and cSitNFe). The
    ''' caller must also clear it between queries if old rows are unwanted.
    ''' </summary>
    Public dtGridNF As New DataTable
    ''' <summary>
    ''' Holds ultNSU from the response in ObtermaxNSU and ObtermaxNSUZeus, and maxNSU in
    ''' NotasDestinadas and NotasDestinadasZeus. NotasDestinadas also uses it as the upper bound
    ''' that stops its paging loop.
    ''' </summary>
    Public NinNSU As String
    ''' <summary>
    ''' Shared by all instances, so setting it through one instance changes the folders and
    ''' environment that every other instance uses. Only Rows(0) is read, so that row must exist and
    ''' hold PastaValidar, PastaXmlRetorno, PastaXmlErro, PastaXmlEnvio, PastaXmlEnviado,
    ''' PastaDownloadNFeDest and AmbienteCodigo.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public oXMLstringObtido As String = ""
    ''' <summary>
    ''' Set by Download and DownloadZeus to the full path of the saved -procNFe.xml file when a
    ''' download is found, and blank after every other call.
    ''' </summary>
    Public oXMLpathObtido As String = ""
    ''' <summary>
    ''' Text shown under the exception message in error dialogs and left for callers after a failed
    ''' call. It is not blanked at the start of a call, so after a success it can still hold an
    ''' earlier error or the "cStat-xMotivo" text of the last response.
    ''' </summary>
    Public erroRetorno As String
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

    ''' <summary>
    ''' Recipient manifestation event codes. VB turns an enum into its number when it is
    ''' concatenated or parsed as text, so the numeric value both prefixes the request file name and
    ''' is sent as the event type; for example, TeMdCienciaDaEmissao gives 210210.
    ''' </summary>
    Public Enum TipoEventoManifestacaoDestinatario
        <ComponentModel.Description("Confirmacao da Operacao")> TeMdConfirmacaoDaOperacao = 210200
        <ComponentModel.Description("Ciencia da Operacao")> TeMdCienciaDaEmissao = 210210
        <ComponentModel.Description("Desconhecimento da Operacao")> TeMdDesconhecimentoDaOperacao = 210220
        <ComponentModel.Description("Operacao nao Realizada")> TeMdOperacaoNaoRealizada = 210240
    End Enum

    ''' <summary>
    ''' Serializes a versions object to XML text through FuncoesXml; CarregarDeXmlString performs
    ''' the reverse step.
    ''' </summary>
    Public Function ObterXmlString(versoes As Versoes) As String
        ' Versões como xml
        Return FuncoesXml.ClasseParaXmlString(versoes)
    End Function

    ''' <summary>
    ''' Extracts the node named after the Versoes type from the given XML text and deserializes it.
    ''' Any exception is swallowed, and the function then reaches its end without a Return, so VB
    ''' returns Nothing; callers must check for that.
    ''' </summary>
    Public Function CarregarDeXmlString(versoes As Versoes, xmlString As String) As Versoes
        ' Versões como classe
        Try
            Dim xmlNode = FuncoesXml.ObterNodeDeStringXml(GetType(Versoes).Name, xmlString)
            Return FuncoesXml.XmlStringParaClasse(Of Versoes)(xmlNode)

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Same as CarregarDeXmlString, but reads the node from a file path. A missing or malformed
    ''' file yields Nothing, and the file-based requests then throw a NullReferenceException on
    ''' versoesx.VersaoP6 while building the request, which ends in their error dialog.
    ''' </summary>
    Public Function CarregarDeArquivoXml(versoes As Versoes, arquivoXml As String) As Versoes
        Try
            Dim xmlNode = FuncoesXml.ObterNodeDeArquivoXml(GetType(Versoes).Name, arquivoXml)
            Return FuncoesXml.XmlStringParaClasse(Of Versoes)(xmlNode)
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Reads a distribution response file into retDistDFeInt. When deserialization fails, it
    ''' returns Nothing and stores the nfeProc node text, if any, in erroConsumoIndevido. Callers
    ''' learn of the failure only through the Nothing result and then search that field for the
    ''' consumption rejection text.
    ''' </summary>
    Public Function CarregarDeRetXL(versoes As NFe.Classes.Servicos.DistribuicaoDFe.retDistDFeInt, arquivoXml As String) As NFe.Classes.Servicos.DistribuicaoDFe.retDistDFeInt
        Try
            Dim xmlNode = FuncoesXml.ObterNodeDeArquivoXml(GetType(NFe.Classes.Servicos.DistribuicaoDFe.retDistDFeInt).Name, arquivoXml)
            Return FuncoesXml.XmlStringParaClasse(Of NFe.Classes.Servicos.DistribuicaoDFe.retDistDFeInt)(xmlNode)
        Catch ex As Exception
            'leitura da distribuição com consumo indevido
            erroConsumoIndevido = CarregarprocNFeXML(arquivoXml)
        End Try
    End Function
    ''' <summary>
    ''' Deserializes a resNFe summary from a file and returns Nothing on any failure.
    ''' NotasDestinadas relies on that Nothing to switch to reading the same file as a resEvento
    ''' summary.
    ''' </summary>
    Public Function CarregarDeReResNfetXL(versoes As NFe.Classes.Servicos.DistribuicaoDFe.Schemas.resNFe, arquivoXml As String) As NFe.Classes.Servicos.DistribuicaoDFe.Schemas.resNFe
        Try
            Dim xmlNode = FuncoesXml.ObterNodeDeArquivoXml(GetType(NFe.Classes.Servicos.DistribuicaoDFe.Schemas.resNFe).Name, arquivoXml)
            Return FuncoesXml.XmlStringParaClasse(Of NFe.Classes.Servicos.DistribuicaoDFe.Schemas.resNFe)(xmlNode)
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Deserializes a procEventoNFe from a file; on failure it returns Nothing, and the caller then
    ''' skips the event.
    ''' </summary>
    Public Function CarregarDeprocEventoNFeXML(versoes As NFe.Classes.Servicos.DistribuicaoDFe.Schemas.procEventoNFe, arquivoXml As String) As NFe.Classes.Servicos.DistribuicaoDFe.Schemas.procEventoNFe
        Try
            Dim xmlNode = FuncoesXml.ObterNodeDeArquivoXml(GetType(NFe.Classes.Servicos.DistribuicaoDFe.Schemas.procEventoNFe).Name, arquivoXml)
            Return FuncoesXml.XmlStringParaClasse(Of NFe.Classes.Servicos.DistribuicaoDFe.Schemas.procEventoNFe)(xmlNode)
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns the raw text of the nfeProc node in the file rather than a deserialized object, or
    ''' Nothing when reading throws.
    ''' </summary>
    Public Function CarregarprocNFeXML(arquivoXml As String) As String
        Try
            Dim xmlNode = FuncoesXml.ObterNodeDeArquivoXml(GetType(NFe.Classes.Servicos.DistribuicaoDFe.Schemas.nfeProc).Name, arquivoXml)
            Return xmlNode
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Overload of CarregarDeRetXL for event send responses (retEnvEvento), selected purely by the
    ''' declared type of the first argument. On failure it returns Nothing without touching
    ''' erroConsumoIndevido.
    ''' </summary>
    Public Function CarregarDeRetXL(versoes As NFe.Classes.Servicos.Evento.retEnvEvento, arquivoXml As String) As NFe.Classes.Servicos.Evento.retEnvEvento
        Try
            Dim xmlNode = FuncoesXml.ObterNodeDeArquivoXml(GetType(NFe.Classes.Servicos.Evento.retEnvEvento).Name, arquivoXml)
            Return FuncoesXml.XmlStringParaClasse(Of NFe.Classes.Servicos.Evento.retEnvEvento)(xmlNode)
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Writes request XML into the given folder, normally PastaValidar, where the callers then wait
    ''' for response files. isUTF8 only picks which helper turns the text into a stream. The target
    ''' is pasta &amp; "\" &amp; Arquivo, so an empty pasta gives a root-relative path such as
    ''' "\000000000000000-con-dist-dfe.xml".
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(Arquivo As String, Conteudo As String, Optional isUTF8 As Boolean = True, Optional pasta As String = "")
        Try
            If String.IsNullOrEmpty(Arquivo) Then
                Throw New Exception("Nome do arquivo deve ser informado")
            End If
            Dim stream As MemoryStream
            If isUTF8 Then
                stream = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                stream = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStream(Conteudo)
            End If

            ' Loading through XmlDocument makes malformed text fail before anything is written,
            ' and Save writes the parsed document rather than the original string.
            Dim doc As New Xml.XmlDocument
            doc.Load(stream)
            doc.Save(pasta & "\" & Arquivo)

        Catch ex As Exception
            ' Errors are shown and swallowed, not rethrown. The caller therefore moves on to its
            ' polling loop even when nothing was written and simply waits out its timeout.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Asks for the highest NSU available to the company through the file exchange. It writes a
    ''' fixed consNSU request and waits for the validation result. When validation reports "1", it
    ''' moves the validated copy into the send folder and waits again for the response. It returns
    ''' that response's maxNSU only when cStat is 137, also putting ultNSU into NinNSU, and returns
    ''' "" on every other path, showing errors in a dialog.
    ''' </summary>
    Public Function ObtermaxNSU() As String
        ' The function name doubles as the return variable, so this "" is what the caller receives
        ' whenever the code below does not assign maxNSU.
        ObtermaxNSU = ""
        cStat = ""
        xMotivo = ""
        nProt = ""
        NinNSU = ""
        oXMLstringObtido = ""
        oXMLpathObtido = ""
        Try

            ' Rebuilt on every call, so changing executavelUninfe between calls switches which
            ' versions file is read.
            Me.ArquivoVersaoP = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe
            Dim versoes1 As New Versoes()
            Dim versoesx As Versoes

            Dim nomeArquivo As String
            Dim arquivoEnviar As String

            Dim arquivoRetornoErro As String
            Dim arquivoRetornoErroNuvem As String
            Dim arquivoRetNuvem As String
            Dim arquivoRetorno As String
            Dim PathXmlErroNuvem As String
            Dim arquivoValidado As String
            Dim arquivoEnviado As String


            ' A missing or unreadable versions file leaves versoesx as Nothing, and the request
            ' built below then throws, which ends in the dialog.
            versoesx = Me.CarregarDeArquivoXml(versoes1, Me.ArquivoVersaoP)

            Dim mesAno As String
            ' Today's date goes through a short-date string and back through CDate to pick out
            ' month and year. ZeroFill widens the month to 2 characters and the year to 4, so
            ' month 3 becomes "03" followed by the year, giving an MMYYYY folder name under
            ' Autorizados. The round trip depends on the current culture reading its own
            ' short-date format.
            mesAno = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
            mesAno = (Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Month(CDate(mesAno)).ToString, 2) &
                          Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Year(CDate(mesAno)).ToString, 4))

            ' Every response path below is derived from this name by swapping the
            ' -con-dist-dfe.xml suffix: -con-dist-dfe.err for the error file, -dist-dfe.xml and
            ' -ret-con-dist-dfe.xml for the response, and -con-dist-dfe-ret.xml for the validation
            ' result.
            nomeArquivo = "000000000000000-con-dist-dfe.xml"
            ' The request goes to PastaValidar, the validated copy is expected under
            ' PastaValidar\Validado, and the send copy goes under PastaXmlEnvio. Responses and the
            ' validation result go under PastaXmlRetorno, and a rejected request appears under
            ' PastaXmlErro with the request's own name.
            arquivoEnviar = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\" & nomeArquivo
            arquivoRetornoErro = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-con-dist-dfe.err")
            arquivoRetorno = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-dist-dfe.xml")
            arquivoRetNuvem = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-ret-con-dist-dfe.xml")
            arquivoRetornoErroNuvem = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlErro").ToString & "\" & nomeArquivo
            arquivoValidado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\Validado\" & nomeArquivo.ToString
            arquivoEnviado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString & "\" & nomeArquivo
            PathXmlErroNuvem = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-con-dist-dfe-ret.xml")

            ' The Validado folder is created up front, so the later existence checks and File.Move
            ' refer to an existing folder.
            If Not Directory.Exists(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoValidado.ToString)) Then
                Directory.CreateDirectory(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoValidado.ToString))
            End If

            If Not Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & mesAno) Then
                Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & mesAno)
            End If

            ' Leftover request and response files from an earlier run are removed first; otherwise
            ' the polling loop would find an old response at once and take it as the answer to
            ' this request.
            If File.Exists(arquivoEnviar) Then
                File.Delete(arquivoEnviar)
            End If

            If File.Exists(arquivoRetornoErro) Then
                File.Delete(arquivoRetornoErro)
            End If

            If File.Exists(arquivoRetorno) Then
                File.Delete(arquivoRetorno)
            End If

            If File.Exists(arquivoRetNuvem) Then
                File.Delete(arquivoRetNuvem)
            End If

            If File.Exists(arquivoRetornoErroNuvem) Then
                File.Delete(arquivoRetornoErroNuvem)
            End If

            If File.Exists(arquivoValidado) Then
                File.Delete(arquivoValidado)
            End If

            If File.Exists(arquivoEnviado) Then
                File.Delete(arquivoEnviado)
            End If

            If File.Exists(PathXmlErroNuvem) Then
                File.Delete(PathXmlErroNuvem)
            End If

            ' Se o codigo UF não foi informado nas empresas coloca aqui
            If DadosEmpresaLogada.cUF.Trim = "" Then
                ' The derived code is written back into DadosEmpresaLogada, so it is sent as
                ' cUFAutor below and reused by later calls. A Nothing cUF makes the Trim above
                ' throw, which ends in the dialog.
                DadosEmpresaLogada.cUF = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.meuCUF(DadosEmpresaLogada.UF)
            End If

            ' An AmbienteCodigo of 1 selects production and any other number selects homologation.
            ' CInt throws when the column is blank or not numeric.
            Dim tpAMB As DFe.Classes.Flags.TipoAmbiente
            If CInt(dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString) = 1 Then
                tpAMB = DFe.Classes.Flags.TipoAmbiente.Producao
            Else
                tpAMB = DFe.Classes.Flags.TipoAmbiente.Homologacao
            End If

            ' This request carries consNSU with an NSU of fifteen zeros, whereas NotasDestinadas
            ' pages with distNSU. The version comes from VersaoP6 of the versions file.
            Dim distribuicaoNotas = New NFe.Classes.Servicos.DistribuicaoDFe.distDFeInt() With
                {
                    .versao = versoesx.VersaoP6,
                    .tpAmb = tpAMB,
                    .cUFAutor = DadosEmpresaLogada.cUF,
                    .consNSU = New NFe.Classes.Servicos.DistribuicaoDFe.consNSU() With
                        {
                            .NSU = "0".PadLeft(15, "0")
                        }
                }
            distribuicaoNotas.CNPJ = DadosEmpresaLogada.CGC

            ' ExtdistDFeInt.ObterXmlString serializes the request. GravarArquivoParaEnvio then
            ' writes it as nomeArquivo inside PastaValidar, which is the same path as
            ' arquivoEnviar.
            Dim eventoString = DistribuicaoDFe.ExtdistDFeInt.ObterXmlString(distribuicaoNotas)
            ' Grava o arquivo para envio
            GravarArquivoParaEnvio(nomeArquivo, eventoString, True, dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString)
            ' Aguarda retorno
            Dim isRetornoOk As String = ""
            ' Polls once a second for up to 40 iterations, about 40 seconds in total.
            ' Application.DoEvents keeps the window repainting and also lets the user trigger
            ' other UI events while this method is still running. The loop ends early on the first
            ' file found: the error file, the validated copy, either response name or the
            ' validation result.
            For i As Integer = 0 To 39
                System.Threading.Thread.Sleep(1000)
                Application.DoEvents()
                If i >= 40 Then
                    Exit For
                End If

                If File.Exists(arquivoRetornoErro) Then
                    isRetornoOk = arquivoRetornoErro
                    Exit For
                End If

                If File.Exists(arquivoValidado) Then
                    Exit For
                End If

                If File.Exists(arquivoRetorno) Then
                    Exit For
                End If

                If File.Exists(arquivoRetNuvem) Then
                    Exit For
                End If

                If File.Exists(PathXmlErroNuvem) Then
                    Exit For
                End If
            Next


            ' A -con-dist-dfe.err file means the request failed outright. Its whole text becomes
            ' erroRetorno and is thrown so the dialog shows it, and the file is deleted first so
            ' the next call does not see it.
            If File.Exists(arquivoRetornoErro) Then


                Dim MyFileREader As New System.IO.StreamReader(arquivoRetornoErro)
                Dim retErroNuvem As String = MyFileREader.ReadToEnd()
                MyFileREader.Close()
                MyFileREader.Dispose()
                MyFileREader = Nothing
                File.Delete(arquivoRetornoErro)

                erroRetorno = retErroNuvem
                Throw New Exception(erroRetorno)
            End If


            ' The -con-dist-dfe-ret.xml file carries the validation result. Its cStat and xMotivo
            ' are read with ObterNodeDeArquivoXml, and then this file and any old send copy are
            ' deleted before the status is acted upon.
            If File.Exists(PathXmlErroNuvem) Then
                cStat = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("cStat", PathXmlErroNuvem)
                xMotivo = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", PathXmlErroNuvem)
                File.Delete(PathXmlErroNuvem)
                File.Delete(arquivoEnviado)
                ' cStat "1" lets the request continue: moving the validated copy from Validado
                ' into PastaXmlEnvio is the step after which the response is awaited. File.Move
                ' throws if the validated copy is missing. Any other status takes the Else branch,
                ' which deletes the copy and throws.
                If cStat = "1" Then

                    File.Move(arquivoValidado, arquivoEnviado)


                    ' Second wait of up to about 40 seconds, this time only for the two response
                    ' names.
                    For i As Integer = 0 To 39
                        System.Threading.Thread.Sleep(1000)
                        Application.DoEvents()

                        If i >= 40 Then
                            Exit For
                        End If

                        ' The response may arrive as -ret-con-dist-dfe.xml, in which case
                        ' arquivoRetorno is pointed at it so the parsing below reads whichever
                        ' name appeared. If neither appears, arquivoRetorno keeps the
                        ' -dist-dfe.xml path and CarregarDeRetXL returns Nothing for the missing
                        ' file.
                        If File.Exists(arquivoRetNuvem) Then
                            arquivoRetorno = arquivoRetNuvem
                            Exit For
                        End If

                        If File.Exists(arquivoRetorno) Then
                            Exit For
                        End If

                    Next

                    ' The new instance is replaced by the result of CarregarDeRetXL, which is
                    ' Nothing when the file could not be read.
                    Dim arquivoDistribuicaoNotas As New NFe.Classes.Servicos.DistribuicaoDFe.retDistDFeInt

                    ' Carrega Notas
                    arquivoDistribuicaoNotas = CarregarDeRetXL(arquivoDistribuicaoNotas, arquivoRetorno)

                    Try
                        ' When the response could not be read, cStat keeps the "1" from the
                        ' validation step, so the 137 test below fails and "" is returned.
                        If Not arquivoDistribuicaoNotas Is Nothing Then
                            cStat = arquivoDistribuicaoNotas.cStat
                            erroRetorno = "" & arquivoDistribuicaoNotas.cStat & vbCrLf & arquivoDistribuicaoNotas.xMotivo
                            xMotivo = arquivoDistribuicaoNotas.xMotivo
                        End If

                        ' Only status 137 copies maxNSU into the return value and ultNSU into
                        ' NinNSU. cStat is a string here, so VB converts it for the numeric
                        ' comparison; "137" matches.
                        If cStat = 137 Then

                            ObtermaxNSU = arquivoDistribuicaoNotas.maxNSU
                            NinNSU = arquivoDistribuicaoNotas.ultNSU
                        End If

                        ' Both response names are deleted after reading. File.Delete does not
                        ' complain about a path that does not exist, so it does not matter which
                        ' of the two was actually used.
                        File.Delete(arquivoRetNuvem)
                        File.Delete(arquivoRetorno)
                    Catch ex As Exception
                        ' Reached when something above throws, such as converting a non-numeric
                        ' cStat. Only the message fields are refreshed from the parsed response;
                        ' with a Nothing response these lines throw in turn, and the outer handler
                        ' shows the error.
                        erroRetorno = "" & arquivoDistribuicaoNotas.cStat & vbCrLf & arquivoDistribuicaoNotas.xMotivo
                        xMotivo = arquivoDistribuicaoNotas.xMotivo
                    End Try


                Else
                    ' Validation rejected: the validated copy is removed, and cStat and xMotivo,
                    ' one per line, become the dialog text.
                    File.Delete(arquivoValidado)
                    erroRetorno = "" & cStat & vbCrLf & xMotivo
                    Throw New Exception(erroRetorno)

                End If

                ' Reached only after validation reported "1"; clears the response and the
                ' validated copy so the next call starts clean.
                File.Delete(arquivoRetorno)
                File.Delete(arquivoValidado)

            End If

            ' A file carrying the request's own name in PastaXmlErro signals a rejected request.
            ' Its cStat and xMotivo become the error, and the file is removed before throwing so
            ' it is not found again.
            If File.Exists(arquivoRetornoErroNuvem) Then


                Dim MyFileCodeStatus As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivoRetornoErroNuvem)
                Dim MyFileCodeMotivo As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arquivoRetornoErroNuvem)
                File.Delete(arquivoRetornoErroNuvem)

                erroRetorno = "" & MyFileCodeStatus & vbCrLf & MyFileCodeMotivo
                Throw New Exception(erroRetorno)
            End If

        Catch ex As Exception
            ' Every failure, including those thrown on purpose above, ends here in a modal dialog;
            ' the caller sees only the "" return and the message fields.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try

    End Function
    ''' <summary>
    ''' Asks the same question as ObtermaxNSU, but through NFe.Servicos.ServicosNFe instead of
    ''' files. Status 138 with a document batch returns maxNSU and puts ultNSU into NinNSU. Any
    ''' other status raises an error, which is shown unless its text mentions "NENHUM DOCUMENTO".
    ''' </summary>
    Public Function ObtermaxNSUZeus() As String
        ObtermaxNSUZeus = ""
        cStat = ""
        xMotivo = ""
        nProt = ""
        NinNSU = ""
        oXMLstringObtido = ""
        oXMLpathObtido = ""
        Try

            Me.ArquivoVersaoP = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe
            Dim versoes1 As New Versoes()
            Dim versoesx As Versoes

            Dim nomeArquivo As String
            Dim arquivoEnviar As String

            Dim arquivoRetornoErro As String
            Dim arquivoRetornoErroNuvem As String
            Dim arquivoRetNuvem As String
            Dim arquivoRetorno As String
            Dim PathXmlErroNuvem As String
            Dim arquivoValidado As String
            Dim arquivoEnviado As String


            versoesx = Me.CarregarDeArquivoXml(versoes1, Me.ArquivoVersaoP)

            Dim mesAno As String
            mesAno = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
            mesAno = (Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Month(CDate(mesAno)).ToString, 2) &
                          Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Year(CDate(mesAno)).ToString, 4))

            nomeArquivo = "000000000000000-con-dist-dfe.xml"
            arquivoEnviar = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\" & nomeArquivo
            arquivoRetornoErro = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-con-dist-dfe.err")
            arquivoRetorno = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-dist-dfe.xml")
            arquivoRetNuvem = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-ret-con-dist-dfe.xml")
            arquivoRetornoErroNuvem = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlErro").ToString & "\" & nomeArquivo
            arquivoValidado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\Validado\" & nomeArquivo.ToString
            arquivoEnviado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString & "\" & nomeArquivo
            PathXmlErroNuvem = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-con-dist-dfe-ret.xml")

            If Not Directory.Exists(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoValidado.ToString)) Then
                Directory.CreateDirectory(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoValidado.ToString))
            End If

            If Not Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & mesAno) Then
                Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & mesAno)
            End If

            If File.Exists(arquivoEnviar) Then
                File.Delete(arquivoEnviar)
            End If

            If File.Exists(arquivoRetornoErro) Then
                File.Delete(arquivoRetornoErro)
            End If

            If File.Exists(arquivoRetorno) Then
                File.Delete(arquivoRetorno)
            End If

            If File.Exists(arquivoRetNuvem) Then
                File.Delete(arquivoRetNuvem)
            End If

            If File.Exists(arquivoRetornoErroNuvem) Then
                File.Delete(arquivoRetornoErroNuvem)
            End If

            If File.Exists(arquivoValidado) Then
                File.Delete(arquivoValidado)
            End If

            If File.Exists(arquivoEnviado) Then
                File.Delete(arquivoEnviado)
            End If

            If File.Exists(PathXmlErroNuvem) Then
                File.Delete(PathXmlErroNuvem)
            End If

            Dim config As New ConfiguracaoApp
            ' ConfigurarZeusNF builds the service settings from the company row and the company
            ' data. The schema folder is SchemasNFe beside the running assembly, whose path is
            ' upper-cased first. PastaXmlRetorno, the value 600000, the NF-e model and version
            ' "4.00" are passed as fixed arguments.
            config = ConfiguraZeusNF.ConfigurarZeusNF("DistribuicaoNFe", (Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper()) & "\SchemasNFe"), dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, True, dt_uninfeEmpresaSelecionada, DadosEmpresaLogada, 600000, DFe.Classes.Flags.ModeloDocumento.NFe, "4.00")
            Dim configuracao = config.CfgServico


            ' Using disposes the service object when the block ends, including when an exception
            ' leaves it.
            Using servicoNFe = New NFe.Servicos.ServicosNFe(configuracao)

                Try
                    ' Arguments are the company's state abbreviation, its CNPJ, and "0" for both
                    ' NSU arguments.
                    Dim resultadoNfeDistDFeInt = servicoNFe.NfeDistDFeInteresse(DadosEmpresaLogada.UF, DadosEmpresaLogada.CGC, "0", "0")


                    ' cStat and xMotivo are copied to the public fields before any check, so the
                    ' caller can still read them after an error.
                    cStat = resultadoNfeDistDFeInt.Retorno.cStat.ToString.Trim
                    xMotivo = resultadoNfeDistDFeInt.Retorno.xMotivo.ToString.Trim
                    erroRetorno = cStat & "-" & xMotivo

                    ' Success here is 138, unlike the 137 that ObtermaxNSU expects. A Nothing
                    ' batch still returns "" without an error.
                    If cStat = "138" Then
                        If resultadoNfeDistDFeInt.Retorno.loteDistDFeInt IsNot Nothing Then
                            NinNSU = resultadoNfeDistDFeInt.Retorno.ultNSU
                            ObtermaxNSUZeus = resultadoNfeDistDFeInt.Retorno.maxNSU
                        End If

                    Else
                        ' Any other status becomes an exception whose message is "cStat-xMotivo",
                        ' which reaches the outer handler through the rethrow below.
                        Throw New Exception(cStat & "-" & xMotivo)
                    End If

                Catch ex As Exception
                    ' Rethrows with only the message text, so the outer handler's text check sees
                    ' the service's own message.
                    Throw New Exception(ex.Message)
                End Try

            End Using

        Catch ex As Exception
            ' ex.ToString includes the exception type and message. When that text contains "NENHUM
            ' DOCUMENTO", in any letter case, the dialog is skipped, so an empty result is silent
            ' and the caller only gets "" back.
            If Not ex.ToString.Trim.ToUpper.Contains("NENHUM DOCUMENTO") Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message, 2)
                frmModalGlobal.ShowDialog()

            End If

        End Try

    End Function
    ''' <summary>
    ''' Sends a recipient manifestation event for one access key through NFe.Servicos and returns
    ''' True when the event is registered or was already registered. On success, the full response
    ''' is saved under PastaXmlEnviado\Autorizados\MMYYYY, and event files found in PastaXmlRetorno
    ''' are deleted or moved next to it. Failures give False and show a dialog only when mostrarErro
    ''' is True; DownloadZeus passes False.
    ''' </summary>
    Public Function ManifestarNotaZeus(numeroSequencialEvento As Integer, chavesNFe As String, codigoEvento As TipoEventoManifestacaoDestinatario, Optional justificativa As String = "", Optional mostrarErro As Boolean = True) As Boolean
        ' Stays False unless a success branch sets it. Those branches return True directly, so the
        ' final Return is reached only when no success branch ran.
        Dim resultadoManifestarNotaZeus As Boolean = False
        ' Limpa propriedades
        cStat = ""
        xMotivo = ""
        nProt = ""
        NinNSU = ""
        oXMLstringObtido = ""
        oXMLpathObtido = ""
        Try
            ArquivoVersaoP = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe
            Dim versoes1 As New Versoes()
            Dim versoesx As Versoes

            Dim nomeArquivo As String
            Dim arquivoEnviar As String

            Dim arquivoRetornoErro As String
            Dim arquivoRetornoErroNuvem As String
            Dim arquivoRetNuvem As String
            Dim arquivoRetorno As String
            Dim arquivoValidado As String
            Dim arquivoEnviado As String


            versoesx = CarregarDeArquivoXml(versoes1, ArquivoVersaoP)

            Dim mesAno As String
            mesAno = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
            mesAno = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Month(CDate(mesAno)).ToString, 2) &
                          Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Year(CDate(mesAno)).ToString, 4)

            If Not Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & mesAno) Then
                Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & mesAno)
            End If

            ' Se o codigo da manifestação for 210240, então é necessário uma justificativa
            If codigoEvento = TipoEventoManifestacaoDestinatario.TeMdOperacaoNaoRealizada Then
                ' An empty justification for TeMdOperacaoNaoRealizada throws before the service is
                ' contacted. For the other events the text is optional and is sent as Nothing when
                ' blank.
                If String.IsNullOrEmpty(justificativa) Then
                    Throw New Exception("A justificativa deve ser informada!")
                End If
            End If

            ' For example, a ciência event with sequence 1 on key K gives
            ' "210210_K1-env-manif.xml"; the sequence is appended to the key without a separator.
            ' These names are only used to delete stale files below, since the event itself goes
            ' through the service.
            nomeArquivo = codigoEvento & "_" & chavesNFe & numeroSequencialEvento & "-env-manif.xml"
            arquivoEnviar = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\" & nomeArquivo
            arquivoRetornoErro = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-env-manif.xml", "-ret-env-manif.err")
            arquivoRetorno = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-env-manif.xml", "-ret-env-manif.xml")
            arquivoRetornoErroNuvem = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlErro").ToString & "\" & nomeArquivo
            arquivoRetNuvem = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-env-manif.xml", "-env-manif-ret.xml")
            arquivoValidado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\Validado\" & nomeArquivo.ToString
            arquivoEnviado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString & "\" & nomeArquivo

            If Not Directory.Exists(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoValidado.ToString)) Then
                Directory.CreateDirectory(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoValidado.ToString))
            End If

            If Not Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & mesAno) Then
                Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & mesAno)
            End If

            If File.Exists(arquivoEnviar) Then
                File.Delete(arquivoEnviar)
            End If

            If File.Exists(arquivoRetornoErro) Then
                File.Delete(arquivoRetornoErro)
            End If

            If File.Exists(arquivoRetorno) Then
                File.Delete(arquivoRetorno)
            End If


            If File.Exists(arquivoRetornoErroNuvem) Then
                File.Delete(arquivoRetornoErroNuvem)
            End If


            If File.Exists(arquivoValidado) Then
                File.Delete(arquivoValidado)
            End If

            If File.Exists(arquivoEnviado) Then
                File.Delete(arquivoEnviado)
            End If

            If File.Exists(arquivoRetNuvem) Then
                File.Delete(arquivoRetNuvem)
            End If


            Dim config As New ConfiguracaoApp
            config = ConfiguraZeusNF.ConfigurarZeusNF("DistribuicaoNFe", (Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper()) & "\SchemasNFe"), dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, True, dt_uninfeEmpresaSelecionada, DadosEmpresaLogada, 600000, DFe.Classes.Flags.ModeloDocumento.NFe, "4.00")
            Dim configuracao = config.CfgServico
            Dim servico = New NFe.Servicos.ServicosNFe(configuracao)
            Dim resultado As NFe.Servicos.Retorno.RetornoRecepcaoEvento

            Try

                ' Arguments are 1, the given sequence, the key, the event code converted from the
                ' enum to its number, the company's CNPJ, and the trimmed justification (or
                ' Nothing when blank). justificativa must not be Nothing, because Trim is called
                ' on it.
                resultado = servico.RecepcaoEventoManifestacaoDestinatario(1, numeroSequencialEvento, chavesNFe, Integer.Parse(codigoEvento), DadosEmpresaLogada.CGC, If(justificativa.Trim = "", Nothing, justificativa.Trim))

                ' The lot-level status is stored first; when an event result exists, that event's
                ' own cStat and xMotivo overwrite it below.
                cStat = resultado.Retorno.cStat.ToString.Trim
                xMotivo = resultado.Retorno.xMotivo.ToString.Trim
                erroRetorno = cStat & "-" & xMotivo

                If Not resultado.Retorno.retEvento Is Nothing Then

                    If Not resultado.Retorno.retEvento(0).infEvento Is Nothing Then

                        xMotivo = resultado.Retorno.retEvento(0).infEvento.xMotivo
                        cStat = resultado.Retorno.retEvento(0).infEvento.cStat
                        erroRetorno = cStat & "-" & xMotivo

                        ' The outcome is decided in order. A duplicate, meaning "DUPLICIDADE" in
                        ' the motive in any letter case or code 650, counts as registered. A
                        ' motive containing "REJEICAO" cleans up and throws. Status 135 counts as
                        ' registered. Counting a duplicate as success lets DownloadZeus repeat a
                        ' ciência event on a key that was already manifested.
                        Dim manifestacaoRegistrada As Boolean = False

                        ' Duplicidade de evento
                        If xMotivo.Trim.ToUpper.Contains("DUPLICIDADE") OrElse cStat = "650" Then

                            manifestacaoRegistrada = True

                        ElseIf xMotivo.Trim.ToUpper.Contains("REJEICAO") Then

                            ' On rejection, every *-eve.xml and *-procEventoNFe.xml file in
                            ' PastaXmlRetorno is removed. Each deletion has its own empty Catch,
                            ' so one locked file does not stop the rest.
                            Dim arquivos2 = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-eve.xml")
                            For Each arquivo1 In arquivos2
                                Try
                                    File.Delete(arquivo1)
                                Catch ex As Exception
                                    ' Apenas ignorar qualquer erro com a exclusão 
                                End Try
                            Next

                            Dim arquivos1 = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-eve.xml")
                            For Each arquivo As String In arquivos1
                                Try
                                    File.Delete(arquivo)
                                Catch ex As Exception
                                    ' Apenas ignorar qualquer erro com a exclusão 
                                End Try
                            Next

                            Dim arquivos = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-procEventoNFe.xml")
                            For Each arquivo2 In arquivos
                                Try
                                    File.Delete(arquivo2)
                                Catch ex As Exception
                                    ' Apenas ignorar qualquer erro com a exclusão 
                                End Try
                            Next

                            ' This exception has no inner exception, so in the handler below
                            ' ex.InnerException.ToString throws. The inner Catch then rethrows
                            ' this message, and the outer handler shows it together with
                            ' erroRetorno.
                            erroRetorno = "" & resultado.Retorno.retEvento(0).infEvento.cStat & "-" & resultado.Retorno.retEvento(0).infEvento.xMotivo
                            Throw New Exception(erroRetorno)

                        ElseIf resultado.Retorno.retEvento(0).infEvento.cStat = "135" Then 'sucesso

                            manifestacaoRegistrada = True

                        End If

                        ' When no branch matched, for example an unlisted status without
                        ' "REJEICAO" in its motive, nothing is shown or thrown and the method
                        ' returns False.
                        If manifestacaoRegistrada Then

                            cStat = resultado.Retorno.retEvento(0).infEvento.cStat
                            xMotivo = resultado.Retorno.retEvento(0).infEvento.xMotivo
                            erroRetorno = "" & resultado.Retorno.retEvento(0).infEvento.cStat & "-" & resultado.Retorno.retEvento(0).infEvento.xMotivo

                            ' The response is saved under the current month's Autorizados folder
                            ' with a name built from the event's tpEvento and the key. It contains
                            ' RetornoCompletoStr, the full response text, and overwrites any
                            ' earlier file of that name because append is False.
                            Dim MySW As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter((dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & mesAno & "\" & resultado.Retorno.retEvento(0).infEvento.tpEvento & "_" & chavesNFe & "-procEventoNFe.xml"), False)
                            MySW.WriteLine(CType(resultado, NFe.Servicos.Retorno.RetornoBasico).RetornoCompletoStr)
                            MySW.Close()

                            ' After saving, the *-eve.xml files in PastaXmlRetorno are deleted,
                            ' and the *-procEventoNFe.xml files there are moved into the same
                            ' Autorizados folder.
                            Dim arquivos2 = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-eve.xml")
                            For Each arquivo1 In arquivos2
                                Try
                                    File.Delete(arquivo1)
                                Catch ex As Exception
                                    ' Apenas ignorar qualquer erro com a exclusão 
                                End Try
                            Next

                            Dim arquivos1 = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-eve.xml")
                            For Each arquivo As String In arquivos1
                                Try
                                    File.Delete(arquivo)
                                Catch ex As Exception
                                    ' Apenas ignorar qualquer erro com a exclusão 
                                End Try
                            Next

                            Dim arquivos = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-procEventoNFe.xml")
                            For Each arquivo2 In arquivos
                                Try
                                    ' File.Move throws when the target name already exists; the
                                    ' error is ignored and the file stays in PastaXmlRetorno.
                                    Dim nomenota As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarArquivodeumCaminho_FILE(arquivo2)
                                    File.Move(arquivo2, dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & mesAno & "\" & nomenota)
                                Catch ex As Exception
                                    ' Apenas ignorar qualquer erro com a movimentação 
                                End Try
                            Next

                            resultadoManifestarNotaZeus = True

                            ' Return leaves the function from inside both Try blocks, so the final
                            ' Return is not reached on this path.
                            Return True
                        End If

                    End If
                End If

            Catch ex As Exception
                Try
                    ' An exception whose inner exception reports a cast from the consultation
                    ' procEventoNFe type to the distribution procEventoNFe type counts as a
                    ' registered event, and the method returns True. The text must match the
                    ' library's Portuguese message exactly. With a different inner text nothing is
                    ' thrown and the method returns False silently; with no inner exception,
                    ' reading it throws and the Catch below passes the message on.
                    If ex.InnerException.ToString.Contains("Não é possível converter um objeto do tipo 'NFe.Classes.Servicos.Consulta.procEventoNFe' no tipo 'NFe.Classes.Servicos.DistribuicaoDFe.Schemas.procEventoNFe'.") Then
                        resultadoManifestarNotaZeus = True
                        Return True
                    End If

                Catch exx As Exception
                    Throw New Exception(ex.Message)
                End Try

            End Try

        Catch ex As Exception
            ' With mostrarErro False the dialog is suppressed, and the only trace left is
            ' erroRetorno, which may hold the last "cStat-xMotivo".
            If mostrarErro Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro! ", ex.Message & vbCrLf & erroRetorno, 2)
                frmModalGlobal.ShowDialog()
            End If
        End Try
        Return resultadoManifestarNotaZeus
    End Function
    ''' <summary>
    ''' Pages through the documents addressed to the company using the file exchange and appends one
    ''' row per note summary to dtGridNF, which it returns. The first pass writes a distNSU request
    ''' from nsuInicio, and later passes use the last ultNSU plus one. Each pass waits for
    ''' validation and the response, then reads the docZip entries and the matching extracted files
    ''' in PastaXmlRetorno\Dfe\. Paging stops once the next NSU exceeds maxNSU.
    ''' </summary>
    Public Function NotasDestinadas(nsuInicio As Integer, Optional ultimos3Meses As Boolean = False, Optional ApenasPassivaDeDownload As Boolean = False, Optional mostrarErro As Boolean = True) As DataTable
        ' Starts as an empty table with no columns. It becomes dtGridNF only where a 138 pass
        ' finishes its docZip loop, so a failure before that returns this empty table.
        NotasDestinadas = New DataTable
        ' Limpa propriedades
        cStat = ""
        xMotivo = ""
        nProt = ""
        NinNSU = ""
        oXMLstringObtido = ""
        oXMLpathObtido = ""

        ' numero is the running NSU: it takes ultNSU from each response and then grows by one to
        ' form the next request. It is also shown in the error dialog title.
        Dim numero As Integer = 0

        Try

            Me.ArquivoVersaoP = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe

            Dim versoes1 As New Versoes()
            Dim versoesx As Versoes

            Dim nomeArquivo As String
            Dim arquivoEnviar As String

            Dim arquivoRetornoErro As String
            Dim arquivoRetornoErroNuvem As String
            Dim arquivoRetNuvem As String
            Dim arquivoRetorno As String
            Dim arquivoValidado As String
            Dim arquivoEnviado As String
            Dim arquivoRetProprioCancEvento As String
            Dim PastaDistribNotas As String
            Dim PastaDownload As String


            versoesx = Me.CarregarDeArquivoXml(versoes1, Me.ArquivoVersaoP)

            Dim mesAno As String
            mesAno = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
            mesAno = (Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Month(CDate(mesAno)).ToString, 2) &
                          Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Year(CDate(mesAno)).ToString, 4))

            'criando o nome do arquivo
            nomeArquivo = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(nsuInicio.ToString, 15) & "-con-dist-dfe.xml"
            ' nomeArquivo is built once from nsuInicio and reused by every pass of the loop, so
            ' each pass writes, polls for and deletes the same request and response files.
            arquivoEnviar = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\" & nomeArquivo
            arquivoRetornoErro = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-con-dist-dfe.err")
            arquivoRetorno = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-dist-dfe.xml")
            arquivoRetNuvem = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-ret-con-dist-dfe.xml")
            arquivoRetornoErroNuvem = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlErro").ToString & "\" & nomeArquivo
            ' Holds the same -con-dist-dfe-ret.xml validation result that ObtermaxNSU calls
            ' PathXmlErroNuvem.
            arquivoRetProprioCancEvento = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-con-dist-dfe-ret.xml")
            arquivoValidado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\Validado\" & nomeArquivo.ToString
            arquivoEnviado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString & "\" & nomeArquivo
            ' Folder where the extracted documents of a response are expected, one file per NSU;
            ' PastaDownload receives the full -procNFe.xml files that are kept.
            PastaDistribNotas = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\Dfe\"
            PastaDownload = dt_uninfeEmpresaSelecionada.Rows(0)("PastaDownloadNFeDest").ToString

            If Not Directory.Exists(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoValidado.ToString)) Then
                Directory.CreateDirectory(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoValidado.ToString))
            End If

            If Not Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & mesAno) Then
                Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & mesAno)
            End If


            If File.Exists(arquivoRetProprioCancEvento) Then
                File.Delete(arquivoRetProprioCancEvento)
            End If

            If File.Exists(arquivoEnviar) Then
                File.Delete(arquivoEnviar)
            End If

            If File.Exists(arquivoRetornoErro) Then
                File.Delete(arquivoRetornoErro)
            End If

            If File.Exists(arquivoRetorno) Then
                File.Delete(arquivoRetorno)
            End If

            If File.Exists(arquivoRetNuvem) Then
                File.Delete(arquivoRetNuvem)
            End If

            If File.Exists(arquivoRetornoErroNuvem) Then
                File.Delete(arquivoRetornoErroNuvem)
            End If

            If File.Exists(arquivoValidado) Then
                File.Delete(arquivoValidado)
            End If

            If File.Exists(arquivoEnviado) Then
                File.Delete(arquivoEnviado)
            End If


            ' Old *-nfe.xml summaries in the Dfe folder are cleared before the first request, so
            ' leftovers are not matched by the per-NSU lookups below. GetFiles throws when the Dfe
            ' folder does not exist, which ends the call in the dialog; NotasDestinadasZeus
            ' creates that folder first.
            Dim arquivos1 = Directory.GetFiles(PastaDistribNotas.ToString, "*-nfe.xml")
            For Each arquivo As String In arquivos1
                Try
                    File.Delete(arquivo)
                Catch ex As Exception
                    ' Apenas ignorar qualquer erro com a exclusão 
                End Try
            Next


            ' False on the first pass, so the request uses nsuInicio; set to True once a pass
            ' completes its bookkeeping, so later requests use numero.
            Dim saida As Boolean = False


            ' Each pass is one request and response round. The loop ends through Exit Do when the
            ' NSU passes maxNSU or a response cannot be processed. It ends through GoTo when the
            ' validation result never appears or a consumption rejection is detected.
            Do

                Try
                    Dim tpAMB As DFe.Classes.Flags.TipoAmbiente
                    If CInt(dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString) = 1 Then
                        tpAMB = DFe.Classes.Flags.TipoAmbiente.Producao
                    Else
                        tpAMB = DFe.Classes.Flags.TipoAmbiente.Homologacao
                    End If

                    ' Na primeira passada usa o NSU inicial, depois o último NSU retornado
                    Dim distribuicaoNotas = New NFe.Classes.Servicos.DistribuicaoDFe.distDFeInt() With
                            {
                                .versao = versoesx.VersaoP6,
                                .tpAmb = tpAMB,
                                .cUFAutor = DadosEmpresaLogada.cUF,
                                .distNSU = New NFe.Classes.Servicos.DistribuicaoDFe.distNSU() With
                                    {
                                        .ultNSU = IIf(saida = False, nsuInicio.ToString.PadLeft(15, "0"), numero.ToString.PadLeft(15, "0"))
                                    }
                            }

                    ' The ultNSU set above is padded to 15 digits with PadLeft, so a numero of 51
                    ' goes out as 000000000000051.
                    distribuicaoNotas.CNPJ = DadosEmpresaLogada.CGC
                    Dim eventoString = DistribuicaoDFe.ExtdistDFeInt.ObterXmlString(distribuicaoNotas)
                    ' Grava o arquivo para envio
                    GravarArquivoParaEnvio(nomeArquivo, eventoString, True, dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString)
                Catch ex As Exception
                    ' Serialization errors are rethrown as a plain message. GravarArquivoParaEnvio
                    ' shows its own write errors instead of throwing, so those never arrive here.
                    Throw New Exception(ex.Message)
                End Try


                ' Aguarda retorno
                Dim isRetornoOk As String = ""

                ' Same one-second polling as in ObtermaxNSU, except that the validation result
                ' file is not one of the early-exit conditions. A pass whose only new file is that
                ' result therefore waits the full time, unless the validated copy appears first.
                For i As Integer = 0 To 39
                    System.Threading.Thread.Sleep(1000)
                    Application.DoEvents()

                    If i >= 40 Then
                        Exit For
                    End If

                    If File.Exists(arquivoRetornoErro) Then
                        isRetornoOk = arquivoRetornoErro
                        Exit For
                    End If

                    If File.Exists(arquivoValidado) Then
                        Exit For
                    End If

                    If File.Exists(arquivoRetorno) Then
                        Exit For
                    End If

                    If File.Exists(arquivoRetNuvem) Then
                        Exit For
                    End If
                Next

                ' An error file aborts the whole listing: its text becomes erroRetorno, and the
                ' throw skips the cleanup labels at the end of the method.
                If File.Exists(arquivoRetornoErro) Then
                    Dim MyFileREader As New System.IO.StreamReader(arquivoRetornoErro)
                    Dim retErroNuvem As String = MyFileREader.ReadToEnd()
                    MyFileREader.Close()
                    MyFileREader.Dispose()
                    MyFileREader = Nothing
                    File.Delete(arquivoRetornoErro)
                    erroRetorno = retErroNuvem
                    Throw New Exception(erroRetorno)
                End If


                ' The validation result is read and deleted at once, together with any old send
                ' copy, before its cStat decides whether this pass continues.
                If File.Exists(arquivoRetProprioCancEvento) Then
                    cStat = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivoRetProprioCancEvento)
                    xMotivo = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arquivoRetProprioCancEvento)
                    File.Delete(arquivoRetProprioCancEvento)
                    File.Delete(arquivoEnviado)

                    If cStat = "1" Then

                        ' The validated copy is moved into PastaXmlEnvio before the second wait.
                        ' File.Move throws if the validated copy is missing, which ends the call
                        ' in the dialog.
                        File.Move(arquivoValidado, arquivoEnviado)


                        ' Second wait, for either response name only, of up to about 40 seconds.
                        For i As Integer = 0 To 39
                            System.Threading.Thread.Sleep(1000)
                            Application.DoEvents()

                            If i >= 40 Then
                                Exit For
                            End If

                            If File.Exists(arquivoRetNuvem) Then
                                arquivoRetorno = arquivoRetNuvem
                                Exit For
                            End If

                            If File.Exists(arquivoRetorno) Then
                                Exit For
                            End If

                        Next

                        Dim arquivoDistribuicaoNotas As New NFe.Classes.Servicos.DistribuicaoDFe.retDistDFeInt

                        ' ultNSU is a string assigned to an Integer. If CarregarDeRetXL returned
                        ' Nothing, reading it throws a NullReferenceException, and that is how a
                        ' failed read reaches the Catch below.
                        Try
                            ' Carrega Notas
                            arquivoDistribuicaoNotas = CarregarDeRetXL(arquivoDistribuicaoNotas, arquivoRetorno)
                            'carregar o numero para o decorrer do processo
                            numero = arquivoDistribuicaoNotas.ultNSU

                        Catch ex As Exception
                            'leitura da distribuição com consumo indevido
                            If erroConsumoIndevido.ToString.Contains("Rejeicao: Consumo Indevido") Then
                                ' A consumption rejection stops the paging: the response is
                                ' deleted and control jumps past the loop to salvarDfeRetornado.
                                ' Any other read failure falls through with
                                ' arquivoDistribuicaoNotas as Nothing and ends in the next Try's
                                ' handler.
                                File.Delete(arquivoRetorno)
                                GoTo salvarDfeRetornado
                            End If
                        End Try

                        Try
                            If Not arquivoDistribuicaoNotas Is Nothing Then
                                cStat = arquivoDistribuicaoNotas.cStat
                                erroRetorno = "" & arquivoDistribuicaoNotas.cStat & vbCrLf & arquivoDistribuicaoNotas.xMotivo
                                xMotivo = arquivoDistribuicaoNotas.xMotivo
                            End If


                            ' Only status 138 reads documents; any other status skips straight to
                            ' the NSU bookkeeping below.
                            If CInt(cStat) = 138 Then ' Sucesso na consulta Documentos Localizados os arquivos estão vindo compactados
                                Dim dsNotasDestinadas As New DataSet
                                ' The response is loaded into a DataSet to walk its docZip table,
                                ' where each row's NSU names the extracted file to look for. A
                                ' response without a docZip table throws at Tables("docZip").Rows.
                                dsNotasDestinadas.ReadXml(arquivoRetorno)
                                Dim ArquivoRetornoNomeCompleto As String = ""
                                Dim nsuReplace As String = ""
                                Try
                                    For Each linha As DataRow In dsNotasDestinadas.Tables("docZip").Rows
                                        nsuReplace = linha("NSU").ToString
                                        ' The expected name combines the padded nsuInicio, not the
                                        ' current numero, with the row's NSU and -nfe.xml. An
                                        ' event summary is looked for under the same name ending
                                        ' in -eve.xml.
                                        Dim nomeArquivoRtorno As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(nsuInicio.ToString, 15) & "-" & nsuReplace & "-nfe.xml"
                                        ArquivoRetornoNomeCompleto = PastaDistribNotas & nomeArquivoRtorno

                                        ' A row whose file exists in neither form is skipped
                                        ' silently; the -nfe.xml form wins when both exist.
                                        If File.Exists(ArquivoRetornoNomeCompleto) Or File.Exists(ArquivoRetornoNomeCompleto.Replace("-nfe.xml", "-eve.xml")) Then

                                            If File.Exists(ArquivoRetornoNomeCompleto) Then
                                                ArquivoRetornoNomeCompleto = ArquivoRetornoNomeCompleto
                                            Else
                                                ArquivoRetornoNomeCompleto = ArquivoRetornoNomeCompleto.Replace("-nfe.xml", "-eve.xml")
                                            End If

                                            Dim arquivo As New NFe.Classes.Servicos.DistribuicaoDFe.Schemas.resNFe

                                            Dim resNotas As NFe.Classes.Servicos.DistribuicaoDFe.Schemas.resNFe
                                            ' resNFe is tried first. A Nothing result means the
                                            ' file is not a note summary, and the Else branch
                                            ' below reads it as an event summary instead.
                                            resNotas = CarregarDeReResNfetXL(arquivo, ArquivoRetornoNomeCompleto)

                                            If Not resNotas Is Nothing Then
                                                Dim dias = 0
                                                If ultimos3Meses Then
                                                    Dim dataEmi As Date = FormatDateTime(resNotas.dhEmi, DateFormat.ShortDate)
                                                    ' DateDiff with "d" counts days from now to the
                                                    ' emission date, so a past emission gives a negative
                                                    ' number: a note emitted 10 days ago yields -10 and
                                                    ' is kept, and only a value above 90 skips. A skip
                                                    ' jumps to saidaRestante, which lies outside the
                                                    ' docZip loop, so the remaining rows of this
                                                    ' response are not processed either.
                                                    dias = DateDiff("d", DateTime.Now, dataEmi)
                                                    If dias > 90 Then
                                                        GoTo saidaRestante
                                                    End If
                                                End If


                                                ' The same test with a 30-day limit; when both flags
                                                ' are set, this one is the stricter.
                                                If ApenasPassivaDeDownload Then
                                                    Dim dataEmi As Date = FormatDateTime(resNotas.dhEmi, DateFormat.ShortDate)
                                                    dias = DateDiff("d", DateTime.Now, dataEmi)

                                                    If dias > 30 Then
                                                        GoTo saidaRestante
                                                    End If


                                                End If


                                                ' NewRow follows dtGridNF's columns, so every column
                                                ' name assigned below must exist there, or the
                                                ' assignment throws.
                                                Dim row As DataRow = dtGridNF.NewRow()

                                                Dim XmlString As String = ""

                                                Dim XmlPath As String = ""

                                                'boleanos

                                                Dim bCiencia As Boolean = False
                                                Dim bDesconheco As Boolean = False
                                                Dim bNaoRealiso As Boolean = False
                                                Dim bConfirmo As Boolean = False

                                                ' Every file in the Dfe folder whose name ends with
                                                ' the access key is examined. Those whose name
                                                ' contains -procEventoNFe supply manifestation flags
                                                ' and are deleted once their event has been read.
                                                For Each f As String In System.IO.Directory.GetFiles(PastaDistribNotas.ToString, "*" & resNotas.chNFe)
                                                    Try
                                                        If f.ToString.Contains("-procEventoNFe") Then

                                                            Dim arquivo2 As New NFe.Classes.Servicos.DistribuicaoDFe.Schemas.procEventoNFe

                                                            Dim tpEvento As NFe.Classes.Servicos.DistribuicaoDFe.Schemas.procEventoNFe
                                                            tpEvento = CarregarDeprocEventoNFeXML(arquivo2, ArquivoRetornoNomeCompleto)

                                                            If Not tpEvento Is Nothing Then

                                                                'tp evento 210200 Confirmação da Operação
                                                                'tp evento 210210 Ciência da Operação
                                                                'tp evento 210220 Desconhecimento da Operação
                                                                'tp evento 210240 Operação não Realizada
                                                                If Not tpEvento.evento Is Nothing Then
                                                                    If Not tpEvento.retEvento Is Nothing Then
                                                                        ' Each manifestation code sets its own flag, while
                                                                        ' 110111 sets cSitNFe to "3" on the summary, and
                                                                        ' that value is copied into the row below.
                                                                        Dim tipoevento As String = tpEvento.retEvento.infEvento.tpEvento
                                                                        Select Case tipoevento.Trim


                                                                            Case "210200" ' Confirmado
                                                                                bConfirmo = True

                                                                            Case "210210" ' Ciencia
                                                                                bCiencia = True

                                                                            Case "210220" ' Desconhecimento
                                                                                bDesconheco = True

                                                                            Case "210240" ' Operação não realizada
                                                                                bNaoRealiso = True

                                                                            Case "110111" 'cancelamento
                                                                                resNotas.cSitNFe = "3"

                                                                        End Select


                                                                    End If
                                                                End If
                                                                'apagar o arquivo
                                                                File.Delete(f)

                                                            End If

                                                        End If

                                                    Catch ex As Exception
                                                        ' A failure while reading an event file leaves the
                                                        ' docZip loop through the rethrow chain and reaches
                                                        ' the handler that ends the paging loop.
                                                        Throw New Exception(ex.Message)
                                                    End Try

                                                Next


                                                ' NSU_USADO takes the docZip NSU of this row, and
                                                ' the four flags come from the event files just
                                                ' read.
                                                row("NSU_USADO") = nsuReplace
                                                row("ciencia") = bCiencia
                                                row("confirma_operacao") = bConfirmo
                                                row("desconhecimento") = bDesconheco
                                                row("operacao_nao_realisada") = bNaoRealiso

                                                ' notas transmitidas por mim.

                                                Dim cnpjEmissor As String = resNotas.chNFe.Substring(6, 14)

                                                ' The emitter CNPJ is characters 7 to 20 of the
                                                ' access key (Substring(6, 14) is zero-based). It
                                                ' must equal CGC exactly, so CGC has to be stored as
                                                ' 14 bare digits for minhasnotas to be True.
                                                If cnpjEmissor.Trim = DadosEmpresaLogada.CGC Then
                                                    row("minhasnotas") = True
                                                Else
                                                    row("minhasnotas") = False
                                                End If

                                                row("nuvem") = False

                                                ' When the full -procNFe.xml for the key was
                                                ' extracted into the Dfe folder, the note counts as
                                                ' downloaded and acknowledged. It is moved to
                                                ' PastaDownload, or deleted if PastaDownload already
                                                ' holds a copy, and in both cases XmlPath points at
                                                ' the PastaDownload path.
                                                If System.IO.File.Exists(PastaDistribNotas & resNotas.chNFe & "-procNFe.xml") Then

                                                    row("download") = True
                                                    row("ciencia") = True
                                                    XmlString = ""

                                                    XmlPath = PastaDownload & "\" & resNotas.chNFe & "-procNFe.xml"

                                                    If Not File.Exists(XmlPath) Then
                                                        File.Move(PastaDistribNotas & resNotas.chNFe & "-procNFe.xml", XmlPath)
                                                    Else
                                                        File.Delete(PastaDistribNotas & resNotas.chNFe & "-procNFe.xml")
                                                    End If


                                                Else
                                                    row("download") = False
                                                End If

                                                row("TipoDocumento") = "E"
                                                row("XmlString") = XmlString
                                                row("XmlPath") = XmlPath
                                                ' nNF, serie and ModeloDocumento are cut from the
                                                ' 44-digit access key with one-based Mid: characters
                                                ' 26 to 34, 23 to 25 and 21 to 22.
                                                row("nNF") = Mid(resNotas.chNFe, 26, 9)
                                                row("serie") = Mid(resNotas.chNFe, 23, 3)
                                                row("ModeloDocumento") = Mid(resNotas.chNFe, 21, 2)
                                                row("DMov") = FormatDateTime(resNotas.dhEmi, DateFormat.ShortDate)
                                                row("CNPJ") = resNotas.CNPJ
                                                row("IE") = resNotas.IE
                                                row("EMITENTE") = resNotas.xNome
                                                row("Valor") = FormatNumber(Convert.ToDouble(resNotas.vNF.ToString.Replace(".", ",")), 2)
                                                row("chave_acesso") = resNotas.chNFe
                                                row("cSitNFe") = resNotas.cSitNFe

                                                dtGridNF.Rows.Add(row)
                                            Else
                                                ' Event summary branch. When the full -procNFe.xml
                                                ' for the event's key is in the Dfe folder, it is
                                                ' moved to PastaDownload (or deleted if a copy is
                                                ' already there), and a row is filled from the event
                                                ' and from that full XML. Failures here are
                                                ' swallowed by the empty Catch.
                                                Dim resEventos As New NFe.Classes.Servicos.DistribuicaoDFe.Schemas.resEvento
                                                Try
                                                    Dim xmlNode = FuncoesXml.ObterNodeDeArquivoXml(GetType(NFe.Classes.Servicos.DistribuicaoDFe.Schemas.resEvento).Name, ArquivoRetornoNomeCompleto)
                                                    resEventos = FuncoesXml.XmlStringParaClasse(Of NFe.Classes.Servicos.DistribuicaoDFe.Schemas.resEvento)(xmlNode)

                                                    If File.Exists(PastaDistribNotas & resEventos.chNFe & "-procNFe.xml") Then

                                                        Dim row As DataRow = dtGridNF.NewRow()

                                                        Dim XmlString As String = ""

                                                        Dim XmlPath As String = ""

                                                        row("NSU_USADO") = nsuReplace
                                                        row("ciencia") = True
                                                        row("confirma_operacao") = False
                                                        row("desconhecimento") = False
                                                        row("operacao_nao_realisada") = False

                                                        ' Same emitter comparison as for note summaries,
                                                        ' applied to the event's key.
                                                        Dim cnpjEmissor As String = resEventos.chNFe.Substring(6, 14)

                                                        If cnpjEmissor.Trim = DadosEmpresaLogada.CGC Then
                                                            row("minhasnotas") = True
                                                        Else
                                                            row("minhasnotas") = False
                                                        End If

                                                        row("nuvem") = False
                                                        row("download") = True

                                                        XmlString = ""

                                                        XmlPath = PastaDownload & "\" & resEventos.chNFe & "-procNFe.xml"

                                                        If Not File.Exists(XmlPath) Then
                                                            File.Move(PastaDistribNotas & resEventos.chNFe & "-procNFe.xml", XmlPath)
                                                        Else
                                                            File.Delete(PastaDistribNotas & resEventos.chNFe & "-procNFe.xml")
                                                        End If

                                                        row("TipoDocumento") = "E"
                                                        row("XmlString") = XmlString
                                                        row("XmlPath") = XmlPath
                                                        row("nNF") = Mid(resEventos.chNFe, 26, 9)
                                                        row("serie") = Mid(resEventos.chNFe, 23, 3)
                                                        row("ModeloDocumento") = Mid(resEventos.chNFe, 21, 2)
                                                        ' In this branch DMov takes the event date
                                                        ' (dhEvento).
                                                        row("DMov") = FormatDateTime(resEventos.dhEvento, DateFormat.ShortDate)
                                                        row("CNPJ") = resEventos.CNPJ

                                                        ' The full XML at XmlPath is read twice: once as NFe
                                                        ' for the emitter and total, then as protNFe for the
                                                        ' authorization status.
                                                        Dim arquivoXmlNotaComplemmentar As String = FuncoesXml.ObterNodeDeArquivoXml(GetType(NFe.Classes.NFe).Name, XmlPath)
                                                        Dim resNfeXLMnotacomplemmentar As New NFe.Classes.NFe

                                                        resNfeXLMnotacomplemmentar = FuncoesXml.XmlStringParaClasse(Of NFe.Classes.NFe)(arquivoXmlNotaComplemmentar)

                                                        If Not resNfeXLMnotacomplemmentar Is Nothing Then
                                                            row("IE") = resNfeXLMnotacomplemmentar.infNFe.emit.IE
                                                            row("EMITENTE") = resNfeXLMnotacomplemmentar.infNFe.emit.xNome
                                                            row("Valor") = FormatNumber(Convert.ToDouble(resNfeXLMnotacomplemmentar.infNFe.total.ICMSTot.vNF.ToString.Replace(".", ",")), 2)
                                                            row("chave_acesso") = resEventos.chNFe

                                                            arquivoXmlNotaComplemmentar = FuncoesXml.ObterNodeDeArquivoXml(GetType(NFe.Classes.Servicos.DistribuicaoDFe.Schemas.protNFe).Name, XmlPath)
                                                            Dim resNfeXLMStatusNota As New NFe.Classes.Servicos.DistribuicaoDFe.Schemas.protNFe
                                                            resNfeXLMStatusNota = FuncoesXml.XmlStringParaClasse(Of NFe.Classes.Servicos.DistribuicaoDFe.Schemas.protNFe)(arquivoXmlNotaComplemmentar)
                                                            ' An infProt.cStat of 100 maps to cSitNFe 1, and any
                                                            ' other value maps to 3.
                                                            If resNfeXLMStatusNota.infProt.cStat = 100 Then
                                                                row("cSitNFe") = 1
                                                            Else
                                                                row("cSitNFe") = 3
                                                            End If

                                                            resNfeXLMStatusNota = Nothing
                                                        End If

                                                        resNfeXLMnotacomplemmentar = Nothing

                                                        System.GC.Collect()

                                                    End If


                                                Catch ex As Exception

                                                End Try

                                            End If

                                            ' The extracted summary file is deleted after either
                                            ' branch, so a later pass cannot pick it up again.
                                            File.Delete(ArquivoRetornoNomeCompleto)

                                        End If

                                    Next
                                    ' Assigned after the docZip loop completes. A jump to
                                    ' saidaRestante skips this line, leaving the value from an
                                    ' earlier pass or the empty table set at the start.
                                    NotasDestinadas = dtGridNF
                                Catch ex As Exception
                                    Throw New Exception(ex.Message)
                                End Try

' Target of the date filters; control continues with the NSU bookkeeping for this response.
saidaRestante:
                            End If

                            ' Both response names are deleted so the next pass's polling does not
                            ' see this response.
                            File.Delete(arquivoRetNuvem)
                            File.Delete(arquivoRetorno)

                            NinNSU = arquivoDistribuicaoNotas.maxNSU

                            ' numero already holds this response's ultNSU, so adding one gives the
                            ' next ultNSU to request. With ultNSU 50 and maxNSU 80, the next
                            ' request asks from 51; with ultNSU 80, the value 81 exceeds 80 and
                            ' the loop stops. CInt throws on a blank maxNSU, and the Catch below
                            ' turns that into the end of the loop.
                            numero = numero + 1
                            If numero > CInt(NinNSU) Then
                                Exit Do
                            Else
                                saida = True
                            End If

                        Catch ex As Exception
                            ' Errors raised while processing a response land here, including those
                            ' rethrown from the docZip loop. The error text is replaced by the
                            ' response's own status and motive, the loop ends, and the method runs
                            ' the cleanup without a dialog. With a Nothing response these lines
                            ' throw again, and the outer handler shows that error.
                            erroRetorno = "" & arquivoDistribuicaoNotas.cStat & vbCrLf & arquivoDistribuicaoNotas.xMotivo
                            xMotivo = arquivoDistribuicaoNotas.xMotivo
                            Exit Do
                        End Try

                    Else
                        ' A failed validation removes the validated copy and throws, which skips
                        ' the cleanup labels and ends in the dialog.
                        File.Delete(arquivoValidado)
                        erroRetorno = "" & cStat & vbCrLf & xMotivo
                        Throw New Exception(erroRetorno)

                    End If

                Else
                    ' When no validation result appeared within the wait, control leaves the loop
                    ' directly for the event-file cleanup, skipping the deletions at
                    ' salvarDfeRetornado.
                    GoTo limparArquivosDfe
                End If

            Loop

' Reached after the loop ends by Exit Do or by the consumption-rejection jump.
salvarDfeRetornado:
            ' Executar deleção do retorno
            File.Delete(arquivoRetorno)
            File.Delete(arquivoValidado)

limparArquivosDfe:
            ' Leftover -eve.xml and -procEventoNFe.xml files in the Dfe folder are removed. Unlike
            ' the earlier cleanups, a deletion failure here is rethrown and ends in the dialog.
            Dim arquivos2 = Directory.GetFiles(PastaDistribNotas.ToString, "*-eve.xml")
            For Each arquivo1 In arquivos2
                Try
                    File.Delete(arquivo1)
                Catch ex As Exception
                    Throw New Exception(ex.Message)
                End Try
            Next


            Dim arquivos3 = Directory.GetFiles(PastaDistribNotas.ToString, "*-procEventoNFe.xml")
            For Each arquivo3 In arquivos3
                Try
                    File.Delete(arquivo3)
                Catch ex As Exception
                    Throw New Exception(ex.Message)
                End Try
            Next


            ' Checked only after paging ends: a rejected request file in PastaXmlErro becomes an
            ' error even when rows were already appended to dtGridNF.
            If File.Exists(arquivoRetornoErroNuvem) Then


                Dim MyFileCodeStatus As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivoRetornoErroNuvem)
                Dim MyFileCodeMotivo As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arquivoRetornoErroNuvem)
                File.Delete(arquivoRetornoErroNuvem)

                erroRetorno = "" & MyFileCodeStatus & vbCrLf & MyFileCodeMotivo
                Throw New Exception(erroRetorno)
            End If

        Catch ex As Exception
            If mostrarErro Then
                ' The dialog title includes numero, showing the NSU at which paging stopped.
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro! " & numero.ToString, ex.Message & vbCrLf & erroRetorno, 2)
                frmModalGlobal.ShowDialog()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Lists documents addressed to the company with one service call from nsuInicio, instead of
    ''' the file exchange and paging loop of NotasDestinadas. On status 138 it waits five seconds,
    ''' then reads every *.xml directly in PastaXmlRetorno, turns each resNFe file into a dtGridNF
    ''' row and deletes every file it reads. It returns dtGridNF and puts maxNSU into NinNSU.
    ''' </summary>
    Public Function NotasDestinadasZeus(nsuInicio As Integer, Optional ultimos3Meses As Boolean = False, Optional ApenasPassivaDeDownload As Boolean = False, Optional mostrarErro As Boolean = True) As DataTable
        NotasDestinadasZeus = New DataTable
        ' Limpa propriedades
        cStat = ""
        xMotivo = ""
        nProt = ""
        NinNSU = ""
        oXMLstringObtido = ""
        oXMLpathObtido = ""

        Dim numero As Integer = 0

        Try

            Me.ArquivoVersaoP = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe

            Dim versoes1 As New Versoes()
            Dim versoesx As Versoes

            Dim nomeArquivo As String
            Dim arquivoEnviar As String

            Dim arquivoRetornoErro As String
            Dim arquivoRetornoErroNuvem As String
            Dim arquivoRetNuvem As String
            Dim arquivoRetorno As String
            Dim arquivoValidado As String
            Dim arquivoEnviado As String
            Dim arquivoRetProprioCancEvento As String
            Dim PastaDistribNotas As String
            Dim PastaDownload As String


            versoesx = Me.CarregarDeArquivoXml(versoes1, Me.ArquivoVersaoP)

            Dim mesAno As String
            mesAno = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
            mesAno = (Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Month(CDate(mesAno)).ToString, 2) &
                          Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Year(CDate(mesAno)).ToString, 4))

            'criando o nome do arquivo
            nomeArquivo = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(nsuInicio.ToString, 15) & "-con-dist-dfe.xml"
            arquivoEnviar = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\" & nomeArquivo
            arquivoRetornoErro = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-con-dist-dfe.err")
            arquivoRetorno = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-dist-dfe.xml")
            arquivoRetNuvem = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-ret-con-dist-dfe.xml")
            arquivoRetornoErroNuvem = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlErro").ToString & "\" & nomeArquivo
            arquivoRetProprioCancEvento = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-con-dist-dfe-ret.xml")
            arquivoValidado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\Validado\" & nomeArquivo.ToString
            arquivoEnviado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString & "\" & nomeArquivo
            PastaDistribNotas = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\Dfe\"
            PastaDownload = dt_uninfeEmpresaSelecionada.Rows(0)("PastaDownloadNFeDest").ToString

            If Not Directory.Exists(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoValidado.ToString)) Then
                Directory.CreateDirectory(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoValidado.ToString))
            End If

            ' The Dfe folder is created here because the *-nfe.xml cleanup below calls GetFiles on
            ' it, and GetFiles throws for a missing folder.
            If Not Directory.Exists(PastaDistribNotas) Then
                Directory.CreateDirectory(PastaDistribNotas)
            End If

            If Not Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & mesAno) Then
                Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & mesAno)
            End If

            If File.Exists(arquivoRetProprioCancEvento) Then
                File.Delete(arquivoRetProprioCancEvento)
            End If

            If File.Exists(arquivoEnviar) Then
                File.Delete(arquivoEnviar)
            End If

            If File.Exists(arquivoRetornoErro) Then
                File.Delete(arquivoRetornoErro)
            End If

            If File.Exists(arquivoRetorno) Then
                File.Delete(arquivoRetorno)
            End If

            If File.Exists(arquivoRetNuvem) Then
                File.Delete(arquivoRetNuvem)
            End If

            If File.Exists(arquivoRetornoErroNuvem) Then
                File.Delete(arquivoRetornoErroNuvem)
            End If

            If File.Exists(arquivoValidado) Then
                File.Delete(arquivoValidado)
            End If

            If File.Exists(arquivoEnviado) Then
                File.Delete(arquivoEnviado)
            End If


            Dim arquivos1 = Directory.GetFiles(PastaDistribNotas.ToString, "*-nfe.xml")
            For Each arquivo As String In arquivos1
                Try
                    File.Delete(arquivo)
                Catch ex As Exception
                    ' Apenas ignorar qualquer erro com a exclusão 
                End Try
            Next


            Dim saida As Boolean = False


            ' Same settings as in ObtermaxNSUZeus; the PastaXmlRetorno passed here is the folder
            ' whose *.xml files are read after a 138 response.
            Dim config As New ConfiguracaoApp
            config = ConfiguraZeusNF.ConfigurarZeusNF("DistribuicaoNFe", (Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper()) & "\SchemasNFe"), dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, True, dt_uninfeEmpresaSelecionada, DadosEmpresaLogada, 600000, DFe.Classes.Flags.ModeloDocumento.NFe, "4.00")
            Dim configuracao = config.CfgServico

            Using servicoNFe = New NFe.Servicos.ServicosNFe(configuracao)
                ' A single call, with nsuInicio as the third argument and "0" as the fourth.
                ' Unlike in ObtermaxNSUZeus, this call sits outside the inner Try, so its
                ' exceptions go straight to the outer handler with whatever erroRetorno held
                ' before.
                Dim retorno = servicoNFe.NfeDistDFeInteresse(DadosEmpresaLogada.UF, DadosEmpresaLogada.CGC, nsuInicio.ToString, "0")

                cStat = retorno.Retorno.cStat.ToString.Trim
                xMotivo = retorno.Retorno.xMotivo.ToString.Trim
                erroRetorno = cStat & "-" & xMotivo

                Try

                    If cStat = "138" Then
                        ' The files in the return folder are read only after this five-second
                        ' pause and the DoEvents calls.
                        Threading.Thread.Sleep(5000)
                        Application.DoEvents()
                        Application.DoEvents()
                        Application.DoEvents()


                        ' A Nothing batch skips the file scan; the method still returns dtGridNF
                        ' and sets NinNSU.
                        If retorno.Retorno.loteDistDFeInt IsNot Nothing Then

                            ' Replace("Dfe", "") turns the Dfe path back into the return folder
                            ' itself, so C:\Ret\Dfe\ becomes C:\Ret\\, which Windows accepts; it
                            ' also removes "Dfe" from anywhere else in the path. Every *.xml file
                            ' found there is read and deleted, whatever produced it.
                            For Each f As String In System.IO.Directory.GetFiles(PastaDistribNotas.ToString.Replace("Dfe", ""), "*.xml")
                                Try
                                    Application.DoEvents()
                                    Application.DoEvents()
                                    Application.DoEvents()

                                    Dim ds As New DataSet
                                    ' ReadXml infers tables from the document, and the name of the
                                    ' first inferred table selects the handling below.
                                    ds.ReadXml(f)

                                    Dim ciencia As Boolean = False
                                    Dim confirma_operacao As Boolean = False
                                    Dim desconhecimento As Boolean = False
                                    Dim operacao_nao_realisada As Boolean = False

                                    Dim txtrazao As String = ""
                                    Dim arquivoDownload As String = ""

                                    Dim schema As String
                                    schema = ds.Tables(0).TableName

                                    Select Case schema
                                        Case "resNFe" ' Nota destinada 

                                            Dim dias = 0

                                            If ultimos3Meses Then

                                                Dim dataEmi As Date = FormatDateTime(ds.Tables(0).Rows(0)("dhEmi").ToString, DateFormat.ShortDate)
                                                ' Same DateDiff filter as in NotasDestinadas, but
                                                ' here the jump to saidaRestante lands inside this
                                                ' Case, so only this file is skipped, and it is
                                                ' still deleted below.
                                                dias = DateDiff("d", DateTime.Now, dataEmi)

                                                If dias > 90 Then
                                                    GoTo saidaRestante
                                                End If
                                            End If

                                            If ApenasPassivaDeDownload Then
                                                Dim dataEmi As Date = FormatDateTime(ds.Tables(0).Rows(0)("dhEmi").ToString, DateFormat.ShortDate)
                                                dias = DateDiff("d", DateTime.Now, dataEmi)

                                                If dias > 30 Then
                                                    GoTo saidaRestante
                                                End If

                                            End If

                                            Dim row As DataRow = dtGridNF.NewRow()

                                            row = dtGridNF.NewRow()

                                            ' Every row gets the response's ultNSU rather than a
                                            ' per-document NSU.
                                            row("NSU_USADO") = retorno.Retorno.ultNSU
                                            row("ciencia") = ciencia
                                            row("confirma_operacao") = confirma_operacao
                                            row("desconhecimento") = desconhecimento
                                            row("operacao_nao_realisada") = operacao_nao_realisada


                                            ' notas transmitidas por mim.
                                            Dim cnpjEmissor As String = ds.Tables(0).Rows(0)("chNFe").ToString
                                            ' The access key is held in a variable named
                                            ' cnpjEmissor. Mid(…, 7, 14) extracts the emitter CNPJ
                                            ' part that is compared with CGC, and the whole key
                                            ' goes into chave_acesso.
                                            If Mid(cnpjEmissor, 7, 14).Trim = DadosEmpresaLogada.CGC Then
                                                row("minhasnotas") = True
                                            Else
                                                row("minhasnotas") = False
                                            End If

                                            row("nuvem") = False

                                            row("TipoDocumento") = "E"
                                            row("XmlString") = ""
                                            row("XmlPath") = arquivoDownload
                                            row("nNF") = Mid(cnpjEmissor, 26, 9)
                                            row("serie") = Mid(cnpjEmissor, 23, 3)
                                            row("ModeloDocumento") = Mid(cnpjEmissor, 21, 2)
                                            row("DMov") = FormatDateTime(ds.Tables(0).Rows(0)("dhEmi").ToString, DateFormat.ShortDate)

                                            ' When the inferred table has no CNPJ column, reading
                                            ' it throws and the Catch takes CPF instead.
                                            Try
                                                row("CNPJ") = ds.Tables(0).Rows(0)("CNPJ").ToString
                                            Catch ex As Exception
                                                row("CNPJ") = ds.Tables(0).Rows(0)("CPF").ToString
                                            End Try

                                            row("IE") = ds.Tables(0).Rows(0)("IE").ToString
                                            row("EMITENTE") = ds.Tables(0).Rows(0)("XNOME").ToString
                                            row("Valor") = FormatNumber(Convert.ToDouble(ds.Tables(0).Rows(0)("vNF").ToString.ToString.Replace(".", ",")), 2)
                                            row("chave_acesso") = cnpjEmissor
                                            row("cSitNFe") = ds.Tables(0).Rows(0)("cSitNFe").ToString


                                            ' Download and ciencia are reset here, overriding the
                                            ' earlier assignment. They become True only when the
                                            ' full -procNFe.xml already sits in PastaDownload;
                                            ' this method looks there rather than in the Dfe
                                            ' folder.
                                            row("Download") = False
                                            row("ciencia") = False

                                            If System.IO.File.Exists((PastaDownload & "\" & cnpjEmissor & "-procNFe.xml")) Then
                                                row("Download") = True
                                                row("ciencia") = True
                                                txtrazao = CarregarprocNFeXML(PastaDownload & "\" & cnpjEmissor & "-procNFe.xml")
                                                arquivoDownload = PastaDownload & "\" & cnpjEmissor & "-procNFe.xml"
                                                row("XmlPath") = arquivoDownload
                                            End If

                                            dtGridNF.Rows.Add(row)
' Label for the date filters; falling through it ends the resNFe case.
saidaRestante:

                                        ' procEventoNFe files and any other schema produce no row,
                                        ' but they are deleted below like the rest.
                                        Case "procEventoNFe"

                                    End Select

                                    ' Each file is deleted after reading, so a second call cannot
                                    ' list it again. A file that throws earlier, such as malformed
                                    ' XML, hits the empty Catch and is left for the final sweep
                                    ' below.
                                    File.Delete(f)

                                    ds.Dispose()
                                    System.GC.Collect()

                                    Application.DoEvents()
                                    Application.DoEvents()
                                    Application.DoEvents()
                                Catch ex As Exception

                                End Try

                                Application.DoEvents()
                                Application.DoEvents()
                                Application.DoEvents()


                            Next

                        End If


                    Else
                        ' Any status other than 138 throws an exception with an empty message; the
                        ' outer handler then shows erroRetorno, which already holds
                        ' "cStat-xMotivo".
                        Throw New Exception("")
                    End If

                    ' dtGridNF is returned with any rows from earlier calls still in it, and
                    ' maxNSU is kept in NinNSU for the caller's next query.
                    NotasDestinadasZeus = dtGridNF
                    NinNSU = retorno.Retorno.maxNSU

                    ' Final sweep that deletes every *.xml left in the return folder, including
                    ' files that could not be read above; deletion errors are ignored.
                    For Each f As String In System.IO.Directory.GetFiles(PastaDistribNotas.ToString.Replace("Dfe", ""), "*.xml")
                        Try
                            File.Delete(f)
                        Catch ex As Exception
                        End Try

                        Application.DoEvents()
                        Application.DoEvents()
                        Application.DoEvents()

                    Next

                Catch ex As Exception
                    ' Every error in this block becomes an empty-message exception, so the dialog
                    ' text comes from erroRetorno alone.
                    Throw New Exception("")
                End Try


            End Using

        Catch ex As Exception
            If mostrarErro Then
                ' Apart from mostrarErro, the dialog is also skipped when erroRetorno contains
                ' "NENHUM DOCUMENTO" or "INDEVIDO" in any letter case, so those outcomes return
                ' the empty table silently.
                If Not erroRetorno.Trim.ToUpper.Contains("NENHUM DOCUMENTO") AndAlso Not erroRetorno.Trim.ToUpper.Contains("INDEVIDO") Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro! " & numero.ToString, ex.Message & vbCrLf & erroRetorno, 2)
                    frmModalGlobal.ShowDialog()
                End If
            End If
        End Try

    End Function
    ''' <summary>
    ''' Downloads the full XML of one note by access key through NFe.Servicos and saves it as
    ''' &lt;key&gt;-procNFe.xml in PastaDownloadNFeDest. It first sends a ciência event with
    ''' ManifestarNotaZeus (sequence 1, no dialog) and stops if that fails. It then queries by key
    ''' and keeps only the first returned document. On success it returns True with oXMLpathObtido
    ''' set; failures in that stage return False with the reason in erroRetorno.
    ''' </summary>
    Public Function DownloadZeus(nsuInicio As Integer, txtChaveNFe As String, Optional mostrarErro As Boolean = True) As Boolean
        ' Limpa propriedades
        DownloadZeus = False
        cStat = ""
        xMotivo = ""
        nProt = ""
        NinNSU = ""
        oXMLstringObtido = ""
        oXMLpathObtido = ""
        Dim numero As Integer = 0

        Try

            Me.ArquivoVersaoP = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe

            Dim versoes1 As New Versoes()
            Dim versoesx As Versoes

            Dim nomeArquivo As String
            Dim arquivoEnviar As String

            Dim arquivoRetornoErro As String
            Dim arquivoRetornoErroNuvem As String
            Dim arquivoRetNuvem As String
            Dim arquivoRetorno As String
            Dim arquivoValidado As String
            Dim arquivoEnviado As String
            Dim arquivoRetProprioCancEvento As String
            Dim PastaDistribNotas As String
            Dim PastaDownload As String


            versoesx = Me.CarregarDeArquivoXml(versoes1, Me.ArquivoVersaoP)

            Dim mesAno As String
            mesAno = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
            mesAno = (Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Month(CDate(mesAno)).ToString, 2) &
                          Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Year(CDate(mesAno)).ToString, 4))

            'criando o nome do arquivo
            nomeArquivo = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(nsuInicio.ToString, 15) & "-con-dist-dfe.xml"
            arquivoEnviar = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\" & nomeArquivo
            arquivoRetornoErro = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-con-dist-dfe.err")
            arquivoRetorno = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-dist-dfe.xml")
            arquivoRetNuvem = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-ret-con-dist-dfe.xml")
            arquivoRetornoErroNuvem = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlErro").ToString & "\" & nomeArquivo
            arquivoRetProprioCancEvento = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-con-dist-dfe-ret.xml")
            arquivoValidado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\Validado\" & nomeArquivo.ToString
            arquivoEnviado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString & "\" & nomeArquivo
            PastaDistribNotas = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\Dfe\"
            PastaDownload = dt_uninfeEmpresaSelecionada.Rows(0)("PastaDownloadNFeDest").ToString

            If Not Directory.Exists(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoValidado.ToString)) Then
                Directory.CreateDirectory(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoValidado.ToString))
            End If

            If Not Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & mesAno) Then
                Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & mesAno)
            End If

            If File.Exists(arquivoRetProprioCancEvento) Then
                File.Delete(arquivoRetProprioCancEvento)
            End If

            If File.Exists(arquivoEnviar) Then
                File.Delete(arquivoEnviar)
            End If

            If File.Exists(arquivoRetornoErro) Then
                File.Delete(arquivoRetornoErro)
            End If

            If File.Exists(arquivoRetorno) Then
                File.Delete(arquivoRetorno)
            End If

            If File.Exists(arquivoRetNuvem) Then
                File.Delete(arquivoRetNuvem)
            End If

            If File.Exists(arquivoRetornoErroNuvem) Then
                File.Delete(arquivoRetornoErroNuvem)
            End If

            If File.Exists(arquivoValidado) Then
                File.Delete(arquivoValidado)
            End If

            If File.Exists(arquivoEnviado) Then
                File.Delete(arquivoEnviado)
            End If


            Dim arquivos1 = Directory.GetFiles(PastaDistribNotas.ToString, "*-nfe.xml")
            For Each arquivo As String In arquivos1
                Try
                    File.Delete(arquivo)
                Catch ex As Exception
                    ' Apenas ignorar qualquer erro com a exclusão 
                End Try
            Next


            Dim saida As Boolean = False

        Catch ex As Exception
            ' Failures while preparing folders are rethrown to the caller as a plain message
            ' instead of being returned as False.
            Throw New Exception(ex.Message)
        End Try

        Try

            Dim config As New ConfiguracaoApp
            config = ConfiguraZeusNF.ConfigurarZeusNF("DistribuicaoNFe", (Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper()) & "\SchemasNFe"), dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, True, dt_uninfeEmpresaSelecionada, DadosEmpresaLogada, 600000, DFe.Classes.Flags.ModeloDocumento.NFe, "4.00")
            Dim configuracao = config.CfgServico

            ' ManifestarNotaZeus builds its own ServicosNFe for the event; this instance serves
            ' only the distribution query.
            Dim servicoNFe = New NFe.Servicos.ServicosNFe(configuracao)

            ' The ciência event must succeed first. ManifestarNotaZeus counts a duplicate as
            ' success, so a key that was already acknowledged still proceeds. The call also blanks
            ' cStat, xMotivo and oXMLpathObtido again.
            If ManifestarNotaZeus(1, txtChaveNFe, TipoEventoManifestacaoDestinatario.TeMdCienciaDaEmissao, "", False) = False Then
                Throw New InvalidOperationException("Falha: não conseguimos dar manifesto deste documento para prosseguir.")
            End If
            ' One-second pause between the event and the query.
            System.Threading.Thread.Sleep(1000)
            Dim ultnsu = "0"


            ' The fifth argument passes the access key, and both NSU arguments are "0".
            Dim retorno = servicoNFe.NfeDistDFeInteresse(DadosEmpresaLogada.UF, DadosEmpresaLogada.CGC, "0", "0", txtChaveNFe)

            ' These locals shadow the fields of the same names, which is why the fields are set
            ' through Me below; the local cStat keeps the response's type and is compared with the
            ' number 138.
            Dim cStat = retorno.Retorno.cStat
            Dim xMotivo = retorno.Retorno.xMotivo
            Dim documentos = retorno.Retorno.loteDistDFeInt
            Me.xMotivo = xMotivo
            Me.cStat = cStat
            If cStat <> 138 Then
                Me.erroRetorno = "Falha: " & cStat & "-" & xMotivo
                Throw New InvalidOperationException($"Falha: {cStat} - {xMotivo}")
            End If

            ' When documentos is Nothing, Any throws, and the Catch turns that into False just
            ' like the empty case.
            If Not documentos.Any() Then
                Throw New InvalidOperationException("Falha: Nenhum documento foi retornado pela distribuição NF-E")
            End If

            Dim doc1 = documentos(0)
            ' Only the first document is used; its XmlNfe is passed through Compressao.Unzip
            ' before the text check.
            Dim XmlNfe1 As String = Compressao.Unzip(doc1.XmlNfe)
            If (XmlNfe1 IsNot Nothing) Then

                ' A document counts as the full note only when its text contains "nfeProc".
                ' Anything else returns False without a new error text.
                If XmlNfe1.ToString.Contains("nfeProc") Then

                    ' Written with OpenTextFileWriter and append False, so an earlier copy is
                    ' overwritten; WriteLine adds a line break after the XML.
                    Dim MySW As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(dt_uninfeEmpresaSelecionada.Rows(0)("PastaDownloadNFeDest").ToString & "\" & txtChaveNFe & "-procNFe.xml", False)
                    MySW.WriteLine(XmlNfe1)
                    MySW.Close()
                    oXMLstringObtido = ""
                    oXMLpathObtido = dt_uninfeEmpresaSelecionada.Rows(0)("PastaDownloadNFeDest").ToString & "\" & txtChaveNFe & "-procNFe.xml"
                    DownloadZeus = True
                    Return DownloadZeus

                End If

            End If

        Catch ex As Exception
            ' Any failure in this stage, including the exceptions thrown above, becomes False with
            ' its message in erroRetorno.
            DownloadZeus = False
            erroRetorno = "" & ex.Message
        End Try

        Return DownloadZeus

    End Function
    ''' <summary>
    ''' File-exchange counterpart of DownloadZeus. It sends one distNSU request from nsuInicio,
    ''' waits for validation and the response, and on status 138 looks through every *.xml in the
    ''' Dfe folder for a name containing txtChaveNFe. A match moves &lt;key&gt;-procNFe.xml to
    ''' PastaDownload and returns True with oXMLpathObtido set. No event is sent here, and errors
    ''' appear in a dialog when mostrarErro is True.
    ''' </summary>
    Public Function Download(nsuInicio As Integer, txtChaveNFe As String, Optional mostrarErro As Boolean = True) As Boolean
        ' Limpa propriedades
        Download = False
        cStat = ""
        xMotivo = ""
        nProt = ""
        NinNSU = ""
        oXMLstringObtido = ""
        oXMLpathObtido = ""
        Dim numero As Integer = 0

        Try

            Me.ArquivoVersaoP = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe

            Dim versoes1 As New Versoes()
            Dim versoesx As Versoes

            Dim nomeArquivo As String
            Dim arquivoEnviar As String

            Dim arquivoRetornoErro As String
            Dim arquivoRetornoErroNuvem As String
            Dim arquivoRetNuvem As String
            Dim arquivoRetorno As String
            Dim arquivoValidado As String
            Dim arquivoEnviado As String
            Dim arquivoRetProprioCancEvento As String
            Dim PastaDistribNotas As String
            Dim PastaDownload As String


            versoesx = Me.CarregarDeArquivoXml(versoes1, Me.ArquivoVersaoP)

            Dim mesAno As String
            mesAno = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
            mesAno = (Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Month(CDate(mesAno)).ToString, 2) &
                          Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Year(CDate(mesAno)).ToString, 4))

            'criando o nome do arquivo
            nomeArquivo = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(nsuInicio.ToString, 15) & "-con-dist-dfe.xml"
            arquivoEnviar = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\" & nomeArquivo
            arquivoRetornoErro = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-con-dist-dfe.err")
            arquivoRetorno = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-dist-dfe.xml")
            arquivoRetNuvem = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-ret-con-dist-dfe.xml")
            arquivoRetornoErroNuvem = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlErro").ToString & "\" & nomeArquivo
            arquivoRetProprioCancEvento = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.ToString.Replace("-con-dist-dfe.xml", "-con-dist-dfe-ret.xml")
            arquivoValidado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\Validado\" & nomeArquivo.ToString
            arquivoEnviado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString & "\" & nomeArquivo
            PastaDistribNotas = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\Dfe\"
            PastaDownload = dt_uninfeEmpresaSelecionada.Rows(0)("PastaDownloadNFeDest").ToString

            If Not Directory.Exists(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoValidado.ToString)) Then
                Directory.CreateDirectory(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoValidado.ToString))
            End If

            If Not Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & mesAno) Then
                Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & mesAno)
            End If

            If File.Exists(arquivoRetProprioCancEvento) Then
                File.Delete(arquivoRetProprioCancEvento)
            End If

            If File.Exists(arquivoEnviar) Then
                File.Delete(arquivoEnviar)
            End If

            If File.Exists(arquivoRetornoErro) Then
                File.Delete(arquivoRetornoErro)
            End If

            If File.Exists(arquivoRetorno) Then
                File.Delete(arquivoRetorno)
            End If

            If File.Exists(arquivoRetNuvem) Then
                File.Delete(arquivoRetNuvem)
            End If

            If File.Exists(arquivoRetornoErroNuvem) Then
                File.Delete(arquivoRetornoErroNuvem)
            End If

            If File.Exists(arquivoValidado) Then
                File.Delete(arquivoValidado)
            End If

            If File.Exists(arquivoEnviado) Then
                File.Delete(arquivoEnviado)
            End If


            Dim arquivos1 = Directory.GetFiles(PastaDistribNotas.ToString, "*-nfe.xml")
            For Each arquivo As String In arquivos1
                Try
                    File.Delete(arquivo)
                Catch ex As Exception
                    ' Apenas ignorar qualquer erro com a exclusão 
                End Try
            Next


            Dim saida As Boolean = False

            Try
                Dim tpAMB As DFe.Classes.Flags.TipoAmbiente
                If CInt(dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString) = 1 Then
                    tpAMB = DFe.Classes.Flags.TipoAmbiente.Producao
                Else
                    tpAMB = DFe.Classes.Flags.TipoAmbiente.Homologacao
                End If

                ' A single request with no paging, so the key is found only if its document comes
                ' back in the batch that follows nsuInicio.
                Dim distribuicaoNotas = New NFe.Classes.Servicos.DistribuicaoDFe.distDFeInt() With
                     {
                         .versao = versoesx.VersaoP6,
                         .tpAmb = tpAMB,
                         .cUFAutor = DadosEmpresaLogada.cUF,
                         .distNSU = New NFe.Classes.Servicos.DistribuicaoDFe.distNSU() With
                                {
                                    .ultNSU = nsuInicio.ToString.PadLeft(15, "0")
                                }
                     }

                distribuicaoNotas.CNPJ = DadosEmpresaLogada.CGC
                Dim eventoString = DistribuicaoDFe.ExtdistDFeInt.ObterXmlString(distribuicaoNotas)
                ' Grava o arquivo para envio
                GravarArquivoParaEnvio(nomeArquivo, eventoString, True, dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString)

            Catch ex As Exception
                Throw New Exception(ex.Message)

            End Try


            ' Aguarda retorno
            Dim isRetornoOk As String = ""

            ' Same early-exit polling as in NotasDestinadas, ending on the error file, the
            ' validated copy or either response name, for about 40 seconds at most.
            For i As Integer = 0 To 39
                System.Threading.Thread.Sleep(1000)
                Application.DoEvents()

                If i >= 40 Then
                    Exit For

                End If

                If File.Exists(arquivoRetornoErro) Then
                    isRetornoOk = arquivoRetornoErro
                    Exit For

                End If

                If File.Exists(arquivoValidado) Then
                    Exit For

                End If

                If File.Exists(arquivoRetorno) Then
                    Exit For

                End If

                If File.Exists(arquivoRetNuvem) Then
                    Exit For

                End If


            Next

            ' Error file: its text is thrown and shown, and the cleanup label below is skipped.
            If File.Exists(arquivoRetornoErro) Then
                Dim MyFileREader As New System.IO.StreamReader(arquivoRetornoErro)
                Dim retErroNuvem As String = MyFileREader.ReadToEnd()
                MyFileREader.Close()
                MyFileREader.Dispose()
                MyFileREader = Nothing
                File.Delete(arquivoRetornoErro)
                erroRetorno = retErroNuvem

                Throw New Exception(erroRetorno)
            End If


            ' Validation result file. A status of "1" moves the validated copy to PastaXmlEnvio
            ' and waits for the response; any other value deletes the copy and throws.
            If File.Exists(arquivoRetProprioCancEvento) Then
                cStat = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivoRetProprioCancEvento)
                xMotivo = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arquivoRetProprioCancEvento)


                File.Delete(arquivoRetProprioCancEvento)
                File.Delete(arquivoEnviado)
                If cStat = "1" Then

                    File.Move(arquivoValidado, arquivoEnviado)


                    For i As Integer = 0 To 39
                        System.Threading.Thread.Sleep(1000)
                        Application.DoEvents()

                        If i >= 40 Then
                            Exit For
                        End If

                        If File.Exists(arquivoRetNuvem) Then
                            arquivoRetorno = arquivoRetNuvem
                            Exit For
                        End If

                        If File.Exists(arquivoRetorno) Then
                            Exit For
                        End If

                    Next

                    Dim arquivoDistribuicaoNotas As New NFe.Classes.Servicos.DistribuicaoDFe.retDistDFeInt

                    ' A Nothing result makes reading ultNSU throw, which brings control to the
                    ' Catch that checks erroConsumoIndevido; numero is used only in the dialog
                    ' title.
                    Try
                        ' Carrega Notas
                        arquivoDistribuicaoNotas = CarregarDeRetXL(arquivoDistribuicaoNotas, arquivoRetorno)
                        'carregar o numero para o decorrer do processo
                        numero = arquivoDistribuicaoNotas.ultNSU

                    Catch ex As Exception
                        'leitura da distribuição com consumo indevido
                        If erroConsumoIndevido.ToString.Contains("Rejeicao: Consumo Indevido") Then
                            ' A consumption rejection deletes the response and jumps to
                            ' ExcluirArquivos. The method then returns False without a dialog,
                            ' unless the PastaXmlErro check below throws.
                            File.Delete(arquivoRetorno)
                            GoTo ExcluirArquivos
                        End If
                    End Try

                    Try
                        If Not arquivoDistribuicaoNotas Is Nothing Then
                            cStat = arquivoDistribuicaoNotas.cStat
                            erroRetorno = "" & arquivoDistribuicaoNotas.cStat & vbCrLf & arquivoDistribuicaoNotas.xMotivo
                            xMotivo = arquivoDistribuicaoNotas.xMotivo
                        End If


                        ' Status 138 triggers the scan of the Dfe folder.
                        If CInt(cStat) = 138 Then ' Sucesso na consulta Documentos Localizados os arquivos estão vindo compactados
                            Dim dsNotasDestinadas As New DataSet
                            dsNotasDestinadas.ReadXml(arquivoRetorno)
                            Dim ArquivoRetornoNomeCompleto As String = ""
                            Dim nsuReplace As String = ""

                            Try

                                For Each f As String In System.IO.Directory.GetFiles(PastaDistribNotas.ToString, "*.xml")
                                    Try

                                        ' Any file name that contains the key counts as a match,
                                        ' whatever its kind; the key's -procNFe.xml is then moved
                                        ' to PastaDownload, or deleted when PastaDownload already
                                        ' has a copy. If that file is not in the Dfe folder,
                                        ' File.Move throws and the rethrow chain ends in the Catch
                                        ' below with Download already True.
                                        If f.Trim.Contains(txtChaveNFe) Then
                                            Download = True
                                            oXMLstringObtido = ""
                                            oXMLpathObtido = PastaDownload & "\" & txtChaveNFe & "-procNFe.xml"

                                            If Not File.Exists(oXMLpathObtido) Then
                                                File.Move(PastaDistribNotas & txtChaveNFe & "-procNFe.xml", oXMLpathObtido)
                                            Else
                                                File.Delete(PastaDistribNotas & txtChaveNFe & "-procNFe.xml")
                                            End If

                                        End If

                                    Catch ex As Exception
                                        Throw New Exception(ex.Message)
                                    End Try


                                    ' Every scanned file is deleted, matching or not; File.Delete
                                    ' does nothing for a path that was already moved away.
                                    File.Delete(f)

                                Next


                            Catch ex As Exception
                                Throw New Exception(ex.Message)
                            End Try

                        End If

                    Catch ex As Exception
                        ' Errors from the scan are absorbed here: the message fields take the
                        ' response's status, and the method continues to the cleanup and returns
                        ' the current Download value.
                        erroRetorno = "" & arquivoDistribuicaoNotas.cStat & vbCrLf & arquivoDistribuicaoNotas.xMotivo
                        xMotivo = arquivoDistribuicaoNotas.xMotivo

                    End Try


                Else
                    File.Delete(arquivoValidado)
                    erroRetorno = "" & cStat & vbCrLf & xMotivo
                    Throw New Exception(erroRetorno)

                End If

' Reached after validation reported "1", or by the consumption-rejection jump; removes the
' response and the validated copy.
ExcluirArquivos:
                'Executar deleção do retorno
                File.Delete(arquivoRetorno)
                File.Delete(arquivoValidado)

            End If

            ' A rejected request in PastaXmlErro becomes an error even after a match, but the
            ' dialog leaves the return value as Download already holds it.
            If File.Exists(arquivoRetornoErroNuvem) Then


                Dim MyFileCodeStatus As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivoRetornoErroNuvem)
                Dim MyFileCodeMotivo As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arquivoRetornoErroNuvem)
                File.Delete(arquivoRetornoErroNuvem)

                erroRetorno = "" & MyFileCodeStatus & vbCrLf & MyFileCodeMotivo
                Throw New Exception(erroRetorno)
            End If


        Catch ex As Exception
            ' The dialog title shows numero, the ultNSU read from the response, or 0 when none was
            ' read.
            If mostrarErro Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro! " & numero.ToString, ex.Message & vbCrLf & erroRetorno, 2)
                frmModalGlobal.ShowDialog()

            End If
        End Try
        Return Download

    End Function
End Class
