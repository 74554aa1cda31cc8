' Builds a request to void a range of CTe numbers in one series and obtains the answer's status,
' protocol and receipt date, exposing them through public fields. GerarXML reads the layout
' version from VersoesPadrao.xml in the folder of executavelUninfe, builds the inutCTe object and
' every file name from the first row of the shared dt_uninfeEmpresaSelecionada table, and clears
' earlier request and response files. With UsarQuem.Zeus it configures the CTe library's global
' ConfiguracaoServico.Instancia and calls InutilizacaoServico directly; any status other than 102
' falls through to the file exchange. The file exchange writes the request into PastaValidar
' through GravarArquivoParaEnvio, polls the response folders once a second, moves the validated
' copy into PastaXmlEnvio and deserializes the final -inu.xml answer with CarregarDeRetXL.
' Outcomes judged retryable jump back to the tentanovamente label with a longer settle delay, and
' other errors raise an exception carrying erroRetorno.
Imports System
Imports Microsoft.VisualBasic.FileIO
Imports System.Threading
Imports System.IO
Imports CTe.Classes.Servicos.Inutilizacao
Imports CTe.Classes.Servicos
Imports CTe.Servicos.Inutilizacao
Imports CTe.Servicos
Imports CTe.Servicos.Retorno
Imports CTe.Servicos.Retorno.CTeConsulta
Imports Loguin.Entidades
Imports Key.Entidades
Imports DFe.Classes
Imports DFe.Classes.Entidades
Imports DFe.Utils
Imports CTe.Utils.Extencoes

