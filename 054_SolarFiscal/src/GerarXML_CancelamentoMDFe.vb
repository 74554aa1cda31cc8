' Builds, sends and tracks the cancellation event for an MDFe, then reports the outcome through
' the public cStat, xMotivo, nProt and erroRetorno fields. XML_CancelamentoMDFe takes one of two
' routes. With UsarQuem.Zeus it sets up the MDFe library's shared configuration and calls its
' cancel service directly. With UsarQuem.Uninfe it writes the event XML into a watched folder and
' polls for reply files, first the validation reply and then the event reply. The folder,
' environment and certificate settings come from row 0 of the shared dt_uninfeEmpresaSelecionada
' table, which must be filled before the call.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports CTe.Classes
Imports CTe.Servicos
Imports MDFe.Classes.Informacoes.Evento
Imports MDFe.Classes.Informacoes.Evento.CorpoEvento
Imports MDFe.Classes.Retorno
Imports MDFe.Servicos

Public Class GerarXML_CancelamentoMDFe
    Public Enum UsarQuem
        Uninfe = 0
        Zeus = 1
    End Enum
    ''' <summary>
    ''' Reused for each error dialog; every error path replaces it with a new message box before
    ''' showing it.
    ''' </summary>
    Dim frmModalGlobal As Form = New Form

    Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"
    ''' <summary>
    ''' Built in the constructor as the folder of the executable path plus VersoesPadrao.xml.
    ''' </summary>
    Dim ArquivoVersaoP As String = ""
    Dim versoes As Versoes


    ''' <summary>
    ''' Result fields are overwritten on each call and on each retry, so read them only after the
    ''' call returns.
    ''' </summary>
    Public cStat As String
    Public xMotivo As String
    Public nProt As String
    Public erroRetorno As String
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    ''' <summary>
    ''' Shared by every instance. Row 0 supplies the folders, the AmbienteCodigo value and the
    ''' certificate columns read below, so an empty table makes the cancel method fail inside its
    ''' guarded block.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa

    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

    ''' <summary>
    ''' Loads the Versoes settings at construction, so a missing or malformed VersoesPadrao.xml
    ''' fails here rather than later.
    ''' </summary>
    Public Sub New(executavelUninfe As String)
        Me.ArquivoVersaoP = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe
        Dim versoes As New Versoes
        Me.versoes = CarregarDeArquivoXml(versoes, Me.ArquivoVersaoP)
    End Sub

    ''' <summary>
    ''' Parses Conteudo as XML and saves it as pasta\Arquivo, UTF-8 by default. Errors are shown in
    ''' a modal dialog and not rethrown, so a caller that goes on to poll for replies waits out its
    ''' full timeout.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(Arquivo As String, Conteudo As String, Optional isUTF8 As Boolean = True, Optional pasta As String = "")
        Try
            If String.IsNullOrEmpty(Arquivo) Then Throw New Exception("Nome do arquivo deve ser informado")

            Dim ms As MemoryStream
            If isUTF8 Then
                ms = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                ms = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStream(Conteudo)
            End If
            Dim doc As XmlDocument = New XmlDocument()
            ' With no resolver, loading does not fetch external DTDs or entities referenced by the
            ' content.
            doc.XmlResolver = Nothing
            doc.Load(ms)
            doc.Save(pasta & "\" & Arquivo)
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message)
            frmModalGlobal.ShowDialog()

        End Try
    End Sub

    Public Function ObterXmlString(versoes As Versoes) As String
        Return FuncoesXml.ClasseParaXmlString(Of Versoes)(versoes)
    End Function
    ''' <summary>
    ''' The versoes argument is not read; the node named after the Versoes type is extracted from
    ''' xmlString and deserialized.
    ''' </summary>
    Public Function CarregarDeXmlString(versoes As Versoes, xmlString As String) As Versoes
        Dim nodeString = FuncoesXml.ObterNodeDeStringXml(GetType(Versoes).Name, xmlString)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(nodeString)
    End Function

    Public Function CarregarDeArquivoXml(versoes As Versoes, arquivoXml As String) As Versoes
        Dim nodeString = FuncoesXml.ObterNodeDeArquivoXml(GetType(Versoes).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(nodeString)
    End Function
    ''' <summary>
    ''' Extracts the node named RetornoBase from the file. The versoes argument is ignored.
    ''' </summary>
    Public Function CarregarDeRetXL(versoes As MDFe.Classes.Retorno.RetornoBase, arquivoXml As String) As MDFe.Classes.Retorno.RetornoBase
        Dim nodeString = FuncoesXml.ObterNodeDeArquivoXml(GetType(MDFe.Classes.Retorno.RetornoBase).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of MDFe.Classes.Retorno.RetornoBase)(nodeString)
    End Function

    ''' <summary>
    ''' Returns True only when the reply cStat is 135, 631 or 101. Other codes either throw with
    ''' erroRetorno or fall through to return False. The time counter starts at 1000 ms and grows by
    ''' 1000 on each retry, and retries stop once it reaches 10000, so there are at most nine
    ''' attempts.
    ''' </summary>
    Public Function XML_CancelamentoMDFe(chave As String, protocolo As String, justificativa As String,
                                         Optional usarquem As UsarQuem = UsarQuem.Uninfe, Optional _FiscalMDFeXml As MDFe.Classes.Informacoes.MDFe = Nothing) As Boolean

        Dim time As Integer = 1000

        Dim _data As String

