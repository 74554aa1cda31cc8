' Provides shared helpers for two jobs: loading the full product list into a DataView, and running
' a taxpayer registration query by exchanging XML files with an external program. For a query,
' VerificaUninfeRodando makes sure that program's process is running. ConsultaCadastro then builds
' a ConsCad request, writes it to the send folder through GravarArquivoParaEnvio, polls the return
' folder for the matching response or an .err file, and parses the response with
' ProcessaConsultaCadastro. Every folder comes from row 0 of the shared
' dt_uninfeEmpresaSelecionada, so that table must be filled before any query runs.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao


Public Class FuncoesLocal

    ''' <summary>
    ''' Only row 0 is ever read, through its PastaXmlEnvio, PastaXmlRetorno and PastaXmlErro
    ''' columns. It starts as an empty table, which passes the Nothing check in ConsultaCadastro but
    ''' throws at Rows(0).
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As DataTable = New DataTable
    Private Shared dvTodosProdutos As DataView = New DataView
    Private Shared _ObterRelacaoProduto As ObterRelacaoProdutosBo

    ''' <summary>
    ''' Set to True when the process is found or launched; nothing in this class sets it back to
    ''' False.
    ''' </summary>
    Public Shared uninfeJaAberto As Boolean = False

    Private Shared _Produto As Key.Entidades.PRODUTO
    ''' <summary>
    ''' Retorno do uninfe
    ''' </summary>
    Public Shared Property oRetornoSefaz As String = ""

    Public Shared Property _oCapichaConsulta As String = ""
    Public Shared Property _CNPJconsulta As String = ""


    ''' <summary>
    ''' Runs the product query and wraps the resulting table in a DataView; worker and e are not
    ''' read. Any exception is caught and dropped, so a failed or empty query returns an empty
    ''' DataView rather than Nothing.
    ''' </summary>
    Public Shared Function TodosProdutos(worker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs) As DataView

        Dim dtprodutos As DataTable = New DataTable
        ' Reset before the query so that a failure cannot hand back the rows from a previous call.
        dvTodosProdutos = Nothing
        dvTodosProdutos = New DataView

        Try

            _ObterRelacaoProduto = New ObterRelacaoProdutosBo
            _ObterRelacaoProduto._PRODUTO = _Produto

            dtprodutos = _ObterRelacaoProduto.ObterRelacaoProdutos("")

            If dtprodutos IsNot Nothing Then
                dvTodosProdutos = dtprodutos.ConvertDataTableParaDataView
            End If

        Catch ex As Exception

        Finally

            ' Runs on success and on failure alike: references are cleared and a full garbage
            ' collection is forced on every call.
            dtprodutos = Nothing
            _ObterRelacaoProduto = Nothing

            GC.Collect()

        End Try


        Return dvTodosProdutos

    End Function


