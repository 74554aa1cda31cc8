' Builds a CT-e correction-letter event and submits it by one of two routes. The Zeus route calls
' the library's EventoCartaCorrecao service directly. The Uninfe route writes the request XML into
' a folder watched by the Uninfe executable, then polls that program's output folders for the
' answer. The constructor loads service versions from a file next to that executable. Before
' XML_CartadeCorrecaoCTe runs, callers must fill the shared dt_uninfeEmpresaSelecionada table and
' DadosEmpresaLogada; results come back in cStat, xMotivo, nProt and erroRetorno as well as the
' Boolean, and failures surface as exceptions.
Imports System.IO
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.Funcoes
Imports System.Xml
Imports System.Windows.Forms
Imports CTe.Classes.Servicos.Evento
Imports CTe.Classes.Servicos.Tipos
Imports CTe.Servicos.Eventos
Imports DFe.Classes.Flags
Imports CTe.Classes
Imports DFe.Utils
Imports CTe.Servicos.Conexao
Imports System.Collections.Generic
Imports CTe.Servicos.XMLs
Imports System.Threading

Public Class GerarXML_CartadeCorrecaoCTe

    ''' <summary>
    ''' Receives the modal message box that GravarArquivoParaEnvio shows when writing the request
    ''' file fails.
    ''' </summary>
    Private frmModalGlobal As New Form

    ''' <summary>
    ''' File name joined to the folder of the Uninfe executable in the constructor to find the
    ''' service-version definitions.
    ''' </summary>
    Private Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"
    Dim ArquivoVersaoP As String = ""
    Dim versoes As Versoes

    Public Enum UsarQuem
        Uninfe = 0
        Zeus = 1
    End Enum


    ''' <summary>
    ''' Takes the folder of the given executable path, appends VersoesPadrao.xml, and stores the
    ''' deserialized Versoes node in the versoes field.
    ''' </summary>
    Sub New(ByVal executavelUninfe As String)
        '
        ' Carrega as configurações básicas
        '
        ArquivoVersaoP = ExtencaoSolar.PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe
        ' Carrega as versões do aquivo...
        Dim ver As New Versoes
        versoes = CarregarDeArquivoXml(ver, ArquivoVersaoP)
    End Sub

    ''' <summary>
    ''' cStat, xMotivo, nProt and erroRetorno are outputs of XML_CartadeCorrecaoCTe; callers read
    ''' them after a call, whether it returned or threw.
    ''' </summary>
    Public cStat, xMotivo, nProt, erroRetorno, executavelUninfe, _pathApp, LinhaConexao, pastaUninfedaEmpresaSelecionada As String
    ''' <summary>
    ''' Shared, so every instance reads the same table; only its first row is used (folders,
    ''' AmbienteCodigo, certificate columns), and an empty table makes each Rows(0) access throw.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario, dtConfigGeral As DataTable


    ''' <summary>
    ''' Extracts only the node named after the Versoes type from the file and deserializes that
    ''' fragment into a new object, which is returned.
    ''' </summary>
    Public Function CarregarDeArquivoXml(ByVal versoes As Versoes, ByVal arquivoXml As String) As Versoes
        Dim xml As String = FuncoesXml.ObterNodeDeArquivoXml(GetType(Versoes).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(xml)
    End Function

    ''' <summary>
    ''' Parses the content as XML before saving, so malformed content fails here instead of
    ''' producing an unreadable request file; an empty pasta yields the path "\name", the root of
    ''' the current drive.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(ByVal Arquivo As String, ByVal Conteudo As String, Optional isUTF8 As Boolean = True, Optional pasta As String = "")
        Try
            If String.IsNullOrEmpty(Arquivo) Then
                Throw New Exception("Nome do arquivo deve ser informado")
            End If
            Dim stream As MemoryStream
            ' UTF-8 is the default; the other branch uses the library's plain string-to-stream
            ' conversion.
            If isUTF8 Then stream = funcoes.StringXmlToStreamUTF8(Conteudo) Else stream = funcoes.StringXmlToStream(Conteudo)
            Dim xmlDoc As New XmlDocument
            ' Without a resolver, Load fetches no external DTDs or entities referenced by the
            ' content.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(stream)
            xmlDoc.Save(pasta & "\" & Arquivo)

        Catch ex As Exception
            ' Errors are shown to the user and not rethrown, so the caller continues to its
            ' polling loop even when no file was written.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Public Function ObterXmlString(ByVal versoes As Versoes) As String
        Return FuncoesXml.ClasseParaXmlString(versoes)
    End Function

    ''' <summary>
    ''' Returns True only when the authority accepts the event; the Uninfe route builds its event
    ''' with sequence 1 (nSequencia), while sequencia feeds EventoCartaCorrecao and the saved proc
    ''' file name, and _Cte is used only by the Zeus route.
    ''' </summary>
    Public Function XML_CartadeCorrecaoCTe(ByVal chave As String, ByVal sequencia As Integer, ByVal infCorrecaos As List(Of CTe.Classes.Servicos.Evento.infCorrecao), Optional ByVal usarquem As UsarQuem = UsarQuem.Uninfe, Optional ByVal _Cte As CTe.Classes.CTe = Nothing) As Boolean

        ' Starts at 1000 ms and grows by 1000 per "\Temp\" retry; the retry branch checks the
        ' increased value against 10000, so retries happen at 2000 through 9000 (eight) and the
        ' next failure throws. Also used as the wait after moving the file.
        Dim umMinuto As Integer = 1000
' Retries jump back here and redo the whole cleanup and submission; umMinuto is declared above the
' label, so its growing value survives each jump.
NovaTentativa2:
        XML_CartadeCorrecaoCTe = False
        Try

            ' Every other path comes from this name by swapping the suffix: for key K the answers
            ' are K-eve.xml, K-ped-eve.err and K-ped-eve-ret.xml in PastaXmlRetorno.
            Dim CancXmlUninfe As String = chave & "-ped-eve.xml"
            Dim arqgerado As String = ""
            Dim arqEnvio As String = ""
            Dim arqretorno As String = ""
            Dim arqEnviado As String = ""
            Dim arqerr As String = ""
            Dim arqretornoerr As String = ""


            Dim dti As String
            ' Produces MMYYYY by formatting today as a short date and reading month and year back
            ' from that text, so it depends on the current culture parsing its own short-date
            ' format.
            dti = FormatDateTime(Date.Now, DateFormat.ShortDate)
            dti = ExtencaoSolar.ZeroFill(Month(dti).ToString, 2) & ExtencaoSolar.ZeroFill(Year(dti).ToString, 4)


            CancXmlUninfe = chave & "-ped-eve.xml"

            ' arqgerado is where the request is written; arqEnvio under Validado is the file moved
            ' to PastaXmlEnvio when the validation status is 1.
            arqgerado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\" & CancXmlUninfe
            arqEnvio = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\Validado\" & CancXmlUninfe.ToString
            arqretorno = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & CancXmlUninfe.Replace("-ped-eve.xml", "-eve.xml")


            arqEnviado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString & "\" & CancXmlUninfe
            arqerr = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & CancXmlUninfe.Replace("-ped-eve.xml", "-ped-eve.err")
            arqretornoerr = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & CancXmlUninfe.Replace("-ped-eve.xml", "-ped-eve-ret.xml")


            ' Removes answer files for every key, not just this one, because the polling loops
            ' below accept any file matching these patterns and a stale one would end the wait at
            ' once.
            For Each arquivo As String In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-ped-eve-ret.xml")
                If System.IO.File.Exists(arquivo) Then System.IO.File.Delete(arquivo)
            Next

            For Each arquivo As String In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-eve.xml")
                If System.IO.File.Exists(arquivo) Then System.IO.File.Delete(arquivo)
            Next
            For Each arquivo As String In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*.err")
                If System.IO.File.Exists(arquivo) Then System.IO.File.Delete(arquivo)
            Next
            ' GravarArquivoParaEnvio saves into PastaValidar, so that folder must exist before the
            ' write.
            If Not System.IO.Directory.Exists(ExtencaoSolar.PegarPastadeumArquivo_PATH(arqgerado.ToString)) Then
                System.IO.Directory.CreateDirectory(ExtencaoSolar.PegarPastadeumArquivo_PATH(arqgerado.ToString))
            End If

            ' Month folder under Autorizados that receives the proc file written by the Zeus
            ' route.
            If Not System.IO.Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & dti) Then
                System.IO.Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & dti)
            End If

            ' Clears this key's own request and answer files from every stage so that none is left
            ' over from an earlier attempt.
            If System.IO.File.Exists(arqEnviado) Then System.IO.File.Delete(arqEnviado)
            If System.IO.File.Exists(arqgerado) Then System.IO.File.Delete(arqgerado)
            If System.IO.File.Exists(arqEnvio) Then System.IO.File.Delete(arqEnvio)
            If System.IO.File.Exists(arqretorno) Then System.IO.File.Delete(arqretorno)
            If System.IO.File.Exists(arqerr) Then System.IO.File.Delete(arqerr)
            If System.IO.File.Exists(arqretornoerr) Then System.IO.File.Delete(arqretornoerr)

            ' Second sweep with per-file error handling, so a locked file is skipped instead of
            ' aborting the submission; it also covers the -sit.xml and generic -ret.xml patterns.
            For Each arquivo As String In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-sit.xml")
                Try
                    File.Delete(arquivo)
                Catch ex As Exception
                End Try
            Next

            For Each arquivo As String In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*.err")
                Try
                    File.Delete(arquivo)
                Catch ex As Exception
                End Try
            Next

            For Each arquivo As String In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-eve.xml")
                Try
                    File.Delete(arquivo)
                Catch ex As Exception
                End Try

            Next

            For Each arquivo As String In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-ret.xml")
                Try
                    File.Delete(arquivo)
                Catch ex As Exception
                End Try
            Next

            ' ConfiguracaoServico.Instancia is a single shared configuration, so settings made
            ' here stay in effect for later library calls.
            CTe.Classes.ConfiguracaoServico.Instancia.VersaoLayout = versao.ve300

            Dim cTipoEventoCTe = New CTe.Classes.Servicos.Evento.Flags.CTeTipoEvento()

            cTipoEventoCTe = CTe.Classes.Servicos.Evento.Flags.CTeTipoEvento.CartaCorrecao
            Dim nSequencia = 1

            Dim cTipoAmbiente As TipoAmbiente
            ' AmbienteCodigo 1 selects production and any other number homologation; a non-numeric
            ' value makes CInt throw.
            If CInt(dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString) = 1 Then
                cTipoAmbiente = TipoAmbiente.taProducao
            Else
                cTipoAmbiente = TipoAmbiente.taHomologacao
            End If

            ' The caller's correction list becomes the body of the event.
            Dim carta As CTe.Classes.Servicos.Evento.evCCeCTe = New CTe.Classes.Servicos.Evento.evCCeCTe() With {.infCorrecao = infCorrecaos}

            ' ID = "ID" + tipo do evento + chave + sequência
            Dim builder As New System.Text.StringBuilder("ID")
            ' The Id is "ID" followed by event type, key and two-digit sequence, in that order;
            ' nSequencia 1 appends "01".
            builder.Append(cTipoEventoCTe)
            builder.Append(chave)
            builder.Append(nSequencia.ToString("D2"))


            ' cOrgao is taken from the first two characters of the key; CNPJ comes from the logged
            ' company's CGC and the event time is the current moment.
            Dim evento As eventoCTe = New eventoCTe() With {.versao = versao.ve300, .infEvento = New infEventoEnv() With {.tpAmb = cTipoAmbiente, .CNPJ = DadosEmpresaLogada.CGC, .cOrgao = ExtencaoSolar.Left(chave, 2), .chCTe = chave, .dhEvento = Date.Now, .nSeqEvento = nSequencia,
                .tpEvento = cTipoEventoCTe, .detEvento = New detEvento() With {.versaoEvento = versao.ve300, .EventoContainer = carta}, .Id = builder.ToString}}

            Dim eventoInstancia As eventoCTe = evento
            Dim c As New eventoCTe
            c = eventoInstancia

            ' The serialized event is only used by the Uninfe route; the Zeus route builds its own
            ' through EventoCartaCorrecao.
            Dim xml__ As String = FuncoesXml.ClasseParaXmlString(Of eventoCTe)(c)


            ' The Zeus route ends with Exit Function and never writes or polls the Uninfe folders.
            If usarquem = GerarXML_CartadeCorrecaoCTe.UsarQuem.Zeus Then

                ' Ajusta o Conhecimento usando as configurações padrões e envia o XML
                Dim configCert As New ConfiguracaoCertificado With {.TipoCertificado = If(dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoInstalado").ToString = "false", TipoCertificado.A1Repositorio, TipoCertificado.A3), .Serial = dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString, .CacheId = dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString, .ManterDadosEmCache = True}
                ' CertificadoInstalado equal to exactly "false" selects A1Repositorio and any
                ' other text, including "False", selects A3; the serial also serves as the cache
                ' key.
                CTe.Classes.ConfiguracaoServico.Instancia.ConfiguracaoCertificado = configCert


                ' Timeout of 60000 ms; cUF is derived from the logged company's UF.
                CTe.Classes.ConfiguracaoServico.Instancia.TimeOut = 60000
                CTe.Classes.ConfiguracaoServico.Instancia.cUF = ExtencaoSolar.meuCUF(DadosEmpresaLogada.UF)
                If dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString = "1" Then
                    CTe.Classes.ConfiguracaoServico.Instancia.tpAmb = TipoAmbiente.taProducao
                Else
                    CTe.Classes.ConfiguracaoServico.Instancia.tpAmb = TipoAmbiente.taHomologacao
                End If
                CTe.Classes.ConfiguracaoServico.Instancia.VersaoLayout = versao.ve300
                ' Schemas are looked up in SchemasCTe beside the running assembly; the path is
                ' uppercased before use.
                Dim caminhoEsquemas As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim().ToUpper) & "\SchemasCTe"
                CTe.Classes.ConfiguracaoServico.Instancia.DiretorioSchemas = caminhoEsquemas
                ' The library saves nothing itself; on acceptance this method writes the proc file
                ' on its own.
                CTe.Classes.ConfiguracaoServico.Instancia.IsSalvarXml = False
                CTe.Classes.ConfiguracaoServico.Instancia.DiretorioSalvarXml = ""


                ' The event is built from the given CT-e, sequence and corrections, not from the
                ' evento object assembled above.
                Dim _carta As EventoCartaCorrecao = New EventoCartaCorrecao(_Cte, sequencia, infCorrecaos)
                Try
                    ' Declared as Object, so infEvento, EnvioXmlString and RetornoXmlString are
                    ' resolved by late binding at run time.
                    Dim retornoResumo As Object = _carta.AdicionarCorrecoes(Nothing)

                    Me.cStat = retornoResumo.infEvento.cStat
                    Me.xMotivo = retornoResumo.infEvento.xMotivo.ToString.Trim

                    ' After this, xMotivo holds the same "cStat-xMotivo" text as erroRetorno.
                    Me.erroRetorno = Me.cStat & "-" & Me.xMotivo

                    Me.xMotivo = erroRetorno
                    ' 135 = Evento registrado e vinculado ao CT-e
                    If CDbl(Me.cStat) = 135 Then

                        ' Wraps the sent request and the returned answer inside one procEventoCTe
                        ' root with version 3.00.
                        Dim CTeProc = "<procEventoCTe xmlns=""http://www.portalfiscal.inf.br/cte"" versao=""3.00"">"
                        CTeProc += retornoResumo.EnvioXmlString
                        CTeProc += retornoResumo.RetornoXmlString
                        CTeProc += "</procEventoCTe>"

                        Dim created As String = String.Empty
                        ' Name is key, the fixed marker _110110_ and the zero-filled sequence;
                        ' sequencia 3 gives "_03-procEventoCTe.xml".
                        created = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & dti & "\" & chave & "_110110_" & ExtencaoSolar.ZeroFill(sequencia.ToString, 2) & "-procEventoCTe.xml"
                        ' False means an existing file with the same name is overwritten.
                        Dim writer = My.Computer.FileSystem.OpenTextFileWriter(created, False)
                        writer.WriteLine(CTeProc)
                        writer.Close()
                        XML_CartadeCorrecaoCTe = True
                    Else
                        ' Any other status returns False without throwing; the reason is left in
                        ' cStat, xMotivo and erroRetorno.
                        XML_CartadeCorrecaoCTe = False
                    End If

                Catch exx As Exception

                    ' Messages containing "Referência" are replaced by a hint to try later; the
                    ' raw message is still appended to the rethrown exception.
                    If exx.Message.Contains("Referência") Then
                        Me.erroRetorno = "Pode ser que o serviço esteja paralizado..." & vbCrLf & "Tente novamente mais tarde."
                    Else
                        Me.erroRetorno = exx.Message
                    End If

                    Throw New Exception(Me.erroRetorno & vbCrLf & exx.Message)
                End Try

                Exit Function
            End If

            ' The request is written into PastaValidar; if this write fails, the loop below simply
            ' waits out its full time.
            GravarArquivoParaEnvio(CancXmlUninfe, xml__, isUTF8:=True, pasta:=dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString)


            ' Waits for any -ped-eve-ret.xml: each pass sleeps one second, and each file found
            ' adds a second sleep and another count before the loop exits on it; with no answer
            ' the loop stops after 40 passes, about 40 seconds.
            Dim cont As Integer = 0
            cont = 0
            While cont < 40
                Thread.Sleep(1000)
                Application.DoEvents()
                If cont < 40 Then
                    For Each arquivo As String In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-ped-eve-ret.xml")
                        Thread.Sleep(1000)
                        If cont < 40 Then
                            If System.IO.File.Exists(arquivo) Then
                                Exit While
                            End If
                        Else
                            Exit While
                        End If

                        cont = cont + 1
                    Next
                Else
                    Exit While
                End If
                cont = cont + 1
            End While

            ' The status is read from this key's -ped-eve-ret.xml, and the namespaced opening tag
            ' is stripped from the extracted node text.
            Me.cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arqretornoerr).ToString
            Me.cStat = Me.cStat.ToString.Replace("<cStat xmlns=""http://www.portalfiscal.inf.br/cte"">", "")
            Me.xMotivo = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arqretornoerr)
            Me.xMotivo = Me.xMotivo.ToString.Replace("<xMotivo xmlns=""http://www.portalfiscal.inf.br/cte"">", "")
            erroRetorno = Me.cStat & " - " & Me.xMotivo

            ' A "\Temp\" answer that is not an XML validation error is retried: this key's answer
            ' files are deleted and control jumps back with umMinuto 1000 ms larger.
            If erroRetorno.Contains("\Temp\") AndAlso Not Me.xMotivo.Trim.Contains("Ocorreu um erro ao validar o XML") Then
                umMinuto = umMinuto + 1000
                If umMinuto < 10000 Then
                    File.Delete(arqretornoerr)
                    File.Delete(arqerr)
                    GoTo NovaTentativa2
                Else
                    Throw New Exception(erroRetorno)
                End If
            End If

            ' On status 1 the validated file is moved from Validado to PastaXmlEnvio, then after
            ' umMinuto the code waits up to 40 passes for any -eve.xml, deleting all .err files
            ' once it appears.
            If Val(cStat) = 1 Then
                ' File.Move throws when the target exists; arqEnviado was deleted during cleanup.
                File.Move(arqEnvio, arqEnviado)
                Thread.Sleep(umMinuto)
                cont = 0
                While cont < 40
                    Thread.Sleep(1000)
                    Application.DoEvents()
                    If cont < 40 Then
                        For Each arquivo As String In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-eve.xml")
                            If System.IO.File.Exists(arquivo) Then
                                For Each arquivoerr As String In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*.err")
                                    If System.IO.File.Exists(arquivoerr) Then
                                        File.Delete(arquivoerr)
                                    End If
                                Next
                                Exit While
                            Else
                                Thread.Sleep(1000)
                            End If
                            If Not cont < 40 Then Exit While

                        Next
                    Else
                        Exit While
                    End If
                    cont = cont + 1
                End While


                ' Any .err still present after the wait carries the failure text, which is read,
                ' the file deleted and the text thrown.
                For Each arquivoerr As String In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*.err")
                    If File.Exists(arquivoerr) Then
                        Dim oreader As StreamReader = New StreamReader(arquivoerr)
                        Dim _erro As String = ""
                        _erro = oreader.ReadToEnd()
                        oreader.Close()
                        oreader.Dispose()
                        oreader = Nothing
                        File.Delete(arquivoerr)
                        erroRetorno = _erro
                        Throw New Exception(erroRetorno)
                    End If
                Next

            ElseIf erroRetorno.Contains("\Temp\") AndAlso Not Me.xMotivo.Trim.Contains("Ocorreu um erro ao validar o XML") Then
                umMinuto = umMinuto + 1000
                If umMinuto < 10000 Then
                    File.Delete(arqretornoerr)
                    File.Delete(arqerr)
                    GoTo NovaTentativa2
                Else
                    Throw New Exception(erroRetorno)
                End If

            End If

            ' Fixed three-second pause before reading the final answer file.
            Thread.Sleep(3000)

            Dim retevento As retEventoCTe = New retEventoCTe
            ' Only the retEventoCTe node of K-eve.xml is deserialized.
            Dim xml As String = FuncoesXml.ObterNodeDeArquivoXml(GetType(retEventoCTe).Name, arqretorno)
            Dim retornoeve As CTe.Classes.Servicos.Evento.retEventoCTe = FuncoesXml.XmlStringParaClasse(Of retEventoCTe)(xml)
            If retornoeve IsNot Nothing Then
                If retornoeve.infEvento IsNot Nothing Then
                    Me.cStat = retornoeve.infEvento.cStat
                    Me.xMotivo = retornoeve.infEvento.xMotivo
                    Me.erroRetorno = Me.cStat & " - " & Me.xMotivo
                    ' Status 135 or an xMotivo mentioning "Duplicidade" both count as success, so
                    ' a repeated submission of the same event still returns True.
                    If Val(Me.cStat) = 135 OrElse Me.xMotivo.Trim.Contains("Duplicidade") Then
                        If retornoeve.infEvento.nProt IsNot Nothing Then
                            nProt = retornoeve.infEvento.nProt
                        Else
                            ' Without an nProt element, the protocol is the text following the
                            ' nProt marker in xMotivo, with "nProt:" removed and cut to 15
                            ' characters.
                            nProt = ExtencaoSolar.PegarParteDeUmaString(Me.xMotivo.Trim, "nProt").Replace("nProt:", "")
                            nProt = ExtencaoSolar.Left(nProt, 15)
                        End If
                        XML_CartadeCorrecaoCTe = True
                        File.Delete(arqerr)
                        File.Delete(arqretorno)
                    Else

                        ' Rejected: answer files are removed before throwing, so the next call
                        ' starts clean.
                        File.Delete(arqerr)
                        File.Delete(arqretorno)
                        Throw New Exception(Me.erroRetorno)
                    End If

                Else
                    ' Answer without infEvento: the status from this key's -ped-eve-ret.xml is
                    ' reported instead.
                    Me.cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arqretornoerr).ToString
                    Me.cStat = Me.cStat.ToString.Replace("<cStat xmlns=""http://www.portalfiscal.inf.br/cte"">", "")
                    Me.xMotivo = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arqretornoerr)
                    Me.xMotivo = Me.xMotivo.ToString.Replace("<xMotivo xmlns=""http://www.portalfiscal.inf.br/cte"">", "")
                    erroRetorno = Me.cStat & " - " & Me.xMotivo

                    File.Delete(arqerr)
                    File.Delete(arqretorno)
                    Throw New Exception(erroRetorno)
                End If
            Else

                ' Nothing could be deserialized from K-eve.xml, so the status again comes from the
                ' -ped-eve-ret.xml file.
                Me.cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arqretornoerr).ToString
                Me.cStat = Me.cStat.ToString.Replace("<cStat xmlns=""http://www.portalfiscal.inf.br/cte"">", "")
                Me.xMotivo = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arqretornoerr)
                Me.xMotivo = Me.xMotivo.ToString.Replace("<xMotivo xmlns=""http://www.portalfiscal.inf.br/cte"">", "")
                erroRetorno = Me.cStat & " - " & Me.xMotivo

                File.Delete(arqerr)
                File.Delete(arqretorno)
                Throw New Exception(erroRetorno)
            End If


            If System.IO.File.Exists(arqerr) Then
                Dim oreader As StreamReader = New StreamReader(arqerr)
                Dim _erro As String = ""
                _erro = oreader.ReadToEnd()
                oreader.Close()
                oreader.Dispose()
                oreader = Nothing
                File.Delete(arqerr)
                File.Delete(arqretorno)
                erroRetorno = _erro
                Throw New Exception(erroRetorno)
            End If
        Catch ex As Exception
            ' Every failure, including those thrown above, is rewrapped with erroRetorno in front,
            ' so the final message can repeat the same text twice.
            Throw New Exception(erroRetorno & vbCrLf & ex.Message)
        End Try
    End Function

End Class
