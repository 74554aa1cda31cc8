' Builds and sends a request to void (inutilizar) a range of invoice numbers, and reports the
' outcome through public fields. GerarXML is the entry point. It reads folder paths and the
' environment code from row 0 of the shared dt_uninfeEmpresaSelecionada, and the issuer from
' DadosEmpresaLogada. With UsarQuem.Zeus it calls the web service directly through NFe.Servicos.
' Otherwise it writes the request XML into a watched folder and polls for the answer files that
' appear there. Every error ends in a modal message box, and GerarXML then returns False with the
' reason left in erroRetorno.
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Text
Imports System.Threading
Imports System.Xml

Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Vendas
Imports NFe.Utils.Inutilizacao
Imports NFe.Classes.Servicos.Inutilizacao
Imports NFe.Utils
Imports NFe.Classes
Imports DFe.Utils


Public Class GerarXMLInutilizacao

    ''' <summary>
    ''' Dialog holder reused by each error path; it is replaced by a new MetroMessageBox every time
    ''' an exception is shown.
    ''' </summary>
    Dim frmModalGlobal As Form = New Form

#Region "Implementando Propriedades"

    Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"

    Dim ArquivoVersaoP As String = ""

    Public RetornoConsulta As retInutNFe
    ''' <summary>
    ''' Outputs of GerarXML for the caller: status code, message text, the numeric part of the
    ''' request Id and the combined error text.
    ''' </summary>
    Public cStat, xMotivo, nProt As String, _numId As String, erroRetorno As String
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Shared by every instance, so the caller must fill it before GerarXML. Row 0 must hold
    ''' AmbienteCodigo and the PastaValidar, PastaXmlRetorno, PastaXmlEnviado, PastaXmlEnvio and
    ''' PastaXmlErro columns, or GerarXML fails in its outer Catch.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

