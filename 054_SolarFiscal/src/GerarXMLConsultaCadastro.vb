' Queries a taxpayer's state registration by IE, CNPJ or CPF for one UF, by one of two routes
' chosen by UsarQuem. The Zeus route calls the NFe library's NfeConsultaCadastro service directly
' and hand-parses a response file from the company's return folder into a RetConsCad. The Uninfe
' route writes a consCad request XML into the company's validation folder and polls folders for
' the files the external program at executavelUninfe produces. It then moves the checked request
' to the send folder and deserializes the reply. Both routes take folder paths from the first row
' of the shared dt_uninfeEmpresaSelecionada table, which must be loaded before either runs. Both
' leave cStat, xMotivo and erroRetorno on the instance for the caller to read afterwards.
Imports System.IO
Imports System.Xml
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.Funcoes
Imports System.Math
Imports NFe.Classes.Servicos.ConsultaCadastro
Imports NFe.Utils.ConsultaCadastro

Public Class GerarXMLConsultaCadastro

    ''' <summary>
    ''' Path of the external program's executable; its folder must contain VersoesPadrao.xml, which
    ''' GerarXML reads to get the consCad version.
    ''' </summary>
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    ''' <summary>
    ''' Reused for every error dialog; each failure replaces it with a new MetroMessageBox shown
    ''' modally.
    ''' </summary>
    Private frmModalGlobal As New System.Windows.Forms.Form
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Shared by all instances; both routes read only Rows(0) and its PastaXmlRetorno, PastaValidar
    ''' and PastaXmlEnvio columns, so the row must be present before any call or Rows(0) throws.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    ''' <summary>
    ''' Appended directly to the folder returned by PegarPastadeumArquivo_PATH, with no separator
    ''' added here.
    ''' </summary>
    Private Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"
    Dim ArquivoVersaoP As String = ""
    ''' <summary>
    ''' Filled by the Uninfe route with the deserialized reply; RetornoConsultaInfcad receives the
    ''' entries only when cStat is 111 or 112.
    ''' </summary>
    Public RetornoConsulta As NFeClasses.RetConsCad = New NFeClasses.RetConsCad
    Public RetornoConsultaInfcad As List(Of NFeClasses.infCad)
    ''' <summary>
    ''' Left set after each call so the caller can show the outcome; erroRetorno carries the text
    ''' used in dialogs and in the exception the Uninfe route throws.
    ''' </summary>
    Public cStat, xMotivo As String
    Public erroRetorno As String

    Function ObterXmlString(versoes As Versoes) As String

        Return FuncoesXml.ClasseParaXmlString(versoes)

    End Function

    ''' <summary>
    ''' Locates the node named after the Versoes type inside xmlString and deserializes just that
    ''' node, so surrounding elements in the string are ignored.
    ''' </summary>
    Function CarregarDeXmlString(versoes As Versoes, xmlString As String) As Versoes

        Dim xml = FuncoesXml.ObterNodeDeStringXml(GetType(Versoes).Name, xmlString)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(xml)

    End Function

    ''' <summary>
    ''' Same lookup as CarregarDeXmlString but read from a file path; GerarXML uses it on
    ''' VersoesPadrao.xml to obtain VersaoP2.
    ''' </summary>
    Function CarregarDeArquivoXml(versoes As Versoes, arquivoXml As String) As Versoes

        Dim xml = FuncoesXml.ObterNodeDeArquivoXml(GetType(Versoes).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(xml)

    End Function

    ''' <summary>
    ''' Deserializes the node named after RetConsCad from the reply file; GerarXML calls it on the
    ''' -ret-cons-cad.xml file once the wait for it ends.
    ''' </summary>
    Function CarregarDeRetXL(versoes As NFeClasses.RetConsCad, arquivoXml As String) As NFeClasses.RetConsCad

        Dim xml = FuncoesXml.ObterNodeDeArquivoXml(GetType(NFeClasses.RetConsCad).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of NFeClasses.RetConsCad)(xml)

    End Function

    ''' <summary>
    ''' Reads the same reply file again, looking the node up by the generic list type's name, and
    ''' returns the list GerarXML stores in RetornoConsultaInfcad.
    ''' </summary>
    Function CarregarDeReinfCadtXL(versoes As List(Of NFeClasses.infCad), arquivoXml As String) As List(Of NFeClasses.infCad)

        Dim xml = FuncoesXml.ObterNodeDeArquivoXml(GetType(List(Of NFeClasses.infCad)).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of List(Of NFeClasses.infCad))(xml)

    End Function


    ''' <summary>
    ''' Writes Conteudo to pasta\Arquivo as XML. Parsing through XmlDocument first means malformed
    ''' content raises before anything is written. Any failure, including an empty file name, is
    ''' shown in a dialog and not passed to the caller, so GerarXML goes on polling even when no
    ''' file was written.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(Arquivo As String, Conteudo As String, Optional isUTF8 As Boolean = True, Optional ByVal pasta As String = "")

        Try
            If String.IsNullOrEmpty(Arquivo) Then
                Throw New Exception("Nome do arquivo deve ser informado")
            End If

            Dim arq As MemoryStream
            ' isUTF8 picks which funcoes converter builds the stream the XmlDocument reads from.
            If isUTF8 Then
                arq = funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                arq = funcoes.StringXmlToStream(Conteudo)
            End If

            Dim docImport As New XmlDocument()

            docImport.Load(arq)
            docImport.Save(pasta & "\" & Arquivo)

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Zeus route: queries the registry through ServicosNFe and returns a RetConsCad built by hand
    ''' from the response file. It returns a new, empty RetConsCad when usarquem is not Zeus or when
    ''' any step fails; failures are shown in a dialog and not thrown.
    ''' </summary>
    Public Function GerarXMLZeus(documento As String, tipoDocumento As NFe.Classes.Servicos.ConsultaCadastro.ConsultaCadastroTipoDocumento,
                            cboUF As String,
                            Optional usarquem As UsarQuem = 0, Optional versaoEmissaoNFe As String = "4.00") As NFeClasses.RetConsCad

        Dim TtipoDocumento As Int32

        Dim RetornoCadastro As NFeClasses.RetConsCad = New NFeClasses.RetConsCad
        Try

            If usarquem = GerarXMLConsultaCadastro.UsarQuem.Zeus Then

                ' Maps the document type to the integer code NfeConsultaCadastro takes: CNPJ 1,
                ' CPF 2, IE 0. These are the same values as the nested
                ' ConsultaCadastroTipoDocumento enum.
                If tipoDocumento = NFe.Classes.Servicos.ConsultaCadastro.ConsultaCadastroTipoDocumento.Cnpj Then
                    TtipoDocumento = 1
                ElseIf tipoDocumento = NFe.Classes.Servicos.ConsultaCadastro.ConsultaCadastroTipoDocumento.Cpf Then
                    TtipoDocumento = 2
                ElseIf tipoDocumento = NFe.Classes.Servicos.ConsultaCadastro.ConsultaCadastroTipoDocumento.Ie Then
                    TtipoDocumento = 0
                End If

                Dim configuraApp As New ConfiguracaoApp

                ' Builds the service configuration from the company's Uninfe row and the logged
                ' company. It uses the SchemasNFe folder next to the running assembly and
                ' PastaXmlRetorno, the folder this method later reads the -cad.xml response from
                ' and cleans.
                configuraApp = ConfiguraZeusNF.ConfigurarZeusNF("ConsultaCadastro", System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim.ToUpper) & "\SchemasNFe", dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, True, dt_uninfeEmpresaSelecionada, DadosEmpresaLogada, 10000, DFe.Classes.Flags.ModeloDocumento.NFe, versaoEmissaoNFe)
                Dim cfgServico As NFe.Utils.ConfiguracaoServico = configuraApp.CfgServico

                Dim servicosNFe As New NFe.Servicos.ServicosNFe(cfgServico, Nothing)

                Try
                    Dim ret = servicosNFe.NfeConsultaCadastro(cboUF.Trim, TtipoDocumento, documento)
                    If Not ret Is Nothing Then

                        ' cStat and xMotivo are copied before parsing, so erroRetorno already
                        ' holds a message if a later step throws.
                        cStat = ret.Retorno.infCons.cStat
                        xMotivo = ret.Retorno.infCons.xMotivo
                        erroRetorno = cStat & "-" & xMotivo


                        Dim xmlconsulta As New XmlDocument
                        ' The response file is looked up by the current time formatted by
                        ' ParaDataHoraString plus -cad.xml; if no such file exists the document
                        ' stays empty and the loops below add no entries.
                        If System.IO.File.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & DFe.Utils.DataHora.ParaDataHoraString(DateTime.Now) & "-cad.xml") Then xmlconsulta.Load(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & DFe.Utils.DataHora.ParaDataHoraString(DateTime.Now) & "-cad.xml")
                        ' A rejection is detected by the text Rejeicao: in xMotivo and becomes an
                        ' exception carrying cStat-xMotivo, which the inner catch shows.
                        If xmlconsulta.GetElementsByTagName("infCad") Is Nothing Then
                            Throw New Exception("Não conseguimos obter dados para esta consulta.")
                        ElseIf xMotivo.ToString.Trim.Contains("Rejeicao:") Then
                            Throw New Exception(erroRetorno)
                        End If
                        Dim RetornoConsultaCadastro As New NFeClasses.RetConsCad

                        ' Walks retConsCad > infCons by hand. Children of infCons other than
                        ' infCad fill the header fields; each infCad child appends a new entry,
                        ' and the nested nodes update it as the last item of the list.
                        For Each node As XmlNode In xmlconsulta.ChildNodes
                            If node.Name = "retConsCad" Then
                                For Each node1 As XmlNode In node
                                    If node1.Name = "infCons" Then
                                        For Each node2 As XmlNode In node1
                                            If node2.Name = "infCad" Then
                                                RetornoConsultaCadastro.infCad.Add(New NFeClasses.infCad())

                                                ' Seeds the new entry with the header's CNPJ, CPF,
                                                ' IE and UF. This picks up only values already
                                                ' parsed, so it relies on those header elements
                                                ' coming before infCad in document order.
                                                RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).CNPJ = RetornoConsultaCadastro.CNPJ
                                                RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).CPF = RetornoConsultaCadastro.CPF
                                                RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).IE = RetornoConsultaCadastro.IE
                                                RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).UF = RetornoConsultaCadastro.UF

                                                For Each node3 As XmlNode In node2
                                                    Select Case node3.Name
                                                        Case "UF"
                                                            RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).UF = node3.InnerText
                                                        Case "IE"
                                                            RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).IE = node3.InnerText
                                                        Case "CNPJ"
                                                            RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).CNPJ = node3.InnerText
                                                        Case "CPF"
                                                            RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).CNPJ = node3.InnerText
                                                        Case "xNome"
                                                            RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).xNome = ExtencaoSolar.ReadInnerText(node3.InnerText)
                                                        Case "xFant"
                                                            RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).xFant = ExtencaoSolar.ReadInnerText(node3.InnerText)
                                                        Case "ender"
                                                            For Each node4 As XmlNode In node3
                                                                Select Case node4.Name
                                                                    Case "xLgr"
                                                                        RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).ender.xLgr = ExtencaoSolar.ReadInnerText(node4.InnerText)
                                                                    Case "nro"
                                                                        RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).ender.nro = ExtencaoSolar.ReadInnerText(node4.InnerText)
                                                                    Case "xCpl"
                                                                        RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).ender.xCpl = ExtencaoSolar.ReadInnerText(node4.InnerText)
                                                                    Case "xBairro"
                                                                        RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).ender.xBairro = ExtencaoSolar.ReadInnerText(node4.InnerText)
                                                                    Case "xMun"
                                                                        RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).ender.xMun = ExtencaoSolar.ReadInnerText(node4.InnerText)
                                                                    Case "cMun"
                                                                        ' Prefixing 0 makes an empty element parse as zero
                                                                        ' instead of throwing: empty text gives "0", which
                                                                        ' is 0, and 1234567 becomes 01234567, which parses
                                                                        ' to 1234567. Non-digit text still throws and lands
                                                                        ' in the inner catch.
                                                                        RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).ender.cMun = Convert.ToInt32("0" & node4.InnerText)
                                                                    Case "CEP"
                                                                        RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).ender.CEP = Convert.ToInt32("0" & node4.InnerText)
                                                                End Select
                                                            Next
                                                        Case "IEAtual"
                                                            RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).IEAtual = node3.InnerText
                                                        Case "IEUnica"
                                                            RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).IEUnica = node3.InnerText
                                                        Case "dBaixa"
                                                            RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).dBaixa = ExtencaoSolar.GetDateTime(node3.InnerText)
                                                        Case "dUltSit"
                                                            RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).dUltSit = ExtencaoSolar.GetDateTime(node3.InnerText)
                                                        Case "dIniAtiv"
                                                            RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).dIniAtiv = ExtencaoSolar.GetDateTime(node3.InnerText)
                                                        Case "CNAE"
                                                            RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).CNAE = Convert.ToInt32("0" & node3.InnerText)
                                                        Case "xRegApur"
                                                            RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).xRegApur = node3.InnerText
                                                        Case "cSit"
                                                            ' cSit is stored as descriptive text: 0 and 1 get
                                                            ' their messages, and any other value leaves cSit
                                                            ' unset.
                                                            If node3.InnerText = "0" Then
                                                                RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).cSit = "Contribuinte não habilitado"
                                                            ElseIf node3.InnerText = "1" Then
                                                                RetornoConsultaCadastro.infCad(RetornoConsultaCadastro.infCad.Count - 1).cSit = "Contribuinte habilitado"
                                                            End If
                                                    End Select
                                                Next
                                            Else
                                                ' Non-infCad children of infCons are the header
                                                ' fields; cStat and cUF use the same 0-prefix
                                                ' parsing as the address codes.
                                                Select Case node2.Name
                                                    Case "cStat"
                                                        RetornoConsultaCadastro.cStat = Convert.ToInt32("0" & node2.InnerText)
                                                    Case "xMotivo"
                                                        RetornoConsultaCadastro.xMotivo = ExtencaoSolar.ReadInnerText(node2.InnerText)
                                                    Case "UF"
                                                        RetornoConsultaCadastro.UF = node2.InnerText
                                                    Case "IE"
                                                        RetornoConsultaCadastro.IE = node2.InnerText
                                                    Case "CNPJ"
                                                        RetornoConsultaCadastro.CNPJ = node2.InnerText
                                                    Case "CPF"
                                                        RetornoConsultaCadastro.CPF = node2.InnerText
                                                    Case "dhCons"
                                                        RetornoConsultaCadastro.dhCons = ExtencaoSolar.GetDateTime(node2.InnerText)
                                                    Case "cUF"
                                                        RetornoConsultaCadastro.cUF = Convert.ToInt32("0" & node2.InnerText)
                                                End Select
                                            End If
                                        Next
                                    End If

                                Next
                            End If

                        Next
                        ' Reached only when parsing finished without throwing; on any failure
                        ' RetornoCadastro stays the empty object created at the start.
                        RetornoCadastro = RetornoConsultaCadastro
                    Else
                        Throw New Exception()
                    End If
                    ' Deletes every file ending in -cad.xml in the return folder, not only the one
                    ' just read, and ignores a failed delete. This cleanup is skipped when an
                    ' exception occurred above.
                    For Each arquivo In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString, "*-cad.xml")
                        Try
                            File.Delete(arquivo)
                        Catch ex As Exception

                        End Try
                    Next

                Catch ex As Exception
                    ' Replaces erroRetorno with the exception's text. An exception with no
                    ' message, such as the one thrown when ret is Nothing, gives the framework's
                    ' generic message here.
                    erroRetorno = ex.Message
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", erroRetorno, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try

            End If
        Catch ex As Exception
            ' Catches failures outside the service call, such as configuration errors or a missing
            ' Rows(0). It shows erroRetorno, not ex.Message.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", erroRetorno, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try


        Return RetornoCadastro

    End Function

    ''' <summary>
    ''' Entry point. With usarquem Zeus it delegates to GerarXMLZeus, and the caller reads cStat,
    ''' xMotivo and erroRetorno afterwards. Otherwise it runs the file-exchange route and returns
    ''' RetornoConsultaInfcad.
    ''' </summary>
    Public Function GerarXML(documento As String, tipoDocumento As ConsultaCadastroTipoDocumento,
                                cboUF As String,
                            Optional usarquem As UsarQuem = 0) As List(Of NFeClasses.infCad)

        If usarquem = GerarXMLConsultaCadastro.UsarQuem.Zeus Then
            GerarXMLZeus(documento, tipoDocumento, cboUF, usarquem)
        Else
            Try
                ' The version file sits in the same folder as executavelUninfe; its VersaoP2 value
                ' becomes the consCad version attribute.
                ArquivoVersaoP = ExtencaoSolar.PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe

                Dim versao = New Versoes()

                Dim versoesServico As Versoes = CarregarDeArquivoXml(versao, ArquivoVersaoP)

                Dim consCad = New ConsCad With {
               .versao = versoesServico.VersaoP2,
               .infCons = New infConsEnv With {
               .UF = cboUF.Trim
               }
            }

                ' Fills exactly one of IE, CNPJ or CPF in infCons. An undefined enum value throws,
                ' and the outer catch turns that into an exception carrying erroRetorno.
                Select Case tipoDocumento

                    Case ConsultaCadastroTipoDocumento.Ie
                        consCad.infCons.IE = documento
                    Case ConsultaCadastroTipoDocumento.Cnpj
                        consCad.infCons.CNPJ = documento
                    Case ConsultaCadastroTipoDocumento.Cpf
                        consCad.infCons.CPF = documento
                    Case Else
                        Throw New ArgumentOutOfRangeException(NameOf(tipoDocumento), tipoDocumento, Nothing)
                End Select
                Dim cadastroXml = ExtConsCad.ObterXmlString(consCad)

                ' Every exchanged file is named after the document number. For documento
                ' 12345678000199 the request is 12345678000199-cons-cad.xml, ret is
                ' 12345678000199-cons-cad-ret.xml, the reply is 12345678000199-ret-cons-cad.xml
                ' and the error file is 12345678000199-ret-cons-cad.err.
                Dim arquivoDefinitivo = documento & "-cons-cad.xml"

                Dim arquivoValidar = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\" & arquivoDefinitivo
                Dim retorno = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & arquivoDefinitivo.ToString.Replace("-cons-cad.xml", "-ret-cons-cad.xml")
                Dim ret = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & arquivoDefinitivo.ToString.Replace("-cons-cad.xml", "-cons-cad-ret.xml")
                ' retorno and RetDestinoErr resolve to the same -ret-cons-cad.xml path; the code
                ' below uses RetDestinoErr as the reply file.
                Dim RetDestinoErr = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & arquivoDefinitivo.ToString.Replace("-cons-cad.xml", "-ret-cons-cad.xml")
                Dim RetDestinoErr2 = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString & "\" & arquivoDefinitivo.ToString.Replace("-cons-cad.xml", "-ret-cons-cad.err")
                Dim validado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString & "\Validado\" & arquivoDefinitivo
                Dim enviado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString & "\" & arquivoDefinitivo

                ' Creates PastaValidar\Validado if missing; the polling loop watches that folder
                ' for the checked request.
                If Not Directory.Exists(ExtencaoSolar.PegarPastadeumArquivo_PATH(validado.ToString)) Then Directory.CreateDirectory(ExtencaoSolar.PegarPastadeumArquivo_PATH(validado.ToString))

                ' Removes leftovers from an earlier query for the same document so the polling
                ' below cannot take old files for new results. File.Delete does nothing when a
                ' file is absent, though it throws if the folder does not exist.
                File.Delete(arquivoValidar)
                File.Delete(ret)
                File.Delete(RetDestinoErr)
                File.Delete(RetDestinoErr2)
                File.Delete(enviado)
                File.Delete(validado)

                ' Dropping the request into PastaValidar hands it to the external program; this
                ' method talks to that program only through these folders.
                GravarArquivoParaEnvio(arquivoDefinitivo, cadastroXml, True, dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString)

                ' Waits up to about 40 seconds, one check per second, for any outcome file, while
                ' DoEvents keeps the window responsive during the sleeps. If none appears in time,
                ' execution goes on without an exception and the method returns
                ' RetornoConsultaInfcad as it already stands.
                Dim cont As Integer = 0
                While cont < 40
                    Threading.Thread.Sleep(1000)
                    Application.DoEvents()
                    If cont >= 40 Then Exit While
                    If File.Exists(ret) Then Exit While
                    If File.Exists(RetDestinoErr2) Then Exit While
                    If File.Exists(RetDestinoErr) Then Exit While
                    If File.Exists(validado) Then Exit While

                    cont += 1
                End While

                Dim sr As StreamReader
                ' An .err file takes priority. Its whole text becomes erroRetorno and the message
                ' the caller receives, and the file is removed so the next call does not see it.
                If File.Exists(RetDestinoErr2) Then
                    sr = New StreamReader(RetDestinoErr2)

                    Dim RetornoErr As String
                    RetornoErr = sr.ReadToEnd()
                    sr.Close()
                    sr.Dispose()
                    sr = Nothing
                    File.Delete(RetDestinoErr2)
                    erroRetorno = RetornoErr
                    Throw New Exception(erroRetorno)
                End If

                ' ret holds the check result. Only a cStat of 1 goes on to sending; any other
                ' value is reported as cStat and xMotivo.
                If File.Exists(ret) Then
                    cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", ret)
                    xMotivo = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", ret)

                    File.Delete(ret)
                    File.Delete(enviado)
                    If cStat = "1" Then
                        ' Moving the checked file from Validado into PastaXmlEnvio submits the
                        ' request. File.Move throws if validado is missing, and that failure
                        ' surfaces with whatever erroRetorno holds.
                        File.Move(validado, enviado)
                        cont = 0
                        ' Second wait of up to about 40 seconds, this time only for the reply
                        ' file.
                        While cont < 40
                            Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            If cont >= 40 Then Exit While
                            If File.Exists(RetDestinoErr) Then Exit While
                            cont += 1
                        End While

                        Dim infCadastro As New NFeClasses.RetConsCad
                        ' The reply is deserialized twice: once as RetConsCad for the status
                        ' fields, and once as the infCad list that becomes the result.
                        Dim RetornoConsultaCadastro = CarregarDeRetXL(infCadastro, RetDestinoErr)
                        RetornoConsulta = RetornoConsultaCadastro

                        Try
                            If Not RetornoConsulta.infCad Is Nothing Then
                                cStat = RetornoConsulta.cStat
                                erroRetorno = RetornoConsulta.cStat & vbNewLine & RetornoConsulta.xMotivo
                                xMotivo = RetornoConsulta.xMotivo
                                Dim infCad As New List(Of NFeClasses.infCad)
                                Dim RetornoConsultaCadastrolist = CarregarDeReinfCadtXL(infCad, RetDestinoErr)
                                ' Only cStat 111 or 112 publishes the list. Any other status
                                ' throws into the catch just below, which records the status text
                                ' without rethrowing, so the method still returns the previous
                                ' RetornoConsultaInfcad.
                                If cStat = 112 OrElse cStat = 111 Then
                                    RetornoConsultaInfcad = RetornoConsultaCadastrolist
                                Else
                                    Throw New Exception(erroRetorno)
                                End If
                            End If
                        Catch ex As Exception
                            File.Delete(RetDestinoErr)
                            erroRetorno = RetornoConsulta.cStat & vbNewLine & RetornoConsulta.xMotivo
                            xMotivo = RetornoConsulta.xMotivo
                        End Try

                        File.Delete(RetDestinoErr)

                    Else
                        ' Check rejected: the reply file is cleared and the check's cStat and
                        ' xMotivo become the exception text.
                        File.Delete(RetDestinoErr)
                        erroRetorno = cStat & vbNewLine & xMotivo
                        Throw New Exception(erroRetorno)
                    End If
                    File.Delete(ret)
                    File.Delete(RetDestinoErr)
                End If
                If File.Exists(ret) Then
                    Dim _cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", ret)
                    Dim _xMotivo = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", ret)
                    File.Delete(ret)
                    erroRetorno = _cStat & vbNewLine & _xMotivo
                    Throw New Exception(erroRetorno)
                End If

            Catch ex As Exception
                ' Every failure in this branch reaches the caller as a new exception whose message
                ' is erroRetorno, so each throw path above sets erroRetorno first. The original
                ' exception is not attached.
                Throw New Exception(erroRetorno)
            End Try
            ' The result is the instance field, not a local, so a value from an earlier call on
            ' the same instance carries over when this call sets nothing new.
            GerarXML = RetornoConsultaInfcad
        End If

    End Function

    ''' <summary>
    ''' Inside this class, this nested enum takes precedence over the imported NFe enum of the same
    ''' name. Its values match the codes GerarXMLZeus sends.
    ''' </summary>
    Public Enum ConsultaCadastroTipoDocumento
        Ie = 0
        Cnpj = 1
        Cpf = 2
    End Enum
    ''' <summary>
    ''' Selects the route. 0, Uninfe, is the default in both methods, so GerarXMLZeus does nothing
    ''' unless Zeus is passed.
    ''' </summary>
    Public Enum UsarQuem
        Uninfe = 0
        Zeus = 1
    End Enum
End Class