#Region "ConsultaCadastro"

    ''' <summary>
    ''' Scans every running process and treats it as the external program if its window title, its
    ''' process name or its ToString text contains "uninfe". String.Contains is case-sensitive, so
    ''' "UniNFe" in a title does not match. Only when nothing matches is executavelUninfe launched;
    ''' in both cases the shared flag ends up True. worker and e are not read.
    ''' </summary>
    Public Shared Sub VerificaUninfeRodando(ByVal executavelUninfe As String, worker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Dim processoRodando = False

        'verifica se o uninfe ja foi aberto
        For Each processo As Process In Process.GetProcesses

            ' Processes with a window title test the title and then the name; those without one
            ' test only the name. Both branches fall back to Process.ToString, which embeds the
            ' process name in parentheses.
            If processo.MainWindowTitle <> "" Then
                If processo.MainWindowTitle.ToString.Contains("uninfe") OrElse processo.ProcessName.ToString.Contains("uninfe.exe") Then
                    processoRodando = True
                    uninfeJaAberto = True
                    Exit For
                ElseIf processo.ToString.Contains("uninfe") OrElse processo.ToString.Contains("uninfe.exe") Then
                    processoRodando = True
                    uninfeJaAberto = True
                    Exit For
                End If
            Else
                If processo.ProcessName.ToString.Contains("uninfe") OrElse processo.ProcessName.ToString.Contains("uninfe.exe") Then
                    processoRodando = True
                    uninfeJaAberto = True
                    Exit For
                ElseIf processo.ToString.Contains("uninfe") OrElse processo.ToString.Contains("uninfe.exe") Then
                    processoRodando = True
                    uninfeJaAberto = True
                    Exit For
                End If
            End If

        Next

        If processoRodando = False Then

            ' Shell starts the program minimized without taking focus and returns at once, without
            ' waiting for the program to be ready to pick up request files.
            Shell(executavelUninfe, AppWinStyle.MinimizedNoFocus)
            uninfeJaAberto = True

        End If

    End Sub

    ''' <summary>
    ''' The element belongs to doc but is not attached to it; the caller must append it. Setting
    ''' InnerText escapes markup, so "A&amp;B" is stored as text, not parsed.
    ''' </summary>
    Private Shared Function criaElemento(ByVal doc As XmlDocument, ByVal elName As String, ByVal elValue As String) As XmlElement

        Dim node As XmlElement = doc.CreateElement(elName)
        node.InnerText = elValue
        Return node

    End Function

    ''' <summary>
    ''' As with criaElemento, the attribute is detached and the caller must add it to an element's
    ''' Attributes.
    ''' </summary>
    Private Shared Function criaAttribute(ByVal doc As XmlDocument, ByVal attrName As String, ByVal attrValue As String) As XmlAttribute

        Dim attr As XmlAttribute = doc.CreateAttribute(attrName)
        attr.Value = attrValue
        Return attr

    End Function


    ''' <summary>
    ''' Seeking to 0 lets XmlDocument.Load read from the start. Non-ASCII characters take more than
    ''' one byte, so "ç" becomes two bytes, and the stream can be longer than strXml.Length.
    ''' </summary>
    Public Shared Function StringXmlToStreamUTF8(ByVal strXml As String) As MemoryStream

        ' create an byte array and fill it with the string to convert
        Dim byteArray(strXml.Length - 1) As Byte
        Dim objUT8Encoding As Text.UTF8Encoding = New UTF8Encoding()

        byteArray = objUT8Encoding.GetBytes(strXml)
        Dim stream As New MemoryStream(byteArray)
        stream.Seek(0, SeekOrigin.Begin)
        Return stream


    End Function

    ''' <summary>
    ''' ASCIIEncoding turns every character above 127 into "?". For example, "ação" becomes "a??o",
    ''' so this path loses accented text.
    ''' </summary>
    Public Shared Function StringXmlToStream(ByVal strXml As String) As MemoryStream

        ' create an byte array and fill it with the string to convert
        Dim byteArray(strXml.Length - 1) As Byte
        Dim objASCIIEncoding As ASCIIEncoding = New ASCIIEncoding()

        byteArray = objASCIIEncoding.GetBytes(strXml)
        Dim stream As New MemoryStream(byteArray)
        stream.Seek(0, SeekOrigin.Begin)

        Return stream

    End Function

    ''' <summary>
    ''' Reparses the content before saving, so malformed XML throws an XmlException before any file
    ''' is created. The saved path is PastaXmlEnvio from row 0 joined with a backslash and the file
    ''' name. The Catch only rethrows, so the original exception and its stack reach the caller.
    ''' </summary>
    Protected Shared Sub GravarArquivoParaEnvio(ByVal Arquivo As String, ByVal Conteudo As String, Optional ByVal isUTF8 As Boolean = True)

        Try
            If String.IsNullOrEmpty(Arquivo) Then
                Throw New Exception("Nome do arquivo deve ser informado")
            Else
                ' gerar um stream atraves do conteudo do XML
                Dim stream As MemoryStream
                If isUTF8 Then
                    stream = StringXmlToStreamUTF8(Conteudo)
                Else
                    stream = StringXmlToStream(Conteudo)
                End If
                Dim doc As New XmlDocument
                ' With no resolver, the load does not fetch external DTDs or entities that the
                ' content refers to.
                doc.XmlResolver = Nothing
                doc.Load(stream)
                doc.Save(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString & "\" & Arquivo)
            End If

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Performs one registration query end to end. It clears old files, builds and writes the
    ''' request, waits for the other program's answer and parses it. Every failure inside the main
    ''' Try reaches the caller as ObterRetornoConsultaCadastroExceptions carrying only the message
    ''' text. The folder cleanup runs before that Try, so a missing folder throws its own exception
    ''' type.
    ''' </summary>
    Public Shared Function ConsultaCadastro(ByVal pArquivo As String, ByVal uf As String, ByVal cnpj As String, ByVal ie As String, ByVal cpf As String, ByVal versao As String) As NFeClasses.RetConsCad

        Dim _retConsCad As New NFeClasses.RetConsCad
        Dim nomeArquivo As String = ""

        If dt_uninfeEmpresaSelecionada Is Nothing Then
            Throw New Exception("Deve ser configurado o Software de Apoio UNINFE antes de iniciar este processo.")
        End If

        Dim pasta As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString

        'Exclui todos os arquivos xml existentes na pasta de erro
        For Each xml As String In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlErro").ToString, "*.xml")
            ' A delete that fails, such as on a file locked by the other program, is skipped so
            ' that cleanup does not stop the query.
            Try
                System.IO.File.Delete(xml)
            Catch ex As Exception

            End Try
        Next

        'Exclui todos os arquivos xml existentes na pasta de retorno
        For Each xml As String In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*.xml")
            Try
                System.IO.File.Delete(xml)
            Catch ex As Exception

            End Try
        Next

        'Exclui todos os arquivos err existentes
        For Each xml As String In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*.err")
            ' Stale .err files must go: after the request is written, any .err file in the return
            ' folder, not only the one matching this request, is thrown as this query's error.
            Try
                System.IO.File.Delete(xml)
            Catch ex As Exception

            End Try
        Next

        Dim arquivoNFe As String = ""
        Dim nome As Object = Nothing
        Dim arquivoERR As String = ""

        Try

            ' The wait dialog is closed on the success path in the Finally block, or in the outer
            ' Catch on any failure.
            Wait.BLL.Wait.Show("Aguarde... Conectando com Servidor Remoto...")

            cnpj = cnpj.OnlyNumbers()
            ie = ie.OnlyNumbers()
            cpf = cpf.OnlyNumbers

            ' Without pArquivo, the name is a timestamp with one-second resolution plus the
            ' library's ConsCad extension, so two queries in the same second get the same name.
            ' The response name is found later by replacing "-cons-cad", so a pArquivo lacking
            ' that text yields a response name equal to the request name.
            arquivoNFe = If(String.IsNullOrEmpty(pArquivo), DateTime.Now.ToString("yyyyMMddTHHmmss") & NFe.Components.Propriedade.Extensao(NFe.Components.Propriedade.TipoEnvio.ConsCad).EnvioXML, pArquivo)

            Dim xmldoccadastro As New System.Xml.XmlDocument
            ' DocumentElement is still Nothing here, so InsertBefore appends the declaration as
            ' the first child, ahead of the root added at the end.
            xmldoccadastro.InsertBefore(CType(xmldoccadastro.CreateXmlDeclaration("1.0", "UTF-8", ""), XmlNode), CType(xmldoccadastro.DocumentElement, XmlNode))

            Dim root As XmlElement = xmldoccadastro.CreateElement("ConsCad")
            root.Attributes.Append(criaAttribute(xmldoccadastro, NFe.Components.TpcnResources.versao.ToString(), versao))
            ' xmlns is added as a plain attribute. Because GravarArquivoParaEnvio reparses the
            ' OuterXml text, every element in the saved file ends up in that namespace.
            root.Attributes.Append(criaAttribute(xmldoccadastro, NFe.Components.TpcnResources.xmlns.ToString(), NFe.Components.NFeStrConstants.NAME_SPACE_NFE))
            Dim elemInf As XmlElement = xmldoccadastro.CreateElement("infCons")

            elemInf.AppendChild(criaElemento(xmldoccadastro, NFe.Components.TpcnResources.xServ.ToString(), "CONS-CAD"))
            elemInf.AppendChild(criaElemento(xmldoccadastro, NFe.Components.TpcnResources.UF.ToString(), uf))

            ' Only one identifier is sent, with CNPJ taking priority over CPF and CPF over IE. For
            ' example, cnpj "123" is padded to "00000000000123", and cpf is padded to 11 digits.
            ' If all three are empty, infCons holds only xServ and UF.
            If Not String.IsNullOrEmpty(cnpj) Then

                elemInf.AppendChild(criaElemento(xmldoccadastro, NFe.Components.TpcnResources.CNPJ.ToString(), cnpj.PadLeft(14, "0"c)))

            ElseIf Not String.IsNullOrEmpty(cpf) Then

                elemInf.AppendChild(criaElemento(xmldoccadastro, NFe.Components.TpcnResources.CPF.ToString(), cpf.PadLeft(11, "0"c)))

            ElseIf Not String.IsNullOrEmpty(ie) Then

                elemInf.AppendChild(criaElemento(xmldoccadastro, NFe.Components.TpcnResources.IE.ToString(), ie))

            End If

            root.AppendChild(elemInf)
            xmldoccadastro.AppendChild(root)


            Try

                GravarArquivoParaEnvio(arquivoNFe, xmldoccadastro.OuterXml)

                ' For example, "X-cons-cad.xml" gives the response "X-ret-cons-cad.xml" and the
                ' error file "X-ret-cons-cad.err".
                nomeArquivo = arquivoNFe.Replace("-cons-cad", "-ret-cons-cad")

                nome = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo
                arquivoERR = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & nomeArquivo.Replace("-ret-cons-cad.xml", "-ret-cons-cad.err")

                ' Polls once a second and stops early when the error file appears. The limit check
                ' comes after the sleep: counter values 0 to 10 each sleep once, so the timeout
                ' fires after about 11 seconds. DoEvents keeps the UI thread pumping messages
                ' while this loop blocks it.
                Dim temporario As Integer = 0

                While Not System.IO.File.Exists(CType(nome, String))

                    If System.IO.File.Exists(arquivoERR) Then
                        Exit While
                    End If

                    System.Threading.Thread.Sleep(1000)
                    System.Windows.Forms.Application.DoEvents()

                    If temporario >= 10 Then
                        Throw New ObterRetornoConsultaCadastroExceptions("Não foi possível encontrar o arquivo denominado. : " + nome + " para leitura do retorno.")
                    End If

                    temporario += 1

                End While


                'Caso encontre o arquivo de erro... 
                For Each arquivo As String In System.IO.Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*.err")

                    ' Each .err file is read, deleted and thrown with its text as the message.
                    ' Because it is deleted here, the check in the Finally block no longer finds
                    ' it.
                    If System.IO.File.Exists(arquivo) Then
                        Dim oLeitor As System.IO.StreamReader = New System.IO.StreamReader(arquivo)
                        Dim xml As String = oLeitor.ReadToEnd()
                        oLeitor.Close()
                        oLeitor.Dispose()
                        oLeitor = Nothing
                        System.IO.File.Delete(arquivo)

                        Throw New ObterRetornoConsultaCadastroExceptions(xml)
                    End If
                Next

                _retConsCad = ProcessaConsultaCadastro(nome)

            Catch ex As ObterRetornoConsultaCadastroExceptions

                ' Rewrapped with the message only; the inner exception and its stack are not kept.
                Throw New ObterRetornoConsultaCadastroExceptions(ex.Message)

            Finally

                ' An exception thrown in this Finally replaces whichever one is propagating. So an
                ' .err file's content, or a rejection, wins over a timeout or another earlier
                ' message. The branch keys on ProcessaConsultaCadastro having set CNPJ from a CNPJ
                ' element directly under infCons.
                If Not _retConsCad.CNPJ Is Nothing Then
                    System.IO.File.Delete(CType(nome, String))

                    ' A rejection in xMotivo becomes an exception formatted as "cStat-xMotivo".
                    ' Since it is thrown before Wait.Close, the outer Catch closes the dialog.
                    If _retConsCad.xMotivo.Contains("Rejeição") Then
                        Throw New ObterRetornoConsultaCadastroExceptions(_retConsCad.cStat & "-" & _retConsCad.xMotivo)
                    End If

                    Wait.BLL.Wait.Close()

                Else

                    If System.IO.File.Exists(CStr(arquivoERR)) Then

                        Dim conteudoArquivo As String = ""

                        Using leitor As System.IO.StreamReader = New System.IO.StreamReader(arquivoERR)

                            Dim linha As String = Nothing

                            ' Reads line by line and ends every line with vbNewLine, so the
                            ' message gets uniform line breaks, including a trailing one.
                            While InlineAssignHelper(linha, leitor.ReadLine()) IsNot Nothing
                                conteudoArquivo &= linha & vbNewLine
                            End While
                            leitor.Close()

                        End Using

                        Throw New ObterRetornoConsultaCadastroExceptions(conteudoArquivo)

                    End If

                End If


            End Try

        Catch ex As Exception

            ' This runs for every failure, so the dialog does not stay open. The new exception
            ' keeps only the Message, even when the caught one was already of this type.
            Wait.BLL.Wait.Close()

            Throw New ObterRetornoConsultaCadastroExceptions(ex.Message)
        End Try

        Return _retConsCad

    End Function

    ''' <summary>
    ''' Assigns value to target and returns it, so a loop condition can read and test a value in one
    ''' expression.
    ''' </summary>
    Private Shared Function InlineAssignHelper(Of T)(ByRef target As T, ByVal value As T) As T
        target = value
        Return value
    End Function

    ''' <summary>
    ''' A missing or unloadable file is ignored and leaves an empty document. That document is still
    ''' parsed and produces a RetConsCad with no fields set.
    ''' </summary>
    Public Shared Function ProcessaConsultaCadastro(ByVal cArquivoXML As String) As NFeClasses.RetConsCad

        Dim xml As XmlDocument = New XmlDocument()
        xml.XmlResolver = Nothing
        Try
            If System.IO.File.Exists(cArquivoXML) Then
                xml.Load(cArquivoXML)
            End If
        Catch e As Exception
        End Try

        Return ProcessaConsultaCadastro(xml)


    End Function

    ''' <summary>
    ''' Walks only the fixed path retConsCad, then infCons, then its children, matching on element
    ''' names; elements anywhere else are ignored. Each infCad adds one infCad entry, so a response
    ''' listing three registrations yields three entries.
    ''' </summary>
    Public Shared Function ProcessaConsultaCadastro(ByVal doc As XmlDocument) As NFeClasses.RetConsCad

        If doc.GetElementsByTagName("infCad") Is Nothing Then
            Return Nothing
        End If

        Dim cfgCadRet As New NFeClasses.RetConsCad
        For Each nota As XmlNode In doc.ChildNodes
            Select Case nota.Name
                Case "retConsCad"
                    For Each ret As XmlNode In nota.ChildNodes
                        Select Case ret.Name
                            Case "infCons"
                                For Each r As XmlNode In ret.ChildNodes
                                    Select Case r.Name
                                        Case "infCad"
                                            cfgCadRet.infCad.Add(New NFeClasses.infCad())

                                            ' Each new entry is seeded from the header CNPJ, CPF,
                                            ' IE and UF read so far. Header elements that come
                                            ' after this infCad in the document are not copied
                                            ' into it. The entry's own child elements then
                                            ' overwrite these values.
                                            cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).CNPJ = cfgCadRet.CNPJ
                                            cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).CPF = cfgCadRet.CPF
                                            cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).IE = cfgCadRet.IE
                                            cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).UF = cfgCadRet.UF

                                            For Each rInfCad As XmlNode In r.ChildNodes
                                                Select Case rInfCad.Name
                                                    Case "IE"
                                                        cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).IE = rInfCad.InnerText
                                                    Case "UF"
                                                        cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).UF = rInfCad.InnerText
                                                    Case "CNPJ"
                                                        cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).CNPJ = rInfCad.InnerText
                                                    Case "CPF"
                                                        cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).CNPJ = rInfCad.InnerText
                                                    Case "xNome"
                                                        cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).xNome = ReadInnerText(rInfCad.InnerText)
                                                    Case "xFant"
                                                        cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).xFant = ReadInnerText(rInfCad.InnerText)
                                                    Case "ender"
                                                        For Each ender As XmlNode In rInfCad.ChildNodes
                                                            Select Case ender.Name
                                                                Case "xLgr"
                                                                    cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).ender.xLgr = ReadInnerText(ender.InnerText)
                                                                Case "nro"
                                                                    cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).ender.nro = ReadInnerText(ender.InnerText)
                                                                Case "xCpl"
                                                                    cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).ender.xCpl = ReadInnerText(ender.InnerText)
                                                                Case "xBairro"
                                                                    cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).ender.xBairro = ReadInnerText(ender.InnerText)
                                                                Case "xMun"
                                                                    cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).ender.xMun = ReadInnerText(ender.InnerText)
                                                                Case "cMun"
                                                                    ' Prefixing "0" turns empty text into 0 instead of
                                                                    ' an exception; for example, "123" becomes "0123",
                                                                    ' which converts to 123. Non-digit text still throws
                                                                    ' FormatException, and values beyond Int32 throw
                                                                    ' OverflowException.
                                                                    cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).ender.cMun = Convert.ToInt32("0" & ender.InnerText)
                                                                Case "CEP"
                                                                    cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).ender.CEP = Convert.ToInt32("0" & ender.InnerText)
                                                            End Select
                                                        Next
                                                    Case "IEAtual"
                                                        cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).IEAtual = rInfCad.InnerText
                                                    Case "IEUnica"
                                                        cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).IEUnica = rInfCad.InnerText
                                                    Case "dBaixa"
                                                        cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).dBaixa = GetDateTime(rInfCad.InnerText)
                                                    Case "dUltSit"
                                                        cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).dUltSit = GetDateTime(rInfCad.InnerText)
                                                    Case "dIniAtiv"
                                                        cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).dIniAtiv = GetDateTime(rInfCad.InnerText)
                                                    Case "CNAE"
                                                        cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).CNAE = Convert.ToInt32("0" & rInfCad.InnerText)
                                                    Case "xRegApur"
                                                        cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).xRegApur = rInfCad.InnerText
                                                    Case "cSit"
                                                        ' Only "0" and "1" are translated into descriptive
                                                        ' text; any other value leaves cSit unchanged.
                                                        If rInfCad.InnerText = "0" Then
                                                            cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).cSit = "Contribuinte não habilitado"
                                                        ElseIf rInfCad.InnerText = "1" Then
                                                            cfgCadRet.infCad(cfgCadRet.infCad.Count() - 1).cSit = "Contribuinte habilitado"
                                                        End If

                                                End Select
                                            Next

                                        ' Children of infCons other than infCad are header fields
                                        ' of the whole response.
                                        Case Else
                                            Select Case r.Name
                                                Case "cStat"
                                                    cfgCadRet.cStat = Convert.ToInt32("0" & r.InnerText)
                                                Case "xMotivo"
                                                    cfgCadRet.xMotivo = ReadInnerText(r.InnerText)
                                                Case "UF"
                                                    cfgCadRet.UF = r.InnerText
                                                Case "IE"
                                                    cfgCadRet.IE = r.InnerText
                                                Case "CNPJ"
                                                    cfgCadRet.CNPJ = r.InnerText
                                                Case "CPF"
                                                    cfgCadRet.CPF = r.InnerText
                                                Case "dhCons"
                                                    cfgCadRet.dhCons = GetDateTime(r.InnerText)
                                                Case "cUF"
                                                    cfgCadRet.cUF = Convert.ToInt32("0" & r.InnerText)
                                            End Select
                                    End Select
                                Next
                        End Select
                    Next
            End Select

        Next

        ' This method always returns an object here, even when none of the expected elements were
        ' found.
        Return cfgCadRet

    End Function
#End Region
End Class