#End Region

    ''' <summary>
    ''' Parses Conteudo as XML and writes it to pasta\Arquivo, so only well-formed content reaches
    ''' the folder. A parse or write failure is shown in a dialog and not rethrown, so GerarXML
    ''' still goes on to poll for answers.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(Arquivo As String, Conteudo As String, Optional isUTF8 As Boolean = True, Optional pasta As String = "")

        Try

            If String.IsNullOrEmpty(Arquivo) Then
                Throw New Exception("Nome do arquivo deve ser informado")
            End If

            Dim msConteudo As MemoryStream

            If isUTF8 Then
                msConteudo = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                msConteudo = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStream(Conteudo)
            End If

            Dim doc As New XmlDocument
            doc.Load(msConteudo)

            doc.Save(pasta & "\" & Arquivo)

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Serializes a Versoes object to an XML string through FuncoesXml.
    ''' </summary>
    Public Function ObterXmlString(versoes As Versoes) As String
        Return FuncoesXml.ClasseParaXmlString(versoes)

    End Function

    ''' <summary>
    ''' Finds the node named after the Versoes type in xmlString and returns a new object
    ''' deserialized from it; the versoes argument plays no part in the result.
    ''' </summary>
    Public Function CarregarDeXmlString(versoes As Versoes, xmlString As String) As Versoes
        Dim xml = FuncoesXml.ObterNodeDeStringXml(GetType(Versoes).Name, xmlString)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(xml)

    End Function

    Public Function CarregarDeArquivoXml(versoes As Versoes, arquivoXml As String) As Versoes
        Dim xml = FuncoesXml.ObterNodeDeArquivoXml(GetType(Versoes).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(xml)

    End Function

    ''' <summary>
    ''' Reads the retInutNFe node from a file on disk; the parsed object comes only from the file,
    ''' not from the argument.
    ''' </summary>
    Public Function CarregarDeRetXL(versoes As retInutNFe, arquivoXml As String) As retInutNFe
        Dim xml = FuncoesXml.ObterNodeDeArquivoXml(GetType(retInutNFe).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of retInutNFe)(xml)
    End Function

    ''' <summary>
    ''' Selects the transport in GerarXML: Zeus calls the service in-process, Uninfe exchanges files
    ''' through folders.
    ''' </summary>
    Public Enum UsarQuem
        Uninfe
        Zeus
    End Enum


    ''' <summary>
    ''' Returns True only when the service answers cStat 102. Any exception is caught at the end and
    ''' shown, and the method then falls back to the False set on the next line. In the Zeus branch,
    ''' other status codes return False silently, so callers should read erroRetorno or xMotivo
    ''' either way.
    ''' </summary>
    Public Function GerarXML(modelo As Int32, serie As Int32, inicial As String, final As String, justificativa As String, Optional usarquem As UsarQuem = UsarQuem.Uninfe, Optional versaoEmissaoNFe As String = "4.00") As Boolean

        GerarXML = False

        Dim BLL As New EmailUnidanfe.BLL.emailExt
        BLL.DadosEmpresaLogada = DadosEmpresaLogada

        Dim xml As String = ""

        Try

            ' Path of the versions file that sits in the folder of executavelUninfe.
            ArquivoVersaoP = ExtencaoSolar.PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe

            Dim versao As String

            Dim dt_emissao As String = FormatDateTime(DateTime.Now(), DateFormat.ShortDate)
            ' Rebuilds the date as month plus year, zero-filled to MMYYYY: month 3 gives "03"
            ' followed by the four-digit year. This names the Autorizados subfolder.
            dt_emissao = ExtencaoSolar.ZeroFill(Month(CDate(dt_emissao)).ToString, 2) & ExtencaoSolar.ZeroFill(Year(CDate(dt_emissao)).ToString, 4)
            If versaoEmissaoNFe.Trim = "3.10" Then
                versao = "3.10"
            Else
                versao = "4.00"
            End If

            Dim Data As DateTime = DateTime.Now()
            Dim sResult As String = Format(Data, "yy")

            Dim codcUF As String = DadosEmpresaLogada.cUF

            ' When the company has no numeric state code, it is derived from its UF abbreviation.
            If codcUF.Trim = "" Then
                codcUF = ExtencaoSolar.meuCUF(DadosEmpresaLogada.UF)
            End If

            ' CInt on inicial, final or AmbienteCodigo throws for non-numeric text, which the
            ' outer Catch turns into a dialog and a False result.
            Dim inut As New inutNFe With _
                    {
                        .versao = versao,
                        .infInut = New infInutEnv() With _
                        {
                            .tpAmb = CInt(dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo").ToString()),
                            .cUF = (CInt(codcUF)),
                            .ano = (CInt((sResult))),
                            .CNPJ = DadosEmpresaLogada.CGC,
                            .mod = modelo,
                            .serie = serie,
                            .nNFIni = CInt(inicial),
                            .nNFFin = CInt(final),
                            .xJust = justificativa
                        }
                    }

            ' Id digits: cUF, two-digit year, CNPJ, model, series padded to 3 digits, then start
            ' and end padded to 9 digits. Series 1 with numbers 10 to 15 yields "001", "000000010"
            ' and "000000015" at the end.
            Dim sNumId As String = String.Concat(CInt(inut.infInut.cUF).ToString(),
                inut.infInut.ano, inut.infInut.CNPJ, CInt(inut.infInut.mod),
                inut.infInut.serie.ToString().PadLeft(3, "0"c),
                inut.infInut.nNFIni.ToString().PadLeft(9, "0"c),
                inut.infInut.nNFFin.ToString().PadLeft(9, "0"c))

            inut.infInut.Id = "ID" + sNumId

            _numId = sNumId

            ' The Id digits name every file exchanged for this request: -ped-inu.xml for the
            ' request, .err for a rejection, -ped-inu-ret.xml and -inu.xml for answers.
            Dim NomeXMLAEnviar As String = sNumId & "-ped-inu.xml"
            Dim NomeXMLAEnviarEnvio As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString & "\" & NomeXMLAEnviar
            Dim verificaCorrompido As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & NomeXMLAEnviar.ToString.Replace(".xml", ".err")
            Dim _ArquivoenvioUninfe As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString & "\Validado\" & NomeXMLAEnviar.ToString
            Dim _Arquivoautorizacao As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & dt_emissao & "\" & NomeXMLAEnviar.ToString
            Dim _ArquivoRetornoUninfe As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & NomeXMLAEnviar.ToString.Replace("-ped-inu.xml", "-ped-inu-ret.xml")
            Dim _ArquivoRetornoUninfeRetFinal As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & NomeXMLAEnviar.ToString.Replace("-ped-inu.xml", "-ped-inu-ret.xml")
            Dim _ArquivoRetornoUninfeRet As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & NomeXMLAEnviar.ToString.Replace("-ped-inu.xml", "-inu.xml")
            Dim _ArquivoDestinoautorizacao As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnvio").ToString & "\" & NomeXMLAEnviar

            ' Creates the Validado subfolder and the Autorizados\MMYYYY folder up front so that
            ' later moves and writes find them.
            If Not System.IO.Directory.Exists(ExtencaoSolar.PegarPastadeumArquivo_PATH(_ArquivoenvioUninfe.ToString)) Then
                System.IO.Directory.CreateDirectory(ExtencaoSolar.PegarPastadeumArquivo_PATH(_ArquivoenvioUninfe.ToString))
            End If

            If Not System.IO.Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & dt_emissao) Then
                System.IO.Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & dt_emissao)
            End If

            ' Removes leftover inutilization files of any Id from the error and return folders.
            ' This stops the polling below from reacting to answers of an earlier request. Files
            ' that cannot be deleted are skipped.
            Dim DeletarXMLCorrompido() As String = System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlErro").ToString, "*-ped-inu.xml")
            For Each arquivo In DeletarXMLCorrompido
                Try
                    System.IO.File.Delete(arquivo)
                Catch ex As Exception
                End Try

            Next

            Dim DeletarXMLCorrompidoRet() As String = System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlErro").ToString, "*-inu.xml")
            For Each arquivo In DeletarXMLCorrompidoRet
                Try
                    System.IO.File.Delete(arquivo)
                Catch ex As Exception
                End Try
            Next

            Dim DeletarXMLinuRet() As String = System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-ped-inu-ret.xml")
            For Each arquivo In DeletarXMLinuRet
                Try
                    System.IO.File.Delete(arquivo)
                Catch ex As Exception
                End Try
            Next

            Dim DeletarXMLinu() As String = System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-ped-inu.err")
            For Each arquivo In DeletarXMLinu
                Try
                    System.IO.File.Delete(arquivo)
                Catch ex As Exception
                End Try
            Next

            If usarquem = UsarQuem.Zeus Then

                ' The model number is cast to ModeloDocumento. Any value other than NFe is sent as
                ' NFCe below.
                Dim modeloDFe As DFe.Classes.Flags.ModeloDocumento = System.Convert.ToInt16(modelo)

                Dim ConfApp As New ConfiguracaoApp
                ' Builds the service configuration from the schemas folder beside the running
                ' assembly, the selected company row, the logged-in company and a 10000 timeout
                ' value.
                ConfApp = ConfiguraZeusNF.ConfigurarZeusNF("Inutilizacao",
                                                           System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper) & "\SchemasNFe",
                                                           "",
                                                           False,
                                                          dt_uninfeEmpresaSelecionada,
                                                          DadosEmpresaLogada,
                                                          CInt(10000),
                                                          modeloDFe,
                                                          versaoEmissaoNFe)

                Dim CFG As ConfiguracaoServico = ConfApp.CfgServico

                Dim SFN As New NFe.Servicos.ServicosNFe(CFG, Nothing)

                Dim RetornoInutilizacao As NFe.Servicos.Retorno.RetornoNfeInutilizacao
                Dim modeloDoc As DFe.Classes.Flags.ModeloDocumento

                If (modeloDFe = DFe.Classes.Flags.ModeloDocumento.NFe) Then
                    modeloDoc = DFe.Classes.Flags.ModeloDocumento.NFe
                Else
                    modeloDoc = DFe.Classes.Flags.ModeloDocumento.NFCe
                End If

                Try

                    ' An 11-digit document is padded with "000" to 14 digits. This changes
                    ' DadosEmpresaLogada itself, so the padding persists after the call.
                    If DadosEmpresaLogada.CGC.Length = 11 Then
                        DadosEmpresaLogada.CGC = "000" & DadosEmpresaLogada.CGC
                    End If

                    RetornoInutilizacao = SFN.NfeInutilizacao(DadosEmpresaLogada.CGC, CInt((sResult)), modeloDoc, serie, CInt(inicial), CInt(final), justificativa)

                    ' xMotivo ends up holding "cStat-xMotivo", the same text as erroRetorno.
                    cStat = RetornoInutilizacao.Retorno.infInut.cStat
                    xMotivo = RetornoInutilizacao.Retorno.infInut.xMotivo.ToString.Trim()
                    erroRetorno = cStat & "-" & xMotivo
                    xMotivo = erroRetorno

                    Try
                        ' CDbl throws for a non-numeric cStat. The inner Catch rethrows it, and
                        ' the outer Catch shows it.
                        If CDbl(cStat) = 102 Then

                            Dim retInutNFe As New retInutNFe With
                            {
                                 .infInut = RetornoInutilizacao.Retorno.infInut
                            }

                            Dim caminhoArquivo As String = String.Empty

                            If Not retInutNFe.infInut Is Nothing Then
                                ' The answer is saved as model_start-end-inu.xml under
                                ' Autorizados\MMYYYY; model 55 with range "10" to "15" gives
                                ' 55_10-15-inu.xml.
                                caminhoArquivo = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & dt_emissao & "\" & CInt(modeloDFe) & "_" & inicial & "-" & final & "-inu.xml"
                                FuncoesXml.ClasseParaArquivoXml(retInutNFe, caminhoArquivo)
                            End If

                            Return True

                        End If

                        Return False

                    Catch ex As Exception
                        erroRetorno = ex.Message()
                        Throw New Exception(erroRetorno)
                    End Try

                Catch ex As Exception
                    erroRetorno = ex.Message()
                    Throw New Exception(erroRetorno)
                End Try

            Else

                ' Folder path: the request is serialized and dropped into PastaValidar. The rest
                ' of this branch only reacts to files that appear in the watched folders.
                xml = NFe.Utils.Inutilizacao.ExtinutNFe.ObterXmlString(inut)

                GravarArquivoParaEnvio(NomeXMLAEnviar, xml, True, dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString)

                Dim cont As Int32 = 0

                ' Waits up to 40 one-second ticks for a rejection file, the validated copy or a
                ' return file. DoEvents keeps the window responsive during the wait.
                While cont < 40

                    Thread.Sleep(1000)
                    Application.DoEvents()

                    If cont >= 40 Then
                        Exit While
                    End If

                    If File.Exists(verificaCorrompido) Then
                        Exit While
                    End If

                    If File.Exists(_ArquivoenvioUninfe) Then Exit While
                    If File.Exists(_ArquivoRetornoUninfeRetFinal) Then Exit While
                    If File.Exists(_ArquivoRetornoUninfe) Then Exit While

                    cont += 1

                End While


                ' A rejection file carries the error text. It is read, deleted so it cannot affect
                ' the next request, and rethrown as the message.
                If File.Exists(verificaCorrompido) Then

                    Dim sr As New StreamReader(verificaCorrompido)
                    Dim texto As String = sr.ReadToEnd()
                    sr.Close()
                    sr.Dispose()
                    sr = Nothing

                    File.Delete(verificaCorrompido)

                    erroRetorno = texto

                    Throw New Exception(erroRetorno)
                End If

                If File.Exists(_ArquivoRetornoUninfe) Then

                    ' Reads the validation result from the return file, then deletes it and any
                    ' copy left in PastaXmlEnvio. File.Move below fails if the destination already
                    ' exists, so the copy must go first.
                    cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", _ArquivoRetornoUninfe)
                    xMotivo = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", _ArquivoRetornoUninfe)

                    File.Delete(_ArquivoRetornoUninfe)
                    File.Delete(_ArquivoDestinoautorizacao)

                    ' cStat "1" is the only value that moves the validated request into
                    ' PastaXmlEnvio for sending; every other value leads to the Else below.
                    If cStat = "1" Then
                        File.Move(_ArquivoenvioUninfe, _ArquivoDestinoautorizacao)


                        cont = 0
                        ' Second wait of up to 40 seconds, this time for the final -inu.xml answer
                        ' in PastaXmlRetorno.
                        While cont < 40
                            Thread.Sleep(1000)
                            Application.DoEvents()

                            If cont >= 40 Then Exit While

                            If File.Exists(_ArquivoRetornoUninfeRet) Then Exit While

                            cont += 1

                        End While


                        Dim Consulta As New retInutNFe

                        Dim Consulta1 As retInutNFe
                        ' The answer file is parsed into retInutNFe and kept in RetornoConsulta
                        ' for the caller.
                        Consulta1 = CarregarDeRetXL(Consulta, _ArquivoRetornoUninfeRet)

                        RetornoConsulta = Consulta1

                        Try
                            cStat = RetornoConsulta.infInut.cStat
                            erroRetorno = RetornoConsulta.infInut.cStat & vbNewLine & RetornoConsulta.infInut.xMotivo
                            xMotivo = RetornoConsulta.infInut.xMotivo

                        Catch ex As Exception
                            erroRetorno = RetornoConsulta.infInut.cStat & vbNewLine & RetornoConsulta.infInut.xMotivo
                            xMotivo = RetornoConsulta.infInut.xMotivo
                        End Try

                        File.Delete(_ArquivoRetornoUninfeRet)

                        ' Only status "102" makes the method succeed; the answer file has already
                        ' been deleted either way.
                        If cStat = "102" Then
                            GerarXML = True
                        End If

                    Else
                        ' Validation refused: both the return file and the validated request are
                        ' removed, and the code and message are raised as the error.
                        File.Delete(_ArquivoRetornoUninfe)
                        File.Delete(_ArquivoenvioUninfe)
                        erroRetorno = cStat & vbNewLine & xMotivo
                        Throw New Exception(erroRetorno)
                    End If

                    ' Removes the request copies after a completed exchange, so none of them is
                    ' seen on the next call.
                    File.Delete(_Arquivoautorizacao)
                    File.Delete(_ArquivoRetornoUninfe)
                    File.Delete(_ArquivoenvioUninfe)

                End If

                ' A -ped-inu-ret.xml file still present here is treated as a failure. Its code and
                ' message become the error, and the request files are cleaned up first.
                If File.Exists(_ArquivoRetornoUninfeRetFinal) Then

                    Dim cStatFinal As String = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", _ArquivoRetornoUninfeRetFinal)
                    Dim xMotivoFinal As String = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", _ArquivoRetornoUninfeRetFinal)

                    File.Delete(_ArquivoRetornoUninfeRetFinal)

                    erroRetorno = cStatFinal & vbNewLine & xMotivoFinal

                    File.Delete(_Arquivoautorizacao)
                    File.Delete(_ArquivoRetornoUninfe)
                    File.Delete(_ArquivoenvioUninfe)

                    Throw New Exception(erroRetorno)
                End If

            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Function

End Class