''' <summary>
''' Callers must set DadosEmpresaLogada, executavelUninfe and fill dt_uninfeEmpresaSelecionada
''' before calling GerarXML, because every path, the environment and the certificate choice are read
''' from them.
''' </summary>
Public Class GerarXMLInutilizacaoCte
    ''' <summary>
    ''' Holds the message box that GravarArquivoParaEnvio shows when writing fails; a new form
    ''' replaces it on each failure.
    ''' </summary>
    Dim frmModalGlobal As New Form
    ''' <summary>
    ''' Filled only on the file-exchange path, after the -inu.xml response is deserialized; the Zeus
    ''' path leaves it unchanged.
    ''' </summary>
    Public RetornoConsulta As CTe.Classes.Servicos.Inutilizacao.retInutCTe


    Private Const ArquivoVersoesServicosUninfe = "VersoesPadrao.xml"
    ''' <summary>
    ''' Recomputed on every attempt as the folder of executavelUninfe joined with VersoesPadrao.xml.
    ''' </summary>
    Private ArquivoVersaoP As String = ""

    ''' <summary>
    ''' Zeus calls the CTe library's web service directly; Uninfe writes the request as a file and
    ''' waits for response files in the configured folders.
    ''' </summary>
    Public Enum UsarQuem
        Uninfe
        Zeus
    End Enum

    ''' <summary>
    ''' Output fields. On the Zeus path xMotivo ends up holding the combined "cStat-xMotivo" text,
    ''' while on the file path it holds only the motive.
    ''' </summary>
    Public cStat As String
    Public xMotivo As String
    Public nProt As String
    Public dhRecbto As String
    Public XmlString As String
    Public xmlPath As String
    Public _numId As String
    ''' <summary>
    ''' Kept across calls on the same instance; when no response file appears, an empty value here
    ''' is what makes GerarXML retry.
    ''' </summary>
    Public erroRetorno As String
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Key_Usuario
    ''' <summary>
    ''' Shared by every instance; all reads use Rows(0), so it needs at least one row with the
    ''' columns AmbienteCodigo, PastaValidar, PastaXmlRetorno, PastaXmlEnviado, PastaXmlEnvio,
    ''' PastaXmlErro, CertificadoInstalado and CertificadoSerial.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

    ''' <summary>
    ''' Parses the content into an XmlDocument before saving, so the text must be well-formed XML.
    ''' Any error is shown in a modal box and swallowed, so GerarXML keeps going and simply polls
    ''' for responses that will not come.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(Arquivo As String, Conteudo As String, Optional isUTF8 As Boolean = True, Optional pasta As String = "")
        Try
            If String.IsNullOrEmpty(Arquivo) Then Throw New Exception("Nome do arquivo deve ser informado")

            Dim streamXml As IO.MemoryStream

            If isUTF8 Then
                streamXml = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                streamXml = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.StringXmlToStream(Conteudo)
            End If

            Dim xml As New Xml.XmlDocument()
            xml.Load(streamXml)
            ' The folder and name are joined with a backslash; the folder is expected without a
            ' trailing separator.
            xml.Save(pasta + "\" + Arquivo)
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message, Solar.Core.MetroMessageBox.MessageIcon.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Public Function ObterXmlString(versoes As Versoes) As String

        Return (FuncoesXml.ClasseParaXmlString(Of Versoes)(versoes))

    End Function

    ''' <summary>
    ''' Looks for the element named after the type, "Versoes", inside the string and deserializes
    ''' that node into the returned object.
    ''' </summary>
    Public Function CarregarDeXmlString(versoes As Versoes, xmlString As String) As Versoes

        Dim nodeVersoes = FuncoesXml.ObterNodeDeStringXml(GetType(Versoes).Name, xmlString)
        Dim versoesAtual As Versoes = FuncoesXml.XmlStringParaClasse(Of Versoes)(nodeVersoes)

        Return versoesAtual
    End Function

    Public Function CarregarDeArquivoXml(versoes As Versoes, arquivoXml As String) As Versoes

        Dim nodeVersoes = FuncoesXml.ObterNodeDeArquivoXml(GetType(Versoes).Name, arquivoXml)
        Dim versoesAtual As Versoes = FuncoesXml.XmlStringParaClasse(Of Versoes)(nodeVersoes)

        Return versoesAtual
    End Function

    ''' <summary>
    ''' Finds the retInutCTe element in the file and deserializes it; GerarXML uses it to read the
    ''' -inu.xml response.
    ''' </summary>
    Public Function CarregarDeRetXL(versoes As CTe.Classes.Servicos.Inutilizacao.retInutCTe, arquivoXml As String) As CTe.Classes.Servicos.Inutilizacao.retInutCTe

        Dim nodeVersoes = FuncoesXml.ObterNodeDeArquivoXml(GetType(CTe.Classes.Servicos.Inutilizacao.retInutCTe).Name, arquivoXml)
        Dim versoesAtual = FuncoesXml.XmlStringParaClasse(Of CTe.Classes.Servicos.Inutilizacao.retInutCTe)(nodeVersoes)

        Return versoesAtual
    End Function

    ''' <summary>
    ''' Returns True only when status 102 is reached on the file path; the Zeus path returns True
    ''' itself on 102. Reported errors become exceptions, and False comes back when the retries run
    ''' out with no response at all.
    ''' </summary>
    Public Function GerarXML(serie As Integer, inicial As Integer, final As Integer, justificativa As String, Optional usarquem As UsarQuem = UsarQuem.Uninfe) As Boolean
        ' Declared above the label, so it survives each GoTo and grows by 1000 per retry. Starting
        ' from 1000, a retry is allowed while the new value stays below 10000, giving at most nine
        ' attempts.
        Dim tempologar As Integer = 1000
tentanovamente:
        ' Declared after the label, so every attempt starts as not successful.
        Dim retorno_ret As Boolean = False

        Dim inform As New EmailUnidanfe.BLL.emailExt
        inform.DadosEmpresaLogada = DadosEmpresaLogada

        Dim xMotivoLocal As String = ""
        ArquivoVersaoP = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(executavelUninfe) & ArquivoVersoesServicosUninfe

        Dim versoesVazias = New Versoes()
        Dim versoesAtual As Versoes = CarregarDeArquivoXml(versoesVazias, ArquivoVersaoP)

        ' Layout 3.00 is chosen only when VersaoP7 is exactly "3.00"; any other value keeps 2.00.
        Dim versaoLayout = Tipos.versao.ve200
        If versoesAtual.VersaoP7 = "3.00" Then
            versaoLayout = Tipos.versao.ve300
        End If


        Dim pastaData As String = FormatDateTime(Date.Now, DateFormat.ShortDate)
        ' Parses the short date string back to take its month and year, giving month then
        ' four-digit year; a month of 7 yields "07" followed by the year. It names the Autorizados
        ' subfolder.
        pastaData = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Month(pastaData).ToString, 2) + Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Year(pastaData).ToString, 4)

        Dim dataAtual As Date = Date.Now

        Dim anoEnvio As String = Format(dataAtual, "yy")

        ' When the company record has no state code, it is derived from the UF abbreviation.
        Dim cUF = DadosEmpresaLogada.cUF
        If cUF.Trim = "" Then
            cUF = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.meuCUF(DadosEmpresaLogada.UF)
        End If

        ' Layout is "ID", state code, CNPJ, model 57, series padded to 3 digits, then start and
        ' end padded to 9 digits each; series 1 from 10 to 12 ends "57001000000010000000012".
        Dim NumID As New System.Text.StringBuilder("ID")
        NumID.Append(cUF)
        NumID.Append(DadosEmpresaLogada.CGC)
        NumID.Append("57")
        NumID.Append(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(serie.ToString(), 3))
        NumID.Append(inicial.ToString("D9"))
        NumID.Append(final.ToString("D9"))

        Dim inutilizacaoCTe As New CTe.Classes.Servicos.Inutilizacao.inutCTe
        inutilizacaoCTe.versao = versaoLayout

        inutilizacaoCTe.infInut = New CTe.Classes.Servicos.Inutilizacao.infInutEnv()
        inutilizacaoCTe.infInut.Id = NumID.ToString()
        ' The environment code is copied as text from the table's first row.
        inutilizacaoCTe.infInut.tpAmb = dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo").ToString
        inutilizacaoCTe.infInut.cUF = cUF
        inutilizacaoCTe.infInut.CNPJ = DadosEmpresaLogada.CGC
        inutilizacaoCTe.infInut.ano = anoEnvio
        inutilizacaoCTe.infInut.nCTIni = inicial
        inutilizacaoCTe.infInut.nCTFin = final
        inutilizacaoCTe.infInut.mod = Flags.ModeloDocumento.CTe
        inutilizacaoCTe.infInut.serie = serie
        inutilizacaoCTe.infInut.xJust = justificativa

        ' Used only by the Zeus branch, which sends through InutilizacaoServico.
        Dim configuracao As New CTe.Servicos.Inutilizacao.ConfigInutiliza(DadosEmpresaLogada.CGC, serie, inicial, final, anoEnvio, justificativa, Flags.ModeloDocumento.CTe)
        ' Unlike NumID, this carries the two-digit year and no "ID" prefix; CInt on cUF and on the
        ' model enum turns them into their numeric text. It is the base name of every request and
        ' response file.
        Dim NumeroInutilizar = String.Concat(CInt(inutilizacaoCTe.infInut.cUF), inutilizacaoCTe.infInut.ano, inutilizacaoCTe.infInut.CNPJ, CInt(inutilizacaoCTe.infInut.mod), inutilizacaoCTe.infInut.serie.ToString.PadLeft(3, "0"c), inutilizacaoCTe.infInut.nCTIni.ToString.PadLeft(9, "0"c), inutilizacaoCTe.infInut.nCTFin.ToString.PadLeft(9, "0"c))
        _numId = NumeroInutilizar
        Dim nomeArquivoDados As String = NumeroInutilizar + "-ped-inu.xml"
        Dim arquivoXML As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString + "\" + nomeArquivoDados
        ' Replacing ".xml" in "X-ped-inu.xml" gives "X-ped-inu-inu.err" in the return folder.
        Dim arquivoTXT As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString + "\" + nomeArquivoDados.ToString.Replace(".xml", "-inu.err")
        Dim arquivoTXT_2 As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString + "\Validado\" + nomeArquivoDados.ToString
        Dim arquivoTXT_3 As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString + "\Autorizados\" + pastaData + "\" + nomeArquivoDados.ToString
        ' arquivoERR and arquivoRET resolve to the same path, "X-ped-inu-ret.xml" in the return
        ' folder.
        Dim arquivoERR = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString + "\" + nomeArquivoDados.ToString.Replace("-ped-inu.xml", "-ped-inu-ret.xml")
        Dim arquivoRET As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString + "\" + nomeArquivoDados.ToString.Replace("-ped-inu.xml", "-ped-inu-ret.xml")
        Dim arquivoXML_p As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString + "\" + nomeArquivoDados.ToString.Replace("-ped-inu.xml", "-inu.xml")
        Dim arquivoXML_2_P As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnvio").ToString + "\" + nomeArquivoDados

        ' The Validado folder and the month's Autorizados folder are created up front so later
        ' checks and the saved response have a place to live.
        If Directory.Exists(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoTXT_2.ToString)) = False Then
            Directory.CreateDirectory(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoTXT_2.ToString))
        End If
        If Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString + "\Autorizados\" + pastaData) = False Then
            Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString + "\Autorizados\" + pastaData)
        End If

        '************************************************
        ' apagando todos os arquivos que estao na pasta XmlErro
        '************************************************
        For Each foundFile As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlErro").ToString, "*-ped-inu.xml")
            Try
                File.Delete(foundFile)
            Catch ex As Exception

            End Try
        Next
        For Each foundFile As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlErro").ToString, "*-inu.xml")
            Try
                File.Delete(foundFile)
            Catch ex As Exception

            End Try
        Next

        '************************************************
        ' exclui as respostas anteriores
        '************************************************
        For Each foundFile As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-ped-inu-ret.xml")
            Try
                File.Delete(foundFile)
            Catch ex As Exception

            End Try
        Next
        For Each foundFile As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlRetorno").ToString, "*-ped-inu.err")
            Try
                File.Delete(foundFile)
            Catch ex As Exception

            End Try
        Next

        ' Direct web-service path; it returns only on status 102, otherwise execution continues
        ' into the file exchange below.
        If usarquem = UsarQuem.Zeus Then
            Dim conf As New ConfiguracaoCertificado

            ' The text "false" selects an A1 certificate from the store; any other value selects
            ' A3.
            If dt_uninfeEmpresaSelecionada.Rows(0).Item("CertificadoInstalado").ToString = "false" Then
                conf.TipoCertificado = TipoCertificado.A1Repositorio
            Else
                conf.TipoCertificado = TipoCertificado.A3
            End If
            conf.Serial = dt_uninfeEmpresaSelecionada.Rows(0).Item("CertificadoSerial").ToString

            ' The serial doubles as cache key, so repeated calls reuse the loaded certificate
            ' data.
            conf.CacheId = dt_uninfeEmpresaSelecionada.Rows(0).Item("CertificadoSerial").ToString ' => identificador único
            conf.ManterDadosEmCache = True ' => irá manter os dados em cache

            ' These settings go on a process-wide instance and affect every later use of the CTe
            ' library in the process.
            CTe.Classes.ConfiguracaoServico.Instancia.ConfiguracaoCertificado = conf
            CTe.Classes.ConfiguracaoServico.Instancia.TimeOut = 10000

            ' Derived from the UF abbreviation, not from the cUF value used in the request body.
            CTe.Classes.ConfiguracaoServico.Instancia.cUF = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.meuCUF(DadosEmpresaLogada.UF)

            If dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo").ToString = "1" Then
                CTe.Classes.ConfiguracaoServico.Instancia.tpAmb = Flags.TipoAmbiente.Producao
            Else
                CTe.Classes.ConfiguracaoServico.Instancia.tpAmb = Flags.TipoAmbiente.Homologacao
            End If


            'Versão
            CTe.Classes.ConfiguracaoServico.Instancia.VersaoLayout = Tipos.versao.ve300

            'Endereço onde se encontram os arquivos com os Schemas do XML do CTe
            Dim dirSchemas As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim().ToUpper()) + "\SchemasCTe"

            'Endereço Para salvar o XML se informado para ser salvo
            CTe.Classes.ConfiguracaoServico.Instancia.DiretorioSchemas = dirSchemas
            CTe.Classes.ConfiguracaoServico.Instancia.IsSalvarXml = False
            CTe.Classes.ConfiguracaoServico.Instancia.DiretorioSalvarXml = ""

            Dim consultar = New InutilizacaoServico(configuracao)

            Dim retorno = consultar.Inutilizar(Nothing)

            Me.cStat = retorno.infInut.cStat
            Me.xMotivo = retorno.infInut.xMotivo.ToString.Trim
            ' Stored as "cStat-xMotivo", which is the message thrown if handling the answer fails
            ' below.
            erroRetorno = Me.cStat + "-" + Me.xMotivo
            xMotivo = erroRetorno

            Try
                ' The string status is converted for comparison with 102; a non-numeric status
                ' raises, and the catch rethrows it with erroRetorno as the message.
                If cStat = 102 Then


                    Dim retornoInut = New CTe.Classes.Servicos.Inutilizacao.retInutCTe()
                    retornoInut.infInut = retorno.infInut

                    Dim _destino = String.Empty

                    If retornoInut.infInut IsNot Nothing Then

                        ' For a range 10 to 12 the response is saved as "57_10-12-inu.xml" in the
                        ' month's Autorizados folder.
                        _destino = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & _
                        "\Autorizados\" & pastaData & "\" & _
                        57 _
                        & "_" & inicial & "-" & final & "-inu.xml"

                        'salvar o arquivo
                        FuncoesXml.ClasseParaArquivoXml(retornoInut, _destino)


                        nProt = retorno.infInut.nProt
                        dhRecbto = FormatDateTime(retorno.infInut.dhRecbto.Value, DateFormat.ShortDate)
                        ' Reads the saved file back to get the retInutCTe node as text.
                        XmlString = FuncoesXml.ObterNodeDeArquivoXml(GetType(CTe.Classes.Servicos.Inutilizacao.retInutCTe).Name, _destino)
                        xmlPath = _destino

                    End If

                    retorno_ret = True
                    Return True
                End If
            Catch ex As Exception
                Throw New Exception(erroRetorno)
            End Try


        End If

        ' File-exchange path, reached for Uninfe or when Zeus did not get 102.
        Dim xmlString_ = inutilizacaoCTe.ObterXmlString()

        GravarArquivoParaEnvio(nomeArquivoDados, xmlString_, pasta:=dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaValidar").ToString)

        Dim i As Integer
        ' Waits up to 40 seconds, one second at a time with DoEvents so the form stays responsive,
        ' leaving as soon as an error, validated, or response file appears.
        For i = 0 To 39
            Thread.Sleep(1000)
            System.Windows.Forms.Application.DoEvents()
            If i >= 40 Then
                Exit For
            End If
            If System.IO.File.Exists(arquivoTXT) Then
                Exit For
            End If
            If System.IO.File.Exists(arquivoTXT_2) Then
                Exit For
            End If
            If System.IO.File.Exists(arquivoRET) Then
                Exit For
            End If
            If System.IO.File.Exists(arquivoERR) Then
                Exit For
            End If

        Next
        ' Settle delay before reading results; it grows by one second with each retry.
        Thread.Sleep(tempologar)
        ' This "-ped-inu-ret.xml" answer is read for cStat and xMotivo, then it and any earlier
        ' copy in PastaXmlEnvio are removed; read errors are ignored and keep the old values.
        If System.IO.File.Exists(arquivoERR) Then
            Try
                cStat = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivoERR)
                xMotivo = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arquivoERR)
                File.Delete(arquivoERR)
                File.Delete(arquivoXML_2_P)
            Catch ex As Exception

            End Try

            ' Status "1" in that file leads to moving the validated copy from Validado into
            ' PastaXmlEnvio and waiting for the final answer.
            If cStat = "1" Then
                Try
                    File.Move(arquivoTXT_2, arquivoXML_2_P)
                Catch ex As Exception

                End Try

                Thread.Sleep(tempologar)
                ' Second wait of up to 40 seconds for the "-inu.xml" answer; an error file found
                ' instead is read, deleted and either retried or thrown.
                For i = 0 To 39
                    Thread.Sleep(1000)
                    System.Windows.Forms.Application.DoEvents()
                    If i >= 40 Then
                        Exit For
                    End If
                    If System.IO.File.Exists(arquivoXML_p) Then
                        Exit For
                    End If

                    If System.IO.File.Exists(arquivoTXT) Then
                        If System.IO.File.Exists(arquivoTXT) Then
                            Dim oSR = New StreamReader(arquivoTXT)
                            Dim sStr__1 = oSR.ReadToEnd()
                            oSR.Close()
                            oSR.Dispose()
                            oSR = Nothing
                            File.Delete(arquivoTXT)
                            erroRetorno = sStr__1
                            ' An error text mentioning a "\Temp\" path, or an empty one, is
                            ' retried with a longer delay until the limit is reached; any other
                            ' text is thrown.
                            If erroRetorno.Contains("\Temp\") OrElse erroRetorno.Trim = "" Then
                                tempologar = tempologar + 1000
                                If tempologar < 10000 Then
                                    GoTo tentanovamente
                                End If
                            End If
                            Throw New Exception(erroRetorno)
                        End If
                        Exit For
                    End If
                Next

                Thread.Sleep(1000)
                Dim retornoInut = New CTe.Classes.Servicos.Inutilizacao.retInutCTe()
                ' Deserializes the final answer; it becomes RetornoConsulta and the source of
                ' status and motive.
                Dim lista = CarregarDeRetXL(retornoInut, arquivoXML_p)
                Me.RetornoConsulta = lista


                Try
                    Me.cStat = RetornoConsulta.infInut.cStat
                    erroRetorno = RetornoConsulta.infInut.cStat & vbNewLine & RetornoConsulta.infInut.xMotivo
                    xMotivo = RetornoConsulta.infInut.xMotivo
                Catch
                    erroRetorno = RetornoConsulta.infInut.cStat & vbNewLine & RetornoConsulta.infInut.xMotivo
                    xMotivo = RetornoConsulta.infInut.xMotivo
                End Try

                ' 102 is the only status taken as success; it fills nProt, the short receipt date,
                ' XmlString and xmlPath.
                If cStat = "102" Then
                    retorno_ret = True

                    nProt = RetornoConsulta.infInut.nProt
                    dhRecbto = FormatDateTime(RetornoConsulta.infInut.dhRecbto.Value, DateFormat.ShortDate)

                    XmlString = FuncoesXml.ObterNodeDeArquivoXml(GetType(CTe.Classes.Servicos.Inutilizacao.retInutCTe).Name, arquivoXML_p)
                    xmlPath = arquivoXML_p
                End If
                ' The answer file is removed whether or not the status was 102.
                System.IO.File.Delete(arquivoXML_p)
            Else
                ' Any status other than "1" is an error: the answer and validated copy are removed
                ' and the combined "cStat" and motive text is retried or thrown.
                File.Delete(arquivoERR)
                File.Delete(arquivoTXT_2)
                erroRetorno = cStat + vbNewLine + xMotivo
                If erroRetorno.Contains("\Temp\") OrElse erroRetorno.Trim = "" Then
                    tempologar = tempologar + 1000
                    If tempologar < 10000 Then
                        GoTo tentanovamente
                    End If
                End If
                Throw New Exception(erroRetorno)
            End If

            ' Removing files that do not exist raises no error, so these deletions are harmless
            ' when a file is absent.
            File.Delete(arquivoTXT_3)
            File.Delete(arquivoERR)
            File.Delete(arquivoTXT_2)
        Else
            ' Reached when no answer file appeared: with erroRetorno still empty the method
            ' retries, so a program that never answers costs nine attempts and then returns False.
            If String.IsNullOrEmpty(erroRetorno) OrElse erroRetorno.Contains("\Temp\") OrElse erroRetorno.Trim = "" Then
                tempologar = tempologar + 1000
                If tempologar < 10000 Then
                    GoTo tentanovamente
                End If
            End If
        End If


        ' Same path as arquivoERR; if a response is present here, its status and motive are thrown
        ' unless they qualify for a retry.
        If System.IO.File.Exists(arquivoRET) Then
            Dim cStat_ = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("cStat", arquivoRET)
            Dim xMotivo_ = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", arquivoRET)
            File.Delete(arquivoRET)
            erroRetorno = cStat_ + vbNewLine + xMotivo_


            File.Delete(arquivoTXT_3)
            File.Delete(arquivoERR)
            File.Delete(arquivoTXT_2)

            If erroRetorno.Contains("\Temp\") OrElse erroRetorno.Trim = "" Then
                tempologar = tempologar + 1000
                If tempologar < 10000 Then
                    GoTo tentanovamente
                End If
            End If
            Throw New Exception(erroRetorno)
        End If

        ' False unless status 102 was reached on the file path.
        Return retorno_ret


    End Function
End Class
