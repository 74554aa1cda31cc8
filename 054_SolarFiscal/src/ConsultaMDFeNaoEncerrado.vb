' Queries the fiscal authority for MDF-e documents that are still open for a CNPJ or CPF. The open
' documents are exposed as a DataTable in dtMDFeNaoEnc, and the last cStat, xMotivo and
' erroRetorno are kept in public fields. XMLMDFeNaoEncerrados does all the work: it clears old
' exchange files and builds the request object. It then either calls the MDFe library service in
' process (Zeus) or drops the request XML into the Uninfe folders and polls for answer files.
' Every folder path comes from row 0 of the shared dt_uninfeEmpresaSelecionada table, and the Zeus
' path also reads DadosEmpresaLogada, so both must be set before a query. The constructor loads
' the Versoes settings from a file beside the Uninfe executable, using the same XML helpers that
' the deserialization methods wrap.
Imports System.IO
Imports System.Xml
Imports DFe.Classes
Imports DFe.Utils
Imports Key.BLL
Imports MDFe.Classes.Retorno
Imports MDFe.Servicos
Imports Solar.Core
Imports Wait.BLL
Imports MDFe.Utils
Imports MDFe.Servicos.ConsultaNaoEncerradosMDFe
Imports System.Threading.Thread
Imports Extencoes_Solar.Solar.Extencao

