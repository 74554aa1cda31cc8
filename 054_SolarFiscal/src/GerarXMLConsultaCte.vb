' Queries the status of a CT-e by its access key in one of two ways chosen by the caller: a direct
' web-service call through the CTe.Servicos library, or a file exchange in which a request XML is
' dropped into a watched folder and the code polls other folders for response files. Both paths
' read folders, environment and certificate data from row 0 of the shared table
' dt_uninfeEmpresaSelecionada, so it must be filled before GerarXML is called. Results are left in
' the public fields cStat, xMotivo, nProt and erroRetorno. Failures are shown in a modal dialog
' instead of being raised to the caller.
Imports System.Xml
Imports System.Threading
Imports System.IO

Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports System.Data.SqlClient
Imports Extencoes_Solar.Solar.Extencao.Funcoes
Imports NFe.Classes
Imports CTe.Classes
Imports MDFe.Classes

Imports Key.Entidades
Imports CTe.Servicos
Imports DFe.Utils




Public Class GerarXMLConsultaCte

    ''' <summary>
    ''' Reassigned to a new message box each time an error is shown, so it only ever holds the most
    ''' recent dialog.
    ''' </summary>
    Dim frmModalGlobal As New Windows.Forms.Form
    ''' <summary>
    ''' Read from the same folder as executavelUninfe to choose the request layout version in
    ''' GerarXML.
    ''' </summary>
    Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"
    Dim ArquivoVersaoP As String = ""
    Public RetornoConsulta As CTe.Classes.Servicos.Consulta.retConsSitCTe = New CTe.Classes.Servicos.Consulta.retConsSitCTe
    ''' <summary>
    ''' Filled by GerarXML; on the library path xMotivo is later overwritten with the combined
    ''' "cStat-xMotivo" text.
    ''' </summary>
    Public cStat As String
    Public xMotivo As String
    Public nProt As String
    ''' <summary>
    ''' Holds the text shown to the user when a query fails, or a combined status message after a
    ''' successful one.
    ''' </summary>
    Public erroRetorno As String
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Shared, so every instance reads the same row 0; if the table has no rows, GerarXML fails on
    ''' its first access, shows the error and returns False.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As DataTable = New DataTable


#Region "Ler Arquivo Versões"

    ''' <summary>
    ''' Picks the GerarXML path: Zeus calls the library service directly, Uninfe exchanges files
    ''' through folders.
    ''' </summary>
    Public Enum UsarQuem
        Uninfe = 0
        Zeus = 1
    End Enum

    ''' <summary>
    ''' Serializes the version settings to an XML string through the DFe.Utils helper.
    ''' </summary>
    Public Function ObterXmlString(ByVal versoes As Versoes) As String
        Return FuncoesXml.ClasseParaXmlString(versoes)
    End Function

    ''' <summary>
    ''' The versoes argument is ignored; only the node named after the Versoes type is extracted
    ''' from the string and deserialized into a new object.
    ''' </summary>
    Public Function CarregarDeXmlString(ByVal versoes As Versoes, ByVal xmlString As String) As Versoes
        Dim NodeCertificadoDigital As String = FuncoesXml.ObterNodeDeStringXml(GetType(Versoes).Name, xmlString)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(NodeCertificadoDigital)
    End Function

    ''' <summary>
    ''' Like CarregarDeXmlString but reads the Versoes node from a file path; the argument object is
    ''' not used.
    ''' </summary>
    Public Function CarregarDeArquivoXml(ByVal versoes As Versoes, ByVal arquivoXml As String) As Versoes
        Dim NodeCertificadoDigital As String = FuncoesXml.ObterNodeDeArquivoXml(GetType(Versoes).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of Versoes)(NodeCertificadoDigital)
    End Function

    ''' <summary>
    ''' The namespace and version attributes are removed as literal text before deserializing, so
    ''' they are stripped only when they appear in exactly this order and spacing.
    ''' </summary>
    Public Function CarregarDeRetXL(ByVal versoes As CTe.Classes.Servicos.Consulta.retConsSitCTe, ByVal arquivoXml As String) As CTe.Classes.Servicos.Consulta.retConsSitCTe
        Dim NodeCertificadoDigital As String = FuncoesXml.ObterNodeDeArquivoXml(GetType(CTe.Classes.Servicos.Consulta.retConsSitCTe).Name, arquivoXml)
        Return FuncoesXml.XmlStringParaClasse(Of CTe.Classes.Servicos.Consulta.retConsSitCTe)(NodeCertificadoDigital.Replace(" xmlns=""http://www.portalfiscal.inf.br/cte"" versao=""3.00""", ""))
    End Function
