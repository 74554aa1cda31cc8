' Checks whether the MDF-e status service is available, either by calling the web service directly
' through the MDFe library or by writing a request XML into a folder and polling for response
' files that this code does not create itself. GerarXML drives the whole check. It reads folder
' paths, environment and certificate data from row 0 of the shared table
' dt_uninfeEmpresaSelecionada, builds the status request, and reports the outcome through its
' Boolean result and the public cStat, xMotivo and erroRetorno fields. GravarArquivoParaEnvio
' writes the request file, and the Versoes helpers serialize a versions file and load it back. In
' the folder flow, an unclear attempt restarts from the Inicio label with a longer wait, up to a
' fixed limit.
Imports DFe.Classes
Imports DFe.Classes.Entidades
Imports DFe.Classes.Flags
Imports DFe.Utils
Imports MDFe.Classes
Imports MDFe.Classes.Informacoes
Imports MDFe.Classes.Informacoes.CIOT
Imports MDFe.Classes.Informacoes.StatusServico
Imports MDFe.Utils
Imports MDFe.Utils.Configuracoes
Imports MDFe.Utils.Flags
Imports VersaoServico = MDFe.Utils.Flags.VersaoServico
Imports MDFe.Servicos
Imports MDFe.Servicos.StatusServicoMDFe
Imports MDFe.Classes.Informacoes.Evento
Imports MDFe.Classes.Flags
Imports MDFe.Classes.Extencoes

Imports System.IO
Imports System.Xml
Imports System.Reflection
Imports System.Windows.Forms
Imports System.Threading
Imports System.Xml.Serialization

Imports Extencoes_Solar.Solar.Extencao.Funcoes
Imports Extencoes_Solar.Solar.Extencao

Public Class GerarXMLConsultaStatusServicoMDFe

    ''' <summary>
    ''' Reassigned to a new message box each time GravarArquivoParaEnvio reports an error.
    ''' </summary>
    Dim frmModalGlobal As New Form
    ''' <summary>
    ''' GerarXML fills cStat, xMotivo and erroRetorno as its outputs; erroRetorno is cleared at the
    ''' start of every attempt.
    ''' </summary>
    Public cStat As String
    Public xMotivo As String
    Public erroRetorno As String

    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    ''' <summary>
    ''' Shared, so every instance reads the same table; only row 0 is ever used, and it must have
    ''' the folder, environment and certificate columns read in GerarXML.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

#Region "Variaveis Extras "

    ''' <summary>
    ''' Joined to the folder of executavelUninfe to locate the versions file loaded at the start of
    ''' GerarXML.
    ''' </summary>
    Private Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"
    Dim ArquivoVersaoP As String = ""

    ''' <summary>
    ''' Selects the GerarXML flow: Uninfe exchanges files through folders, while Zeus calls the web
    ''' service through the MDFe library.
    ''' </summary>
    Public Enum UsarQuem
        Uninfe = 0
        Zeus = 1
    End Enum

#End Region