Public Class ConsultaMDFeNaoEncerrado

    ''' <summary>
    ''' Holds whichever modal message box is shown; GravarArquivoParaEnvio replaces it on each
    ''' error.
    ''' </summary>
    Dim frmModalGlobal As New Form

    Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"
    ''' <summary>
    ''' Full path of VersoesPadrao.xml, built in the constructor from the folder of the Uninfe
    ''' executable.
    ''' </summary>
    Private ArquivoVersaoP As String = ""
    Private versoesCarregadas As Versoes

    Public cStat As String
    Public xMotivo As String

    ''' <summary>
    ''' Filled with the infMDFe rows of a successful response and reset to Nothing at the start of
    ''' every query, so callers should read it only after a True result.
    ''' </summary>
    Public dtMDFeNaoEnc As New DataTable

    Public erroRetorno As String

    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String

    ''' <summary>
    ''' Shared, so every instance reads the same company row; row 0 must hold PastaValidar,
    ''' PastaXmlRetorno, PastaXmlEnvio, PastaXmlErro, AmbienteCodigo, CertificadoInstalado and
    ''' CertificadoSerial before a query runs.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public pastaUninfedaEmpresaSelecionada As String

    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

    Public Sub New(executavelUninfe As String)

        ' The helper returns the folder part of the executable path, so the versions file is
        ' expected next to the Uninfe executable.
        ArquivoVersaoP = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe

        Dim _versoes As New Versoes
        ' Nothing here catches a failure, so a missing or malformed versions file makes the
        ' constructor throw.
        versoesCarregadas = CarregarDeArquivoXml(_versoes, ArquivoVersaoP)

    End Sub

    Protected Sub GravarArquivoParaEnvio(ByVal Arquivo As String, ByVal Conteudo As String, Optional ByVal isUTF8 As Boolean = True, Optional pasta As String = "")
        Try

            If String.IsNullOrEmpty(Arquivo) Then
                Throw New Exception("Nome do arquivo deve ser informado")

            End If

            ' isUTF8 picks between two stream helpers; Conteudo is parsed as XML before saving, so
            ' text that is not well-formed raises before any file is written.
            Dim ms As MemoryStream
            If isUTF8 Then
                ms = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                ms = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStream(Conteudo)
            End If

            Dim xml As New XmlDocument
            xml.Load(ms)

            If pasta.Trim <> "" Then

                ' pasta and Arquivo are joined with a backslash; XmlDocument.Save overwrites an
                ' existing file of that name.
                xml.Save(pasta + "\" + Arquivo)

            Else
                xml.Save(Arquivo)
            End If

        Catch ex As Exception

            ' Failures are shown to the user instead of rethrown, so callers carry on as if the
            ' file had been written.
            frmModalGlobal = New MetroMessageBox("Erro!", ex.Message, MetroMessageBox.Buttons.OK, MetroMessageBox.Icons.Erro, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try

    End Sub
    Public Function ObterXmlString(ByVal versoes As Versoes) As String

        Return FuncoesXml.ClasseParaXmlString(versoes)

    End Function

    ''' <summary>
    ''' Locates the element named after the Versoes type inside xmlString and deserializes just that
    ''' node into a new Versoes.
    ''' </summary>
    Public Function CarregarDeXmlString(ByVal versoes As Versoes, ByVal xmlString As String) As Versoes

        Dim nodeXml = FuncoesXml.ObterNodeDeStringXml(GetType(Versoes).Name, xmlString)

        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(nodeXml)

    End Function

    ''' <summary>
    ''' Same as CarregarDeXmlString but reads from a file path; the returned object comes from
    ''' XmlStringParaClasse, not from the argument.
    ''' </summary>
    Public Function CarregarDeArquivoXml(ByVal versoes As Versoes, ByVal arquivoXml As String) As Versoes

        Dim nodeXml = FuncoesXml.ObterNodeDeArquivoXml(GetType(Versoes).Name, arquivoXml)

        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(nodeXml)

    End Function

    ''' <summary>
    ''' Same pattern for a RetornoBase element read from a file.
    ''' </summary>
    Public Function CarregarDeRetXL(ByVal versoes As MDFe.Classes.Retorno.RetornoBase, ByVal arquivoXml As String) As MDFe.Classes.Retorno.RetornoBase

        Dim nodeXml = FuncoesXml.ObterNodeDeArquivoXml(GetType(MDFe.Classes.Retorno.RetornoBase).Name, arquivoXml)

        Return FuncoesXml.XmlStringParaClasse(Of MDFe.Classes.Retorno.RetornoBase)(nodeXml)

    End Function

    ''' <summary>
    ''' Selects the transport: Uninfe exchanges files through the Uninfe service folders, Zeus calls
    ''' the MDFe library web service in process.
    ''' </summary>
    Public Enum UsarQuem
        Uninfe
        Zeus
    End Enum

    ''' <summary>
    ''' Returns True only when a cStat of 111 comes back, with the open documents then in
    ''' dtMDFeNaoEnc. With Zeus, a failure whose message contains SSL jumps back to the label and
    ''' reruns the whole method with Uninfe. Most failures surface as an exception whose text starts
    ''' with erroRetorno. The Uninfe path can also return False without throwing, when no answer
    ''' file appears in time or the final answer's cStat is not 111.
    ''' </summary>
    Public Function XMLMDFeNaoEncerrados(ByVal cnpj As String, Optional usarquem As UsarQuem = UsarQuem.Uninfe) As Boolean

' Target of the GoTo in the SSL handler; the result and table are reset here so the retry starts
' clean.
InicioDenovoZeusNaoEncerrados:
        XMLMDFeNaoEncerrados = False

        dtMDFeNaoEnc = Nothing

        Try

            Dim idlote As String = "-ped-cons-mdfe-naoenc.xml"
            ' The integer 0 concatenated gives "0-ped-cons-mdfe-naoenc.xml". Every file name below
            ' comes from it by swapping the suffix, e.g. "0-ped-cons-mdfe-naoenc-ret.xml" and
            ' "0-ret-cons-mdfe-naoenc.xml" in PastaXmlRetorno.
            Dim NomeArquivo As String = 0 & idlote

            Dim PastaValidarMDFeConsultaStatus As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString & "\" & NomeArquivo
            Dim PastaValidado As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString & "\Validado\" & NomeArquivo.ToString
            Dim PastaMDFeConsultaStatusRetXml As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & NomeArquivo.Replace(idlote, "-ped-cons-mdfe-naoenc-ret.xml")
            Dim TemArquivoEnviado As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnvio").ToString & "\" & NomeArquivo
            Dim PastaMDFeConsultaStatusRetErro As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & NomeArquivo.Replace(idlote, "-ped-cons-mdfe-naoenc-ret.err")

            ' Resolves to the same path as PastaMDFeConsultaStatusRetXml.
            Dim PastaMDFeConsultaStatusRetXmlRenomeado As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & NomeArquivo.Replace(idlote, "-ped-cons-mdfe-naoenc-ret.xml")
            Dim temRitornoDa As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & NomeArquivo.Replace(idlote, "-ret-cons-mdfe-naoenc.xml")

            ' Only the validation folder is created on demand; Directory.GetFiles below throws if
            ' PastaXmlErro does not exist.
            If Directory.Exists(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(PastaValidarMDFeConsultaStatus.ToString)) = False Then

                Directory.CreateDirectory(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(PastaValidarMDFeConsultaStatus.ToString))

            End If

            ' Leftovers from an earlier query are removed so the polling loops below cannot
            ' mistake an old answer for the new one.
            If File.Exists(TemArquivoEnviado) Then File.Delete(TemArquivoEnviado)
            If File.Exists(PastaValidarMDFeConsultaStatus) Then File.Delete(PastaValidarMDFeConsultaStatus)
            If File.Exists(PastaValidado) Then File.Delete(PastaValidado)
            If File.Exists(PastaMDFeConsultaStatusRetXml) Then File.Delete(PastaMDFeConsultaStatusRetXml)
            If File.Exists(PastaMDFeConsultaStatusRetErro) Then File.Delete(PastaMDFeConsultaStatusRetErro)
            If File.Exists(temRitornoDa) Then File.Delete(temRitornoDa)
            If File.Exists(PastaMDFeConsultaStatusRetXmlRenomeado) Then File.Delete(PastaMDFeConsultaStatusRetXmlRenomeado)

            ' Library-wide setting shared by every MDFe call in the process.
            MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.VersaoLayout = MDFe.Utils.Flags.VersaoServico.Versao300
            Dim tipoAmbienteSelecionado As DFe.Classes.Flags.TipoAmbiente
            ' AmbienteCodigo 1 means production and any other number homologation; CInt throws on
            ' a non-numeric value.
            If CInt(dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo").ToString) = 1 Then '1- produção
                tipoAmbienteSelecionado = DFe.Classes.Flags.TipoAmbiente.Producao
            Else
                tipoAmbienteSelecionado = DFe.Classes.Flags.TipoAmbiente.Homologacao
            End If

            Dim conta As MDFe.Classes.Informacoes.ConsultaNaoEncerrados.MDFeCosMDFeNaoEnc
            ' Only digits are counted: a formatted 14-digit number goes into CNPJ, an 11-digit one
            ' into CPF.
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(cnpj.ToString).Length >= 14 Then
                conta = New MDFe.Classes.Informacoes.ConsultaNaoEncerrados.MDFeCosMDFeNaoEnc With {
                               .CNPJ = cnpj,
                               .TpAmb = tipoAmbienteSelecionado,
                               .Versao = MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.VersaoLayout,
                               .XServ = "CONSULTAR NÃO ENCERRADOS"
                            }
            Else
                conta = New MDFe.Classes.Informacoes.ConsultaNaoEncerrados.MDFeCosMDFeNaoEnc With {
                               .CPF = cnpj,
                               .TpAmb = tipoAmbienteSelecionado,
                               .Versao = MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.VersaoLayout,
                               .XServ = "CONSULTAR NÃO ENCERRADOS"
                            }
            End If

            Dim PastaConsultaExtruturaErro As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlErro").ToString & "\" & "MDFeConsultaEncerramento-erro_analisec.xml"

            ' Clears earlier files with this suffix from PastaXmlErro so only the copy written
            ' next remains.
            For Each arquivoErro As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlErro").ToString, "*-erro_analisec.xml")

                If File.Exists(arquivoErro) Then File.Delete(arquivoErro)

            Next

            Dim xmlString As String
            Dim ConsultanaoEncerrados As MDFe.Classes.Informacoes.ConsultaNaoEncerrados.MDFeCosMDFeNaoEnc
            ConsultanaoEncerrados = New MDFe.Classes.Informacoes.ConsultaNaoEncerrados.MDFeCosMDFeNaoEnc

            ' The new object is replaced by conta; the serialized string is used both for the copy
            ' below and for the Uninfe drop file later.
            ConsultanaoEncerrados = conta
            xmlString = FuncoesXml.ClasseParaXmlString(ConsultanaoEncerrados)

            ' Written to PastaXmlErro under a fixed name; pasta is left blank because the path is
            ' already complete.
            GravarArquivoParaEnvio(PastaConsultaExtruturaErro, xmlString)

            ' Only the Zeus branch runs inside this Try; with Uninfe nothing happens here and
            ' control reaches the file exchange below.
            Try

                If usarquem = ConsultaMDFeNaoEncerrado.UsarQuem.Zeus Then

                    ' These MDFeConfiguracao members are shared state, so the values set here stay
                    ' in force for later MDFe calls in the process.
                    MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado = New DFe.Utils.ConfiguracaoCertificado

                    ' The comparison is exact and lowercase: "false" selects an A1 certificate
                    ' from the store, while anything else, including "False", selects A3.
                    If dt_uninfeEmpresaSelecionada.Rows(0).Item("CertificadoInstalado").ToString = "false" Then
                        MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado.TipoCertificado = DFe.Utils.TipoCertificado.A1Repositorio
                    Else
                        MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado.TipoCertificado = DFe.Utils.TipoCertificado.A3
                    End If

                    MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado.Serial = dt_uninfeEmpresaSelecionada.Rows(0).Item("CertificadoSerial").ToString
                    ' The serial doubles as the cache key, so a cached certificate is reused
                    ' across calls.
                    MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado.CacheId = dt_uninfeEmpresaSelecionada.Rows(0).Item("CertificadoSerial").ToString
                    MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado.ManterDadosEmCache = True

                    ' Schemas are looked up in a SchemasMDFe folder beside the running assembly.
                    Dim schemaPath As String = Path.GetDirectoryName([System].Reflection.Assembly.GetExecutingAssembly().Location.Trim.ToUpper) & "\SchemasMDFe"

                    MDFe.Utils.Configuracoes.MDFeConfiguracao.CaminhoSchemas = schemaPath

                    MDFe.Utils.Configuracoes.MDFeConfiguracao.CaminhoSalvarXml = ""
                    MDFe.Utils.Configuracoes.MDFeConfiguracao.IsSalvarXml = False

                    MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.VersaoLayout = MDFe.Utils.Flags.VersaoServico.Versao300

                    If dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo").ToString = "1" Then
                        MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.TipoAmbiente = DFe.Classes.Flags.TipoAmbiente.Producao
                    Else
                        MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.TipoAmbiente = DFe.Classes.Flags.TipoAmbiente.Homologacao

                    End If

                    MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.UfEmitente = ExtencaoSolar.meuCUF(DadosEmpresaLogada.UF.Trim)

                    ' Milliseconds, so the web service call waits up to 60 seconds.
                    MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.TimeOut = 60000

                    Dim consultas As New MDFe.Servicos.ConsultaNaoEncerradosMDFe.ServicoMDFeConsultaNaoEncerrados

                    Dim retornoPAI As New MDFeConsultaNaoEncerrado.MDFeRetConsMDFeNao

                    retornoPAI = consultas.MDFeConsultaNaoEncerrados(cnpj)

                    If retornoPAI IsNot Nothing Then
                        cStat = retornoPAI.CStat.ToString
                        xMotivo = retornoPAI.XMotivo

                        erroRetorno = cStat & "-" & xMotivo

                        ' 111 is the only status treated as success; CInt throws on a non-numeric
                        ' cStat, which lands in the Catch below.
                        If CInt(cStat) = 111 Then
                            XMLMDFeNaoEncerrados = True

                            ' The raw response string is deserialized again so it can be written
                            ' to a file that DataSet.ReadXml can load.
                            Dim retornoNaoEncerrados As MDFeConsultaNaoEncerrado.MDFeRetConsMDFeNao =
                                      FuncoesXml.XmlStringParaClasse(Of MDFeConsultaNaoEncerrado.MDFeRetConsMDFeNao)(retornoPAI.RetornoXmlString)

                            Dim pastaArquivoRetornou As String = String.Empty

                            If retornoNaoEncerrados IsNot Nothing Then

                                ' The name is the digits of the current hour followed by
                                ' -naoEncerrados.xml, appended directly to the PastaXmlRetorno
                                ' value; at hour 9 it ends in "9-naoEncerrados.xml".
                                pastaArquivoRetornou = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(Date.Now.Hour.ToString) & "-naoEncerrados.xml"
                                FuncoesXml.ClasseParaArquivoXml(Of MDFeConsultaNaoEncerrado.MDFeRetConsMDFeNao)(retornoNaoEncerrados, pastaArquivoRetornou)

                                Dim dS As New DataSet

                                dS.ReadXml(pastaArquivoRetornou)

                                Dim dT = New DataTable

                                ' ReadXml turns the repeated infMDFe elements into rows of a table
                                ' with that name; when the response holds none, this lookup yields
                                ' Nothing.
                                dT = dS.Tables("infMDFe")

                                dtMDFeNaoEnc = dT

                                dT = Nothing
                                dS = Nothing
                                GC.Collect()

                                ' The file exists only to feed ReadXml, so it is removed once the
                                ' table is taken.
                                File.Delete(pastaArquivoRetornou)

                            End If

                            ' Leaves the method here; the Finally block still runs.
                            Return XMLMDFeNaoEncerrados

                        Else

                            Throw New Exception(erroRetorno)

                        End If
                    Else

                        erroRetorno = "O Componente não conseguiu comunicação com o serviço." & vbCrLf &
                                                "Informe o problema ao suporte."

                        Throw New Exception(erroRetorno)
                    End If

                End If

            Catch ex As Exception

                ' Any failure whose message mentions SSL, including ones thrown just above,
                ' switches to Uninfe and restarts from the label. On the rerun the Zeus branch is
                ' skipped, so the jump happens at most once.
                If ex.Message.Contains("SSL") Then

                    usarquem = ConsultaMDFeNaoEncerrado.UsarQuem.Uninfe

                    GoTo InicioDenovoZeusNaoEncerrados
                End If

                ' A message containing 403 is passed on with a hint to check the certificate's
                ' validity.
                If ex.Message.ToString.Contains("403") Then
                    Throw New Exception(ex.Message & vbCrLf & "É hora de dar uma olhada na validade de seu certificado.")
                Else
                    Throw New Exception(ex.Message)
                End If

            End Try

            ' Drops the request into PastaValidar, where Uninfe picks it up.
            GravarArquivoParaEnvio(NomeArquivo, xmlString, True, dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString)

            ' A fixed 5-second pause, then up to 40 one-second checks; DoEvents keeps the UI
            ' responsive while the thread sleeps.
            Sleep(5000)

            For i As Integer = 0 To 39
                Sleep(1000)
                Application.DoEvents()

                If i >= 40 Then Exit For

                ' Stops as soon as an error file or either answer file shows up; if none appears,
                ' no branch below matches and the method returns False.
                If File.Exists(PastaMDFeConsultaStatusRetErro) Then Exit For
                If File.Exists(temRitornoDa) Then Exit For
                If File.Exists(PastaMDFeConsultaStatusRetXmlRenomeado) Then Exit For

            Next

            ' An .err file takes priority over any answer: its whole text becomes erroRetorno and
            ' is thrown.
            If File.Exists(PastaMDFeConsultaStatusRetErro) Then

                Dim Erro As StreamReader
                Dim Erros As String
                Erro = New StreamReader(PastaMDFeConsultaStatusRetErro)

                Erros = Erro.ReadToEnd

                Erro.Close()
                Erro.Dispose()
                Erro = Nothing

                File.Delete(PastaMDFeConsultaStatusRetErro)
                erroRetorno = Erros
                Throw New Exception(erroRetorno)

            ElseIf File.Exists(PastaMDFeConsultaStatusRetXmlRenomeado) Then

                ' cStat and xMotivo come from the validation answer; that file and any earlier
                ' sent copy are deleted so a later run starts clean.
                cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", PastaMDFeConsultaStatusRetXmlRenomeado)
                xMotivo = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", PastaMDFeConsultaStatusRetXmlRenomeado)

                File.Delete(PastaMDFeConsultaStatusRetXmlRenomeado)
                File.Delete(TemArquivoEnviado)

                ' The value "1" lets the flow continue; any other value throws with cStat and
                ' xMotivo on separate lines.
                If cStat = "1" Then

                    ' Moves the validated copy from Validar\Validado into PastaXmlEnvio for Uninfe
                    ' to send.
                    File.Move(PastaValidado, TemArquivoEnviado)

                    ' A second wait of up to 40 seconds for the final answer; an error file
                    ' appearing meanwhile is read and thrown as in the first loop.
                    For i As Integer = 0 To 39
                        Sleep(1000)
                        Application.DoEvents()

                        If i >= 40 Then Exit For

                        If File.Exists(temRitornoDa) Then Exit For

                        If File.Exists(PastaMDFeConsultaStatusRetErro) Then

                            Dim Erro As StreamReader
                            Dim Erros As String

                            Erro = New StreamReader(PastaMDFeConsultaStatusRetErro)
                            Erros = Erro.ReadToEnd

                            Erro.Close()
                            Erro.Dispose()
                            Erro = Nothing

                            File.Delete(PastaMDFeConsultaStatusRetErro)
                            erroRetorno = Erros

                            Throw New Exception(erroRetorno)

                        End If

                    Next

                    Try

                        ' The node helper may return the opening tag with its namespace, so that
                        ' text is stripped before CInt parses the value.
                        cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", temRitornoDa).ToString
                        cStat = cStat.ToString.Replace("<cStat xmlns=""http://www.portalfiscal.inf.br/mdfe"">", "")

                        xMotivo = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", temRitornoDa)
                        xMotivo = xMotivo.ToString.Replace("<xMotivo xmlns=""http://www.portalfiscal.inf.br/mdfe"">", "")

                        ' A status other than 111, or a parse failure, is caught just below and
                        ' only stored in erroRetorno, so the method returns False instead of
                        ' throwing.
                        If CInt(cStat) <> 111 Then
                            erroRetorno = cStat & " - " & xMotivo

                            File.Delete(temRitornoDa)

                            Throw New Exception(erroRetorno)

                        ElseIf CInt(cStat) = 111 Then

                            ' Same DataSet route as the Zeus path: the infMDFe table of the answer
                            ' file becomes dtMDFeNaoEnc.
                            XMLMDFeNaoEncerrados = True

                            Dim dS As New DataSet

                            dS.ReadXml(temRitornoDa)

                            Dim dT = New DataTable

                            dT = dS.Tables("infMDFe")

                            dtMDFeNaoEnc = dT

                            dT = Nothing
                            dS = Nothing
                            GC.Collect()

                        End If

                        File.Delete(temRitornoDa)
                    Catch ex As Exception
                        erroRetorno = ex.Message
                    End Try

                    ' File.Delete raises no error for a missing file, so running it again after
                    ' the delete inside the Try has no effect.
                    File.Delete(temRitornoDa)

                Else
                    erroRetorno = cStat & vbCrLf & xMotivo
                    Throw New Exception(erroRetorno)

                End If

            End If

        Catch ex As Exception
            ' String.Replace throws on an empty or null search string, so a blank erroRetorno is
            ' handled first. Otherwise erroRetorno is removed from the inner message so it appears
            ' only once; when both are the same text X, the result is X followed by an empty line.
            If String.IsNullOrEmpty(erroRetorno) Then
                Throw New Exception(erroRetorno & vbCrLf & ex.Message)
            End If
            Throw New Exception(erroRetorno & vbCrLf & ex.Message.Replace(erroRetorno, ""))

        Finally
            ' Runs on every exit, including the early Return.
            GC.Collect()
        End Try

    End Function

End Class
