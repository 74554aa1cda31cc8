' Cancels an electronic invoice (NF-e or NFC-e) by building a cancellation event and either
' sending it directly through the NFe.Servicos library or dropping an XML file into a watched
' folder and polling for reply files. GerarXML is the entry point; it takes every folder path and
' the environment code from the first row of the shared table dt_uninfeEmpresaSelecionada, so that
' table must be filled before the call. Results come back through the public fields cStat,
' xMotivo, nProt and erroRetorno as well as the Boolean return. GravarArquivoParaEnvio writes the
' outgoing file, and CarregarDeRetXML parses the reply that the file flow waits for.
Imports System.IO
Imports EmailUnidanfe.BLL
Imports System.Threading
Imports System.Xml
Imports CTe.Classes
Imports CTe.Servicos
Imports DFe.Classes.Entidades
Imports DFe.Classes.Flags
Imports DFe.Utils
Imports NFe.Classes.Informacoes
Imports NFe.Classes.Servicos.Consulta
Imports NFe.Classes.Servicos.Tipos
Imports System.Reflection
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.Funcoes


''' <summary>
''' Callers read cStat, xMotivo, nProt and erroRetorno after GerarXML returns; each run overwrites
''' them, so a caller should copy them before the next call.
''' </summary>
Public Class GerarXMLCancelamento

    ''' <summary>
    ''' Replaced by a new MetroMessageBox each time an error is shown, both in
    ''' GravarArquivoParaEnvio and in GerarXML.
    ''' </summary>
    Private frmModalGlobal As New Form
    Private Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"
    Private ArquivoVersaoP As String = ""
    Public _RetornoRecepcaoEvento As NFe.Servicos.Retorno.RetornoRecepcaoEvento
    Public cStat As String
    Public xMotivo As String
    Public nProt As String
    Public erroRetorno As String
    Public executavelUninfe As String
    ''nao retirar esses daqui embora o studio reclame 
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Shared by every instance, so selecting another company's settings changes the folders that
    ''' all instances use. Only row 0 is read, and an empty table makes GerarXML throw inside its
    ''' Try.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

