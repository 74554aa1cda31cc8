' Queries the status of an MDF-e by its access key. It either calls the MDFe.Servicos web service
' classes directly, or drops a consSitMDFe request into folders watched by an external Uninfe
' process and polls for its answer files. GerarXML reads every folder, environment and certificate
' setting from row 0 of the shared dt_uninfeEmpresaSelecionada table, and the versions file from
' beside executavelUninfe, so both must be set before the call. Results are left in the public
' fields cStat, xMotivo, nProt, erroRetorno and mdfeRetConsultaSit. The Boolean returned is True
' only after a status code of 100, 101 or 132. Retries restart the whole method through the INICIO
' label.
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports System.Reflection
Imports System.Xml
Imports System.Xml.Serialization
Imports DFe.Utils
Imports DFe.Classes
Imports NFe.Utils
Imports NFe.Classes
Imports DFe.Classes.Extensoes
Imports DFe.Classes.Flags
Imports MDFe.Utils
Imports MDFe.Classes
Imports MDFe.Classes.Extensoes
Imports MDFe.Classes.Flags
Imports MDFe.Servicos
Imports MDFe.Servicos.RetRecepcao
Imports MDFe.Classes.Retorno.MDFeRecepcao
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Runtime.InteropServices

Imports System.Threading

Imports <xmlns:ns0="http://www.portalfiscal.inf.br/nfe">
Imports Solar.Core
Imports Key.Entidades
Imports Loguin.Entidades
Imports Solar.Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao


Public Class GerarXMLConsultaMDFe

#Region "Atributos"
    ''' <summary>
    ''' Holds the error dialog last shown by GravarArquivoParaEnvio; it is replaced by a new dialog
    ''' on each failure.
    ''' </summary>
    Dim frmModalGlobal As Form = New Form
    Private Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"
    ''' <summary>
    ''' Rebuilt on each pass of GerarXML as the folder of executavelUninfe followed by
    ''' ArquivoVersoesServicosUninfe.
    ''' </summary>
    Private ArquivoVersaoP As String = ""
