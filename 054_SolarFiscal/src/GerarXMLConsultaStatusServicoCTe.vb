' Queries the status of the CT-e service for the selected company, either by calling the service
' in-process through the CTe library or by exchanging XML files with an external program through
' its watched folders. GerarXML reads VersoesPadrao.xml from the folder of executavelUninfe,
' builds the consStatServCte request and clears leftover status files. It then either configures
' the shared ConfiguracaoServico singleton and calls StatusServico, or writes the request to the
' validation folder and polls once a second for a result file. Every setting comes from the first
' row of the shared dt_uninfeEmpresaSelecionada, and results are left in cStat, xMotivo,
' erroRetorno and RetornoConsulta.
Imports System.Xml.Serialization
Imports System.IO
Imports System.Xml
Imports Loguin.Entidades
Imports Key.Entidades
Imports CTe.Utils.Extencoes

''' <summary>
''' Any failure is shown in a modal Solar message box rather than passed to the caller, so callers
''' must read the Boolean result and the public result fields.
''' </summary>
Public Class GerarXMLConsultaStatusServicoCte
    ''' <summary>
    ''' Replaced with a new message box each time an error is shown.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"
    Dim ArquivoVersaoP As String = ""
    ''' <summary>
    ''' Chooses the branch in GerarXML: Zeus calls the web service directly and returns early, while
    ''' Uninfe uses the folder exchange.
    ''' </summary>
    Enum UsarQuem
        Uninfe
        Zeus
    End Enum
    ''' <summary>
    ''' Filled only in the file-exchange branch, and only when the intermediate return file carries
    ''' cStat "1".
    ''' </summary>
    Public RetornoConsulta As New CTe.Classes.Servicos.Status.retConsStatServCte
    Public cStat As String
    Public xMotivo As String
    ''' <summary>
    ''' Reset to empty at the start of each GerarXML call, so a run that times out without any
    ''' result file leaves it empty.
    ''' </summary>
    Public erroRetorno As String
    ''' <summary>
    ''' Only its folder is used; VersoesPadrao.xml is expected in that same folder.
    ''' </summary>
    Public executavelUninfe As String
    ''' <summary>
    ''' Shared by every instance. GerarXML reads only Rows(0), which must have the columns
    ''' AmbienteCodigo, PastaValidar, PastaXmlRetorno, PastaXmlErro, PastaXmlEnvio,
    ''' CertificadoInstalado and CertificadoSerial.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

    ''' <summary>
    ''' Serializes the versions object to an XML string through FuncoesXml.
    ''' </summary>
    Public Function ObterXmlString(ByVal versoes As Versoes) As String
        Dim versoesString = FuncoesXml.ClasseParaXmlString(versoes)
        Return versoesString
    End Function

    ''' <summary>
    ''' The passed instance is not read. The node named after the Versoes type is cut out of the
    ''' string and deserialized into a new object, which is returned.
    ''' </summary>
    Public Function CarregarDeXmlString(ByVal versoes As Versoes, ByVal xmlString As String) As Versoes
        Dim versoesString = FuncoesXml.ObterNodeDeStringXml(GetType(Versoes).Name, xmlString)
        Dim retorno = FuncoesXml.XmlStringParaClasse(Of Versoes)(versoesString)


        Return retorno
    End Function
    ''' <summary>
    ''' Same as CarregarDeXmlString, but the Versoes node is taken from a file on disk; GerarXML
    ''' uses this to read VersoesPadrao.xml.
    ''' </summary>
    Public Function CarregarDeArquivoXml(ByVal versoes As Versoes, ByVal arquivoXml As String) As Versoes

        Dim versoesString = FuncoesXml.ObterNodeDeArquivoXml(GetType(Versoes).Name, arquivoXml)
        Dim retorno = FuncoesXml.XmlStringParaClasse(Of Versoes)(versoesString)

        Return retorno
    End Function

    ''' <summary>
    ''' Deserializes the retConsStatServCte node of a response file into a new object; the passed
    ''' instance only supplies the return type.
    ''' </summary>
    Public Function CarregarDeRetXL(ByVal versoes As CTe.Classes.Servicos.Status.retConsStatServCte, ByVal arquivoXml As String) As CTe.Classes.Servicos.Status.retConsStatServCte

        Dim versoesString = FuncoesXml.ObterNodeDeArquivoXml(GetType(CTe.Classes.Servicos.Status.retConsStatServCte).Name, arquivoXml)
        Dim retorno = FuncoesXml.XmlStringParaClasse(Of CTe.Classes.Servicos.Status.retConsStatServCte)(versoesString)

        Return retorno
    End Function

    ''' <summary>
    ''' Writes Conteudo as an XML file named Arquivo inside pasta. An empty name, or content that
    ''' XmlDocument cannot parse, is reported in a message box and nothing is written, and the
    ''' caller is not told.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(ByVal Arquivo As String, _
                                         ByVal Conteudo As String, _
                                         Optional ByVal isUTF8 As Boolean = True,
                                            Optional pasta As String = "")
        Try

            ' Thrown inside the Try, so this ends in the message box below and not with the
            ' caller.
            If String.IsNullOrEmpty(Arquivo) Then Throw New Exception("Nome do arquivo deve ser informado")

            'Linha abaixo Modificado para StringXmlToStreamUTF8, pois grava no arquivo os caracteres de BOM

            Dim ms As MemoryStream
            If isUTF8 Then ' Corrigido para gravar em UTF8.
                ms = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                ms = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStream(Conteudo)
            End If

            ' Loading into an XmlDocument parses the content, so malformed XML fails here before
            ' any file is created.
            Dim doc = New XmlDocument
            doc.Load(ms)

            doc.Save(pasta & "\" & Arquivo)


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub


    ''' <summary>
    ''' Returns True only when the file exchange yields a response with cStat "1", or when the
    ''' direct call returns cStat 107. Every exception, including those thrown on purpose below,
    ''' reaches the outer Catch, shows a message box and returns False.
    ''' </summary>
    Public Function GerarXML(Optional ByVal usarquem As UsarQuem = GerarXMLConsultaStatusServicoCte.UsarQuem.Uninfe) As Boolean
        Dim EnviadoSucesso As Boolean = False
        erroRetorno = ""
        Try
            ArquivoVersaoP = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe
            Dim versoes As Versoes = New Versoes
            ' The file name is the constant VersoesPadrao.xml joined to the folder of
            ' executavelUninfe.
            versoes = CarregarDeArquivoXml(versoes, ArquivoVersaoP)

            Dim versao As CTe.Classes.Servicos.Tipos.versao
            ' Exact string comparison: only "3.00" selects layout 3.00, and any other value,
            ' including an empty one, falls back to 2.00.
            If versoes.VersaoP7 = "3.00" Then
                versao = CTe.Classes.Servicos.Tipos.versao.ve300
            Else
                versao = CTe.Classes.Servicos.Tipos.versao.ve200
            End If
            Dim ObjConsStatServ As New CTe.Classes.Servicos.Status.consStatServCte
            ObjConsStatServ.versao = versao
            ' AmbienteCodigo must hold an integer; CInt throws on anything else.
            ObjConsStatServ.tpAmb = CInt(dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString())
            Dim Consulta = ObjConsStatServ.ObterXmlString

            ' The timestamp makes the name unique for each run. For a base name "X-ped-sta.xml"
            ' the paths below expect "X-ped-sta.err" and "X-ped-sta-ret.xml" in PastaXmlRetorno,
            ' "X-sta.xml" as the final response, and "PastaValidar\Validado\X-ped-sta.xml" for the
            ' validated copy.
            Dim arquivoConsultaStatus As String = DFe.Utils.DataHora.ParaDataHoraString(DateTime.Now) & "-ped-sta.xml"
            Dim arquivoConsultaStatusPathValidar As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString() & "\" & arquivoConsultaStatus
            Dim arquivoConsultaStatusPathErro As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & arquivoConsultaStatus.ToString().Replace(".xml", ".err")
            Dim arquivoConsultaStatusPathRetorno As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & arquivoConsultaStatus.ToString.Replace("-ped-sta.xml", "-ped-sta-ret.xml")
            Dim arquivoConsultaStatusPathValidado As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString() & "\Validado\" & arquivoConsultaStatus.ToString
            ' Builds the same path as arquivoConsultaStatusPathRetorno, so the check at the
            ' ErroStatus branch always reads that file before the Retorno branch can.
            Dim arquivoConsultaStatusPathErroStatus As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & arquivoConsultaStatus.ToString().Replace("-ped-sta.xml", "-ped-sta-ret.xml")

            Dim arquivoConsultaStatusPathStatusResposta As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & arquivoConsultaStatus.ToString().Replace("-ped-sta.xml", "-sta.xml")
            Dim arquivoConsultaStatus_Enviado_Respondido As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString() & "\" & arquivoConsultaStatus

            ' The Validado subfolder is created up front because the poll loop below checks for
            ' the validated copy inside it.
            If Not Directory.Exists(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoConsultaStatusPathValidado.ToString())) Then
                Directory.CreateDirectory(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoConsultaStatusPathValidado.ToString()))
            End If


            '----Apaga arquivos das pastas---------') 

            For Each _file As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlErro").ToString(), "*-ped-sta.xml")
                Try
                    File.Delete(_file)
                Catch objException As Exception

                End Try
            Next

            For Each _file As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlErro").ToString(), "*-sta.xml")
                Try
                    File.Delete(_file)
                Catch objException As Exception

                End Try
            Next

            For Each _file As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString(), "*-ped-sta-ret.xml")
                Try
                    File.Delete(_file)
                Catch objException As Exception

                End Try
            Next

            For Each _file As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString(), "*-ped-sta.err")
                Try
                    File.Delete(_file)
                Catch objException As Exception

                End Try
            Next

            For Each _file As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString(), "*-sta.err")
                Try
                    File.Delete(_file)
                Catch objException As Exception

                End Try
            Next
            '------------------------------------



            If usarquem = GerarXMLConsultaStatusServicoCte.UsarQuem.Zeus Then
                Dim cfg As DFe.Utils.ConfiguracaoCertificado
                'Consome CTe pelo componente
                cfg = New DFe.Utils.ConfiguracaoCertificado

                With cfg
                    ' Case-sensitive text test: only the exact string "false" selects an A1
                    ' certificate from the store, and any other value selects A3.
                    If dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoInstalado").ToString = "false" Then
                        .TipoCertificado = DFe.Utils.TipoCertificado.A1Repositorio
                    Else
                        .TipoCertificado = DFe.Utils.TipoCertificado.A3
                    End If
                    .Serial = dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString()
                    .CacheId = dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString()
                    ' The serial is also used as the cache key, so the loaded certificate is
                    ' reused across calls.
                    .ManterDadosEmCache = True
                End With
                'passando a configuração do Certificado
                CTe.Classes.ConfiguracaoServico.Instancia.ConfiguracaoCertificado = cfg
                CTe.Classes.ConfiguracaoServico.Instancia.TimeOut = 10000 '10segundos
                CTe.Classes.ConfiguracaoServico.Instancia.cUF = CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.meuCUF(DadosEmpresaLogada.UF))
                ' Only "1" means production; any other code, including an empty one, uses the
                ' homologation environment.
                If dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString() = "1" Then

                    CTe.Classes.ConfiguracaoServico.Instancia.tpAmb = DFe.Classes.Flags.TipoAmbiente.Producao
                Else
                    CTe.Classes.ConfiguracaoServico.Instancia.tpAmb = DFe.Classes.Flags.TipoAmbiente.Homologacao
                End If
                CTe.Classes.ConfiguracaoServico.Instancia.VersaoLayout = CTe.Classes.Servicos.Tipos.versao.ve300
                'path absoluto

                Dim pathAbsoluto As String = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location.Trim().ToUpper())
                Dim raizSchemas As String = pathAbsoluto & "\" & "SchemasCTe"

                CTe.Classes.ConfiguracaoServico.Instancia.DiretorioSchemas = raizSchemas

                CTe.Classes.ConfiguracaoServico.Instancia.IsSalvarXml = False
                CTe.Classes.ConfiguracaoServico.Instancia.DiretorioSalvarXml = ""

                Dim wsProxy = New CTe.Servicos.ConsultaStatus.StatusServico()

                Try

                    ' Only cStat 107 counts as success. Any other code is thrown with the text
                    ' "cStat-xMotivo", for example "108-...".
                    Dim retornoWS = wsProxy.ConsultaStatus(Nothing)
                    cStat = retornoWS.cStat.ToString.Trim()
                    xMotivo = retornoWS.xMotivo.ToString.Trim()
                    erroRetorno = cStat & "-" & xMotivo
                    xMotivo = erroRetorno
                    If cStat.Trim <> "107" Then Throw New Exception(erroRetorno)

                    Return True
                Catch ex As Exception

                    ' Errors whose message contains "Referência" are replaced with a retry-later
                    ' message. All errors are rethrown to the outer Catch, so this branch returns
                    ' False after showing the box.
                    If ex.Message.Contains("Referência") Then
                        erroRetorno = "Pode ser que o serviço esteja paralizado..." & vbNewLine & "Tente novamente mais tarde."
                    Else
                        erroRetorno = ex.Message
                    End If

                    Throw New Exception(erroRetorno)
                End Try

            End If

            ' Dropping the request into PastaValidar hands it to the external program. If writing
            ' fails, the box is shown and the loop below still waits the full 40 seconds.
            GravarArquivoParaEnvio(arquivoConsultaStatus, Consulta, True, dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString())
            Dim i As Integer = 0
            ' Waits up to about 40 seconds, sleeping one second before each check. DoEvents keeps
            ' the UI responsive, and the loop stops early as soon as any of the four watched files
            ' appears.
            While i < 40
                System.Threading.Thread.Sleep(1000)
                Application.DoEvents()
                i += 1
                If (i >= 40) Then
                    Exit While
                ElseIf File.Exists(arquivoConsultaStatusPathErro) Then
                    Exit While
                ElseIf File.Exists(arquivoConsultaStatusPathValidado) Then
                    Exit While
                ElseIf File.Exists(arquivoConsultaStatusPathRetorno) Then
                    Exit While
                ElseIf File.Exists(arquivoConsultaStatusPathErroStatus) Then
                    Exit While
                End If
            End While

            ' The error file's full text becomes the message, and the file is deleted first so a
            ' later run does not see it.
            If File.Exists(arquivoConsultaStatusPathErro) Then
                Dim sr As StreamReader = New StreamReader(arquivoConsultaStatusPathErro)
                Dim line As String = sr.ReadToEnd()
                sr.Close()
                sr.Dispose()
                sr = Nothing

                File.Delete(arquivoConsultaStatusPathErro)
                erroRetorno = line
                Throw New Exception(erroRetorno)
            End If

            ' The intermediate return file is read for cStat and xMotivo and then deleted. Only
            ' cStat "1" continues to the final response, and any other value is thrown as an
            ' error.
            If File.Exists(arquivoConsultaStatusPathErroStatus) Then
                cStat = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivoConsultaStatusPathErroStatus)
                xMotivo = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arquivoConsultaStatusPathErroStatus)

                File.Delete(arquivoConsultaStatusPathErroStatus)

                ' Any earlier copy in PastaXmlEnvio is removed because File.Move fails when the
                ' destination already exists.
                File.Delete(arquivoConsultaStatus_Enviado_Respondido)
                If cStat = "1" Then
                    ' Moving the validated request into PastaXmlEnvio hands it on for sending; the
                    ' second poll then waits for "X-sta.xml" or "X-sta.err".
                    File.Move(arquivoConsultaStatusPathValidado, arquivoConsultaStatus_Enviado_Respondido)

                    i = 0

                    While i < 40
                        If File.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & arquivoConsultaStatus.Replace("-ped-sta.xml", "-sta.err")) Then

                            ' The Throw here is caught by the empty Catch just below. The error
                            ' text survives only in erroRetorno and xMotivo, and the "ErrorCode|"
                            ' check then decides whether to abort.
                            Try
                                arquivoConsultaStatusPathErro = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & arquivoConsultaStatus.Replace("-ped-sta.xml", "-sta.err")
                                Dim srx As StreamReader = New StreamReader(arquivoConsultaStatusPathErro)
                                Dim linex As String = srx.ReadToEnd()
                                srx.Close()
                                srx.Dispose()
                                srx = Nothing

                                File.Delete(arquivoConsultaStatusPathErro)
                                erroRetorno = linex
                                xMotivo = erroRetorno

                                Throw New Exception(erroRetorno)
                            Catch ex As Exception

                            End Try

                        End If
                        ' A message containing "ErrorCode|" ends the wait at once and is rethrown
                        ' to the outer Catch.
                        If erroRetorno.Trim().Contains("ErrorCode|") Then
                            i = 40
                            Throw New Exception(erroRetorno)
                        End If
                        System.Threading.Thread.Sleep(1000)
                        Application.DoEvents()
                        i += 1
                        If (i >= 40) Then
                            Exit While
                        ElseIf File.Exists(arquivoConsultaStatusPathStatusResposta) Then
                            Exit While
                        End If

                    End While


                    Dim cancelamento = New CTe.Classes.Servicos.Status.retConsStatServCte
                    ' Reads the final response even if the loop ended on the 40-second limit
                    ' without the file appearing.
                    Dim cancelamentoRET = CarregarDeRetXL(cancelamento, arquivoConsultaStatusPathStatusResposta)

                    RetornoConsulta = cancelamentoRET

                    Try
                        cStat = RetornoConsulta.cStat
                        erroRetorno = RetornoConsulta.cStat & vbNewLine & RetornoConsulta.xMotivo
                        xMotivo = RetornoConsulta.xMotivo
                    Catch ex As Exception
                        erroRetorno = RetornoConsulta.cStat & vbNewLine & RetornoConsulta.xMotivo
                        xMotivo = RetornoConsulta.xMotivo
                    End Try

                    File.Delete(arquivoConsultaStatusPathStatusResposta)
                    ' The only place in the file-exchange path that sets the success flag.
                    EnviadoSucesso = True
                Else
                    File.Delete(arquivoConsultaStatusPathErroStatus)
                    File.Delete(arquivoConsultaStatusPathValidado)
                    erroRetorno = cStat & vbNewLine & xMotivo
                    Throw New Exception(erroRetorno)
                End If
                File.Delete(arquivoConsultaStatusPathErroStatus)
                File.Delete(arquivoConsultaStatusPathValidado)

            End If

            ' Reached only if no ErroStatus branch ran. The file is treated as a failure: cStat
            ' and xMotivo are joined into the message and thrown.
            If File.Exists(arquivoConsultaStatusPathRetorno) Then
                Dim _cStat As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivoConsultaStatusPathRetorno)
                Dim _xMotivo As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arquivoConsultaStatusPathRetorno)
                File.Delete(arquivoConsultaStatusPathRetorno)
                erroRetorno = _cStat & vbNewLine & _xMotivo
                Throw New Exception(erroRetorno)
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

        ' Still False after any exception, after the Retorno branch, and when no result file
        ' appeared within the wait.
        Return EnviadoSucesso
    End Function

End Class
