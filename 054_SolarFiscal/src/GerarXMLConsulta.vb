' Queries the authorization status of an electronic invoice by its access key in one of two ways:
' by calling the web service directly, or by dropping a request file into folders watched by an
' external service and waiting for its answer files. GerarXML builds the consSitNFe request. In
' the UsarQuem.Zeus branch it reads the status straight from the service reply. In the default
' branch it clears stale files, writes the request through GravarArquivoParaEnvio, polls for the
' answer files and parses the final protocol file with CarregarDeRetXL. Results are left in the
' public fields cStat, xMotivo, nProt, erroRetorno and RetornoConsulta.
Imports System.Windows.Forms
Imports Solar.Core
Imports Extencoes_Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Entidades
Imports Loguin.Entidades
Imports DFe.Classes.Flags
Imports System.IO
Imports System.Threading
Imports System.Reflection
Imports System.Security.Cryptography.X509Certificates

Public Class GerarXMLConsulta
    '--- Versões dos serviços
    Private frmModalGlobal As New System.Windows.Forms.Form
    Private Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"
    Dim ArquivoVersaoP As String = ""
    ''' <summary>
    ''' Chooses the path GerarXML takes: Zeus queries the service in process, while Uninfe (the
    ''' default) goes through the watched folders.
    ''' </summary>
    Public Enum UsarQuem
        Uninfe
        Zeus
    End Enum

#Region "'-->Retorno"
    ''' <summary>
    ''' Filled only in the file-drop branch, with the retConsSitNFe parsed from the final "-sit.xml"
    ''' answer; the Zeus branch leaves it untouched.
    ''' </summary>
    Public RetornoConsulta As New NFe.Classes.Servicos.Consulta.retConsSitNFe

    ''' <summary>
    ''' Outputs of GerarXML, overwritten on each call; in the Zeus branch xMotivo ends up holding
    ''' "cStat-xMotivo", while in the file-drop branch it holds the plain message.
    ''' </summary>
    Public cStat As String
    Public xMotivo As String
    Public nProt As String
    ''' <summary>
    ''' Holds the text used as the message of each exception GerarXML throws, so callers can also
    ''' read it after catching.
    ''' </summary>
    Public erroRetorno As String

#End Region

#Region "Serialização"

    ''' <summary>
    ''' Serializes a Versoes object into its XML string through FuncoesXml.
    ''' </summary>
    Public Function ObterXmlString(ByVal versoes As Versoes) As String
        Return FuncoesXml.ClasseParaXmlString(Of Versoes)(versoes)
    End Function

    ''' <summary>
    ''' Extracts the element named after the type, "Versoes", from the string and deserializes that
    ''' fragment into a new object.
    ''' </summary>
    Public Function CarregarDeXmlString(ByVal versoes As Versoes, ByVal xmlString As String) As Versoes
        Dim xml = FuncoesXml.ObterNodeDeStringXml(GetType(Versoes).Name, xmlString)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(xml)
    End Function

    ''' <summary>
    ''' Same as CarregarDeXmlString, but the "Versoes" element is read from a file on disk.
    ''' </summary>
    Public Function CarregarDeArquivoXml(ByVal versoes As Versoes, ByVal arquivoXml As String) As Versoes
        Dim xml = FuncoesXml.ObterNodeDeArquivoXml(GetType(Versoes).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(xml)
    End Function

    ''' <summary>
    ''' Reads the "retConsSitNFe" element from the file and deserializes it; GerarXML uses this on
    ''' the final status file written by the external service.
    ''' </summary>
    Public Function CarregarDeRetXL(ByVal versoes As NFe.Classes.Servicos.Consulta.retConsSitNFe, ByVal arquivoXml As String) As NFe.Classes.Servicos.Consulta.retConsSitNFe
        Dim xml = FuncoesXml.ObterNodeDeArquivoXml(GetType(NFe.Classes.Servicos.Consulta.retConsSitNFe).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of NFe.Classes.Servicos.Consulta.retConsSitNFe)(xml)
    End Function

#End Region

#Region "Gerar"
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Shared by all instances; GerarXML reads only row 0 and its columns AmbienteCodigo,
    ''' PastaValidar, PastaXmlRetorno, PastaXmlEnvio and PastaXmlErro, so at least one filled row
    ''' must exist before any call.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public executavelUninfe As String

    ''' <summary>
    ''' Returns True when a status arrives (Zeus with cStat 100, or the file-drop path reaching the
    ''' protocol file), returns False when the file-drop polling ends with no answer file, and
    ''' otherwise throws with erroRetorno as the message.
    ''' </summary>
    Public Function GerarXML(sChave As String, Optional usarquem As GerarXMLConsulta.UsarQuem = GerarXMLConsulta.UsarQuem.Uninfe, Optional modeloDocumento As String = "55", Optional versaoEmissaoNFe As String = "4.00") As Boolean

        Dim verGerarXML As Boolean = False

        Dim versao As Object
        ' Only "3.10" after trimming keeps that layout version; any other value, empty included,
        ' becomes "4.00".
        If versaoEmissaoNFe.Trim = "3.10" Then versao = "3.10" Else versao = "4.00"

        Try
            '--->Gerar XML
            Dim cons As New NFe.Classes.Servicos.Consulta.consSitNFe With {
                .versao = versao,
                .tpAmb = dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo").ToString,
                .chNFe = sChave
            }

            Dim Strcons As String = NFe.Utils.Consulta.ExtconsSitNFe.ObterXmlString(cons)

            ' Example: for key K the request is PastaValidar\K-ped-sit.xml, a validation error is
            ' expected at PastaXmlRetorno\K-ped-sit.err, and the validation return at
            ' PastaXmlRetorno\K-ped-sit-ret.xml.
            Dim filename As String = sChave & "-ped-sit.xml"
            Dim arqxml As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString & "\" & filename
            Dim arqerr As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & filename.ToString.Replace(".xml", ".err")
            Dim arqret As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & filename.ToString.Replace("-ped-sit.xml", "-ped-sit-ret.xml")

            ' A request that passes validation is expected to appear under the same name in the
            ' Validado subfolder.
            Dim arqxmlVal As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString & "\Validado\" & filename.ToString
            Dim arqretTMP As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & filename.ToString.Replace("-ped-sit.xml", "-ped-sit-ret.xml")
            ' Example: key K gives PastaXmlRetorno\K-sit.xml, the final status answer, and
            ' arqEnvio PastaXmlEnvio\K-ped-sit.xml, where the validated request is moved to be
            ' sent.
            Dim arqretProt As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & filename.ToString.Replace("-ped-sit.xml", "-sit.xml")
            Dim arqEnvio As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnvio").ToString & "\" & filename

            If usarquem = GerarXMLConsulta.UsarQuem.Zeus Then
                Dim configApp As ConfiguracaoApp = New ConfiguracaoApp
                ' The schema folder is taken next to the running assembly, and the model string is
                ' converted to ModeloDocumento, so "55" becomes the member with value 55.
                configApp = ConfiguraZeusNF.ConfigurarZeusNF("ConsultaChave", Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location.Trim.ToUpper) + "\SchemasNFe", "", False, dt_uninfeEmpresaSelecionada, DadosEmpresaLogada, 10000, CType(modeloDocumento, DFe.Classes.Flags.ModeloDocumento), versaoEmissaoNFe)

                Dim cfgServico As NFe.Utils.ConfiguracaoServico = configApp.CfgServico
                Dim serv As New NFe.Servicos.ServicosNFe(cfgServico, Nothing)

                Try
                    Dim retorno As NFe.Servicos.Retorno.RetornoNfeConsultaProtocolo = serv.NfeConsultaProtocolo(sChave)
                    cStat = retorno.Retorno.cStat.ToString.Trim
                    xMotivo = retorno.Retorno.xMotivo.ToString.Trim

                    ' Example: cStat "100" and xMotivo "X" make both erroRetorno and xMotivo
                    ' "100-X".
                    erroRetorno = cStat & "-" & xMotivo

                    xMotivo = erroRetorno

                    ' Only status 100 yields a protocol number; any other status is thrown with
                    ' the combined text, then rethrown by the catch below and again by the outer
                    ' catch.
                    If cStat = 100 Then

                        nProt = retorno.Retorno.protNFe.infProt.nProt.ToString.Trim

                    Else
                        Throw New Exception(erroRetorno)
                    End If
                    Return True
                Catch ex As Exception
                    erroRetorno = ex.Message
                    Throw New Exception(erroRetorno)
                End Try

            Else
                ' Removes query files left by earlier runs so the polling below cannot see a stale
                ' answer; a file that cannot be deleted is kept without notice.
                For Each del_arqxml As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlErro").ToString, "*-ped-sit.xml")
                    Try
                        File.Delete(del_arqxml)
                    Catch ex As Exception
                    End Try
                Next
                For Each del_arqxml As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlErro").ToString, "*-sit.xml")
                    Try
                        File.Delete(del_arqxml)
                    Catch ex As Exception
                    End Try
                Next
                For Each del_arqxml As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-ped-sit-ret.xml")
                    Try
                        File.Delete(del_arqxml)
                    Catch ex As Exception
                    End Try
                Next
                For Each del_arqxml As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-ped-sit.err")
                    Try
                        File.Delete(del_arqxml)
                    Catch ex As Exception
                    End Try
                Next

                ' If writing fails, GravarArquivoParaEnvio shows a dialog instead of throwing, so
                ' the code still polls and then returns False once the wait ends.
                GravarArquivoParaEnvio(filename, Strcons, True, dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString)

                Dim iTentativas As Integer = 0

                ' Polls once a second for up to 40 tries (about 40 seconds), pumping window
                ' messages so the UI keeps redrawing, and stops at the first answer file found:
                ' error, validated copy or return.
                While iTentativas < 40
                    Thread.Sleep(1000)
                    System.Windows.Forms.Application.DoEvents()
                    If iTentativas >= 40 Then Exit While
                    If File.Exists(arqerr) Then
                        Exit While
                    End If
                    If File.Exists(arqxmlVal) Then
                        Exit While
                    End If
                    If File.Exists(arqret) Then
                        Exit While
                    End If
                    If File.Exists(arqretTMP) Then
                        Exit While
                    End If
                    iTentativas = iTentativas + 1
                End While

                ' A validation error is checked first: its text is read, the file is removed and
                ' the text is thrown as the message.
                If File.Exists(arqerr) Then
                    Dim erroRetornoEnvio As IO.StreamReader
                    erroRetornoEnvio = New IO.StreamReader(arqerr)
                    Dim textoErro As String = erroRetornoEnvio.ReadToEnd()
                    erroRetornoEnvio.Close()
                    erroRetornoEnvio.Dispose()
                    erroRetornoEnvio = Nothing
                    File.Delete(arqerr)
                    erroRetorno = textoErro
                    Throw New Exception(erroRetorno)
                End If

                If File.Exists(arqretTMP) Then
                    cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arqretTMP)
                    xMotivo = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arqretTMP)
                    File.Delete(arqretTMP)
                    File.Delete(arqEnvio)

                    ' Only a validation return with cStat "1" lets the request be sent, by moving
                    ' the validated copy into the send folder; any other code removes the files
                    ' and throws "cStat, newline, xMotivo".
                    If cStat = "1" Then
                        File.Move(arqxmlVal, arqEnvio)

                        iTentativas = 0

                        ' Second wait, again up to 40 one-second tries, this time for the final
                        ' K-sit.xml status file.
                        While iTentativas < 40
                            Thread.Sleep(1000)
                            System.Windows.Forms.Application.DoEvents()
                            If iTentativas >= 40 Then Exit While
                            If File.Exists(arqretProt) Then
                                Exit While
                            End If
                            iTentativas = iTentativas + 1
                        End While

                        Dim RetornoConsulta_ As New NFe.Classes.Servicos.Consulta.retConsSitNFe
                        Dim Retorno As NFe.Classes.Servicos.Consulta.retConsSitNFe = CarregarDeRetXL(RetornoConsulta_, arqretProt)
                        RetornoConsulta = Retorno
                        Try
                            ' With a protocol, nProt comes from it, and so does xMotivo, except
                            ' for status 101, where the top-level message is used; without a
                            ' protocol, nProt is cleared.
                            If RetornoConsulta.protNFe IsNot Nothing Then
                                cStat = RetornoConsulta.cStat
                                erroRetorno = RetornoConsulta.cStat & vbCrLf & RetornoConsulta.protNFe.infProt.xMotivo
                                If cStat = 101 Then
                                    xMotivo = RetornoConsulta.xMotivo
                                Else
                                    xMotivo = RetornoConsulta.protNFe.infProt.xMotivo
                                End If

                                nProt = RetornoConsulta.protNFe.infProt.nProt
                            Else
                                cStat = RetornoConsulta.cStat
                                erroRetorno = RetornoConsulta.cStat & vbCrLf & RetornoConsulta.xMotivo
                                xMotivo = RetornoConsulta.xMotivo
                                nProt = ""
                            End If
                        Catch ex As Exception
                            erroRetorno = RetornoConsulta.cStat & vbCrLf & RetornoConsulta.xMotivo
                            xMotivo = RetornoConsulta.xMotivo
                        End Try

                        ' The status file is removed once parsed, so a later query for the same
                        ' key waits for a fresh one.
                        File.Delete(arqretProt)
                        verGerarXML = True
                    Else
                        File.Delete(arqretTMP)
                        File.Delete(arqxmlVal)
                        erroRetorno = cStat & vbCrLf & xMotivo
                        Throw New Exception(erroRetorno)
                    End If

                    File.Delete(arqretTMP)
                    File.Delete(arqxmlVal)
                End If

                ' An answer in the return folder at this point is treated as a failure, and its
                ' code and message are thrown.
                If File.Exists(arqret) Then
                    Dim cStats As String
                    Dim xMotivos As String

                    cStats = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arqret)
                    xMotivos = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arqret)

                    File.Delete(arqret)

                    erroRetorno = cStats & vbCrLf & xMotivos
                    Throw New Exception(erroRetorno)
                End If
            End If
        Catch ex As Exception
            Throw New Exception(erroRetorno)
        End Try

        Return verGerarXML
    End Function

    ''' <summary>
    ''' Writes Conteudo as the XML file Arquivo inside pasta; loading it into an XmlDocument first
    ''' means text that is not well-formed XML is never written.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(Arquivo As String, Conteudo As String, Optional isUTF8 As Boolean = True, Optional pasta As String = "")
        Try

            If String.IsNullOrEmpty(Arquivo) Then
                Throw New Exception("Nome do arquivo deve ser informado")
            End If

            Dim arq As IO.MemoryStream
            If (isUTF8) Then
                arq = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                arq = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStream(Conteudo)
            End If

            Dim xmlDoc As New Xml.XmlDocument

            xmlDoc.Load(arq)
            ' With the default empty pasta, the path becomes "\" followed by the file name.
            xmlDoc.Save(pasta & "\" & Arquivo)

        Catch ex As Exception
            ' Any failure, an empty name included, is shown in a modal box and swallowed, so the
            ' caller gets no exception.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message, Solar.Core.MsgBoxButton.Cancel, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub


#End Region

End Class