#End Region

    Public Function ObterXmlString(ByVal versoes As Versoes) As String
        Return FuncoesXml.ClasseParaXmlString(versoes)
    End Function

    Public Function CarregarDeXmlString(ByVal versoes As Versoes, ByVal xmlString As String) As Versoes
        ' Looks up the node named after the Versoes type and deserializes a new Versoes from it;
        ' the object passed in is not filled.
        Dim xml = FuncoesXml.ObterNodeDeStringXml(GetType(Versoes).Name, xmlString)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(xml)
    End Function

    Public Function CarregarDeArquivoXml(ByVal versoes As Versoes, ByVal arquivoXml As String) As Versoes
        Dim xml = FuncoesXml.ObterNodeDeArquivoXml(GetType(Versoes).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(xml)
    End Function

    ''' <summary>
    ''' Writes conteudo as the file pasta\Arquivo. An empty pasta yields a path starting with a
    ''' backslash.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(Arquivo As String, conteudo As String, Optional isUTF8 As Boolean = True, Optional pasta As String = "")
        Try
            If String.IsNullOrEmpty(Arquivo) Then
                Throw New Exception("Nome do arquivo deve ser informado")
            End If
            Dim stream As MemoryStream
            If isUTF8 Then
                stream = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStreamUTF8(conteudo)
            Else
                stream = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStream(conteudo)
            End If

            Dim xmlDocument As New System.Xml.XmlDocument
            ' Parsing through XmlDocument means conteudo must be well-formed XML; a parse or save
            ' failure lands in the Catch below.
            xmlDocument.Load(stream)
            xmlDocument.Save(pasta & "\" & Arquivo)

        Catch exc As Exception
            ' The error is shown modally and swallowed, so GerarXML is not told and goes on
            ' polling for answer files that never come.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", exc.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Kept as text even where assigned from CInt, and compared later both as text ("1") and
    ''' numerically.
    ''' </summary>
    Public cStat As String
    Public xMotivo As String
    Public nProt As String

    Public mdfeRetConsultaSit As New MDFe.Classes.Retorno.MDFeConsultaProtocolo.MDFeRetConsSitMDFe
    Public erroRetorno As String
    Public executavelUninfe As String

    Public _pathApp As String

    Public Enum UsarQuem
        Uninfe = 0
        Zeus = 1
    End Enum
    Public LinhaConexao As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Shared, so every instance reads the same selected company row; the table must have at least
    ''' one row before GerarXML runs.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public Function GerarXML(ByVal sChave As String, Optional usarquem As UsarQuem = UsarQuem.Uninfe) As Boolean
        ' Declared above INICIO so it survives restarts. It starts at 1000 and the backoff adds
        ' 1000 per retry, restarting only while the result stays below 10000, so at most eight
        ' backoff restarts (2000 through 9000).
        Dim intervalo As Integer = 1000

INICIO:
        ' Re-executed on every GoTo INICIO, so each pass starts with status False.
        Dim status As Boolean = False
        ArquivoVersaoP = ExtencaoSolar.PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe
        Dim versoes As New Versoes
        versoes = CarregarDeArquivoXml(versoes, ArquivoVersaoP)

        MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.VersaoLayout = MDFe.Utils.Flags.VersaoServico.Versao300
        Dim tpAmbiente As DFe.Classes.Flags.TipoAmbiente = Nothing
        ' Compares the numeric code with Producao, and any other number selects Homologacao;
        ' non-numeric text makes CInt throw outside the Try, so the exception reaches the caller.
        If CInt(dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString) = DFe.Classes.Flags.TipoAmbiente.Producao Then
            tpAmbiente = DFe.Classes.Flags.TipoAmbiente.Producao
        Else
            tpAmbiente = DFe.Classes.Flags.TipoAmbiente.Homologacao
        End If

        Dim ConsultaProtocolo = New MDFe.Classes.Informacoes.ConsultaProtocolo.MDFeConsSitMDFe() With _
                                       {
                                          .Versao = MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.VersaoLayout,
                                          .TpAmb = tpAmbiente,
                                          .XServ = "CONSULTAR",
                                          .ChMDFe = sChave
                                       }
        ' For key K the request is PastaValidar\K-ped-sit.xml. The answers are K-ped-sit.err,
        ' K-ped-sit-ret.xml and K-sit.xml in PastaXmlRetorno. Note that arquivoTemp and
        ' arquivoEmProcTempSucesso resolve to the same path.
        Dim arquivoenv As String = sChave & "-ped-sit.xml"
        Dim arquivo As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\" & arquivoenv
        Dim arquivoErr As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & arquivoenv.ToString.Replace(".xml", ".err")
        Dim arquivoTemp As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & arquivoenv.ToString.Replace("-ped-sit.xml", "-ped-sit-ret.xml")
        Dim arquivoValidado As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\Validado\" & arquivoenv.ToString
        Dim arquivoEmProcTempSucesso As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & arquivoenv.ToString.Replace("-ped-sit.xml", "-ped-sit-ret.xml")
        Dim arquivoEmProcTemp As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & arquivoenv.ToString.Replace("-ped-sit.xml", "-sit.xml")
        Dim arquivoVerGerada As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString & "\" & arquivoenv

        'Apaga arquivos antigos

        For Each arquivoologico As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlErro").ToString, "*-ped-sit.xml")
            ' The patterns are not tied to sChave, so leftovers of every key are removed; a file
            ' that cannot be deleted is skipped silently, here and in the next three loops.
            Try
                System.IO.File.Delete(arquivoologico)
            Catch ex As Exception

            End Try
        Next
        For Each arquivoologico As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlErro").ToString, "*-sit.xml")
            Try
                System.IO.File.Delete(arquivoologico)
            Catch ex As Exception

            End Try
        Next
        For Each arquivoologico As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-ped-sit-ret.xml")
            Try
                System.IO.File.Delete(arquivoologico)
            Catch ex As Exception

            End Try
        Next
        For Each arquivoologico As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-ped-sit.err")
            Try
                System.IO.File.Delete(arquivoologico)
            Catch ex As Exception

            End Try
        Next

        ' This loop has no Try, so a failed delete escapes GerarXML; it removes every .err file in
        ' the folder, not only consultation ones.
        For Each arquivoologico As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*.err")
            If File.Exists(arquivoologico) Then
                File.Delete(arquivoologico)
            End If
            Continue For
        Next

        Dim mdfeConsultaProtocolo As MDFe.Classes.Informacoes.ConsultaProtocolo.MDFeConsSitMDFe
        mdfeConsultaProtocolo = New MDFe.Classes.Informacoes.ConsultaProtocolo.MDFeConsSitMDFe
        mdfeConsultaProtocolo = ConsultaProtocolo
        ' Serialized before the branch, but only the Uninfe path below writes this text to disk.
        Dim conteudoxml As String = FuncoesXml.ClasseParaXmlString(mdfeConsultaProtocolo)

        Try
            ' With UsarQuem.Uninfe this block is skipped and control falls through to the file
            ' exchange.
            If usarquem = UsarQuem.Zeus Then
                'Configurações para usar o Zeus
                '==============================
                MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado = New DFe.Utils.ConfiguracaoCertificado()
                ' Only the exact lowercase text false selects A1Repositorio; any other value,
                ' including empty, selects A3.
                If dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoInstalado").ToString = "false" Then
                    MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado.TipoCertificado = DFe.Utils.TipoCertificado.A1Repositorio
                Else
                    MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado.TipoCertificado = DFe.Utils.TipoCertificado.A3
                End If
                MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado.Serial = dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString
                MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado.CacheId = dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString
                MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado.ManterDadosEmCache = True
                ' Schemas are expected in a SchemasMDFe folder beside the running assembly, whose
                ' path is upper-cased first.
                Dim pastaschemas As String = System.IO.Path.GetDirectoryName([System].Reflection.Assembly.GetExecutingAssembly().Location.Trim.ToUpper) & "\SchemasMDFe"
                MDFe.Utils.Configuracoes.MDFeConfiguracao.CaminhoSchemas = pastaschemas
                MDFe.Utils.Configuracoes.MDFeConfiguracao.CaminhoSalvarXml = ""
                MDFe.Utils.Configuracoes.MDFeConfiguracao.IsSalvarXml = False
                MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.VersaoLayout = MDFe.Utils.Flags.VersaoServico.Versao300
                If dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString = "1" Then
                    MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.TipoAmbiente = DFe.Classes.Flags.TipoAmbiente.Producao
                Else
                    MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.TipoAmbiente = DFe.Classes.Flags.TipoAmbiente.Homologacao
                End If
                MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.UfEmitente = CType(ExtencaoSolar.meuCUF(DadosEmpresaLogada.UF.Trim), DFe.Classes.Entidades.Estado)
                MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.TimeOut = 60000


                Dim srvConsultaProtocolo As New MDFe.Servicos.ConsultaProtocoloMDFe.ServicoMDFeConsultaProtocolo
                ' Queries by key alone; environment, state and certificate come from the static
                ' MDFeConfiguracao set just above.
                Dim retConsultaProtocolo As MDFe.Classes.Retorno.MDFeConsultaProtocolo.MDFeRetConsSitMDFe = srvConsultaProtocolo.MDFeConsultaProtocolo(sChave)

                If retConsultaProtocolo IsNot Nothing Then

                    If retConsultaProtocolo.ProtMDFe IsNot Nothing Then

                        cStat = CInt(retConsultaProtocolo.ProtMDFe.InfProt.CStat)
                        xMotivo = retConsultaProtocolo.ProtMDFe.InfProt.XMotivo
                        nProt = retConsultaProtocolo.ProtMDFe.InfProt.NProt
                        erroRetorno = cStat & " - " & xMotivo

                        ' True only for 100, 101 or 132. For example, 100 makes the inner test
                        ' False and Not turns it True, while 217 leaves it False.
                        If Not (CInt(cStat) <> 132 AndAlso CInt(cStat) <> 100) OrElse CInt(cStat) = 101 Then  'Cancelamento de MDFe homologado 
                            ' When events exist, the first event's status, reason plus event text,
                            ' and protocol replace the values from ProtMDFe.
                            If Not retConsultaProtocolo.ProcEventoMDFe Is Nothing Then
                                If retConsultaProtocolo.ProcEventoMDFe.Count > 0 Then
                                    cStat = CInt(retConsultaProtocolo.ProcEventoMDFe(0).RetEventoMDFe.InfEvento.CStat)
                                    xMotivo = retConsultaProtocolo.ProcEventoMDFe(0).RetEventoMDFe.InfEvento.XMotivo & "-" & retConsultaProtocolo.ProcEventoMDFe(0).RetEventoMDFe.InfEvento.XEvento
                                    nProt = retConsultaProtocolo.ProcEventoMDFe(0).RetEventoMDFe.InfEvento.NProt
                                    erroRetorno = cStat & " - " & xMotivo
                                End If
                            End If

                            If retConsultaProtocolo.ProtMDFe IsNot Nothing Then
                                mdfeRetConsultaSit = retConsultaProtocolo
                            End If

                            status = True
                        End If
                    Else
                        cStat = CInt(retConsultaProtocolo.CStat)
                        xMotivo = retConsultaProtocolo.XMotivo
                        erroRetorno = cStat & " - " & xMotivo
                        ' Thrown inside the Try, so the Catch below turns it into a False return
                        ' with erroRetorno already set.
                        Throw New Exception(erroRetorno)
                    End If
                    Return status
                Else
                    ' The default message contains no "SSL", so this case simply returns False.
                    Throw New Exception
                End If

            End If

        Catch ex As Exception
            ' An SSL failure switches to Uninfe and restarts once. Since usarquem is then Uninfe,
            ' the Zeus block does not run again and intervalo is not raised.
            If ex.Message.Contains("SSL") Then
                usarquem = UsarQuem.Uninfe
                GoTo INICIO
            Else
                Return status
            End If

        End Try

        ' Places the request where Uninfe picks it up; the 5-second pause gives it time to react.
        GravarArquivoParaEnvio(arquivoenv, conteudoxml, True, dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString)
        Threading.Thread.Sleep(5000)

        Dim contador = 0
        ' The counter rises before the checks, so at most 39 checks run, about 40 seconds, leaving
        ' early when an error, validated or return file appears.
        While contador < 40
            Thread.Sleep(1000)
            Application.DoEvents()
            contador += 1
            If contador >= 40 Then
                Exit While
            End If
            If File.Exists(arquivoErr) Then
                Exit While
            End If
            If File.Exists(arquivoValidado) Then
                Exit While
            End If
            If File.Exists(arquivoTemp) Then
                Exit While
            End If
            If File.Exists(arquivoEmProcTempSucesso) Then
                Exit While
            End If
        End While
        ' The extra wait grows with the backoff, so later passes wait longer.
        Thread.Sleep(intervalo)

        ' Because arquivoTemp is the same path, this branch consumes that file first.
        If File.Exists(arquivoEmProcTempSucesso) Then
            cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivoEmProcTempSucesso)
            xMotivo = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arquivoEmProcTempSucesso)
            System.IO.File.Delete(arquivoEmProcTempSucesso)
            ' The destination is cleared first, because File.Move throws when the target already
            ' exists.
            System.IO.File.Delete(arquivoVerGerada)

            ' Only "1" continues to the submission step; any other value is handled as a failure
            ' below.
            If cStat = "1" Then
                System.IO.File.Move(arquivoValidado, arquivoVerGerada)
                Threading.Thread.Sleep(intervalo)

                contador = 0
                ' Second wait, up to about 40 seconds, for K-sit.xml, which carries the final
                ' status.
                While contador < 40
                    Thread.Sleep(1000)
                    Application.DoEvents()
                    contador += 1
                    If contador >= 40 Then
                        Exit While
                    End If
                    If File.Exists(arquivoEmProcTemp) Then
                        Exit While
                    End If
                End While

                Try
                    ' If K-sit.xml never appeared, reading it throws and the Catch stores that
                    ' message, leaving status False.
                    cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivoEmProcTemp).ToString
                    ' Strips the namespaced opening tag if the helper returned it, so CInt below
                    ' receives only the code.
                    cStat = cStat.ToString.Replace("<cStat xmlns=""http://www.portalfiscal.inf.br/mdfe"">", "")

                    xMotivo = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arquivoEmProcTemp)
                    xMotivo = xMotivo.ToString.Replace("<xMotivo xmlns=""http://www.portalfiscal.inf.br/mdfe"">", "")
                    nProt = ExtencaoSolar.ObterNodeDeArquivoXml("nProt", arquivoEmProcTemp).ToString
                    nProt = nProt.ToString.Replace("<nProt xmlns=""http://www.portalfiscal.inf.br/mdfe"">", "")

                    ' Same acceptance rule as the web service path: 100, 101 or 132.
                    If Not (CInt(cStat) <> 132 AndAlso CInt(cStat) <> 100) OrElse CInt(cStat) = 101 Then  'Cancelamento de MDFe homologado 
                        erroRetorno = cStat & " - " & xMotivo

                        IO.File.Delete(arquivoEmProcTemp)
                        status = True
                    End If
                    ' File.Delete does not throw on a missing file, so repeating it after the
                    ' delete above is harmless.
                    IO.File.Delete(arquivoEmProcTemp)
                Catch ex2 As Exception
                    erroRetorno = ex2.Message
                End Try
            Else
                System.IO.File.Delete(arquivoEmProcTempSucesso)
                System.IO.File.Delete(arquivoValidado)
                erroRetorno = cStat & vbNewLine & xMotivo
                ' Retries only when the message mentions a \Temp\ path and is not the XML
                ' validation error; otherwise the exception goes to the caller.
                If erroRetorno.Contains("\Temp\") Then
                    If Not xMotivo.Trim.Contains("Ocorreu um erro ao validar o XML") Then
                        intervalo = intervalo + 1000
                        If intervalo < 10000 Then
                            GoTo INICIO
                        End If
                    End If
                End If

                ' Outside any Try, so this exception propagates out of GerarXML.
                Throw New Exception(erroRetorno)
            End If
            IO.File.Delete(arquivoEmProcTempSucesso)
            IO.File.Delete(arquivoValidado)
        Else

            ' With no answer file, the method retries only if erroRetorno is empty. The field
            ' persists between calls, so a message left from an earlier call disables this retry.
            If erroRetorno = "" Then
                intervalo = intervalo + 1000
                If intervalo < 10000 Then
                    GoTo INICIO
                End If
            End If
        End If

        ' Runs only when the return file exists at this point, for example when it appeared after
        ' the check at the top of the previous block.
        If File.Exists(arquivoTemp) Then
            Dim cStatTemp = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivoTemp)
            Dim xMotivoTemp = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arquivoTemp)
            System.IO.File.Delete(arquivoTemp)

            erroRetorno = cStatTemp & vbNewLine & xMotivoTemp
            ' Retries on a \Temp\ path or an empty answer unless the last reason was the XML
            ' validation error; otherwise it throws with the answer text.
            If erroRetorno.Contains("\Temp\") OrElse (erroRetorno.Trim = "" AndAlso Not xMotivo.Trim.Contains("Ocorreu um erro ao validar o XML")) Then
                intervalo = intervalo + 1000
                If intervalo < 10000 Then
                    GoTo INICIO
                End If
            End If

            Throw New Exception(erroRetorno)
        End If

        ' True only when the K-sit.xml pass accepted the status; every other route that reaches
        ' here returns False.
        Return status
    End Function

End Class