#Region "Conversoes do XML "

    ''' <summary>
    ''' Converte uma instância da classe Versoes em uma string XML.
    ''' </summary>
    ''' <param name="versoes">Instância da classe Versoes</param>
    ''' <returns>String XML</returns>
    Public Function ObterXmlString(ByVal versoes As Versoes) As String
        Return FuncoesXml.ClasseParaXmlString(Of Versoes)(versoes)
    End Function
    ''' <summary>
    ''' Carrega os dados do objeto Versoes a partir de uma string XML.
    ''' </summary>
    ''' <param name="versoes">Instância da classe Versoes que será carregada com os valores do arquivo XML</param>
    ''' <param name="xmlString">String XML que será convertida para a classe</param>
    ''' <returns>Objeto Versoes carregado com os valores do arquivo XML</returns>
    Public Function CarregarDeXmlString(ByVal versoes As Versoes, ByVal xmlString As String) As Versoes
        ' Extracts the node named after the Versoes type from the string and returns a new object
        ' deserialized from it.
        Dim xml = FuncoesXml.ObterNodeDeStringXml(GetType(Versoes).Name, xmlString)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(xml)
    End Function
    ''' <summary>
    ''' Carrega os dados do objeto Versoes a partir de um arquivo XML.
    ''' </summary>
    ''' <param name="versoes">Instância da classe Versoes que será carregada com os valores do arquivo XML</param>
    ''' <param name="arquivoXml">Nome do arquivo que será carregado</param>
    ''' <returns>Objeto Versoes carregado com os valores do arquivo XML</returns>
    Public Function CarregarDeArquivoXml(ByVal versoes As Versoes, ByVal arquivoXml As String) As Versoes
        ' Same as CarregarDeXmlString, but the Versoes node is read from a file on disk.
        Dim xml = FuncoesXml.ObterNodeDeArquivoXml(GetType(Versoes).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(xml)
    End Function
#End Region

#Region "Carrega a ultima versão de LayOuts no sistema"


#End Region

#Region "Montagem dos Arquivos XML"
    ''' <summary>
    ''' Writes Conteudo as an XML file in pasta. Errors are shown in a modal message box and not
    ''' rethrown, so the caller keeps running as if the file had been written.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(ByVal Arquivo As String, ByVal Conteudo As String,
                                         Optional ByVal isUTF8 As Boolean = True,
                                         Optional ByVal pasta As String = "")

        Try

            If String.IsNullOrEmpty(Arquivo) Then
                Throw New Exception("Nome do arquivo deve ser informado")
            End If

            Dim stream As MemoryStream

            'Gravar o arquivo de envio
            If isUTF8 Then
                stream = funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                stream = funcoes.StringXmlToStream(Conteudo)
            End If

            ' Loading through XmlDocument makes a malformed Conteudo fail here rather than being
            ' written to disk. Setting XmlResolver to Nothing stops external resources from being
            ' resolved during the load.
            Dim doc As New XmlDocument
            doc.XmlResolver = Nothing
            doc.Load(stream)

            doc.Save(pasta & "\" & Arquivo)

        Catch ex As Exception
            frmModalGlobal = New Core.MetroMessageBox("Erro!", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try

    End Sub
#End Region


    ''' <summary>
    ''' Returns True only when a cStat of 107 is obtained. Other outcomes either throw to the caller
    ''' or return False with the reason in erroRetorno.
    ''' </summary>
    Public Function GerarXML(Optional usarquem As UsarQuem = UsarQuem.Uninfe) As Boolean
        Dim executou As Boolean = False
        ' Declared above Inicio, so its value survives each GoTo restart. It starts at 1000 and
        ' grows by 1000 per retry, and a retry happens only while the new value is below 10000,
        ' for at most 8 restarts (2000 through 9000).
        Dim tempoSleep As Integer = 1000
Inicio:
        executou = False
        erroRetorno = ""

        MDFeConfiguracao.VersaoWebService.VersaoLayout = VersaoServico.Versao300

        ArquivoVersaoP = PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe

        Dim VersoesXML = New Versoes()

        Dim Versoes = CarregarDeArquivoXml(VersoesXML, ArquivoVersaoP)
        Dim tipoAmb As TipoAmbiente

        ' An AmbienteCodigo of "1" selects Producao and any other number selects Homologacao; a
        ' non-numeric value makes CInt throw.
        If CInt(dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString) = 1 Then
            tipoAmb = TipoAmbiente.Producao
        Else
            tipoAmb = TipoAmbiente.Homologacao
        End If

        Dim consStatServ = New MDFe.Classes.Informacoes.StatusServico.MDFeConsStatServMDFe With {
            .Versao = MDFeConfiguracao.VersaoWebService.VersaoLayout,
            .TpAmb = tipoAmb,
            .XServ = "STATUS"}


        ' The timestamp makes each attempt use fresh names. Taking "X-ped-sta.xml" as an example,
        ' the derived files are X-ped-sta.err, X-ped-sta-ret.xml and X-sta.xml in PastaXmlRetorno.
        Dim nomeArquivoICMS = DataHora.ParaDataHoraString(Date.Now) & "-ped-sta.xml"
        Dim PastaValidar As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\" & nomeArquivoICMS
        Dim arquivoERRRetorno = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivoICMS.ToString.Replace(".xml", ".err")
        Dim arquivoRetorno = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivoICMS.ToString.Replace("-ped-sta.xml", "-ped-sta-ret.xml")
        Dim arquivoValidado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\Validado\" & nomeArquivoICMS.ToString

        ' Resolves to the same path as arquivoRetorno.
        Dim arquivoRetorno_PED_ICMS As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivoICMS.ToString.Replace("-ped-sta.xml", "-ped-sta-ret.xml")
        'Pasta Retorno
        Dim Retorno As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivoICMS.ToString.Replace("-ped-sta.xml", "-sta.xml")

        Dim destinoEnvio As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString & "\" & nomeArquivoICMS

        ' Creates the Validado subfolder of PastaValidar, where a validated request is expected to
        ' appear.
        If System.IO.Directory.Exists(PegarPastadeumArquivo_PATH(arquivoValidado.ToString)) = False Then
            System.IO.Directory.CreateDirectory(PegarPastadeumArquivo_PATH(arquivoValidado.ToString))
        End If


        Dim consStatServMDFe As MDFeConsStatServMDFe

        'apagando os arquivos da pasta de erro.
        For Each arquivo In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlErro").ToString, "*-ped-sta.xml")
            Try
                System.IO.File.Delete(arquivo)
            Catch ex As Exception
            End Try
        Next

        'apagando os arquivos da pasta de erro.
        For Each arquivo In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlErro").ToString, "*-sta.xml")
            Try
                System.IO.File.Delete(arquivo)
            Catch ex As Exception
            End Try
        Next

        'Apagando os arquivos da pasta de retorno
        For Each arquivo In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-ped-sta-ret.xml")
            Try
                System.IO.File.Delete(arquivo)
            Catch ex As Exception
            End Try
        Next

        'Apagando os arquivos da pasta de retorno
        For Each arquivo In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-ped-sta.err")
            Try
                System.IO.File.Delete(arquivo)
            Catch ex As Exception
            End Try
        Next

        'Apagando os arquivos da pasta de retorno
        For Each arquivo In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-sta.err")
            Try
                System.IO.File.Delete(arquivo)
            Catch ex As Exception
            End Try
        Next

        ' Unlike the loops above, a failed delete here is not caught and propagates out of
        ' GerarXML.
        For Each arquivo In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*.err")
            If System.IO.File.Exists(arquivo) Then
                System.IO.File.Delete(arquivo)
            End If
        Next


        consStatServMDFe = New MDFeConsStatServMDFe
        consStatServMDFe = consStatServ

        ' The serialized request is used only by the Uninfe branch.
        Dim xml_ = FuncoesXml.ClasseParaXmlString(Of MDFe.Classes.Informacoes.StatusServico.MDFeConsStatServMDFe)(consStatServMDFe)

        If usarquem = GerarXMLConsultaStatusServicoMDFe.UsarQuem.Zeus _
                    Then

            MDFeConfiguracao.ConfiguracaoCertificado = New ConfiguracaoCertificado

            ' Only the exact lowercase text "false" selects A1Repositorio; any other value,
            ' including "False", selects A3.
            If dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoInstalado").ToString = "false" Then
                MDFeConfiguracao.ConfiguracaoCertificado.TipoCertificado = DFe.Utils.TipoCertificado.A1Repositorio
            Else
                MDFeConfiguracao.ConfiguracaoCertificado.TipoCertificado = DFe.Utils.TipoCertificado.A3
            End If

            MDFeConfiguracao.ConfiguracaoCertificado.Serial = dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString
            MDFeConfiguracao.ConfiguracaoCertificado.CacheId = dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString
            MDFeConfiguracao.ConfiguracaoCertificado.ManterDadosEmCache = True

            ' Schemas are expected in a SchemasMDFe folder beside the running assembly.
            Dim caminhoExecutavel As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim().ToUpper)
            Dim caminhoSchemas As String = caminhoExecutavel & "\SchemasMDFe"
            MDFeConfiguracao.CaminhoSchemas = caminhoSchemas
            MDFeConfiguracao.CaminhoSalvarXml = ""
            MDFeConfiguracao.IsSalvarXml = False
            MDFeConfiguracao.VersaoWebService.VersaoLayout = VersaoServico.Versao300
            If dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString = "1" Then
                MDFeConfiguracao.VersaoWebService.TipoAmbiente = TipoAmbiente.Producao
            Else
                MDFeConfiguracao.VersaoWebService.TipoAmbiente = TipoAmbiente.Homologacao
            End If

            MDFeConfiguracao.VersaoWebService.UfEmitente = CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.meuCUF(DadosEmpresaLogada.UF.Trim))
            MDFeConfiguracao.VersaoWebService.TimeOut = 60000

            ' A synchronous call. This branch always ends by returning True on 107 or by throwing,
            ' and GerarXML has no handler, so any exception reaches the caller.
            Dim wsStatus As New ServicoMDFeStatusServico
            Dim resposta = wsStatus.MDFeStatusServico

            If resposta IsNot Nothing Then

                cStat = resposta.CStat
                xMotivo = resposta.XMotivo
                erroRetorno = cStat & "-" & xMotivo

                If CInt(cStat) = 107 Then
                    executou = True
                    Return executou
                Else
                    Throw New Exception(erroRetorno)
                End If


            Else
                Throw New Exception()
            End If

        Else
            ' The request goes to PastaValidar. If the write fails, the error is only shown, and
            ' the polling below then waits without a response.
            GravarArquivoParaEnvio(nomeArquivoICMS, xml_, True, dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString)

        End If
        ' Only the Uninfe branch reaches this point. After a fixed 5 s wait, the loop checks once
        ' per second, for up to 40 checks, for any of the expected result files.
        Thread.Sleep(5000)

        For i = 0 To 39
            Thread.Sleep(1000)
            Application.DoEvents()

            If i >= 40 Then
                Exit For
            End If


            If System.IO.File.Exists(arquivoERRRetorno) Then
                Exit For
            ElseIf System.IO.File.Exists(arquivoValidado) Then
                Exit For
            ElseIf System.IO.File.Exists(arquivoRetorno) Then
                Exit For
            ElseIf File.Exists(arquivoRetorno_PED_ICMS) Then
                Exit For
            End If
        Next

        ' Extra wait before reading, growing by 1 s with each retry.
        Thread.Sleep(tempoSleep)

        'Verificando se o arquivo de retorno existe.
        If System.IO.File.Exists(arquivoRetorno_PED_ICMS) Then
            ' The X-ped-sta-ret.xml file carries the validation result; "1" means the request
            ' passed and can be sent.
            cStat = ObterNodeDeArquivoXml("cStat", arquivoRetorno_PED_ICMS)
            xMotivo = ObterNodeDeArquivoXml("xMotivo", arquivoRetorno_PED_ICMS)
            System.IO.File.Delete(arquivoRetorno_PED_ICMS)
            ' File.Move throws if its destination exists, so any earlier file in the send folder
            ' is removed first.
            System.IO.File.Delete(destinoEnvio)

            If cStat = "1" Then

                ' Moving the validated file into PastaXmlEnvio hands it on for sending. The loop
                ' below then waits up to 40 s for X-sta.err or the final X-sta.xml response.
                System.IO.File.Move(arquivoValidado, destinoEnvio)
                Thread.Sleep(tempoSleep)
                For i = 0 To 39

                    If System.IO.File.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivoICMS.Replace("-ped-sta.xml", "-sta.err")) Then


                        Try
                            arquivoERRRetorno = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivoICMS.Replace("-ped-sta.xml", "-sta.err")


                            'Arquivo erro
                            Dim leitor As New StreamReader(arquivoERRRetorno)
                            Dim conteudo As String = leitor.ReadToEnd
                            leitor.Close()
                            leitor.Dispose()
                            leitor = Nothing
                            System.IO.File.Delete(arquivoERRRetorno)


                            erroRetorno = conteudo
                            xMotivo = conteudo
                            ' An error text that mentions a \Temp\ path, or that is blank, is
                            ' treated as transient and triggers a restart while the retry limit
                            ' allows.
                            If erroRetorno.Contains("\Temp\") _
                                    OrElse erroRetorno.Trim = "" Then
                                tempoSleep = tempoSleep + 1000

                                If tempoSleep < 10000 Then
                                    GoTo Inicio
                                End If
                            End If

                            ' Caught by the empty Catch below, so the loop goes on with
                            ' erroRetorno holding the .err file contents.
                            Throw New Exception(erroRetorno)


                        Catch ex As Exception
                        End Try

                    End If


                    ' This throw sits outside the Try, so an error containing "ErrorCode|" ends
                    ' GerarXML with an exception.
                    If erroRetorno.Trim.Contains("ErrorCode|") Then
                        i = 40
                        Throw New Exception(erroRetorno)
                    End If

                    Thread.Sleep(1000)
                    Application.DoEvents()

                    If i >= 40 Then
                        Exit For
                    End If

                    If System.IO.File.Exists(Retorno) Then
                        Exit For
                    End If

                Next

                ' A failure while reading X-sta.xml, for example when it never appeared, is caught
                ' below. Its message becomes erroRetorno, and GerarXML then returns False.
                Try
                    'verificando se existe o arquivo RETORNO
                    cStat = ObterNodeDeArquivoXml("cStat", Retorno).ToString
                    ' Removes a namespaced opening tag from the read text, if present, before CInt
                    ' parses cStat.
                    cStat = cStat.ToString.Replace("<cStat xmlns=""http://www.portalfiscal.inf.br/mdfe"">", "")
                    xMotivo = ObterNodeDeArquivoXml("xMotivo", Retorno)
                    xMotivo = xMotivo.ToString.Replace("<xMotivo xmlns=""http://www.portalfiscal.inf.br/mdfe"">", "")

                    If CInt(cStat) = 107 Then
                        erroRetorno = cStat & " - " & xMotivo
                        System.IO.File.Delete(Retorno)
                        executou = True


                    Else
                        ' Caught below. The message is the erroRetorno already set, so the outcome
                        ' is False with that text.
                        Throw New Exception(erroRetorno)
                    End If

                    System.IO.File.Delete(Retorno)

                Catch ex As Exception
                    erroRetorno = ex.Message
                End Try

            Else
                System.IO.File.Delete(arquivoRetorno_PED_ICMS)
                System.IO.File.Delete(arquivoValidado)
                ' A validation result other than "1" becomes the error, as cStat and xMotivo on
                ' separate lines.
                erroRetorno = cStat & vbNewLine & xMotivo

                If erroRetorno.Contains("\Temp\") Then
                    tempoSleep = tempoSleep + 1000
                    If tempoSleep < 10000 Then
                        GoTo Inicio
                    End If
                End If

                Throw New Exception(erroRetorno)
            End If

            System.IO.File.Delete(arquivoRetorno_PED_ICMS)
            System.IO.File.Delete(arquivoValidado)

        Else
            ' In the folder flow erroRetorno is still empty here, so a missing validation result
            ' always leads to a restart until the retry limit is reached.
            If erroRetorno = "" Then

                tempoSleep = tempoSleep + 1000
                If tempoSleep < 10000 Then
                    GoTo Inicio
                End If

            End If
        End If


        'arquivo de erro de envio
        If System.IO.File.Exists(arquivoRetorno) Then
            Dim teste As String = ObterNodeDeArquivoXml("cStat", arquivoRetorno)
            Dim teste1 As String = ObterNodeDeArquivoXml("xMotivo", arquivoRetorno)


            System.IO.File.Delete(arquivoRetorno)
            erroRetorno = teste & vbNewLine & teste1
            If erroRetorno.Contains("\Temp\") _
                OrElse erroRetorno.Trim = "" Then
                tempoSleep = tempoSleep + 1000
                If tempoSleep < 10000 Then
                    GoTo Inicio
                End If
            End If
            Throw New Exception(erroRetorno)

        End If

        ' False is returned when the retries run out without a result file, or when X-sta.xml
        ' gives a status other than 107.
        Return executou
    End Function

End Class