#Region "Comentado"

    ''' <summary>
    ''' Serializes the given Versoes object to an XML string through FuncoesXml.
    ''' </summary>
    Public Function ObterXmlString(versoes As Versoes) As String
        Return FuncoesXml.ClasseParaXmlString(versoes)
    End Function

    ''' <summary>
    ''' Finds the node named "Versoes" inside the supplied XML text and deserializes only that node,
    ''' so extra wrapping elements around it are tolerated.
    ''' </summary>
    Public Function CarregarDeXmlString(versoes As Versoes, xmlString As String) As Versoes
        Dim xml = FuncoesXml.ObterNodeDeStringXml(GetType(Versoes).Name, xmlString)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(xml)
    End Function

    ''' <summary>
    ''' Same as CarregarDeXmlString, but the node is found by reading the file at arquivoXml.
    ''' </summary>
    Public Function CarregarDeArquivoXml(versoes As Versoes, arquivoXml As String) As Versoes
        Dim xmlString = FuncoesXml.ObterNodeDeArquivoXml(GetType(Versoes).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(xmlString)
    End Function

    ''' <summary>
    ''' Reads the node named after RetornoRecepcaoEvento from a file and deserializes it into that
    ''' type.
    ''' </summary>
    Public Function CarregarDeRetXL(versoes As NFe.Servicos.Retorno.RetornoRecepcaoEvento, arquivoXml As String) As NFe.Servicos.Retorno.RetornoRecepcaoEvento
        Dim xmlString = FuncoesXml.ObterNodeDeArquivoXml(GetType(NFe.Servicos.Retorno.RetornoRecepcaoEvento).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of NFe.Servicos.Retorno.RetornoRecepcaoEvento)(xmlString)
    End Function

    ''' <summary>
    ''' Used by GerarXML to parse the "-ret-env-canc.xml" reply. The node name comes from the type
    ''' name, "retEnvEvento", so the file may hold that element nested inside another root.
    ''' </summary>
    Public Function CarregarDeRetXML(versoes As NFe.Classes.Servicos.Evento.retEnvEvento, arquivoXml As String) As NFe.Classes.Servicos.Evento.retEnvEvento
        Dim xmlString = FuncoesXml.ObterNodeDeArquivoXml(GetType(NFe.Classes.Servicos.Evento.retEnvEvento).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of NFe.Classes.Servicos.Evento.retEnvEvento)(xmlString)
    End Function

    ''' <summary>
    ''' Parsing the content into an XmlDocument before saving means malformed XML fails here rather
    ''' than in the folder watcher. Any failure, including an empty file name, is shown in a modal
    ''' box and not rethrown, so GerarXML goes on to poll for replies even when nothing was written.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(Arquivo As String, Conteudo As String, Optional isUTF8 As Boolean = True, Optional pasta As String = "")
        Dim stream As IO.MemoryStream
        Try
            If Arquivo = String.Empty Then
                Throw New Exception("Nome do arquivo deve ser informado")
            End If
            If isUTF8 Then
                stream = funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                stream = funcoes.StringXmlToStream(Conteudo)
            End If
            Dim XML As XmlDocument = New XmlDocument()
            XML.Load(stream)
            ' The target is pasta plus a backslash plus the name; an empty pasta yields a path
            ' that starts with a backslash.
            XML.Save(pasta & "\" & Arquivo)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro!", ex.Message.ToString, MetroMessageBox.TipoImagem.Excluir, MetroMessageBox.TipoButton.Ok)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub


    ''' <summary>
    ''' The default route is UsarQuem.Uninfe, the file-based flow. It returns True only when a reply
    ''' status of 135 is read, either in the UsarQuem.Zeus branch (which returns at once) or in the
    ''' file flow's retEnvEvento check. Every other outcome ends with erroRetorno set and a modal
    ''' error box, and the method returns False.
    ''' </summary>
    Public Function GerarXML(Doc_Sec As String, Motivo As String, Seq As Integer, ChaveNFe As String, protocoloAutorizacao As String, Optional usarquem As UsarQuem = UsarQuem.Uninfe,
                      Optional versaoEmissaoNFe As String = "4.00") As Boolean

#Disable Warning IDE1006 ' Estilos de Nomenclatura
        Dim null As Object
#Enable Warning IDE1006 ' Estilos de Nomenclatura
        Dim envioRet As Boolean = False
' A jump back to Inicio from the outer Catch clears erroRetorno before the attempt is rebuilt.
Inicio:
        erroRetorno = ""
' A jump back to Repetir keeps erroRetorno and rebuilds every path and stale-file cleanup from
' scratch.
Repetir:
        envioRet = False

        Dim objEmailExt As New emailExt
        objEmailExt.DadosEmpresaLogada = DadosEmpresaLogada
        Dim caminhoauxiliar As String = ""
        Try

            ' The short date is parsed back into month and year. Month goes through ZeroFill at
            ' width 2 and year at width 4, then they are joined month first; for example month 3
            ' becomes "03" followed by the four-digit year. This names the monthly subfolder under
            ' Autorizados.
            Dim DataRec As String = FormatDateTime(Date.Now, 2)
            DataRec = ZeroFill(Month(DataRec).ToString, 2) & ZeroFill(Year(DataRec).ToString, 4)
            ' Every reply file name below is derived by replacing the "-env-canc.xml" suffix of
            ' this name, so all of them share the invoice key as prefix.
            Dim nomeArquivoXML As String = ChaveNFe & "-env-canc.xml"

            Dim arquvioValidar As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\" & nomeArquivoXML
            Dim arquvioEnviado As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString & "\" & nomeArquivoXML

            Dim arquivoerr As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivoXML.ToString.Replace("-env-canc.xml", "-eve.err")
            Dim cretcan1 As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivoXML.ToString.Replace("-env-canc.xml", "-ret-env-canc.err")
            Dim cretcan2 As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivoXML.ToString.Replace("-env-canc.xml", "-ret-env-canc.xml")
            Dim cretcan3 As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivoXML.ToString.Replace("-env-canc.xml", "-env-canc-ret.xml")


            ' The "Validado" subfolder under PastaValidar is one of the places the poll loop
            ' watches for the processed request.
            Dim ArquivoProcCancelamento As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\Validado\" & nomeArquivoXML.ToString
            Dim caminhoEnvioCanc As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivoXML.ToString.Replace("-env-canc.xml", "-procEventoNFe.xml")

            Dim arquivoPdfAutorizado As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & DataRec & "\" & ChaveNFe & "-procEventoNFe.xml"

            ' Creates the Validado folder and the monthly Autorizados folder ahead of time so the
            ' later move and the Zeus save have a target.
            If System.IO.Directory.Exists(PegarPastadeumArquivo_PATH(ArquivoProcCancelamento.ToString)) = False Then
                System.IO.Directory.CreateDirectory(PegarPastadeumArquivo_PATH(ArquivoProcCancelamento.ToString))
            End If

            If System.IO.Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & DataRec) = False Then
                System.IO.Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & DataRec)
            End If

            ' Clears leftovers from any earlier attempt for the same key, so the poll loop below
            ' cannot mistake an old reply for a new one.
            If File.Exists(arquvioValidar) Then File.Delete(arquvioValidar)

            If File.Exists(arquivoerr) Then File.Delete(arquivoerr)
            If File.Exists(cretcan1) Then File.Delete(cretcan1)
            If File.Exists(cretcan2) Then File.Delete(cretcan2)
            If File.Exists(ArquivoProcCancelamento) Then File.Delete(ArquivoProcCancelamento)
            If File.Exists(caminhoEnvioCanc) Then File.Delete(caminhoEnvioCanc)
            If File.Exists(cretcan3) Then File.Delete(cretcan3)
            If File.Exists(arquivoPdfAutorizado) Then File.Delete(arquivoPdfAutorizado)

            ' Batch-number files for this key are removed one by one; a file that cannot be
            ' deleted is skipped silently.
            For Each NumLott As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*" & ChaveNFe & "-num-lot.xml")
                Try
                    File.Delete(NumLott)
                Catch ex As Exception

                End Try
            Next

            ''aqui starta as rebimbocas

