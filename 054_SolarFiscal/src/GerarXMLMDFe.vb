' Builds and transmits an MDF-e document, then leaves the outcome in public fields such as cStat,
' xMotivo, nProt, chave, dhRecbto, caminProt and erroRetorno. The constructor reads a Versoes
' object from an XML file in the folder of the executable path it receives. XMLMDFe serializes the
' document once per attempt. With UsarQuem.Zeus it calls the MDFe.Servicos reception and
' receipt-query services directly. With UsarQuem.Uninfe it writes files into folders listed in the
' shared dt_uninfeEmpresaSelecionada table and polls for reply files. A Zeus error whose message
' mentions "SSL" switches the same call to the folder route, and some folder replies restart the
' attempt with a longer delay.
Imports System.IO
Imports System.Reflection
Imports Key.Entidades
Imports Loguin.Entidades
Imports MDFe.Classes.Retorno
Imports MDFe.Classes
Imports System.Xml
Imports MDFe.Servicos
Imports NFe.Utils
Imports ExtencaoSolar = Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports CTe.Utils
Imports System.Web.Script.Serialization
Imports NFe.Classes
Imports System.Threading.Thread
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao.Funcoes

''' <summary>
''' Each instance carries both its inputs (DadosEmpresaLogada and the shared folder table) and the
''' results of the last XMLMDFe call, so callers read the public fields after that call returns.
''' </summary>
Public Class GerarXMLMDFe

    ''' <summary>
    ''' Reused for error dialogs; GravarArquivoParaEnvio replaces it with a new message box each
    ''' time a write fails.
    ''' </summary>
    Private frmModalGlobal As New Form
    ''' <summary>
    ''' Nome do arquivo com as vers?es
    ''' </summary>
    ''' <remarks></remarks>
    Private Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"
    ''' <summary>
    ''' Set in the constructor to the executable's folder followed by the VersoesPadrao.xml name.
    ''' </summary>
    Private ArquivoVersaoP As String = ""

    ''' <summary>
    ''' Filled once by the constructor. The methods below that take a Versoes work on their
    ''' parameter, not on this field.
    ''' </summary>
    Private versoes As Versoes

    ''' <summary>
    ''' Informa??o do MDF-e
    ''' </summary>
    ''' <remarks></remarks>
    Public _MDFe As MDFe.Classes.Informacoes.MDFe
    ''' <summary>
    ''' Chave do MDF-e
    ''' </summary>
    ''' <remarks></remarks>
    Public chave As String
    ''' <summary>
    ''' Codigo de retorno
    ''' </summary>
    ''' <remarks></remarks>
    Public cStat As String
    ''' <summary>
    ''' Motivo
    ''' </summary>
    ''' <remarks></remarks>
    Public xMotivo As String

    ''' <summary>
    ''' Numero do protoclo do MDF-e
    ''' </summary>
    ''' <remarks></remarks>
    Public nProt As String
    ''' <summary>
    ''' Caminho do arquivo XML salvo
    ''' </summary>
    ''' <remarks></remarks>
    Public caminProt As String

    ''' <summary>
    ''' Data de processamento
    ''' </summary>
    ''' <remarks></remarks>
    Public dhRecbto As String

    ''' <summary>
    ''' String do XML retornado
    ''' </summary>
    ''' <remarks></remarks>
    Public xmlString As String

    ''' <summary>
    ''' Cleared at the start of every attempt. It later holds either "cStat-xMotivo" text or an
    ''' exception message, and it is the text to show when XMLMDFe returns False.
    ''' </summary>
    Public erroRetorno As String
    Public executavelUninfe As String

    Public _pathApp As String
    Public LinhaConexao As String

    Public pastaUninfedaEmpresaSelecionada As String

    Public usuario As Key_Usuario

    ''' <summary>
    ''' Passed to ConfigurarZeusMDFe, so it must be set before a call that uses the UsarQuem.Zeus
    ''' route.
    ''' </summary>
    Public DadosEmpresaLogada As Key_Empresa

    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Shared by all instances. Every folder path is read from Rows(0) of columns PastaValidar,
    ''' PastaXmlRetorno, PastaXmlEnvio, PastaXmlEnviado and PastaXmlErro, so the table must hold at
    ''' least one row before XMLMDFe runs; an empty table makes the row lookup throw.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    ''' <summary>
    ''' The executavelUninfe argument is used only to locate the versions file; it is not copied
    ''' into the field of the same name.
    ''' </summary>
    Public Sub New(executavelUninfe As String)
        ArquivoVersaoP = ExtencaoSolar.PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe
        ' This instance only fills the parameter slot. CarregarDeArquivoXml ignores its versoes
        ' argument and returns a freshly deserialized object.
        Dim xmlVersoes As New Versoes
        ' Nothing here catches errors from reading or deserializing the file, so any exception
        ' from them leaves the constructor.
        versoes = CarregarDeArquivoXml(xmlVersoes, ArquivoVersaoP)
    End Sub

    ''' <summary>
    ''' Serializes the given object; CarregarDeXmlString turns such a string back into an object.
    ''' </summary>
    Public Function ObterXmlString(versoes As Versoes) As String
        Return FuncoesXml.ClasseParaXmlString(Of Versoes)(versoes)
    End Function

    Public Function CarregarDeXmlString(versoes As Versoes, xmlString As String) As Versoes
        ' Extracts just the element named after the type ("Versoes") from the string, so the text
        ' may wrap that element inside other XML. The versoes parameter is not read.
        Dim strXmlElemento As String = FuncoesXml.ObterNodeDeStringXml(GetType(Versoes).Name, xmlString)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(strXmlElemento)
    End Function

    Public Function CarregarDeArquivoXml(versoes As Versoes, arquivoXml As String) As Versoes
        ' Same as CarregarDeXmlString, except the element is taken from a file on disk.
        Dim strXmlElemento As String = FuncoesXml.ObterNodeDeArquivoXml(GetType(Versoes).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(strXmlElemento)
    End Function

    ''' <summary>
    ''' Saves Conteudo as an XML file. Failures are shown in a modal dialog instead of being
    ''' rethrown, so the caller carries on even when nothing was written.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(Arquivo As String, Conteudo As String, Optional isUTF8 As Boolean = True, Optional pasta As String = "")

        Try
            ' An empty name is reported through the catch below like any other failure.
            If String.IsNullOrEmpty(Arquivo) Then
                Throw New Exception("Nome do arquivo deve ser informado")
            End If
            Dim stream As IO.MemoryStream

            ' isUTF8 only chooses which helper turns the text into a stream; XmlDocument then
            ' decides how the file is encoded when it saves.
            If isUTF8 Then
                stream = funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                stream = funcoes.StringXmlToStream(Conteudo)
            End If
            Dim xmlDoc = New XmlDocument
            ' Parsing the text first means malformed XML fails here, before any file is created.
            xmlDoc.Load(stream)

            ' With a blank pasta, Arquivo is used as given, so it must already be a full path or
            ' be relative to the working directory.
            If pasta.Trim() <> "" Then
                xmlDoc.Save(pasta & "\" & Arquivo)
            Else
                xmlDoc.Save(Arquivo)
            End If

        Catch ex As Exception
            frmModalGlobal = New Core.MetroMessageBox("Erro!", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when a protocol was obtained and the result fields were filled. It returns
    ''' False with erroRetorno set for most failures. _FiscalMDFeXml must be supplied, because its
    ''' InfMDFe.Id is read before anything else. DELETARARQUIVOVALIDADO is passed to the Zeus
    ''' configuration and also controls removal of the reply files on the folder route.
    ''' </summary>
    Public Function XMLMDFe(Optional _FiscalMDFeXml As MDFe.Classes.Informacoes.MDFe = Nothing, Optional ByVal DELETARARQUIVOVALIDADO As Boolean = True, Optional ByVal usarquem As UsarQuem = UsarQuem.Uninfe) As Boolean

        ' Milliseconds to wait before reading the validation reply. Each retry adds 1000 and a
        ' retry is allowed only while the value stays under 10000. Starting from 1000, retries run
        ' at 2000 through 9000, which gives at most nine attempts for those cases.
        Dim contadordelay As Integer = 1000
        ' Reset to False at the top of every attempt, so only a success in the final pass is
        ' returned.
        Dim resultadooperacao As Boolean

        ' One pass rebuilds every path, clears leftover files, writes the document and transmits
        ' it. Continue Do starts a whole new pass, and Exit Do at the bottom ends the loop after a
        ' single pass otherwise.
        Do
            erroRetorno = ""
            resultadooperacao = False

            Dim mesComputado As String = FormatDateTime(Date.Now, DateFormat.ShortDate) 'extrair o mes e o ano para salvar nas pastas por data
            ' The month and year of today's date are zero-filled to two and four digits and joined
            ' into an MMYYYY folder name for authorized files.
            mesComputado = ExtencaoSolar.ZeroFill(Month(mesComputado).ToString, 2) & ExtencaoSolar.ZeroFill(Year(mesComputado).ToString, 4)

            ' The base file name is the digits of InfMDFe.Id plus "-mdfe.xml". Every related name
            ' below is made by swapping that suffix, for example "-mdfe-ret.xml", "-mdfe.err",
            ' "-num-lot.xml" and "-procMDFe.xml".
            Dim NomeArquivoValidar As String = ExtencaoSolar.PegaNUmerodeumaString(_FiscalMDFeXml.InfMDFe.Id) & "-mdfe.xml" 'ARQUIVO PARA VALIDAR
            Dim caminhoArquivoValidar As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString() & "\" & NomeArquivoValidar 'Arquivo que sera validado 
            Dim caminhoArquivoJaValidado As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString() & "\Validado\" & NomeArquivoValidar.ToString() 'arquivo que j? foi validado pela uninfe
            Dim caminhoArquivoValidadoRetorno As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & NomeArquivoValidar.Replace("-mdfe.xml", "-mdfe-ret.xml") 'ARQUIVO VALIDADO RETORNO DA ENTIDADE
            Dim caminhoarquivoenviado As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString() & "\" & NomeArquivoValidar
            Dim caminhoarquivoerro As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & NomeArquivoValidar.Replace("-mdfe.xml", "-mdfe.err") 'arquivo onde tem o erro
            Dim caminhoArquivos_NUMEROLOTE_GERADOPELAENTIDADE As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & NomeArquivoValidar.Replace("-mdfe.xml", "-num-lot.xml") 'ARQUIVO FOI ENVIADO PARA A ENTIDADE
            ' These two are folders only. The lot-number and receipt names are appended later,
            ' once they are known.
            Dim caminhoArquivos_RECIBO_GERADOPELAENTIDAD As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" 'ARQUIVO FOI ENVIADO PARA A ENTIDADE
            Dim caminhoArquivo_PROTOCOLO_GERADOPELAENTIDAD As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\"  'ARQUIVO PRONTO COM O PROTOCOLO PRONTA PARA SER GERADO
            ' The final processed file is placed under PastaXmlEnviado\Autorizados\MMYYYY. The
            ' Zeus configuration also receives this file's folder as its output location.
            Dim CaminhoArquivo_PROTOCOLO_autorizados As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & mesComputado & "\" & NomeArquivoValidar.ToString.Replace("-mdfe.xml", "-procMDFe.xml")

            If Not Directory.Exists(ExtencaoSolar.PegarPastadeumArquivo_PATH(caminhoArquivoValidar.ToString)) Then 'cria a pasta, se não existir..
                Directory.CreateDirectory(ExtencaoSolar.PegarPastadeumArquivo_PATH(caminhoArquivoValidar.ToString))
            End If
            ' Creates the month folder before either route tries to write into it.
            If Not Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & mesComputado) Then 'cria a pasta do mes, se não existir..
                Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & mesComputado)
            End If

            ' Deletes every lot-number file in the return folder, not just this document's. Later
            ' polling therefore only sees files produced during this attempt.
            Dim arquivosNumLoteGerado() As String = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString(), "*-num-lot.xml")
            For Each arquivo As String In arquivosNumLoteGerado
                If System.IO.File.Exists(arquivo) Then
                    System.IO.File.Delete(arquivo)
                    'SE EXISTIR , DELETE NUMERO NAO EH MAIS VALIDO E SO SERA ENQUANTO N?O PROCESSA, ELE TRANSMITE
                End If
            Next


            ' This pattern also matches names ending in "-pro-rec.xml", so protocol files are
            ' already removed here as well.
            Dim ArquivosRECICLO_Fisico() As String = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString(), "*-rec.xml")
            For Each arquivo As String In ArquivosRECICLO_Fisico
                If System.IO.File.Exists(arquivo) Then
                    System.IO.File.Delete(arquivo)
                    'SE EXISTIR , DELETE NUMERO NAO EH MAIS VALIDO E SO SERA ENQUANTO N?O PROCESSA, ELE TRANSMITE NUMERO NOVO
                End If
            Next

            Dim ArquivosRECIBO_PROTOCOLO_PRONTOS_sendoAutorizados() As String = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString(), "*-pro-rec.xml")
            For Each arquivo As String In ArquivosRECIBO_PROTOCOLO_PRONTOS_sendoAutorizados
                If System.IO.File.Exists(arquivo) Then
                    System.IO.File.Delete(arquivo)
                End If
            Next

            Dim ArquivosERROS_RECICLO_Fisico() As String = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString(), "*.err")
            For Each arquivo As String In ArquivosERROS_RECICLO_Fisico
                If System.IO.File.Exists(arquivo) Then
                    System.IO.File.Delete(arquivo)
                    'SE EXISTIR , DELETE NUMERO NAO EH MAIS VALIDO E SO SERA ENQUANTO N?O PROCESSA, ELE TRANSMITE NUMERO NOVO
                End If
            Next


            'Enviar o MDF-e para Zeus Transmitir!
            Dim caminhoArquivoXML_ENVIO_ZEUS As String
            ' A copy of the serialized document is written to PastaXmlErro before transmission.
            ' Older copies for every document are deleted first, on the lines just below.
            caminhoArquivoXML_ENVIO_ZEUS = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlErro").ToString() & "\" & ExtencaoSolar.PegaNUmerodeumaString(_FiscalMDFeXml.InfMDFe.Id.ToString()) & "-erro_analisec.xml" 'ARQUIVO ERRO PARA DEBUGERS, CASO ACONTECA O ZEUS NAO TRANSMITA, A MENSAGEM DE ERRO NAO SERA GRAVADA
            Dim ArquivosERROS_Fisico() As String = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlErro").ToString(), "*-erro_analisec.xml")
            For Each arquivo As String In ArquivosERROS_Fisico
                If System.IO.File.Exists(arquivo) Then
                    System.IO.File.Delete(arquivo)
                End If
            Next

            ' Counts one-second polling steps on the folder route, with a cap of 40. The same
            ' counter is shared by several loops below, so the later loops only get the steps the
            ' earlier ones left.
            Dim contadordelay_ZEUS As Integer = 0
            ' Serialized once per attempt and used both for the debug copy and for the file
            ' written to the validation folder.
            Dim conteudofisicoMDFe As String = FuncoesXml.ClasseParaXmlString(Of MDFe.Classes.Informacoes.MDFe)(_FiscalMDFeXml)
            'Gravando o arquivo fisico
            GravarArquivoParaEnvio(caminhoArquivoXML_ENVIO_ZEUS, conteudofisicoMDFe)

            ' This Try only does work on the Zeus route. On the Uninfe route it is skipped and
            ' control moves on to the folder exchange.
            Try
                If usarquem = UsarQuem.Zeus Then
                    Dim mdfConfiguracao = New MDFe.Utils.Configuracoes.MDFeConfiguracao()
                    ' Schemas are looked up in a "SchemasMDFe" folder beside the running assembly.
                    ' The object returned here replaces the instance created on the line above.
                    mdfConfiguracao = ConfiguraZeusNF.ConfigurarZeusMDFe(Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location.Trim.ToUpper()) + "\SchemasMDFe", Path.GetDirectoryName(CaminhoArquivo_PROTOCOLO_autorizados), DELETARARQUIVOVALIDADO, GerarXMLMDFe.dt_uninfeEmpresaSelecionada, DadosEmpresaLogada, 60000, True)
                    Dim servico As MDFe.Servicos.RecepcaoMDFe.ServicoMDFeRecepcao
                    servico = New MDFe.Servicos.RecepcaoMDFe.ServicoMDFeRecepcao()
                    Dim resultadoTransmissao As MDFe.Classes.Retorno.MDFeRecepcao.MDFeRetEnviMDFe = Nothing

                    'Transmitir o MDF-e
                    resultadoTransmissao = servico.MDFeRecepcao(1, _FiscalMDFeXml)
                    ' Waits two seconds after the reception call before its result is used.
                    Sleep(2000)
                    'ANTES DE MAIS NADA, VAMOS VERIFICAR, SE NAO ACONTECEU UM ERRO DE REJEI?AO NO MEIO DO CAMINHO....

                    If Not resultadoTransmissao Is Nothing Then
                        cStat = resultadoTransmissao.CStat
                        xMotivo = resultadoTransmissao.XMotivo
                        ' erroRetorno is preset to the reception status, so any exception thrown
                        ' below carries that text.
                        erroRetorno = cStat & "-" & xMotivo
                        Dim reciboLote As String = resultadoTransmissao.InfRec.NRec
                        ' Only status 103 moves on to the receipt query. Any other value is thrown
                        ' at the Else below, and a non-numeric cStat makes CInt throw, which ends
                        ' in the same catch.
                        If CInt(cStat) = 103 Then
                            Try
                                Sleep(2000)
                                Dim servicoConsultaLote As MDFe.Servicos.RetRecepcaoMDFe.ServicoMDFeRetRecepcao
                                servicoConsultaLote = New MDFe.Servicos.RetRecepcaoMDFe.ServicoMDFeRetRecepcao()
                                Dim resultadoRet As MDFe.Classes.Retorno.MDFeRetRecepcao.MDFeRetConsReciMDFe


                                resultadoRet = servicoConsultaLote.MDFeRetRecepcao(reciboLote)
                                If Not resultadoRet Is Nothing Then
                                    ' With no protocol yet, the query status is appended. A motive
                                    ' containing "PROCESSAMENTO" also adds a hint to transmit the
                                    ' same document again. The Else further down then throws, so
                                    ' the call returns False.
                                    If resultadoRet.ProtMdFe Is Nothing Then
                                        erroRetorno &= vbNewLine & resultadoRet.CStat & "-" & resultadoRet.XMotivo
                                        If resultadoRet.XMotivo.ToString.ToUpper.Contains("PROCESSAMENTO") Then erroRetorno &= vbNewLine & "Continue tentando transmitir este mesmo MDF-e até sua autorização."
                                    End If

                                    If Not resultadoRet.ProtMdFe Is Nothing Then
                                        Dim caminRet = ""
                                        caminRet = CaminhoArquivo_PROTOCOLO_autorizados 'montando pasta
                                        cStat = resultadoRet.ProtMdFe.InfProt.CStat
                                        xMotivo = resultadoRet.ProtMdFe.InfProt.XMotivo
                                        ' A rejection wording only updates erroRetorno at this
                                        ' point. The checks on nProt further down decide whether
                                        ' the call fails.
                                        If xMotivo.Contains("Rejeição") OrElse xMotivo.Contains("Rejeicao") Then erroRetorno = cStat & "-" & xMotivo

                                        ' When no processed file exists yet, one is built from the
                                        ' returned protocol and written. When it already exists,
                                        ' the Else branch only copies values into the result
                                        ' fields.
                                        If Not File.Exists(caminRet) Then
                                            Dim mdfeProcNfeDenegado = New MDFe.Classes.Retorno.MDFeProcMDFe
                                            mdfeProcNfeDenegado.MDFe = _FiscalMDFeXml
                                            Dim MDFeProtMDFe = New MDFe.Classes.Retorno.MDFeRetRecepcao.MDFeProtMDFe()
                                            Dim MDFeInfProtMDFe = New MDFe.Classes.Retorno.MDFeRetRecepcao.MDFeInfProtMDFe

                                            ' The stored protocol always gets CStat "100", this
                                            ' fixed motive and the production environment,
                                            ' whatever the service returned. Key, receipt time,
                                            ' digest, application version and protocol number are
                                            ' copied over.
                                            MDFeInfProtMDFe.XMotivo = "Autorizado o uso Do MDF-e"
                                            MDFeInfProtMDFe.TpAmb = DFe.Classes.Flags.TipoAmbiente.Producao
                                            MDFeInfProtMDFe.ChMDFe = resultadoRet.ProtMdFe.InfProt.ChMDFe
                                            MDFeInfProtMDFe.DhRecbto = resultadoRet.ProtMdFe.InfProt.DhRecbto
                                            MDFeInfProtMDFe.DigVal = resultadoRet.ProtMdFe.InfProt.DigVal
                                            MDFeInfProtMDFe.CStat = "100"
                                            MDFeInfProtMDFe.VerAplic = resultadoRet.ProtMdFe.InfProt.VerAplic
                                            Dim contadorstring As String = ""

                                            Try
                                                contadorstring = resultadoRet.ProtMdFe.InfProt.XMotivo.Substring(39, 15)
                                            Catch ex As Exception
                                            End Try

                                            ' An empty or zero NProt falls back to 15 characters
                                            ' taken from index 39 of the motive. A motive shorter
                                            ' than 54 characters makes Substring throw, including
                                            ' inside the catch, and that ends in the catch at 354.
                                            Try
                                                MDFeInfProtMDFe.NProt = resultadoRet.ProtMdFe.InfProt.NProt
                                                If Val(MDFeInfProtMDFe.NProt) <= 0 Then
                                                    MDFeInfProtMDFe.NProt = resultadoRet.ProtMdFe.InfProt.XMotivo.Substring(39, 15)
                                                End If
                                            Catch ex As Exception
                                                MDFeInfProtMDFe.NProt = resultadoRet.ProtMdFe.InfProt.XMotivo.Substring(39, 15)
                                            End Try

                                            nProt = MDFeInfProtMDFe.NProt

                                            MDFeProtMDFe.InfProt = MDFeInfProtMDFe
                                            mdfeProcNfeDenegado.ProtMDFe = MDFeProtMDFe
                                            mdfeProcNfeDenegado.Versao = resultadoRet.Versao

                                            If Not mdfeProcNfeDenegado.ProtMDFe Is Nothing Then

                                                caminRet = CaminhoArquivo_PROTOCOLO_autorizados


                                                ' The protocol number must be numeric and greater
                                                ' than zero before the file is written. For example,
                                                ' "0" or "ABC" throws with the current erroRetorno.
                                                If Not IsNumeric(nProt) Then
                                                    Throw New Exception(erroRetorno)
                                                End If

                                                If Val(nProt) <= 0 Then
                                                    Throw New Exception(erroRetorno)
                                                End If


                                                If String.IsNullOrEmpty(nProt) OrElse Val(nProt) <= 0 Then
                                                    If String.IsNullOrEmpty(mdfeProcNfeDenegado.ProtMDFe.InfProt.CStat) Then
                                                        If mdfeProcNfeDenegado.ProtMDFe.InfProt.XMotivo.ToString.Trim.ToUpper.Contains("REJEIÇÃO") OrElse mdfeProcNfeDenegado.ProtMDFe.InfProt.XMotivo.ToString.Trim.ToUpper.Contains("REJEICAO") Then
                                                            Throw New Exception(erroRetorno)
                                                        End If
                                                    End If
                                                End If


                                                ' After the file is written, the result fields come
                                                ' from the built protocol, so erroRetorno ends up as
                                                ' "100-" followed by the fixed motive.
                                                FuncoesXml.ClasseParaArquivoXml(Of MDFe.Classes.Retorno.MDFeProcMDFe)(mdfeProcNfeDenegado, caminRet)
                                                caminProt = caminRet
                                                dhRecbto = MDFeInfProtMDFe.DhRecbto
                                                chave = resultadoRet.ProtMdFe.InfProt.ChMDFe
                                                xmlString = ""
                                                cStat = MDFeInfProtMDFe.CStat
                                                xMotivo = MDFeInfProtMDFe.XMotivo
                                                erroRetorno = cStat & "-" & xMotivo

                                            Else
                                                Throw New Exception(erroRetorno)
                                            End If

                                        Else
                                            cStat = resultadoRet.ProtMdFe.InfProt.CStat
                                            xMotivo = resultadoRet.ProtMdFe.InfProt.XMotivo
                                            ' Here a rejection returns False directly, without
                                            ' passing through the catch blocks.
                                            If xMotivo.Contains("Rejeição") OrElse xMotivo.Contains("Rejeicao") Then
                                                erroRetorno = cStat & "-" & xMotivo
                                                Return False
                                            End If

                                            ' The protocol number is read from the motive text
                                            ' after "nProt:", keeping only its first 15
                                            ' characters.
                                            nProt = ExtencaoSolar.PegarParteDeUmaString(xMotivo, "nProt:")
                                            nProt = ExtencaoSolar.Left(nProt.Replace("nProt:", ""), 15)
                                            dhRecbto = resultadoRet.ProtMdFe.InfProt.DhRecbto
                                            chave = resultadoRet.ProtMdFe.InfProt.ChMDFe
                                            xmlString = ""
                                            caminProt = caminRet
                                            ' The integer is converted to the string "100" on
                                            ' assignment.
                                            cStat = 100

                                            xMotivo = "Autorizado o uso do MDF-e"
                                        End If

                                        resultadooperacao = True
                                        Return resultadooperacao
                                    Else
                                        Throw New Exception(erroRetorno)
                                    End If
                                Else
                                    Throw New Exception(erroRetorno)
                                End If
                            Catch ex As Exception
                                ' When the caught message is erroRetorno itself, the Replace
                                ' leaves an empty string and only a line break is appended. Text
                                ' from any other exception is appended after the status.
                                erroRetorno &= vbNewLine & ex.Message.Replace(erroRetorno, "")
                                Throw New Exception(erroRetorno)
                            End Try
                        Else
                            Throw New Exception(erroRetorno)
                        End If
                    Else
                        Throw New Exception("Não Conseguimos obter Retorno da Chamada ao WebServices.")
                    End If
                End If
            Catch ex As Exception
                ' Any message containing "SSL" switches this call to the folder route and restarts
                ' the pass without changing contadordelay. This includes text built from service
                ' replies.
                If ex.Message.Contains("SSL") Then
                    usarquem = UsarQuem.Uninfe
                    Continue Do
                Else
                    erroRetorno = ex.Message
                    ' At this point resultadooperacao is still False, because every successful
                    ' Zeus path has already returned.
                    Return resultadooperacao
                End If


            End Try


            Try
                'enviar
                GravarArquivoParaEnvio(NomeArquivoValidar, conteudofisicoMDFe, , dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString()) 'a uninfe vai gerar 2 arquivos
                Sleep(5000)
                While contadordelay_ZEUS < 40
                    Sleep(1000)
                    Application.DoEvents()
                    If contadordelay_ZEUS >= 40 Then Exit While
                    If File.Exists(caminhoArquivoValidadoRetorno) Then 'ENTAO VIU VALIDOU
                        Exit While
                    End If
                    If File.Exists(caminhoarquivoerro) Then
                        Exit While
                    End If
                    contadordelay_ZEUS = contadordelay_ZEUS + 1
                End While
            Catch ex As Exception

            End Try
            Do While (Not File.Exists(caminhoArquivoValidadoRetorno))
            Loop

            ' This is the delay that grows on each retry.
            Sleep(contadordelay)
            If File.Exists(caminhoArquivoValidadoRetorno) Then 'ENTAO VIU VALIDOU

                Try
                    ' If reading fails, cStat and xMotivo keep whatever values they had before.
                    ' The reply and the sent copy are removed only when DELETARARQUIVOVALIDADO is
                    ' True.
                    cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", caminhoArquivoValidadoRetorno)
                    xMotivo = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", caminhoArquivoValidadoRetorno)
                    If DELETARARQUIVOVALIDADO Then
                        File.Delete(caminhoArquivoValidadoRetorno)
                        File.Delete(caminhoarquivoenviado)
                    End If
                Catch ex As Exception

                End Try
                ' A motive mentioning "\Temp\" (other than the validation-error text) retries with
                ' one more second of delay. Once the limit is reached, it falls through to the
                ' cStat check.
                If xMotivo.Contains("\Temp\") AndAlso Not xMotivo.Trim.Contains("Ocorreu um erro ao validar o XML") Then
                    contadordelay = contadordelay + 1000
                    If contadordelay < 10000 Then Continue Do
                End If


                'GERAR OS ARQUIVOS DO MDF-e SE VALIDOU
                If cStat = "1" Then 'ou seja, o arquivo foi validado
                    Try
                        ' Moves the validated copy from PastaValidar\Validado to the send folder.
                        ' A failed move is ignored.
                        System.IO.File.Move(caminhoArquivoJaValidado, caminhoarquivoenviado)
                        Dim arquivosPROTOCOLO_PRONTOS() As String = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString(), "*-pro-rec.xml")
                        For Each ARQUIVO As String In arquivosPROTOCOLO_PRONTOS
                            If File.Exists(ARQUIVO) Then
                                Sleep(1000) 'ESPERAR SER AUTORIZADO PELA SEFAZ
                                Exit For
                            End If
                            contadordelay_ZEUS = contadordelay_ZEUS + 1
                        Next
                        contadordelay_ZEUS = 0
                    Catch ex As Exception
                        'arquivo j? foi movido
                    End Try

                    Sleep(contadordelay)
                    contadordelay_ZEUS = 0

                    ' Each pass sleeps one second and checks for lot, receipt and protocol files.
                    ' Only an existing "-pro-rec.xml" ends the wait early. The counter grows by
                    ' one per pass, so the wait ends after at most 40 passes.
                    While contadordelay_ZEUS < 40

                        Sleep(1000)
                        Application.DoEvents()
                        If contadordelay_ZEUS >= 40 Then Exit While

                        Dim arquivosNumLoteGerado2() As String = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString(), "*-num-lot.xml")
                        For Each arquivo As String In arquivosNumLoteGerado2
                            If File.Exists(arquivo) Then
                                Exit For
                            Else
                                Sleep(1000)

                                If contadordelay_ZEUS >= 40 Then Exit While
                                Try
                                    Exit For
                                Catch ex As Exception
                                    Continue For
                                End Try

                            End If
                            contadordelay_ZEUS = contadordelay_ZEUS + 1
                        Next


                        Dim ArquivosRECICLO_Fisicoz2() As String = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString(), "*-rec.xml")
                        For Each arquivo As String In ArquivosRECICLO_Fisicoz2
                            If File.Exists(arquivo) Then
                                Exit For
                            Else
                                Sleep(1000)

                                If contadordelay_ZEUS >= 40 Then Exit While
                                Try
                                    Exit For
                                Catch ex As Exception
                                    Continue For
                                End Try

                            End If
                            contadordelay_ZEUS = contadordelay_ZEUS + 1
                        Next

                        Dim ArquivosRECIBO_PROTOCOLO_PRONTOS_sendoAutorizados2() As String = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString(), "*-pro-rec.xml")
                        For Each arquivo As String In ArquivosRECIBO_PROTOCOLO_PRONTOS_sendoAutorizados2
                            If File.Exists(arquivo) Then
                                Sleep(1000) 'ESPERAR SER AUTORIZADO PELA SEFAZ
                                Exit While
                            Else
                                Sleep(1000)

                                If contadordelay_ZEUS >= 40 Then Exit While

                                Try
                                    Exit For
                                Catch ex As Exception
                                    Continue For
                                End Try
                            End If
                            contadordelay_ZEUS = contadordelay_ZEUS + 1
                        Next
                        contadordelay_ZEUS = contadordelay_ZEUS + 1
                    End While
                    Sleep(3000)
                    Try
                        ' numlot stays "0" when the lot file is missing, so the receipt name
                        ' becomes fifteen zero-filled characters followed by "-rec.xml".
                        Dim numlot As String = "0"
                        If File.Exists(caminhoArquivos_NUMEROLOTE_GERADOPELAENTIDADE) Then
                            While contadordelay_ZEUS < 40
                                Application.DoEvents()

                                If contadordelay_ZEUS >= 40 Then Exit While
                                numlot = CInt(ExtencaoSolar.ObterNodeDeArquivoXml("NumeroLoteGerado", caminhoArquivos_NUMEROLOTE_GERADOPELAENTIDADE))
                                If CInt(numlot) > 0 Then Exit While

                            End While
                            contadordelay_ZEUS = contadordelay_ZEUS + 1
                        End If

                        ' File.Delete does not throw for a missing file, so this line is harmless
                        ' when no lot file was produced.
                        File.Delete(caminhoArquivos_NUMEROLOTE_GERADOPELAENTIDADE)

                        Dim arquivoconsultaXmlZ4 As String = caminhoArquivos_RECIBO_GERADOPELAENTIDAD & ExtencaoSolar.ZeroFill(numlot.ToString, 15) & "-rec.xml"

                        ' This loop has no sleep and only uses the counter steps the earlier loops
                        ' left.
                        While contadordelay_ZEUS < 40
                            Application.DoEvents()
                            If File.Exists(arquivoconsultaXmlZ4) Then Exit While
                            contadordelay_ZEUS = contadordelay_ZEUS + 1
                        End While

                        Dim reciboLote As String = ""

                        Sleep(3000)

                        If File.Exists(arquivoconsultaXmlZ4) Then 'ENTAO VIU VALIDOU
                            ' The Replace removes any opening-tag text with the MDF-e namespace
                            ' that may come back with the node value, leaving only the status.
                            cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivoconsultaXmlZ4).ToString.Replace("<cStat xmlns=""http://www.portalfiscal.inf.br/mdfe"">", "")
                            If cStat = "103" Then 'ou seja, o arquivo foi lido, pegar o numero do recibo
                                reciboLote = ExtencaoSolar.ObterNodeDeArquivoXml("nRec", arquivoconsultaXmlZ4).ToString.Replace("<nRec xmlns=""http://www.portalfiscal.inf.br/mdfe"">", "")
                            Else
                                cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivoconsultaXmlZ4).ToString
                                cStat = cStat.ToString.Replace("<cStat xmlns=""http://www.portalfiscal.inf.br/mdfe"">", "")
                                xMotivo = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arquivoconsultaXmlZ4)
                                xMotivo = xMotivo.ToString.Replace("<xMotivo xmlns=""http://www.portalfiscal.inf.br/mdfe"">", "")
                                erroRetorno = cStat & " - " & xMotivo
                                ' This exception is caught at 590. erroRetorno keeps the status
                                ' text, the pass ends and the call returns False.
                                Throw New Exception(erroRetorno)
                            End If
                        End If

                        File.Delete(arquivoconsultaXmlZ4) 'DELETE PARA NAO CONSULTA-LO POSTERIORMENTE, POIS CRIARIA UMA TRAVA ..

                        ' Without a receipt number, nothing more is read, so the call returns
                        ' False. erroRetorno may be empty in that case.
                        If reciboLote.Trim <> "" Then
                            caminhoArquivo_PROTOCOLO_GERADOPELAENTIDAD += reciboLote & "-pro-rec.xml"
                            If File.Exists(caminhoArquivo_PROTOCOLO_GERADOPELAENTIDAD) Then
                                'Depois Extrair o Protocolo 
                                Dim mdfeProt = funcoes.ExtrairParteXML("protMDFe", caminhoArquivo_PROTOCOLO_GERADOPELAENTIDAD, caminhoArquivo_PROTOCOLO_GERADOPELAENTIDAD, False)


                                cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", caminhoArquivo_PROTOCOLO_GERADOPELAENTIDAD).ToString
                                cStat = cStat.ToString.Replace("<cStat xmlns=""http://www.portalfiscal.inf.br/mdfe"">", "")
                                xMotivo = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", caminhoArquivo_PROTOCOLO_GERADOPELAENTIDAD)
                                xMotivo = xMotivo.ToString.Replace("<xMotivo xmlns=""http://www.portalfiscal.inf.br/mdfe"">", "")
                                ' Only statuses 100, 204 and 631 are accepted. For any other
                                ' status, the protocol file is deleted and the status is reported
                                ' as an error.
                                If cStat <> "100" AndAlso cStat <> "204" AndAlso cStat <> "631" Then
                                    File.Delete(caminhoArquivo_PROTOCOLO_GERADOPELAENTIDAD)


                                    erroRetorno = cStat & " - " & xMotivo
                                    Throw New Exception(erroRetorno)
                                End If

                                ' Any error in this block is swallowed. If it happens before
                                ' resultadooperacao is set, the call still returns False.
                                Try

                                    Try
                                        nProt = ExtencaoSolar.ObterNodeDeArquivoXml("nProt", caminhoArquivo_PROTOCOLO_GERADOPELAENTIDAD).ToString
                                        nProt = nProt.ToString.Replace("<nProt xmlns=""http://www.portalfiscal.inf.br/mdfe"">", "")
                                    Catch ex As Exception
                                        nProt = ""
                                    End Try

                                    caminProt = CaminhoArquivo_PROTOCOLO_autorizados
                                    dhRecbto = ExtencaoSolar.ObterNodeDeArquivoXml("dhRecbto", caminhoArquivo_PROTOCOLO_GERADOPELAENTIDAD).ToString
                                    dhRecbto = dhRecbto.ToString.Replace("<dhRecbto xmlns=""http://www.portalfiscal.inf.br/mdfe"">", "")
                                    ' The key comes from the digits of the document's own Id, not
                                    ' from the reply file.
                                    chave = ExtencaoSolar.PegaNUmerodeumaString(_FiscalMDFeXml.InfMDFe.Id)
                                    xmlString = ""

                                    resultadooperacao = True
                                    File.Delete(caminhoArquivo_PROTOCOLO_GERADOPELAENTIDAD)
                                    File.Delete(caminhoArquivoValidadoRetorno)
                                Catch ex As Exception
                                End Try

                            End If
                        End If

                    Catch ex As Exception
                        ' This keeps the message of whichever step failed after the validation
                        ' passed.
                        erroRetorno = ex.Message
                    End Try

                    File.Delete(caminhoArquivoValidadoRetorno)


                Else
                    'REMOVER O XML DE VALIDADO

                    File.Delete(caminhoArquivoValidadoRetorno)
                    'ESTAVA COM ERRO VAMOS COLOCAR
                    erroRetorno = cStat & vbNewLine & xMotivo

                    ' AndAlso binds tighter than OrElse, so this retries when the text mentions
                    ' "\Temp\", or when cStat and xMotivo are both blank and the motive is not the
                    ' validation-error text.
                    If erroRetorno.Contains("\Temp\") OrElse erroRetorno.Trim = "" AndAlso Not xMotivo.Trim.Contains("Ocorreu um erro ao validar o XML") Then
                        contadordelay = contadordelay + 1000
                        If contadordelay < 10000 Then Continue Do
                    End If

                    ' This throw sits outside any Try, so unlike the other failures it leaves
                    ' XMLMDFe as an exception instead of a False result.
                    Throw New Exception(erroRetorno)

                End If
            Else
                If erroRetorno.Trim = "" AndAlso Not xMotivo.Trim.Contains("Ocorreu um erro ao validar o XML") Then
                    contadordelay = contadordelay + 1000
                    If contadordelay < 10000 Then Continue Do
                End If

                'nao retornou nenhum arquivo
            End If
            ' Reached when no branch asked for a retry, so one pass is final.
            Exit Do
        Loop
        Return resultadooperacao
    End Function

    ''' <summary>
    ''' Picks the transmission route for XMLMDFe. Uninfe is the default, and Zeus falls back to
    ''' Uninfe on SSL errors.
    ''' </summary>
    Public Enum UsarQuem

        Uninfe = 0
        Zeus = 1
    End Enum


End Class