' Retry target. time is declared above the label, so its growth carries over between attempts
' while the paths and flags are rebuilt.
Reprocessar:
        _data = ""
        _data = FormatDateTime(DateTime.Now, DateFormat.ShortDate)


        ' Folder suffix in MMYYYY form: month 3, for example, becomes "03" followed by the
        ' four-digit year.
        _data = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Month(CDate(_data)).ToString, 2) & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Year(CDate(_data)).ToString, 4)
        Dim erro = False
        ' Every request and reply name derives from the access key, so calls for different keys
        ' use separate files.
        Dim xmlCTe = chave & "-ped-eve.xml"
        Dim xmlCTePastaValidar = ""
        Dim xmlCTePasta = ""
        Dim retornoCCe = ""
        Dim xmlretPasta = ""
        Dim xmlretPastaErr = ""
        Dim xmlretPastaRet = ""

        Try
            xmlCTe = chave & "-ped-eve.xml"
            xmlCTePastaValidar = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaValidar").ToString & "\" & xmlCTe
            retornoCCe = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaValidar").ToString & "\Validado\" & xmlCTe.ToString
            xmlretPasta = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlRetorno").ToString & "\" & xmlCTe.Replace("-ped-eve.xml", "-eve.xml")
            xmlCTePasta = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlEnvio").ToString & "\" & xmlCTe
            xmlretPastaErr = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlRetorno").ToString & "\" & xmlCTe.Replace("-ped-eve.xml", "-ped-eve.err")
            xmlretPastaRet = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlRetorno").ToString & "\" & xmlCTe.Replace("-ped-eve.xml", "-ped-eve-ret.xml")

            ' Clears stale copies of every request and reply file for this key, so the polling
            ' below cannot mistake a reply from an earlier attempt for a new one.
            If Not IO.Directory.Exists(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(xmlCTePastaValidar.ToString)) Then
                IO.Directory.CreateDirectory(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(xmlCTePastaValidar.ToString))
            End If

            If Not IO.Directory.Exists(dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & _data) Then
                IO.Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & _data)
            End If

            If (IO.File.Exists(xmlCTePasta)) Then
                IO.File.Delete(xmlCTePasta)
            End If
            If (IO.File.Exists(xmlCTePastaValidar)) Then
                IO.File.Delete(xmlCTePastaValidar)
            End If
            If (IO.File.Exists(retornoCCe.ToString)) Then
                IO.File.Delete(retornoCCe)
            End If
            If IO.File.Exists(xmlretPasta.ToString) Then
                IO.File.Delete(xmlretPasta.ToString())
            End If
            If (IO.File.Exists(xmlretPastaErr)) Then
                IO.File.Delete(xmlretPastaErr)
            End If
            If (IO.File.Exists(xmlretPastaRet)) Then
                IO.File.Delete(xmlretPastaRet)
            End If

            Dim detEvento As New MDFeEvCancMDFe With {.DescEvento = "Cancelamento", .NProt = protocolo, .XJust = justificativa}

            ' Set before the event is built, because the event's Versao and VersaoServico are read
            ' from this shared setting.
            MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.VersaoLayout = MDFe.Utils.Flags.VersaoServico.Versao300

            Dim TipoEvento = MDFe.Classes.Informacoes.Evento.Flags.MDFeTipoEvento.Cancelamento
            Dim NumSeq As Byte = 1
            Dim TpAmbEvento As DFe.Classes.Flags.TipoAmbiente

            ' AmbienteCodigo 1 selects production and any other value selects homologation; a
            ' non-numeric value makes CInt throw.
            If CInt(dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("AmbienteCodigo").ToString) = 1 Then '"1 Produção, 2 Homologação")
                TpAmbEvento = DFe.Classes.Flags.TipoAmbiente.Producao
            Else
                TpAmbEvento = DFe.Classes.Flags.TipoAmbiente.Homologacao
            End If

            Dim eventoMDFe As New MDFe.Classes.Informacoes.Evento.MDFeEventoMDFe With {.Versao = MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.VersaoLayout}
            ' eventoMDFInterno and evento at 177 point to the same object as eventoMDFe, so
            ' InfEvento set here is what gets serialized.
            Dim eventoMDFInterno = eventoMDFe

            ' Id is "ID" + the numeric event-type code + the key + the sequence as two digits,
            ' with 1 giving "01". COrgao is taken from the first two characters of the key.
            eventoMDFInterno.InfEvento =
               New MDFe.Classes.Informacoes.Evento.MDFeInfEvento _
               With {
                   .Id = "ID" & CType(TipoEvento, Integer) & chave & NumSeq.ToString("D2"),
                   .TpAmb = TpAmbEvento,
                   .CNPJ = DadosEmpresaLogada.CGC,
                   .COrgao = CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(chave, 2)),
                   .ChMDFe = chave,
                   .DetEvento = New MDFe.Classes.Informacoes.Evento.MDFeDetEvento _
                   With {
                        .VersaoServico = MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.VersaoLayout,
                        .EventoContainer = detEvento
                   },
                   .DhEvento = DateTime.Now,
                   .NSeqEvento = NumSeq,
                   .TpEvento = TipoEvento
               }

            Dim evento As New MDFe.Classes.Informacoes.Evento.MDFeEventoMDFe
            evento = eventoMDFe


            ' Only the file-exchange branch uses this string; the direct branch passes
            ' _FiscalMDFeXml to the service instead.
            Dim xmlstring = FuncoesXml.ClasseParaXmlString(Of MDFe.Classes.Informacoes.Evento.MDFeEventoMDFe)(evento)

            If usarquem = UsarQuem.Zeus Then

                ' Replaces the library's shared certificate settings, which affects any other MDFe
                ' call made in the same process afterwards.
                MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado = New DFe.Utils.ConfiguracaoCertificado

                ' Only the exact text "false" selects A1Repositorio; any other value, including
                ' "False", selects A3.
                If dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("CertificadoInstalado").ToString = "false" Then
                    MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado.TipoCertificado = DFe.Utils.TipoCertificado.A1Repositorio
                Else
                    MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado.TipoCertificado = DFe.Utils.TipoCertificado.A3
                End If
                MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado.Serial = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("CertificadoSerial").ToString
                MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado.CacheId = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("CertificadoSerial").ToString
                MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado.ManterDadosEmCache = True

                ' Schemas are expected in a SchemasMDFe folder beside the running assembly.
                Dim dirSchema As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim.ToUpper) & "\SchemasMDFe"
                MDFe.Utils.Configuracoes.MDFeConfiguracao.CaminhoSchemas = dirSchema
                MDFe.Utils.Configuracoes.MDFeConfiguracao.CaminhoSalvarXml = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & _data
                MDFe.Utils.Configuracoes.MDFeConfiguracao.IsSalvarXml = True
                MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.VersaoLayout = MDFe.Utils.Flags.VersaoServico.Versao300

                If dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("AmbienteCodigo").ToString = "1" Then '"1 Produção, 2 Homologação")
                    MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.TipoAmbiente = DFe.Classes.Flags.TipoAmbiente.Producao
                Else
                    MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.TipoAmbiente = DFe.Classes.Flags.TipoAmbiente.Homologacao
                End If

                MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.UfEmitente = CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.meuCUF(DadosEmpresaLogada.UF.Trim))
                ' 60000 ms, so one minute.
                MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.TimeOut = 60000 * 1

                Dim retorno As New EventosMDFe.ServicoMDFeEvento

                ' Sequence number 1 matches NumSeq above.
                Dim ret = retorno.MDFeEventoCancelar(_FiscalMDFeXml, 1, protocolo, justificativa)

                If Not ret Is Nothing Then
                    ' CInt validates that CStat is numeric; the result is stored back into the
                    ' string field.
                    cStat = CInt(ret.InfEvento.CStat)
                    xMotivo = ret.InfEvento.XMotivo
                    erroRetorno = cStat & "-" & xMotivo & "-" & ret.InfEvento.XEvento

                    If Not ret.InfEvento.NProt Is Nothing Then
                        nProt = ret.InfEvento.NProt
                        ' Once a protocol is returned, the request copy the library saved under
                        ' the Autorizados month folder is removed.
                        IO.File.Delete(dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & _data & "\" & chave & "-ped-eve.xml")
                    Else
                        nProt = ""
                    End If
                    If CInt(cStat) = 135 OrElse CInt(cStat) = 631 OrElse CInt(cStat) = 101 Then
                        erroRetorno = cStat & " - " & xMotivo
                        Return True
                    Else
                        Throw New Exception(erroRetorno)
                    End If
                Else
                    ' Any exception in this Try block, including those thrown here and at 229, is
                    ' discarded by the empty Catch. Execution then continues to the reply-file
                    ' check.
                    Throw New Exception()
                End If
            Else

                ' Written into PastaValidar and then paced by waiting 5 s before polling.
                GravarArquivoParaEnvio(xmlCTe, xmlstring, , dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaValidar").ToString)
                Threading.Thread.Sleep(5000)

                ' Polls about once a second for up to 40 s until either the .err or the -ret reply
                ' appears, keeping the UI responsive through DoEvents.
                For i = 0 To 39
                    Threading.Thread.Sleep(1000)
                    Application.DoEvents()
                    If i >= 40 Then Exit For
                    If System.IO.File.Exists(xmlretPastaErr) Then Exit For
                    If System.IO.File.Exists(xmlretPastaRet) Then Exit For
                Next
            End If
        Catch ex As Exception
        End Try

        Threading.Thread.Sleep(time)


        ' Uses the -ret file as the validation reply. If it is absent, control goes to the final
        ' Else, which retries only while erroRetorno is still empty.
        If System.IO.File.Exists(xmlretPastaRet) Then
            Try
                cStat = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("cStat", xmlretPastaRet)
                xMotivo = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", xmlretPastaRet)


                IO.File.Delete(xmlretPastaRet)
                IO.File.Delete(xmlCTePasta)
            Catch ex As Exception

            End Try

            ' A cStat of "1" is the case that moves the validated request from
            ' PastaValidar\Validado into PastaXmlEnvio for sending.
            If cStat = "1" Then


                System.IO.File.Move(retornoCCe, xmlCTePasta)
                Threading.Thread.Sleep(time)


                For i = 0 To 39
                    Threading.Thread.Sleep(1000)
                    Application.DoEvents()
                    If i >= 40 Then Exit For
                    If IO.File.Exists(xmlretPasta) Then Exit For
                    ' Exit For here leaves only this inner loop. The outer loop ends only when
                    ' this key's -eve.xml reply exists or after 40 passes.
                    For Each _file In IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-eve.xml")
                        If System.IO.File.Exists(_file) Then
                            Exit For
                        Else
                            Threading.Thread.Sleep(1000)
                            If i >= 40 Then Exit For
                            Try
                            Catch ex As Exception
                                Continue For
                            End Try
                        End If
                    Next
                Next

                Try


                    ' Strips the namespaced opening tag from the returned text before the numeric
                    ' check at 305.
                    cStat = CStr(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("cStat", xmlretPasta)).ToString.Replace("<cStat xmlns=""http://www.portalfiscal.inf.br/mdfe"">", "")
                    xMotivo = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", xmlretPasta).ToString.Replace("<xMotivo xmlns=""http://www.portalfiscal.inf.br/mdfe"">", "")


                    Try
                        ' nProt is optional in the reply, so a failed read leaves it empty instead
                        ' of aborting the status check.
                        nProt = CStr(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("nProt", xmlretPasta)).ToString.Replace("<nProt xmlns=""http://www.portalfiscal.inf.br/mdfe"">", "")
                    Catch ex As Exception
                        nProt = ""
                    End Try


                    ' The success codes match those in the direct branch. Any other code, or a
                    ' non-numeric cStat, leads to the reply being deleted and False being
                    ' returned.
                    If CInt(cStat) = 135 OrElse CInt(cStat) = 631 OrElse CInt(cStat) = 101 Then

                        erroRetorno = cStat & " - " & xMotivo
                        IO.File.Delete(xmlretPasta)
                        Return True

                    End If

                    System.IO.File.Delete(xmlretPasta)

                Catch ex As Exception
                    erroRetorno = ex.Message
                End Try

                System.IO.File.Delete(xmlretPasta)

            Else
                ' Retries only when the message contains "\Temp\" and is not an XML validation
                ' error. Each such retry adds 1000 ms to the delay used after the next attempt.
                erroRetorno = cStat & vbCrLf & xMotivo
                If erroRetorno.Contains("\Temp\") AndAlso Not xMotivo.Trim.Contains("Ocorreu um erro ao validar o XML") Then
                    time = time + 1000
                    If time < 10000 Then GoTo Reprocessar
                End If
                Throw New Exception(erroRetorno)
            End If

        Else

            ' An empty erroRetorno means no validation reply arrived and no error was recorded, so
            ' the whole attempt is rebuilt and resent.
            If erroRetorno = "" Then
                time = time + 1000
                If time < 10000 Then GoTo Reprocessar

            End If
        End If
        ' erro is never set to True, so reaching this point always returns False.
        Return erro
    End Function

End Class