#Region "Zeus"

            ' In this branch the request goes straight through ServicosNFe, and no file is
            ' written.
            If usarquem = UsarQuem.Zeus Then
                Dim objConfiguraZeusNF As New ConfiguracaoApp

                Dim tipoDoc As ModeloDocumento
                ' A document code starting with "NC" selects NFC-e; anything else, including an
                ' empty code, is treated as NF-e.
                If Doc_Sec.Trim.Left(2) = "NC" Then
                    tipoDoc = ModeloDocumento.NFCe
                Else
                    tipoDoc = ModeloDocumento.NFe
                End If

                ' The schema folder is "SchemasNFe" next to the running assembly. The empty
                ' string, False and 10000 are passed through to ConfigurarZeusNF as they stand.
                objConfiguraZeusNF = ConfiguraZeusNF.ConfigurarZeusNF(
                    "Cancelamento",
                System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper) & "\SchemasNFe",
                "", False,
                    dt_uninfeEmpresaSelecionada,
                    DadosEmpresaLogada,
                    10000,
                    tipoDoc,
                    versaoEmissaoNFe)

                Dim CfgServico1 As NFe.Utils.ConfiguracaoServico = objConfiguraZeusNF.CfgServico
                Dim servico As NFe.Servicos.ServicosNFe = New NFe.Servicos.ServicosNFe(CfgServico1, Nothing)

                Try
                    Dim RetornoCC As NFe.Servicos.Retorno.RetornoRecepcaoEvento = servico.RecepcaoEventoCancelamento(1, 1, protocoloAutorizacao, ChaveNFe, Motivo, DadosEmpresaLogada.CGC)
                    ' The batch status is read first. The comparisons with 128 and 135 below
                    ' coerce the trimmed strings to numbers, so text that is not numeric throws
                    ' and reaches the Catch.
                    cStat = RetornoCC.Retorno.cStat.ToString.Trim
                    xMotivo = RetornoCC.Retorno.xMotivo.ToString.Trim
                    erroRetorno = cStat & "-" & xMotivo
                    xMotivo = erroRetorno

                    ' On 128 the first per-event result replaces the batch status. On 135 the
                    ' protocol is stored and the full reply text is saved to the monthly
                    ' Autorizados folder; any other event status returns False.
                    If cStat = 128 Then
                        cStat = RetornoCC.Retorno.retEvento(0).infEvento.cStat.ToString.Trim
                        xMotivo = RetornoCC.Retorno.retEvento(0).infEvento.xMotivo.ToString.Trim
                        erroRetorno = cStat & "-" & xMotivo
                        xMotivo = erroRetorno
                        If cStat = 135 Then
                            nProt = RetornoCC.Retorno.retEvento(0).infEvento.nProt.Trim
                            ' The saved name appends "_110111_01" to the key, matching the event
                            ' type and sequence that this method uses.
                            FuncoesXml.ClasseParaArquivoXml(RetornoCC.RetornoCompletoStr, dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & DataRec & "\" & ChaveNFe & "_110111_01-procEventoNFe.xml")

                            Return True
                        Else
                            Return False
                        End If

                    End If


                Catch ex As Exception
                    ' Rethrowing hands the message to the outer Catch. If it contains "NÃO
                    ' DISPONÍVEL PARA A UF", the method restarts on the file-based route.
                    erroRetorno = ex.Message.ToString

                    Throw New Exception(erroRetorno)
                End Try


            End If

#End Region

            Dim versao As Object = null

            If versao.trim <> "4.00" Then
                Select Case DadosEmpresaLogada.UF.Trim()
                    Case "MT", "PR", "BA"
                        If dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString = "1" Then
                            If DadosEmpresaLogada.UF.Trim() <> "BA" Then
                                versao = null.VersaoP5
                            Else
                                versao = null.VersaoP1
                            End If
                        Else
                            If DadosEmpresaLogada.UF.Trim() <> "PR" Then
                                versao = null.VersaoP1
                            Else
                                versao = null.VersaoP5
                            End If
                        End If
                End Select
            End If

            ' Justification and authorization protocol go in detEvento; the same versao value is
            ' reused for the event, the batch and verEvento.
            Dim detEventoCanc As New NFe.Classes.Servicos.Evento.detEvento With {
                    .nProt = protocoloAutorizacao,
                    .versao = versao,
                    .xJust = Motivo}

            ' An AmbienteCodigo of "1" means production and anything else means homologation. A
            ' non-numeric value makes CInt throw into the outer Catch.
            Dim amb As DFe.Classes.Flags.TipoAmbiente
            If (CInt(dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString)) = 1 Then
                amb = DFe.Classes.Flags.TipoAmbiente.Producao
            Else
                amb = DFe.Classes.Flags.TipoAmbiente.Homologacao
            End If
            ' cOrgao takes the first two characters of the key; for example, a key beginning "35"
            ' gives "35". The event type is fixed at 110111 and the sequence at 1.
            Dim infev As New NFe.Classes.Servicos.Evento.infEventoEnv With {
                    .cOrgao = ChaveNFe.Trim.Left(2),
                    .tpAmb = amb,
                    .chNFe = ChaveNFe,
                    .dhEvento = Date.Now(),
                    .tpEvento = 110111,
                    .nSeqEvento = 1,
                    .verEvento = versao,
                    .detEvento = detEventoCanc
                }
            ' The company's CGC is cleaned by PreparaStringNFe before being placed in the CNPJ
            ' field.
            infev.CNPJ = PreparaStringNFe(DadosEmpresaLogada.CGC, True, True)
            Dim evento1 As New NFe.Classes.Servicos.Evento.evento With {
                .versao = versao,
                .infEvento = infev
            }

            Dim _evento As New List(Of NFe.Classes.Servicos.Evento.evento) From {
                evento1
           }

            Dim enviEvento As New NFe.Classes.Servicos.Evento.envEvento With {
                    .versao = versao,
                    .idLote = 1,
                    .evento = _evento
                }

            ' The Id is "ID", then the event type, then the 44-character key, then the sequence
            ' padded to two digits, e.g. "ID110111" + key + "01".
            For Each evento In _evento
                evento.infEvento.Id = "ID" & CStr(evento.infEvento.tpEvento) & evento.infEvento.chNFe &
                evento.infEvento.nSeqEvento.ToString.PadLeft(2, "0")
            Next


            Dim xmlC As String = NFe.Utils.Evento.ExtenvEvento.ObterXmlString(enviEvento)
            ' Replaces ç, ã and á explicitly, then runs the whole text through TirarAcento before
            ' writing.
            xmlC = xmlC.ToString.Replace("ç", "c").Replace("ã", "a").Replace("á", "a").TirarAcento
            ' The request is written into PastaValidar, which is the folder the file-based flow
            ' watches for it.
            GravarArquivoParaEnvio(nomeArquivoXML, xmlC, True, dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString)

            Dim NomeArquivoRetorno As String = ""
            Dim iRets As Integer = 0

            ' Polls once a second for up to 40 tries, calling DoEvents so the form stays
            ' responsive. The two error files record their path so they can be raised below; the
            ' other four files only end the wait and are handled afterwards.
            While iRets < 40
                Thread.Sleep(1000)
                Application.DoEvents()

                If iRets >= 40 Then Exit While

                If File.Exists(arquivoerr) Then
                    NomeArquivoRetorno = arquivoerr
                    Exit While
                End If
                If File.Exists(cretcan1) Then
                    NomeArquivoRetorno = cretcan1
                    Exit While
                End If
                If File.Exists(ArquivoProcCancelamento) Then Exit While
                If File.Exists(cretcan3) Then Exit While
                If File.Exists(cretcan2) Then Exit While
                If File.Exists(caminhoEnvioCanc) Then Exit While

                iRets += 1
            End While

            ' The whole error file becomes the exception message, and the file is deleted first so
            ' a retry will not read it again.
            If File.Exists(NomeArquivoRetorno) Then
                Dim sr As New StreamReader(NomeArquivoRetorno)
                Dim NovoRetorno As String
                NovoRetorno = sr.ReadToEnd
                sr.Close()
                sr.Dispose()
                sr = Nothing
                File.Delete(NomeArquivoRetorno)

                erroRetorno = NovoRetorno
                Throw New Exception(erroRetorno)
            End If

            ' When the "-env-canc-ret.xml" file appears, an auxiliary "aux-" file is created next
            ' to the authorized-event path. Its cStat and xMotivo are read and the file is
            ' deleted. A status of "1" moves the validated request into PastaXmlEnvio and waits
            ' for the final reply.
            If File.Exists(cretcan3) Then
                caminhoauxiliar = arquivoPdfAutorizado.Replace(ChaveNFe, "aux-" & ChaveNFe)
                If File.Exists(caminhoauxiliar) Then File.Delete(caminhoauxiliar)

                objEmailExt.CriarArquivoAuxiliar(PegarPastadeumArquivo_PATH(arquivoPdfAutorizado), "aux-" & ChaveNFe & "_110111_01-procEventoNFe.xml", "", 1, "RETRATO", "")

                cStat = ObterNodeDeArquivoXml("cStat", cretcan3)
                xMotivo = ObterNodeDeArquivoXml("xMotivo", cretcan3)
                File.Delete(cretcan3)

                If cStat = "1" Then
                    File.Move(ArquivoProcCancelamento, arquvioEnviado)

                    iRets = 0
                    ' A second wait of up to 40 seconds, this time only for the
                    ' "-ret-env-canc.xml" reply.
                    While iRets < 40
                        Thread.Sleep(1000)
                        Application.DoEvents()

                        If iRets >= 40 Then Exit While
                        If File.Exists(cretcan2) Then Exit While

                        iRets += 1
                    End While

                    Dim RetornoCanc As New NFe.Classes.Servicos.Evento.retEnvEvento

                    ' If the reply has event entries, the first one supplies the status; otherwise
                    ' the batch-level cStat and xMotivo are used. Only 135 sets nProt and a True
                    ' result.
                    Dim retorno As NFe.Classes.Servicos.Evento.retEnvEvento = CarregarDeRetXML(RetornoCanc, cretcan2)
                    With retorno
                        Try
                            If Not .retEvento Is Nothing Then
                                cStat = .retEvento(0).infEvento.cStat
                                erroRetorno = .retEvento(0).infEvento.cStat & vbNewLine & .retEvento(0).infEvento.xMotivo
                                xMotivo = .retEvento(0).infEvento.xMotivo
                            Else
                                cStat = .cStat
                                erroRetorno = .cStat & vbNewLine & .xMotivo
                                xMotivo = .xMotivo
                            End If

                            If cStat = 135 Then
                                nProt = .retEvento(0).infEvento.nProt
                                envioRet = True

                            Else
                                envioRet = False
                            End If
                        Catch ex As Exception
                            erroRetorno = .cStat & vbNewLine & .xMotivo
                            xMotivo = .xMotivo
                        End Try
                    End With
                    File.Delete(cretcan2)

                Else
                    ' Any status other than "1" deletes the processed request and the event file,
                    ' then raises the status and reason.
                    File.Delete(caminhoEnvioCanc)
                    File.Delete(ArquivoProcCancelamento)
                    erroRetorno = cStat & vbNewLine & xMotivo
                    Throw New Exception(erroRetorno)
                End If
                ' Runs after a successful status-"1" path. The reply was already deleted, so the
                ' block below only runs if it reappears.
                File.Delete(caminhoEnvioCanc)
                File.Delete(ArquivoProcCancelamento)
            End If

            ' A reply found at this point is always raised as an error. The exception is when its
            ' text mentions a file that could not be found under "Temp": then it waits a second,
            ' increments iRets and jumps back to Repetir to resend while iRets is under 10.
            If File.Exists(cretcan2) Then

                Dim CStatLote As String
                Dim xMotivoLote As String

                CStatLote = ObterNodeDeArquivoXml("cStat", cretcan2)
                xMotivoLote = ObterNodeDeArquivoXml("xMotivo", cretcan2)
                File.Delete(cretcan2)
                erroRetorno = CStatLote & vbNewLine & xMotivoLote

                If erroRetorno.Trim.Contains("Não foi possível localizar o arquivo") Then
                    If erroRetorno.Trim.Contains("Temp") Then
                        Thread.Sleep(1000)
                        Application.DoEvents()

                        iRets += 1
                        If iRets < 10 Then
                            GoTo Repetir
                        End If
                    End If
                End If
                Throw New Exception(erroRetorno)
            End If

        Catch ex As Exception
            ' A message containing "NÃO DISPONÍVEL PARA A UF" switches to the file-based route and
            ' restarts at Inicio. Any other error is shown in a modal box, and the method falls
            ' through to return envioRet.
            erroRetorno = ex.Message
            If erroRetorno.ToString.ToUpper.Contains("NÃO DISPONÍVEL PARA A UF") Then
                usarquem = UsarQuem.Uninfe
                GoTo Inicio
            End If
            frmModalGlobal = New MetroMessageBox("Erro!", ex.Message.ToString, MetroMessageBox.TipoImagem.Excluir, MetroMessageBox.TipoButton.Ok)
            frmModalGlobal.ShowDialog()
        End Try

        ' False unless the 135 check in the file-based reply set it to True.
        Return envioRet

    End Function

#End Region

    ''' <summary>
    ''' Selects how GerarXML delivers the event: Uninfe writes files and polls the reply folders,
    ''' and Zeus calls ServicosNFe directly.
    ''' </summary>
    Enum UsarQuem
        Uninfe
        Zeus
    End Enum


End Class
