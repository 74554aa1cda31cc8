' Sends an electronic fiscal note (NF-e or NFC-e) through folder-based file exchange. XMLNFe
' either hands off to XMLNFeZeus or builds and serializes the note, writes the XML into the
' company's validation folder, and then polls folders for the files an external process writes
' back. Every folder path comes from the first row of dt_uninfeEmpresaSelecionada, so that table
' must be filled before the call. Each stage waits up to 40 one-second polls with
' Application.DoEvents, then reads cStat and xMotivo from the returned XML and deletes the files
' it used. Results are left in shared members such as cStat, xMotivo, erroRetorno, nProt, chNFe,
' CaminProt and RetornoEnvio, which callers read afterwards; failures surface as exceptions rather
' than as a False return.
Imports System.IO
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Cadastro.BLL
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Net.Mail
Imports System.Threading
Imports System.Security.Cryptography.X509Certificates
Imports System.Windows.Forms

Partial Public Class GerarXMLNF

    ''' <summary>
    ''' Returns True when the note was only validated (APENASVALIDAR) or was accepted. It returns
    ''' False without an exception only when no watched file appears during the first wait.
    ''' Rejections, error files and duplicates with a different key all end in an exception.
    ''' </summary>
    Public Function XMLNFe(Optional APENASVALIDAR As Boolean = False,
                            Optional _FiscalNFXml As NFe.Classes.NFe = Nothing,
                           Optional DELETARARQUIVOVALIDADO As Boolean = True,
                           Optional Emissao As DateTime? = Nothing,
                            Optional OBSERVACAO As Boolean = False,
                           Optional usarquem As UsarQuem = UsarQuem.Uninfe,
                           Optional VersaoProcesso As String = "4.00",
                           Optional cnaePrincipalDaEmpresa As String = "",
                           Optional ReferenciaNaDescricao As Boolean = True,
                           Optional valorTroco As Decimal = 0,
                           Optional aPicCPF As String = "",
                           Optional omitirFaturasNFe As Boolean = False) As Boolean
        ' resultado stays False unless a success path sets it, so a full timeout in the first
        ' polling loop reaches the final Return as False.
        Dim resultado As Boolean = False
        ' _omitirFaturasNFe is overwritten on every call, but _aPicCPF changes only when a
        ' non-blank value is passed, so a CPF given on an earlier call stays in effect when a
        ' later call omits it.
        _omitirFaturasNFe = omitirFaturasNFe
        If aPicCPF.Trim <> "" Then
            _aPicCPF = aPicCPF
        End If
        If usarquem = UsarQuem.Zeus Then
            ' The Zeus path gets only some of the parameters; omitirFaturasNFe and aPicCPF reach
            ' it only through the fields set just above, and none of the folder polling below
            ' runs.
            resultado = Me.XMLNFeZeus(APENASVALIDAR, _FiscalNFXml,
                                DELETARARQUIVOVALIDADO,
                               Emissao,
                                OBSERVACAO,
                               VersaoProcesso, cnaePrincipalDaEmpresa, ReferenciaNaDescricao, valorTroco, "", False, False, "")
            Return resultado
        Else
        End If
' Target of the GoTo in the validation-failure branch. A "file not found" error that mentions Temp
' restarts the whole attempt from here, rebuilding the note and all paths; the Finally block runs
' on the way out of the Try.
Repetir:
        ' Recreated on each attempt and given the logged company's data before
        ' CriarArquivoAuxiliar is called on it further down.
        Dim classesReturn As EmailUnidanfe.BLL.emailExt = New EmailUnidanfe.BLL.emailExt
        ' Cleared on each attempt because the wait for the -pro-rec.xml result throws as soon as
        ' erroRetorno contains "ErrorCode|", and a message left from an earlier call would trigger
        ' that at once.
        erroRetorno = ""
        classesReturn.DadosEmpresaLogada = Me.DadosEmpresaLogada
        ' Holds the path of the "aux-" placeholder created beside the authorized file. It is
        ' declared outside the Try so the Catch can delete it on any failure; it stays empty until
        ' the note passes validation.
        Dim aCaminhosAntigos As String = ""
        Try


            ' The access key plus "-nfe.xml" is the base name; every watched file name is derived
            ' from it by replacing this suffix.
            Const aExt As String = "-nfe.xml"
            Dim aXMLAutorizado As String = ""
            Dim aXMLAutorizadoCanc As String = ""
            ' A document number beginning with "NC" selects the NFC-e model; any other prefix,
            ' including a blank number, selects NF-e. The value from PegaNUmerodeumaString is what
            ' GetNf receives.
            If Me.NumeroDoc.Trim.Left(2) = "NC" Then
                _modelo = ModeloDocumento.NFCe
            Else
                _modelo = ModeloDocumento.NFe
            End If

            _oNumeroDoc = PegaNUmerodeumaString(Me.NumeroDoc)
            _versao = versoes.VersaoP1

            'monta o objeto da nota fiscal
            If _FiscalNFXml Is Nothing Then
                ' The note is built here only when the caller did not supply a ready NFe object.
                ' With a supplied object, Emissao still decides the Autorizados subfolder below.
                _nfe = Me.GetNf(_oNumeroDoc,
                                  Emissao,
                                  OBSERVACAO, VersaoProcesso,
        cnaePrincipalDaEmpresa,
        ReferenciaNaDescricao, valorTroco)
            Else
                _nfe = _FiscalNFXml
            End If

            ' The key names every file exchanged through the folders, so the same note always maps
            ' to the same file names on a retry.
            Dim chavenfe As String = ObterChaveNFe.ChaveNFe(_nfe)
            Dim arquivoRecibo As String = ""
            Dim arquivoPro As String = ""
            Dim dataEmissaoDestaNF As String = ""
            ' Without Emissao, the current date decides which Autorizados subfolder receives the
            ' authorized XML.
            If Emissao Is Nothing Then
                dataEmissaoDestaNF = FormatDateTime(Date.Now, DateFormat.ShortDate)
            Else
                dataEmissaoDestaNF = FormatDateTime(Emissao.Value, DateFormat.ShortDate)
            End If
            ' The date is formatted with the culture's short pattern and parsed back with CDate,
            ' keeping the month in 2 digits followed by the year in 4. For example, month 7 gives
            ' "07" followed by the four-digit year, so authorized files are grouped into one
            ' subfolder per month.
            dataEmissaoDestaNF = ZeroFill(Month(CDate(dataEmissaoDestaNF)).ToString, 2) & ZeroFill(Year(CDate(dataEmissaoDestaNF)).ToString, 4)

            Dim arquivo = chavenfe & aExt
            ' Gravar o arquivo na pasta temporária 
            Dim ArquivoTemporario As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString & "\Temp\" & arquivo
            Dim arquivoTemporario23 As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString & "\" & arquivo
            ' This is the send folder; the validated XML is moved here after validation, and that
            ' move starts transmission.
            Dim ArquivoGerarNota As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnvio").ToString & "\" & arquivo
            ' key-nfe.xml becomes key-nfe.err, the error file written for this note.
            Dim ArquivoErro As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & arquivo.ToString.Replace(".xml", ".err")
            ' A file with the note's own name in the return folder is treated further down as a
            ' final rejection, as the comment there describes.
            Dim ArquivoRetorno As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & arquivo
            ' The validated copy appears here when validation succeeds; it is the file later moved
            ' into the send folder.
            Dim arquivoMonitoramento As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString & "\Validado\" & arquivo.ToString
            ' -nfe-ret.xml carries the validation result, and a cStat of "1" in it is treated as
            ' valid.
            Dim arquvoRetorno_Processamento As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & arquivo.ToString.Replace("-nfe.xml", "-nfe-ret.xml")
            ' -num-lot.xml carries NumeroLoteGerado, the batch number used to find the later
            ' receipt and protocol files.
            Dim arquvoRetorno_Recibo As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & arquivo.ToString.Replace("-nfe.xml", "-num-lot.xml")
            ' The final authorized file is key-procNFe.xml under Autorizados\MMYYYY; CaminProt
            ' points here on success.
            Dim ArquivoRetornoNFAutorizada As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & dataEmissaoDestaNF & "\" & arquivo.ToString.Replace("-nfe.xml", "-procNFe.xml")
            ' Same folder as the authorized file, but with the plain -nfe.xml name; it is deleted
            ' once authorization is confirmed.
            Dim ArquivoRetornoNFAutorizadaErro As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & dataEmissaoDestaNF & "\" & arquivo
            ' Both folders are created up front so the validated copy and the authorized file have
            ' somewhere to land.
            If System.IO.Directory.Exists(PegarPastadeumArquivo_PATH(arquivoMonitoramento.ToString)) = False Then System.IO.Directory.CreateDirectory(PegarPastadeumArquivo_PATH(arquivoMonitoramento.ToString))
            If System.IO.Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & dataEmissaoDestaNF) = False Then System.IO.Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & dataEmissaoDestaNF)
            'Deletar arquivo temp
            If System.IO.File.Exists(ArquivoTemporario) Then System.IO.File.Delete(ArquivoTemporario)
            If System.IO.File.Exists(ArquivoTemporario) Then System.IO.File.Delete(arquivoTemporario23)
            ' Return files left from an earlier attempt with the same key are removed so the
            ' polling loop cannot mistake them for this attempt's answer.
            If System.IO.File.Exists(ArquivoErro) Then System.IO.File.Delete(ArquivoErro)
            If System.IO.File.Exists(ArquivoRetorno) Then System.IO.File.Delete(ArquivoRetorno)
            If System.IO.File.Exists(arquivoMonitoramento) Then System.IO.File.Delete(arquivoMonitoramento)
            If System.IO.File.Exists(arquvoRetorno_Processamento) Then System.IO.File.Delete(arquvoRetorno_Processamento)
            If System.IO.File.Exists(arquvoRetorno_Recibo) Then System.IO.File.Delete(arquvoRetorno_Recibo)
            'Deletar todos os arquivos que existirem com final -pro-rec.xml
            Dim ArquivoProRecerroartigo() As String = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlErro").ToString, "*-pro-rec.xml")
            For Each item In ArquivoProRecerroartigo
                Try
                    IO.File.Delete(item)
                Catch ex As Exception

                End Try
            Next
            'Deletar todos os arquivos que existirem com final .err
            Dim Monitor() As String = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*.err")
            ' Every .err in the return folder is removed, whichever note it belongs to, because
            ' the polling loop below treats the first .err it finds there as this note's error.
            For Each deletado In Monitor
                Try
                    IO.File.Delete(deletado)
                Catch ex As Exception

                End Try
            Next
            'Deletar todos os arquivos que existirem com final -nfe.err
            Dim ArquivoProRecerroartigo2() As String = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-nfe.err")
            For Each item In ArquivoProRecerroartigo2
                Try
                    IO.File.Delete(item)
                Catch ex As Exception

                End Try
            Next
            'Deletar todos os arquivos que existirem com final *-sit.xml
            Dim ArquivoProRecerroartigo23() As String = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-sit.xml")
            For Each item In ArquivoProRecerroartigo23
                Try
                    IO.File.Delete(item)
                Catch ex As Exception

                End Try
            Next
            ' For NFC-e the note is signed first. infNFeSupl is then replaced by a new object
            ' holding only the version 2 QR code URL, computed from the signed note and the
            ' company's CSC token and identifier. Other models skip signing at this point.
            If _nfe.infNFe.ide.mod = DFe.Classes.Flags.ModeloDocumento.NFCe Then

                Assinatura.Assina(_nfe, dt_uninfeEmpresaSelecionada)

                _nfe.infNFeSupl = New NFe.Classes.infNFeSupl With {
                    .qrCode = NFe.Utils.InformacoesSuplementares.ExtinfNFeSupl.ObterUrlQrCode(_nfe.infNFeSupl, _nfe, NFe.Utils.VersaoQrCode.QrCodeVersao2, dt_uninfeEmpresaSelecionada.Rows(0).Item("TokenCSC").ToString,
                                                                                               dt_uninfeEmpresaSelecionada.Rows(0).Item("IdentificadorCSC").ToString)
                    }

            End If


            Dim xml As String
            ' Serialized after the NFC-e step so the signature and QR code are part of the XML
            ' written for validation.
            xml = NFe.Utils.NFe.ExtNFe.ObterXmlString(_nfe)

            'grava o conteúdo para arquivo para enviar... 
            GravarArquivoParaEnvio(arquivo, xml, True, dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString)
            ' First wait: up to 40 one-second passes. It ends early on this note's .err, the
            ' Validado copy, a same-name return file, the -nfe-ret.xml result, or any .err in the
            ' return folder. If none appears, every block below is skipped and the method returns
            ' False.
            Dim monitoraArquivoRetorno As Integer = 0
            Do While monitoraArquivoRetorno < 40
                System.Threading.Thread.Sleep(1000)
                Application.DoEvents()
                If monitoraArquivoRetorno >= 40 Then Exit Do
                'Continuar a verificar se arquivo retorno ja foi criado...
                'se foi criado o arquivo com erro o programa vai sair do loop...
                'Faco a verificacao d primeiro para liberar o mais rapido se tiver algum
                'erro na gravacao do arquivo de envio por causa que a pasta validar estiver fazendo backup
                'ou estiver fazendo uma montagem no arquivo que no caso gera um erro
                'falando que nao foi encontrado pois a montagem esta ESCLUSIVA
                'no momento O SOLAR NAO PODE DEIXAR ABERTO NA PASTAVALIDANDO ,TEMPVALIDAR... XML ABERTO POR ISSO DESATIVAR O WIN RAR  
                If System.IO.File.Exists(ArquivoErro) = True Then Exit Do
                If System.IO.File.Exists(arquivoMonitoramento) = True Then Exit Do
                If System.IO.File.Exists(ArquivoRetorno) = True Then Exit Do
                If System.IO.File.Exists(arquvoRetorno_Processamento) = True Then Exit Do
                ' Any .err found in the return folder is adopted as this note's error file, which
                ' is why all of them were deleted before writing.
                Dim arqueviErros() As String = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*.err")
                For Each erros In arqueviErros
                    Try
                        ArquivoErro = erros
                        Exit Do
                    Catch ex As Exception

                    End Try
                Next
                monitoraArquivoRetorno = monitoraArquivoRetorno + 1
            Loop

            'MONITORAR ARQUIVO CONTROLADO
            'VERIFICA SE O ARQUIVO DE ERRO FOI CRIADO
            If System.IO.File.Exists(ArquivoErro) = True Then
                ' The error file's text becomes erroRetorno and the exception message, and the
                ' file is deleted so the next attempt starts clean.
                Dim objRetorno As StreamReader
                objRetorno = New StreamReader(ArquivoErro)
                Dim num_CodEror As String = objRetorno.ReadToEnd
                objRetorno.Close()
                objRetorno.Dispose()
                objRetorno = Nothing
                System.IO.File.Delete(ArquivoErro)
                erroRetorno = num_CodEror

                Throw New Exception(erroRetorno)
            End If

            ' VERIFICA SE O ARQUIVO DE RETORNO DOS PROTOCOLOS DE ENVIO FOI CRIADO
            If System.IO.File.Exists(arquvoRetorno_Processamento) = True Then
                'Ler o arquivo de retorno para obter o protocolo de envio
                cStat = ObterNodeDeArquivoXml("cStat", arquvoRetorno_Processamento)
                ' Both the result file and any copy in the send folder are deleted here. Removing
                ' ArquivoGerarNota matters because File.Move below throws when the destination
                ' already exists.
                xMotivo = ObterNodeDeArquivoXml("xMotivo", arquvoRetorno_Processamento)
                IO.File.Delete(arquvoRetorno_Processamento)
                IO.File.Delete(ArquivoGerarNota)


                'Verifica se o protocolo foi enviado com sucesso
                If cStat = "1" Then

                    ' Validation-only mode stops before anything is sent. The validated file is
                    ' either deleted, or kept and exposed through CaminProt and chNFe for the
                    ' caller.
                    If APENASVALIDAR = True Then

                        System.IO.File.Delete(arquvoRetorno_Processamento)
                        If DELETARARQUIVOVALIDADO = True Then
                            System.IO.File.Delete(arquivoMonitoramento)
                        Else
                            Me.CaminProt = arquivoMonitoramento
                            Me.chNFe = chavenfe
                        End If
                        resultado = True
                        Return resultado
                    End If


                    ' For example, ...\Autorizados\MMYYYY\key-procNFe.xml becomes
                    ' ...\Autorizados\MMYYYY\aux-key-procNFe.xml. A leftover from an earlier
                    ' attempt is removed before CriarArquivoAuxiliar writes a new one.
                    aCaminhosAntigos = ArquivoRetornoNFAutorizada.Replace(chavenfe, "aux-" & chavenfe)

                    'aguardar retorno para salvar em autorizados     
                    If System.IO.File.Exists(aCaminhosAntigos) = True Then
                        System.IO.File.Delete(aCaminhosAntigos)
                    End If

                    ' The aux placeholder lives only while the send is in progress: every failure
                    ' path and the Catch delete it, and the asynchronous authorization path
                    ' deletes it too. Moving the validated copy into PastaXmlEnvio right after is
                    ' what starts transmission.
                    classesReturn.CriarArquivoAuxiliar(PegarPastadeumArquivo_PATH(ArquivoRetornoNFAutorizada), "aux-" & arquivo.Replace("-nfe.xml", "-procNFe.xml"),
                             "", 1, "RETRATO", "")
                    'Salvar autorizada
                    System.IO.File.Move(arquivoMonitoramento, ArquivoGerarNota)
                    ' Second wait: up to 40 seconds for the -num-lot.xml file that carries the
                    ' batch number.
                    monitoraArquivoRetorno = 0
                    Do While monitoraArquivoRetorno < 40

                        If System.IO.File.Exists(arquvoRetorno_Recibo) = True Then Exit Do
                        Thread.Sleep(1000)
                        Application.DoEvents()

                        If monitoraArquivoRetorno >= 40 Then Exit Do
                        monitoraArquivoRetorno = monitoraArquivoRetorno + 1
                    Loop
                    ' GetFiles returns files that normally still exist, so this loop usually exits
                    ' at its first entry without sleeping; it waits only if that file vanished in
                    ' between.
                    Dim arquvoRetornofinal() As String = IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-rec.xml")
                    For Each arquivosretorno In arquvoRetornofinal
                        Try
                            'aguardar comeco do processo para salvar em autorizados
                            'aguardar retorno para salvar em autorizados                            
                            If System.IO.File.Exists(arquivosretorno) = True Then Exit For
                            System.Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            monitoraArquivoRetorno = monitoraArquivoRetorno + 1
                        Catch ex As Exception
                        End Try
                    Next

                    ' The batch number drives the protocol and receipt file names in both modes
                    ' below.
                    arquivoRecibo = ObterNodeDeArquivoXml("NumeroLoteGerado", arquvoRetorno_Recibo)
                    'Verifica se existe o erro para ler... 
                    Dim arquivoNotaComErro As String = ""
                    Dim arquvoRetorno_Recibo2 As String = ""
                    Dim arquivoMonitorRecErro As String = ""
                    ' IndSinc selects the mode. In synchronous mode the protocol comes back
                    ' directly in a file named ZeroFill(batch, 15) & "-pro-rec.xml". In
                    ' asynchronous mode the code first waits for the batch receipt -rec.xml and
                    ' reads the receipt number from it.
                    If CBool(dt_uninfeEmpresaSelecionada.Rows(0).Item("IndSinc")) Then
                        arquivoPro = ZeroFill(arquivoRecibo, 15) & "-pro-rec.xml"
                        arquivoPro = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & arquivoPro
                    Else
                        arquivoNotaComErro = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & ZeroFill(arquivoRecibo, 15) & "-rec.xml"
                        monitoraArquivoRetorno = 0
                        ' Third wait, asynchronous only: up to 40 seconds for the batch receipt.
                        Do While monitoraArquivoRetorno < 40
                            If System.IO.File.Exists(arquivoNotaComErro) = True Then Exit Do
                            System.Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            If monitoraArquivoRetorno >= 40 Then Exit Do
                            monitoraArquivoRetorno = monitoraArquivoRetorno + 1
                        Loop


                        Dim arquivoAssicrono_retEnviNfe As New NFe.Classes.Servicos.Recepcao.retEnviNFe
                        ' The receipt is parsed into a retEnviNFe. When it has an infRec block,
                        ' only cStat 103 lets the flow continue; any other code deletes the
                        ' exchange files and throws code and message.
                        RetornoEnvio = CarregarDeRetXL(arquivoAssicrono_retEnviNfe, arquivoNotaComErro)
                        Dim xm As String = ""
                        If RetornoEnvio Is Nothing = False Then
                            If RetornoEnvio.infRec Is Nothing = False Then
                                NRemNFe = RetornoEnvio.xMotivo
                                cStat = RetornoEnvio.cStat
                                erroRetorno = RetornoEnvio.cStat & vbCrLf & RetornoEnvio.xMotivo
                                xMotivo = RetornoEnvio.xMotivo
                                ' With 103, the protocol file name switches to infRec.nRec +
                                ' "-pro-rec.xml", using the receipt number rather than the
                                ' zero-filled batch number.
                                If cStat = "103" Then
                                    arquivoPro = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & RetornoEnvio.infRec.nRec & "-pro-rec.xml"
                                    IO.File.Delete(arquivoNotaComErro)
                                    IO.File.Delete(arquvoRetorno_Recibo)

                                    ' If the authorized file already exists, the note is treated
                                    ' as authorized. After a five-second pause the leftovers are
                                    ' deleted and cStat/xMotivo are forced to 100 and the
                                    ' authorization text, while erroRetorno keeps the batch
                                    ' xMotivo.
                                    If System.IO.File.Exists(ArquivoRetornoNFAutorizada) = True Then
                                        monitoraArquivoRetorno = 0
                                        Do While monitoraArquivoRetorno < 5
                                            System.Threading.Thread.Sleep(1000)
                                            Application.DoEvents()
                                            If monitoraArquivoRetorno >= 5 Then Exit Do
                                            monitoraArquivoRetorno = monitoraArquivoRetorno + 1
                                        Loop
                                        System.IO.File.Delete(arquvoRetorno_Recibo)
                                        System.IO.File.Delete(arquivoNotaComErro)
                                        System.IO.File.Delete(ArquivoRetornoNFAutorizadaErro)
                                        System.IO.File.Delete(arquivoMonitoramento)
                                        cStat = "100"
                                        xMotivo = "Autorizado o uso da NF-e"
                                        erroRetorno = cStat & vbCrLf & RetornoEnvio.xMotivo
                                        chNFe = chavenfe
                                    End If
                                Else
                                    IO.File.Delete(arquvoRetorno_Recibo)
                                    IO.File.Delete(arquivoPro)
                                    IO.File.Delete(arquivoNotaComErro)
                                    IO.File.Delete(arquivoMonitoramento)
                                    Throw New Exception(erroRetorno)
                                End If
                            End If
                        Else
                            NRemNFe = RetornoEnvio.xMotivo
                            cStat = RetornoEnvio.cStat
                            erroRetorno = RetornoEnvio.cStat & vbCrLf & RetornoEnvio.xMotivo
                            xMotivo = RetornoEnvio.xMotivo
                            IO.File.Delete(arquvoRetorno_Recibo)
                            IO.File.Delete(arquivoPro)
                            IO.File.Delete(arquivoNotaComErro)
                            IO.File.Delete(arquivoMonitoramento)
                            Throw New Exception(erroRetorno)
                        End If

                    End If

                    ' For example, ...-pro-rec.xml gives ...-pro-rec.err. If that error file
                    ' already exists, its text is thrown before any waiting.
                    arquivoMonitorRecErro = arquivoPro.Replace(".xml", ".err")

                    If System.IO.File.Exists(arquivoMonitorRecErro) = True Then
                        If System.IO.File.Exists(aCaminhosAntigos) Then
                            System.IO.File.Delete(aCaminhosAntigos)
                        End If

                        Dim objRetorno_Rec As StreamReader
                        objRetorno_Rec = New StreamReader(arquivoMonitorRecErro)
                        Dim conteudoErro = objRetorno_Rec.ReadToEnd
                        objRetorno_Rec.Close()
                        objRetorno_Rec.Dispose()
                        objRetorno_Rec = Nothing
                        System.IO.File.Delete(arquivoMonitorRecErro)
                        System.IO.File.Delete(arquivoPro)
                        erroRetorno = conteudoErro
                        xMotivo = erroRetorno
                        Throw New Exception(erroRetorno)
                    End If


                    ' Final wait for the protocol file. The counter is not reset before this loop,
                    ' so it only gets what remains of the 40-pass budget after the earlier waits;
                    ' with the count already at 40 it makes a single pass.
                    Do While System.IO.File.Exists(arquivoPro) = False
                        If System.IO.File.Exists(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & ZeroFill(arquivoRecibo, 15) & "-pro-rec.err") = True Then
                            ' The exception thrown inside this Try is caught by its own Catch, so
                            ' it only records the text in erroRetorno. The loop is left through
                            ' the "ErrorCode|" check below, the file appearing, or the counter.
                            Try
                                ArquivoErro = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & ZeroFill(arquivoRecibo, 15) & "-pro-rec.err"
                                Dim objRetorno_Rec As StreamReader
                                objRetorno_Rec = New StreamReader(ArquivoErro)
                                Dim conteudoErro = objRetorno_Rec.ReadToEnd
                                objRetorno_Rec.Close()
                                objRetorno_Rec.Dispose()
                                objRetorno_Rec = Nothing
                                System.IO.File.Delete(ArquivoErro)
                                System.IO.File.Delete(arquvoRetorno_Recibo)
                                erroRetorno = conteudoErro
                                xMotivo = erroRetorno
                                Throw New Exception(erroRetorno)
                            Catch ex As Exception

                            End Try
                        End If
                        ' A message containing "ErrorCode|" ends the wait at once, with that text
                        ' as the exception.
                        If erroRetorno.Trim.Contains("ErrorCode|") = True Then
                            monitoraArquivoRetorno = 40
                            Throw New Exception(erroRetorno)
                        End If
                        Thread.Sleep(1000)
                        Application.DoEvents()
                        If monitoraArquivoRetorno >= 40 Then Exit Do
                        If System.IO.File.Exists(arquivoPro) = True Then Exit Do
                        monitoraArquivoRetorno = monitoraArquivoRetorno + 1
                    Loop

                    If CBool(dt_uninfeEmpresaSelecionada.Rows(0).Item("IndSinc")) Then
                        Dim arquivoAssicrono_retEnviNfe As New NFe.Classes.Servicos.Recepcao.retEnviNFe
                        ' The synchronous result is parsed into a retEnviNFe, and the -num-lot.xml
                        ' file is deleted by its key-based name.
                        RetornoEnvio = CarregarDeRetXL(arquivoAssicrono_retEnviNfe, arquivoPro)
                        System.IO.File.Delete(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & chavenfe & "-num-lot.xml")
                        Try
                            ' Without infProt the batch-level cStat/xMotivo are used; with it, the
                            ' note's own protocol decides.
                            If RetornoEnvio.protNFe.infProt Is Nothing = True Then
                                cStat = RetornoEnvio.cStat
                                erroRetorno = RetornoEnvio.cStat & vbCrLf & RetornoEnvio.xMotivo
                                xMotivo = RetornoEnvio.xMotivo
                                NRemNFe = xMotivo
                            Else
                                NRemNFe = RetornoEnvio.xMotivo
                                cStat = RetornoEnvio.protNFe.infProt.cStat
                                erroRetorno = RetornoEnvio.protNFe.infProt.cStat & vbCrLf & RetornoEnvio.protNFe.infProt.xMotivo
                                xMotivo = RetornoEnvio.protNFe.infProt.xMotivo
                                ' Handles duplicate codes 539 and 204. When xMotivo mentions
                                ' "diferenca", the bracketed text after the fixed prefix starts
                                ' with the 44-character key of the note already registered; that
                                ' key becomes chNFe and cStat keeps the duplicate code. Otherwise
                                ' the note is taken to be the one already authorized and cStat
                                ' becomes 100. In both cases the key, brackets and spaces are
                                ' stripped and the rest goes through PegaNUmerodeumaString into
                                ' nProt.
                                If cStat = "539" OrElse cStat = "204" Then
                                    If xMotivo.Trim.Contains("diferenca") = True Then
                                        arquvoRetorno_Recibo2 = xMotivo.Replace("Duplicidade de NF-e com diferenca na Chave de Acesso [ ", "").Replace(" ]", "")
                                        chNFe = arquvoRetorno_Recibo2.Left(44)
                                    Else
                                        nProt = ""
                                        arquvoRetorno_Recibo2 = xMotivo.Replace("Duplicidade de NF-e [ ", "").Replace(" ]", "")
                                        chNFe = RetornoEnvio.protNFe.infProt.chNFe
                                        cStat = "100"
                                        xMotivo = "Autorizado o uso da NF-e"
                                    End If
                                    arquvoRetorno_Recibo2 = arquvoRetorno_Recibo2.Replace(chNFe, "").Replace("[", "").Replace(" ", "")
                                    nProt = PegaNUmerodeumaString(arquvoRetorno_Recibo2)
                                End If
                            End If
                        Catch ex As Exception
                            ' Failures reading the protocol land here. The batch-level message is
                            ' kept, the aux placeholder is removed, and the flow continues to the
                            ' status check below.
                            If System.IO.File.Exists(aCaminhosAntigos) Then
                                System.IO.File.Delete(aCaminhosAntigos)
                            End If

                            erroRetorno = RetornoEnvio.cStat & vbCrLf & RetornoEnvio.xMotivo
                            xMotivo = RetornoEnvio.xMotivo
                        End Try
                    Else
                        'Chamar a consulta do recibo do lote antes de deletar o arquivo 
                        Dim arquivoAssicrono_retEnviNfe As New NFe.Classes.Servicos.Recepcao.Retorno.retConsReciNFe
                        ' The asynchronous result is a receipt consultation (retConsReciNFe), and
                        ' only the first protNFe entry is examined.
                        RetornoEnvioAssincrono = CarregarDeRetXLAssincrono(arquivoAssicrono_retEnviNfe, arquivoPro)
                        Try
                            If RetornoEnvioAssincrono.protNFe(0).infProt Is Nothing = False Then
                                cStat = RetornoEnvioAssincrono.cStat
                                erroRetorno = RetornoEnvioAssincrono.cStat & vbCrLf & RetornoEnvioAssincrono.xMotivo
                                xMotivo = RetornoEnvioAssincrono.xMotivo
                                NRemNFe = xMotivo
                                'Verificar se a nota foi processada
                                '104	Lote processado	    A mensagem de retorno é referente à situação do Lote de NFe recebido pela SEFAZ. Caso o processamento do Lote tenha ocorrido com sucesso, um novo grupo será criado com a situação de cada NFe contida no Lote.
                                If Val(cStat) = 104 Then
                                    ' With cStat 104, the per-note protocol in protNFe(0) replaces
                                    ' the batch-level code and message.
                                    cStat = RetornoEnvioAssincrono.protNFe(0).infProt.cStat
                                    xMotivo = RetornoEnvioAssincrono.protNFe(0).infProt.xMotivo
                                    'Verificar se a consulta do recibo a nota foi autorizada se não for capturar o número da chave 
                                    'para analizar se é a chave e consultar para pegar corretamente a chave para cancelar ou inutilizar quando for o caso.
                                    If Val(cStat) = 100 Then
                                        'tem que pegar o número da chave para poder usar... 
                                        chNFe = RetornoEnvioAssincrono.protNFe(0).infProt.chNFe
                                        ' On 100 the key, protocol number and CaminProt are set
                                        ' here; synchronous mode does the same further down.
                                        nProt = RetornoEnvioAssincrono.protNFe(0).infProt.nProt
                                        'Jogar para os autorizados
                                        CaminProt = ArquivoRetornoNFAutorizada
                                        If System.IO.File.Exists(aCaminhosAntigos) = True Then
                                            System.IO.File.Delete(aCaminhosAntigos)
                                        End If
                                    ElseIf cStat = "539" OrElse cStat = "204" Then
                                        ' Same duplicate handling as the synchronous branch,
                                        ' except that nProt is not extracted here; the "diferenca"
                                        ' case keeps cStat 539 or 204.
                                        If xMotivo.Trim.Contains("diferenca") = True Then
                                            arquvoRetorno_Recibo2 = xMotivo.Replace("Duplicidade de NF-e com diferenca na Chave de Acesso [ ", "").Replace(" ]", "")
                                            chNFe = arquvoRetorno_Recibo2.Left(44)
                                        Else
                                            cStat = "100"
                                            xMotivo = "Autorizado o uso da NF-e"
                                            'Autoriza o uso da NF-e
                                            'Essa condição abaixo é uma condição de rejeição e acho que nunca caí nela
                                            arquvoRetorno_Recibo2 = xMotivo.Replace("Rejeicao: Duplicidade de NF-e nRec: [ ", "").Replace(" ]", "")
                                            chNFe = RetornoEnvioAssincrono.protNFe(0).infProt.chNFe
                                        End If
                                    End If
                                    System.IO.File.Delete(arquivoPro)

                                Else
                                    'Apagar ao final 
                                    If System.IO.File.Exists(aCaminhosAntigos) Then
                                        System.IO.File.Delete(aCaminhosAntigos)
                                    End If
                                    System.IO.File.Delete(arquivoPro)

                                End If
                            Else
                                NRemNFe = RetornoEnvioAssincrono.xMotivo
                                cStat = RetornoEnvioAssincrono.cStat
                                erroRetorno = RetornoEnvioAssincrono.cStat & vbCrLf & RetornoEnvioAssincrono.xMotivo
                                xMotivo = RetornoEnvioAssincrono.xMotivo

                            End If
                        Catch ex As Exception
                            ' Errors reading protNFe(0) land here. The message is taken from
                            ' RetornoEnvio, the batch receipt loaded earlier in this asynchronous
                            ' path, not from the consultation result.
                            If System.IO.File.Exists(aCaminhosAntigos) Then
                                System.IO.File.Delete(aCaminhosAntigos)
                            End If
                            erroRetorno = RetornoEnvio.cStat & vbCrLf & RetornoEnvio.xMotivo
                            xMotivo = RetornoEnvio.xMotivo
                        End Try

                    End If

                    ' The protocol file is consumed in both modes before the final decision.
                    System.IO.File.Delete(arquivoPro)

                    ' Final decision: 100, 539 and 204 count as sent. For example, a duplicate
                    ' without "diferenca" was already turned into 100 and returns True. A
                    ' duplicate with "diferenca" keeps 539/204, sets CaminProt, and is thrown so
                    ' the caller sees the message holding the other key.
                    If Val(cStat) = 100 OrElse Val(cStat) = 539 OrElse Val(cStat) = 204 Then

                        If CBool(dt_uninfeEmpresaSelecionada.Rows(0).Item("IndSinc")) Then
                            If Val(cStat) = 100 Then
                                ' In synchronous mode the key comes from the parsed protocol, and
                                ' so does the protocol number when the duplicate parsing left it
                                ' blank.
                                chNFe = RetornoEnvio.protNFe.infProt.chNFe
                                If nProt = "" Then nProt = RetornoEnvio.protNFe.infProt.nProt
                            End If
                            CaminProt = ArquivoRetornoNFAutorizada

                        End If
                        resultado = True

                        If Val(cStat) = 539 OrElse Val(cStat) = 204 Then
                            CaminProt = ArquivoRetornoNFAutorizada
                            Throw New Exception(erroRetorno)
                        End If
                        ' The plain-named copy in Autorizados is removed, since the -procNFe.xml
                        ' name is the one recorded in CaminProt.
                        If System.IO.File.Exists(ArquivoRetornoNFAutorizadaErro) = True Then
                            System.IO.File.Delete(ArquivoRetornoNFAutorizadaErro)
                        End If
                        'PROC.XML PROTCANC.XML
                        Me.CaminProt = ArquivoRetornoNFAutorizada
                        'Foi gerado mas talvez não foi autorizado 
                    Else
                        If System.IO.File.Exists(aCaminhosAntigos) Then
                            System.IO.File.Delete(aCaminhosAntigos)
                        End If

                        ' Any other status ends here as an exception carrying erroRetorno, after
                        ' the aux placeholder is removed.
                        resultado = False
                        Throw New Exception(erroRetorno)
                    End If
                Else

                    ' A validation result other than "1" removes the validated copy and the result
                    ' file, and the code/message pair becomes the error.
                    If System.IO.File.Exists(aCaminhosAntigos) Then
                        System.IO.File.Delete(aCaminhosAntigos)
                    End If
                    System.IO.File.Delete(arquvoRetorno_Processamento)
                    System.IO.File.Delete(arquivoMonitoramento)
                    erroRetorno = cStat & vbCrLf & xMotivo
                    ' A missing-file message that mentions Temp is retried by jumping back to
                    ' Repetir while the counter is below 10; any other validation error is thrown.
                    If erroRetorno.Trim.Contains("Não foi possível localizar o arquivo") = True Then
                        If erroRetorno.Trim.Contains("Temp") = True Then
                            System.Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            monitoraArquivoRetorno = monitoraArquivoRetorno + 1
                            If monitoraArquivoRetorno < 10 Then
                                'volta a tentar... 
                                GoTo Repetir

                            End If
                        End If

                    End If
                    Throw New Exception(erroRetorno)
                End If
                ' Cleanup after the send path. The validated copy was already moved by now, and
                ' File.Delete on a missing path does nothing.
                System.IO.File.Delete(arquvoRetorno_Processamento)
                System.IO.File.Delete(arquivoMonitoramento)
            End If

            ' VERIFICA SE EXISTE ARQUIVO DE RETORNO ENTÃO É ERRO, OU SEJA, DOCUMENTO JÁ CANCELADO OU INUTILIZADO
            If System.IO.File.Exists(ArquivoRetorno) = True Then
                ' This check runs even after the send block, so a same-named file in the return
                ' folder turns the call into an exception carrying its cStat and xMotivo.
                If System.IO.File.Exists(aCaminhosAntigos) = True Then
                    System.IO.File.Delete(aCaminhosAntigos)
                End If

                Dim retornoCode As String = ObterNodeDeArquivoXml("cStat", ArquivoRetorno)
                Dim retornoMotivo As String = ObterNodeDeArquivoXml("xMotivo", ArquivoRetorno)
                System.IO.File.Delete(ArquivoRetorno)
                erroRetorno = retornoCode & vbCrLf & retornoMotivo
                Throw New Exception(erroRetorno)
            End If


        Catch ex As Exception
            ' Every exception, including those thrown on purpose above, is rewrapped here. The aux
            ' placeholder is removed, and the message is prefixed with "Erro!", or with a hint
            ' about the OBSERVAÇÃO field when the text mentions infCpl. The original exception is
            ' not attached as InnerException.
            Wait.BLL.Wait.Close()
            If System.IO.File.Exists(aCaminhosAntigos) Then System.IO.File.Delete(aCaminhosAntigos)
            Dim msg As String = "Erro!"
            If ex.Message.ToString.Trim.Contains("infCpl") = True Then
                msg = "O Erro está no campo OBSERVAÇÃO." & vbCrLf & "Remova caracteres especiais desde campo." & vbCrLf & "Evite Erros."
            End If
            Throw New Exception(msg & vbCrLf & ex.Message)
        Finally
            ' Also runs on the early validation-only Return and on the GoTo retry, so the wait
            ' screen is closed on every exit.
            Wait.BLL.Wait.Close()

        End Try


        ' Reached with True after authorization, or with False when the first wait saw none of the
        ' expected files.
        Return resultado

    End Function

End Class