#End Region


    ''' <summary>
    ''' Saves Conteudo as an XML file at pasta\Arquivo; with an empty pasta the path becomes
    ''' "\Arquivo", which is rooted on the current drive.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(ByVal Arquivo As String, ByVal Conteudo As String, Optional ByVal isUTF8 As Boolean = True, Optional ByVal pasta As String = "")

        Try

            ' A missing name is turned into an exception so it reaches the same dialog as other
            ' failures.
            If String.IsNullOrEmpty(Arquivo) Then Throw New Exception("Nome do arquivo deve ser informado")

            Dim mstream As MemoryStream

            If isUTF8 Then
                mstream = funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                mstream = funcoes.StringXmlToStream(Conteudo)
            End If
            ' Loading through XmlDocument means content that is not well-formed XML fails here and
            ' no file is written.
            Dim xmlDocument As XmlDocument = New XmlDocument
            xmlDocument.Load(mstream)

            xmlDocument.Save(pasta & "\" & Arquivo)


        Catch ex As Exception
            ' Errors end here and are not passed back, so GerarXML continues and polls for
            ' responses even when the request was never written.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message, Solar.Core.MetroMessageBoxButtons.OK, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Returns True on the library path whenever the service answers, whatever cStat is, and on the
    ''' file path only when the final status file has been read; every other outcome returns False,
    ''' with a dialog unless the wait simply ended without a usable response.
    ''' </summary>
    Public Function GerarXML(sChave As String, Optional usarquem As UsarQuem = UsarQuem.Uninfe) As Boolean
        Dim retorno As Boolean = False
        Try

            ' A missing or unreadable versions file throws here, before any folder is touched.
            ArquivoVersaoP = ExtencaoSolar.PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe
            Dim versoes As Versoes = New Versoes
            Dim _versao As Versoes = CarregarDeArquivoXml(versoes, ArquivoVersaoP)

            Dim versaoP7 As CTe.Classes.Servicos.Tipos.versao
            ' Only the exact string "3.00" selects layout 3.00; any other value, including an
            ' empty one, falls back to 2.00.
            If _versao.VersaoP7 = "3.00" Then
                versaoP7 = CTe.Classes.Servicos.Tipos.versao.VERSAO_300
            Else
                versaoP7 = CTe.Classes.Servicos.Tipos.versao.VERSAO_200
            End If

            Dim MeuConsulta As CTe.Classes.Servicos.Consulta.consSitCTe = New CTe.Classes.Servicos.Consulta.consSitCTe
            With MeuConsulta
                .versao = versaoP7
                ' CInt fails unless AmbienteCodigo holds an integer; the same column later decides
                ' production versus homologation on the library path.
                .tpAmb = CInt(dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo").ToString)
                .chCTe = sChave
            End With

            Dim ArquivoMDFeConsularSituacao As String = CTe.Utils.Extencoes.ExtconsSitCTe.ObterXmlString(MeuConsulta)
            ' For key K the names below resolve to PastaValidar\K-ped-sit.xml,
            ' PastaValidar\Validado\K-ped-sit.xml, PastaXmlRetorno\K-ped-sit.err,
            ' PastaXmlRetorno\K-ped-sit-ret.xml, PastaXmlRetorno\K-sit.xml and
            ' PastaXmlEnvio\K-ped-sit.xml.
            Dim NomeArquivo As String = sChave & "-ped-sit.xml"
            Dim arquivoPedido As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString & "\" & NomeArquivo
            Dim arquivoErro As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & NomeArquivo.ToString.Replace(".xml", ".err")
            Dim arquivoRet As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & NomeArquivo.ToString.Replace("-ped-sit.xml", "-ped-sit-ret.xml")

            Dim arquivoValidado As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString & "\Validado\" & NomeArquivo.ToString
            ' Builds the same path as arquivoRet, so both names point to one file.
            Dim arquivoRetorno As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & NomeArquivo.ToString.Replace("-ped-sit.xml", "-ped-sit-ret.xml")
            Dim arquivoRetornoSit As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString & "\" & NomeArquivo.ToString.Replace("-ped-sit.xml", "-sit.xml")
            Dim arquivoEnvioSit As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnvio").ToString & "\" & NomeArquivo

            '========================================================================================================================
            '=================== sempre limpa os arquivos das pastas Erro e Retorno, para nao haver nenhuma duvida  ================
            '========================================================================================================================
            Dim arquivosPastaRet() As String = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlErro").ToString, "*-ped-sit.xml")

            'deleta
            For Each arquivos As String In arquivosPastaRet
                Try
                    ' Leftover files from any key are cleared so the polling below cannot pick up
                    ' an old response; a file that cannot be deleted is skipped silently, while a
                    ' missing folder makes GetFiles throw and ends the whole query.
                    File.Delete(arquivos)
                Catch ex As Exception

                End Try
            Next

            'sempre limpa os arquivos da pasta Erro
            Dim arquivosPasta() As String = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlErro").ToString, "*-sit.xml")

            'deleta
            For Each arquivos As String In arquivosPasta
                Try
                    File.Delete(arquivos)
                Catch ex As Exception

                End Try
            Next

            'sempre limpa os arquivos da pasta Retorno
            Dim arquivosPastaRetorno() As String = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-sit.xml")

            'deleta
            For Each arquivos As String In arquivosPastaRetorno
                Try
                    File.Delete(arquivos)
                Catch ex As Exception

                End Try
            Next


            ' The earlier "*-sit.xml" pattern does not match names ending in "-ret.xml", so the
            ' response files of the first step need this separate sweep.
            Dim arquivosPastaRetornoPedSit() As String = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-ped-sit-ret.xml")

            'deleta
            For Each arquivos As String In arquivosPastaRetornoPedSit
                Try
                    File.Delete(arquivos)
                Catch ex As Exception

                End Try
            Next

            Dim arquivosPastaRetornoPedSitErr() As String = Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-ped-sit.err")

            'deleta
            For Each arquivos As String In arquivosPastaRetornoPedSitErr
                Try
                    File.Delete(arquivos)
                Catch ex As Exception

                End Try
            Next


            '==================================================================================================================================================================
            '==================================================================================================================================================================
            If usarquem = UsarQuem.Zeus Then

                ' Certificate settings for the library path, built only from row 0 of the shared
                ' table.
                Dim DadosConfiguracaoCertificado As DFe.Utils.ConfiguracaoCertificado
                DadosConfiguracaoCertificado = New DFe.Utils.ConfiguracaoCertificado

                With DadosConfiguracaoCertificado
                    ' The comparison is case-sensitive, so only the exact text "false" selects a
                    ' PFX file, and then no password is set; any other value means A3 with a
                    ' decrypted PIN.
                    If dt_uninfeEmpresaSelecionada.Rows(0).Item("CertificadoInstalado").ToString = "false" Then
                        .TipoCertificado = DFe.Utils.TipoCertificado.ArquivoPFX
                    Else
                        .TipoCertificado = DFe.Utils.TipoCertificado.A3
                        .Senha = Criptografia.descriptografaSenha(dt_uninfeEmpresaSelecionada.Rows(0).Item("CertificadoPIN").ToString)
                    End If
                    .Serial = dt_uninfeEmpresaSelecionada.Rows(0).Item("CertificadoSerial").ToString
                    ' The serial also serves as the cache key, and ManterDadosEmCache keeps the
                    ' loaded certificate for later calls.
                    .CacheId = dt_uninfeEmpresaSelecionada.Rows(0).Item("CertificadoSerial").ToString
                    .ManterDadosEmCache = True
                End With

                ' These settings go into the library's singleton instance, so they also affect any
                ' other CT-e call made later in the process.
                CTe.Classes.ConfiguracaoServico.Instancia.ConfiguracaoCertificado = DadosConfiguracaoCertificado
                ' Timeout in milliseconds, 60000 being one minute.
                CTe.Classes.ConfiguracaoServico.Instancia.TimeOut = 60000
                CTe.Classes.ConfiguracaoServico.Instancia.cUF = ExtencaoSolar.meuCUF(DadosEmpresaLogada.UF)

                If dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo").ToString = "1" Then
                    CTe.Classes.ConfiguracaoServico.Instancia.tpAmb = DFe.Classes.Flags.TipoAmbiente.Producao
                Else
                    CTe.Classes.ConfiguracaoServico.Instancia.tpAmb = DFe.Classes.Flags.TipoAmbiente.Homologacao
                End If


                ' Fixed at 3.00 on this path, whatever the versions file says; versaoP7 is used
                ' only in the request built for the file path.
                CTe.Classes.ConfiguracaoServico.Instancia.VersaoLayout = CTe.Classes.Servicos.Tipos.versao.VERSAO_300

                Dim DiretorioSchemas As String
                ' Schemas are expected in a SchemasCTe folder next to the running assembly; the
                ' path is upper-cased, which has no effect on a case-insensitive file system.
                DiretorioSchemas = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim.ToUpper) & "\SchemasCTe"


                CTe.Classes.ConfiguracaoServico.Instancia.DiretorioSchemas = DiretorioSchemas
                CTe.Classes.ConfiguracaoServico.Instancia.IsSalvarXml = False
                CTe.Classes.ConfiguracaoServico.Instancia.DiretorioSalvarXml = ""

                Dim servico As CTe.Servicos.ConsultaProtocolo.ConsultaProtcoloServico = New CTe.Servicos.ConsultaProtocolo.ConsultaProtcoloServico
                ' The access key is passed straight to the service; the request XML and file names
                ' built above are not used on this path, and nProt is not set here.
                Dim retConsulta As CTe.Classes.Servicos.Consulta.retConsSitCTe = servico.ConsultaProtocolo(sChave, Nothing)
                If retConsulta IsNot Nothing Then

                    cStat = retConsulta.cStat.ToString.Trim
                    xMotivo = retConsulta.xMotivo.ToString.Trim

                    ' For example cStat 100 with text T gives erroRetorno and xMotivo both equal
                    ' to "100-T".
                    erroRetorno = cStat & "-" & xMotivo

                    xMotivo = erroRetorno

                    Return True

                Else
                    ' A null reply raises an exception with no message, so the dialog shows the
                    ' default exception text and False is returned.
                    Throw New Exception

                End If

            Else
                '==================================================================================================================================================================
                '==================================================================================================================================================================

                GravarArquivoParaEnvio(NomeArquivo, ArquivoMDFeConsularSituacao, True, dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString)

                'aguarda ter respostas 
                '===============================================================================================================
                For iretorno As Int32 = 0 To 39

                    ' Waits up to 40 one-second rounds for the first response file; DoEvents keeps
                    ' the form responsive, so other UI events can run during the wait.
                    Thread.Sleep(1000)
                    Application.DoEvents()

                    'erro
                    If Not iretorno < 40 Then
                        Exit For
                    End If


                    ' Any of the error, validated or return files ends the wait; if none appears
                    ' in 40 seconds the checks below find nothing and False is returned with no
                    ' dialog.
                    If System.IO.File.Exists(arquivoErro) Then
                        Exit For
                    End If

                    If System.IO.File.Exists(arquivoValidado) Then
                        Exit For
                    End If

                    If System.IO.File.Exists(arquivoRet) Then
                        Exit For
                    End If

                    If System.IO.File.Exists(arquivoRetorno) Then
                        Exit For
                    End If


                Next

                ' An error file takes priority: its text becomes the dialog message and it is
                ' deleted so the next query starts clean.
                If System.IO.File.Exists(arquivoErro) Then

                    Dim leitor As StreamReader = New StreamReader(arquivoErro)
                    Dim contedoLido As String = leitor.ReadToEnd()
                    leitor.Close()
                    leitor.Dispose()
                    leitor = Nothing

                    File.Delete(arquivoErro)

                    erroRetorno = contedoLido

                    Throw New Exception(erroRetorno)
                End If

                ' If only the validated file appeared, none of these blocks run and False is
                ' returned without a message.
                If System.IO.File.Exists(arquivoRetorno) Then

                    cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivoRetorno)
                    xMotivo = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arquivoRetorno)

                    File.Delete(arquivoRetorno)
                    ' Clears any request already in PastaXmlEnvio so the move below does not fail
                    ' because the target exists.
                    File.Delete(arquivoEnvioSit)

                    ' Status "1" from the first step lets the validated request move into
                    ' PastaXmlEnvio, which starts the actual status query; any other status is
                    ' reported as an error.
                    If cStat = "1" Then

                        'MOVE O PEDSiT
                        File.Move(arquivoValidado, arquivoEnvioSit)

                        ' A second wait of up to 40 seconds, this time only for the final
                        ' K-sit.xml status file.
                        For iretorno As Int32 = 0 To 39

                            Thread.Sleep(1000)
                            Application.DoEvents()

                            If Not iretorno < 40 Then
                                Exit For
                            End If


                            If System.IO.File.Exists(arquivoRetornoSit) Then
                                Exit For
                            End If

                        Next
                        '================================
                        'LE RETORNO DO SIT
                        cStat = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivoRetornoSit).ToString
                        ' If the helper returns the opening tag with its namespace, this literal
                        ' removal leaves only the value; a tag written any other way is left as it
                        ' is.
                        cStat = cStat.ToString.Replace("<cStat xmlns=""http://www.portalfiscal.inf.br/cte"">", "")

                        xMotivo = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arquivoRetornoSit)
                        xMotivo = xMotivo.ToString.Replace("<xMotivo xmlns=""http://www.portalfiscal.inf.br/cte"">", "")

                        erroRetorno = cStat & " - " & xMotivo

                        Try
                            ' strProt is not used afterwards; this Try only guards reading the
                            ' protocol number, which is reduced to its digits.
                            Dim strProt As String = funcoes.ExtrairParteXML("infProt", arquivoRetornoSit, arquivoRetornoSit, False)
                            nProt = ExtencaoSolar.ObterNodeDeArquivoXml("nProt", arquivoRetornoSit)
                            nProt = ExtencaoSolar.PegaNUmerodeumaString(nProt.ToString.Replace("<nProt xmlns=""http://www.portalfiscal.inf.br/cte"">", ""))
                        Catch ex As Exception
                            ' A missing or unreadable protocol does not fail the query; nProt is
                            ' just left empty.
                            nProt = ""

                        End Try

                        File.Delete(arquivoRetornoSit)

                        retorno = True
                    Else
                        ' Both files are removed before the status and message are raised, so the
                        ' folders stay clear for the next call.
                        File.Delete(arquivoRetorno)
                        File.Delete(arquivoValidado)
                        erroRetorno = cStat & vbNewLine & xMotivo
                        Throw New Exception(erroRetorno)
                    End If

                    ' File.Delete does not throw for a missing file, so these run harmlessly after
                    ' the validated file has already been moved.
                    File.Delete(arquivoRetorno)
                    File.Delete(arquivoValidado)

                End If

                If System.IO.File.Exists(arquivoRet) Then

                    'adiciona erro orientado pela sefaz
                    Dim statusSit As String = ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivoRet)
                    Dim xMotivoSit As String = ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arquivoRet)
                    File.Delete(arquivoRet)

                    erroRetorno = statusSit & vbNewLine & xMotivoSit

                    Throw New Exception(erroRetorno)
                End If


            End If


        Catch ex As Exception

            ' Every exception from either path, including those raised on purpose above, ends in
            ' this dialog.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message, Solar.Core.MetroMessageBoxButtons.OK, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()


        End Try

        ' Still False unless the final status file of the file exchange was read; the library path
        ' returns earlier on success.
        Return retorno

    End Function

End Class
