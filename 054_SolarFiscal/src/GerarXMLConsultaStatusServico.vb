' Queries the NF-e service status either directly through the Zeus `ServicosNFe` client or by
' writing a request XML into UniNFe's folders and polling for the files UniNFe writes back.
' `GerarXML` builds a `consStatServ` request from the logged company's UF and the environment code
' in the shared DataTable. It then clears leftover status files and takes one of the two paths;
' the file path hands the request to `GravarArquivoParaEnvio` and waits for an error, validation
' or return file. Results land in the public `cStat`, `xMotivo`, `erroRetorno` and
' `RetornoConsulta` fields, while any failure is shown in a modal message box. The shared
' `dt_uninfeEmpresaSelecionada` and `DadosEmpresaLogada` must be filled before calling, since row
' 0 is read without a check.
Imports System.Threading
Imports System.Windows.Forms
Imports System.Xml
Imports System.IO

Imports NFe.Classes
Imports DFe.Classes



Imports DFe.Utils
Imports Loguin.Entidades
Imports Key.Entidades

Public Class GerarXMLConsultaStatusServico

    ''' <summary>
    ''' Reused for every error dialog in this class; each error replaces it with a new
    ''' `MetroMessageBox` shown modally.
    ''' </summary>
    Dim frmModalGlobal As New Form
    ''' <summary>
    ''' Joined to the folder of `executavelUninfe` in `GerarXML` to form `ArquivoVersaoP`.
    ''' </summary>
    Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"
    Dim ArquivoVersaoP As String = ""

    ''' <summary>
    ''' Replaced only on the UniNFe path, after the `-sta.xml` return file has been parsed.
    ''' </summary>
    Public RetornoConsulta As New NFe.Classes.Servicos.Status.retConsStatServ

    Public cStat As String
    Public xMotivo As String
    Public erroRetorno As String
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    ''' <summary>
    ''' Shared, so every instance reads the same table; row 0 must have `AmbienteCodigo`,
    ''' `PastaValidar`, `PastaXmlRetorno`, `PastaXmlEnvio` and `PastaXmlErro`.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable


    'A gente acaba tendo um método desse, para cada classe que utilizamos o serializador
    'XML do .NET, isso evita a dependëncia do dll WStringFunctions.dll e reduz o trabalho
    'na hora de compilar.
    Public Function ObterXmlString(versoes As Versoes) As String
        Return FuncoesXml.ClasseParaXmlString(versoes)
    End Function

    ''' <summary>
    ''' Extracts the element named after the `Versoes` type from the string and deserializes it into
    ''' a new instance; the `versoes` argument is not read.
    ''' </summary>
    Public Function CarregarDeXmlString(versoes As Versoes, xmlString As String) As Versoes
        Dim xmlClasse As String = FuncoesXml.ObterNodeDeStringXml(GetType(Versoes).Name, xmlString)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(xmlClasse)
    End Function

    ''' <summary>
    ''' Same as the string overload, but the `Versoes` element is read from a file on disk.
    ''' </summary>
    Public Function CarregarDeArquivoXml(versoes As Versoes, arquivoXml As String) As Versoes
        Dim xmlClasse As String = FuncoesXml.ObterNodeDeArquivoXml(GetType(Versoes).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(xmlClasse)
    End Function

    ''' <summary>
    ''' Reads the `retConsStatServ` element from a file, as written by UniNFe in its `-sta.xml`
    ''' return, and deserializes it into a new object.
    ''' </summary>
    Public Function CarregarDeRetXL(versoes As NFe.Classes.Servicos.Status.retConsStatServ, arquivoXml As String) As NFe.Classes.Servicos.Status.retConsStatServ
        Dim xmlClasse As String = FuncoesXml.ObterNodeDeArquivoXml(GetType(NFe.Classes.Servicos.Status.retConsStatServ).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of NFe.Classes.Servicos.Status.retConsStatServ)(xmlClasse)
    End Function

    ''' <summary>
    ''' Returns True only when the UniNFe path parses a final return, or when Zeus answers with
    ''' cStat 107. Errors are caught, shown in a dialog and give False, so callers must read the
    ''' public fields for details.
    ''' </summary>
    Public Function GerarXML(Optional usarquem As UsarQuem = UsarQuem.Uninfe, Optional ByVal modeloDocumento As String = "55", Optional versaoEmissaoNFe As String = "4.00") As Boolean

        Dim executou As Boolean = False
        erroRetorno = ""

        Try

            ArquivoVersaoP = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe

            Dim versao As Object

            ' Any value other than "3.10" after trimming falls back to 4.00; for example, "4.0" or
            ' an empty string both give "4.00".
            If versaoEmissaoNFe.Trim() = "3.10" Then
                versao = "3.10"
            Else
                versao = "4.00"
            End If

            'Gerar o pedido de consulta da situação do serviço das NF-e, salvar o arquivo na listagem de pendentes para envio e aguardar o UniNFe enviar o arquivo
            Dim consulta = New NFe.Classes.Servicos.Status.consStatServ With {.cUF = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.meuCUF(DadosEmpresaLogada.UF), .tpAmb = dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString, .versao = versao}
            Dim cStatusXML = NFe.Utils.Status.ExtconsStatServ.ObterXmlString(consulta)

            ' The timestamp name drives every other path below. For a request named T-ped-sta.xml,
            ' UniNFe answers with T-ped-sta.err, T-ped-sta-ret.xml or T-sta.xml in
            ' `PastaXmlRetorno`.
            Dim arquivoPedido As String = DFe.Utils.DataHora.ParaDataHoraString(Date.Now) & "-ped-sta.xml"
            Dim arquivo_PEDIDO As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\" & arquivoPedido
            Dim arquivo_ERRO As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & arquivoPedido.ToString.Replace(".xml", ".err")
            ' Resolves to the same path as `arquivo_XML_DE_RETORNO`, so whichever check runs first
            ' consumes the file.
            Dim arquivo_ERRO_RET As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & arquivoPedido.ToString.Replace("-ped-sta.xml", "-ped-sta-ret.xml")
            ' Presence of the request in the `Validado` subfolder is one of the signals that ends
            ' the first wait.
            Dim arquivo_CONSULTA_RESPOSTA As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\Validado\" & arquivoPedido.ToString
            Dim arquivo_XML_DE_RETORNO As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & arquivoPedido.ToString.Replace("-ped-sta.xml", "-ped-sta-ret.xml")
            Dim arquivo_XML_DE_RET As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & arquivoPedido.ToString.Replace("-ped-sta.xml", "-sta.xml")
            Dim arquivo_XML_DE_CONSULTA As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString & "\" & arquivoPedido

            ' The `Validado` folder is created up front so that the later `File.Move` out of it
            ' has a valid source directory.
            If Not Directory.Exists(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivo_CONSULTA_RESPOSTA.ToString)) Then
                Directory.CreateDirectory(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivo_CONSULTA_RESPOSTA.ToString))
            End If


            'retirar todos os arquivos de erro
            For Each className As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlErro").ToString, "*-ped-sta.xml")
                ' Delete failures are ignored so that a locked leftover file does not stop the
                ' query.
                Try
                    File.Delete(className)
                Catch ex As Exception
                End Try
            Next

            'retirar todas as requisicoes da consulta anterior
            For Each className As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlErro").ToString, "*-sta.xml")
                Try
                    File.Delete(className)
                Catch ex As Exception
                End Try
            Next

            'retirar todos os arquivos de retorno de erro
            For Each className As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-ped-sta-ret.xml")
                Try
                    File.Delete(className)
                Catch ex As Exception
                End Try
            Next

            'para todos os arquivos de xml de retorno de erro no SEFAZ que estiver na pasta
            For Each className As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-ped-sta.err")
                Try
                    File.Delete(className)
                Catch ex As Exception
                End Try
            Next

            'para todos os arquivos de xml de retorno de erro do UNINFE que estiver na pasta
            For Each className As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-sta.err")
                Try
                    File.Delete(className)
                Catch ex As Exception
                End Try
            Next

            ' The Zeus path skips the whole file exchange and returns or throws inside this block,
            ' but the cleanup above has already run.
            If usarquem = UsarQuem.Zeus Then
                Dim configApp As New ConfiguracaoApp


                ' Schemas are taken from a `SchemasNFe` folder beside the running assembly. Any
                ' `modeloDocumento` other than "55" is sent as model 65.
                configApp = ConfiguraZeusNF.ConfigurarZeusNF("Status",
                                                                   Path.GetDirectoryName(Reflection.Assembly.
                                                                                          GetExecutingAssembly().
                                                                                          Location.Trim().ToUpper()) &
                                                                   "\SchemasNFe", "", False, dt_uninfeEmpresaSelecionada, DadosEmpresaLogada, 10000,
                                                                  IIf(modeloDocumento = "55", "55", "65"), versaoEmissaoNFe)

                Dim cfgServico = configApp.CfgServico
                Dim servicoNFe = New NFe.Servicos.ServicosNFe(cfgServico, Nothing)

                Try
                    Dim retornoNfeStatusServico As NFe.Servicos.Retorno.RetornoNfeStatusServico = servicoNFe.NfeStatusServico()
                    cStat = retornoNfeStatusServico.Retorno.cStat.ToString.Trim
                    xMotivo = retornoNfeStatusServico.Retorno.xMotivo.ToString.Trim
                    erroRetorno = cStat & "-" & xMotivo

                    xMotivo = erroRetorno
                    ' Only cStat 107 counts as success. Any other code is thrown as
                    ' "cStat-xMotivo", re-wrapped below, and ends in the outer dialog with False
                    ' returned.
                    If cStat.Trim() <> "107" Then
                        Throw New Exception(erroRetorno)

                    End If
                    Return True
                Catch ex As Exception
                    Throw New Exception(ex.Message)
                End Try

            End If


            ' Writes the request into `PastaValidar` for UniNFe to pick up. A write failure is
            ' shown by `GravarArquivoParaEnvio` itself and is not rethrown, so the wait below
            ' still runs.
            GravarArquivoParaEnvio(arquivoPedido, cStatusXML, True, dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString())

            ' Polls once a second for up to 40 seconds, pumping UI messages so the form stays
            ' responsive. It stops as soon as any of the four answer files appears.
            For contar = 0 To 39
                Thread.Sleep(1000)
                Application.DoEvents()
                If (contar >= 40) Then
                    Exit For
                Else
                    If (File.Exists(arquivo_ERRO)) Then
                        Exit For
                    ElseIf (File.Exists(arquivo_CONSULTA_RESPOSTA)) Then
                        Exit For
                    ElseIf (File.Exists(arquivo_ERRO_RET)) Then
                        Exit For
                    ElseIf (File.Exists(arquivo_XML_DE_RETORNO)) Then
                        Exit For
                    End If
                End If
            Next

            'Verificar se deu erro de agendamento, e se deu erro interrompe o processo e exibe a mensagem de erro de agendamento
            If (File.Exists(arquivo_ERRO)) Then
                ' The whole `.err` text becomes the exception message, and the file is removed so
                ' the next query starts clean.
                Dim sr As New StreamReader(arquivo_ERRO)
                Dim st As String = sr.ReadToEnd()
                sr.Close()
                sr.Dispose()
                sr = Nothing
                File.Delete(arquivo_ERRO)
                erroRetorno = st
                Throw New Exception(erroRetorno)
            End If

            If (File.Exists(arquivo_XML_DE_RETORNO)) Then

                ' `cStat` and `xMotivo` are read from the validation return before it is deleted.
                cStat = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivo_XML_DE_RETORNO)
                xMotivo = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arquivo_XML_DE_RETORNO)
                File.Delete(arquivo_XML_DE_RETORNO)
                File.Delete(arquivo_XML_DE_CONSULTA)
                ' A cStat of "1" lets the request go on: it is moved from `Validado` into
                ' `PastaXmlEnvio` for sending. Any other value is thrown in the Else branch.
                If cStat = "1" Then


                    System.IO.File.Move(arquivo_CONSULTA_RESPOSTA, arquivo_XML_DE_CONSULTA)

                    ' Second wait, up to about 40 seconds, for the final `-sta.xml` or a
                    ' `-sta.err` written by UniNFe.
                    For contar = 0 To 39
                        'recuperar os dados da consulta
                        If (System.IO.File.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & arquivoPedido.Replace("-ped-sta.xml", "-sta.err"))) Then

                            ' The exception thrown here is caught by this block's own Catch. What
                            ' it leaves behind is `erroRetorno` holding the error text, which the
                            ' check below examines.
                            Try
                                arquivo_ERRO = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & arquivoPedido.Replace("-ped-sta.xml", "-sta.err")

                                Dim sr As New StreamReader(arquivo_ERRO)
                                Dim st As String = sr.ReadToEnd()
                                sr.Close()
                                sr.Dispose()
                                sr = Nothing
                                File.Delete(arquivo_ERRO)
                                erroRetorno = st
                                xMotivo = erroRetorno
                                Throw New Exception(erroRetorno)

                            Catch ex As Exception


                            End Try
                        End If

                        ' Only error text containing "ErrorCode|" aborts the wait. Other `.err`
                        ' content is kept in `erroRetorno` while polling goes on.
                        If erroRetorno.Trim.Contains("ErrorCode|") = True Then

                            contar = 40
                            Throw New Exception(erroRetorno)

                        End If

                        Thread.Sleep(1000)
                        Application.DoEvents()
                        If (contar >= 40) Then
                            Exit For
                        Else
                            If (File.Exists(arquivo_XML_DE_RET)) Then
                                Exit For
                            End If
                        End If
                    Next

                    Dim PEDSTARET As New NFe.Classes.Servicos.Status.retConsStatServ
                    ' If the wait ended without `-sta.xml` appearing, this read fails and the
                    ' outer handler shows the error.
                    Dim RetConsult = CarregarDeRetXL(PEDSTARET, arquivo_XML_DE_RET)
                    RetornoConsulta = RetConsult
                    Try
                        cStat = RetornoConsulta.cStat
                        ' Even on success, `erroRetorno` carries cStat and xMotivo on two lines,
                        ' for callers that display it.
                        erroRetorno = RetornoConsulta.cStat & vbNewLine & RetornoConsulta.xMotivo
                        xMotivo = RetornoConsulta.xMotivo


                    Catch ex As Exception
                        erroRetorno = RetornoConsulta.cStat & vbNewLine & RetornoConsulta.xMotivo
                        xMotivo = RetornoConsulta.xMotivo
                    End Try

                    File.Delete(arquivo_XML_DE_RET)
                    ' The only place `executou` becomes True on the UniNFe path.
                    executou = True

                Else

                    ' The validation return was rejected, so the validated copy is removed and the
                    ' codes are reported as "cStat, newline, xMotivo".
                    File.Delete(arquivo_XML_DE_RETORNO)
                    File.Delete(arquivo_CONSULTA_RESPOSTA)
                    erroRetorno = cStat & vbNewLine & xMotivo
                    Throw New Exception(erroRetorno)

                End If
                File.Delete(arquivo_XML_DE_RETORNO)
                File.Delete(arquivo_CONSULTA_RESPOSTA)

            End If

            ' Reached only if no earlier branch threw; a return found here is always treated as an
            ' error.
            If (File.Exists(arquivo_ERRO_RET)) Then

                Dim cStat1 As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivo_ERRO_RET)
                Dim xMotivo1 As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arquivo_ERRO_RET)
                File.Delete(arquivo_ERRO_RET)
                erroRetorno = cStat1 & vbNewLine & xMotivo1
                Throw New Exception(erroRetorno)
            End If

        Catch ex As Exception
            ' Every failure in this method, including the re-wrapped Zeus error, ends here as a
            ' modal dialog, and the method then returns the current `executou`.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try
        Return executou


    End Function

    ''' <summary>
    ''' `pasta` is the folder the file is saved into, and `Arquivo` is joined to it with a
    ''' backslash. `isUTF8` chooses which helper turns the string into a stream.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(Arquivo As String, Conteudo As String, Optional isUTF8 As Boolean = True, Optional pasta As String = "")
        'pasta vai o endereço ou nome da pasta do EMPRESA A SER GRAVADO O ARQUIVO
        Try
            If String.IsNullOrEmpty(Arquivo) Then
                Throw New Exception("Nome do arquivo deve ser informado")
            End If

            Dim Stream As System.IO.MemoryStream

            If isUTF8 Then
                Stream = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                Stream = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStream(Conteudo)
            End If

            Dim xmlDoc As New XmlDocument
            ' Loading through `XmlDocument` makes malformed content fail here, before anything is
            ' written to disk.
            xmlDoc.Load(Stream)
            xmlDoc.Save(pasta & "\" & Arquivo)

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try
    End Sub


    ''' <summary>
    ''' Chooses the transport for `GerarXML`: Uninfe uses folder exchange, while Zeus calls the
    ''' service directly.
    ''' </summary>
    Public Enum UsarQuem
        Uninfe = 0
        Zeus = 1
    End Enum

End Class
