' Resolves the outcome of a submitted NF-e batch by asking the authorizer for the result of a
' receipt and, when that gives no usable protocol, querying the note's status by its 44-character
' key. When the answer is status 100, the note and its protocol are saved together as a procNfe
' XML under the company's sent-XML folder, the file at the given path is deleted and True is
' returned. Results go back through the public fields cStat, xMotivo, nProt, CaminProt and
' erroRetorno, which callers read after the call. The shared company table and the context fields
' must be set before calling, because they feed the service configuration and the fallback query.
Imports NFe.Classes
Imports NFe.Utils
Imports NFe.Servicos
Imports System
Imports System.IO
Imports System.Reflection
Imports System.Security.Cryptography.X509Certificates
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports System.Xml
Imports Key.BLL
Imports Key.Entidades
Imports DFe.Utils

Public Class ConsultaReciboNFe

    Dim frmModalGlobal As New Windows.Forms.Form

    Private Const ArquivoVersoesServicosUninfe As String = "VersoesPadrao.xml"
    Private ArquivoVersaoP As String = ""
    Public RetornoConsulta As New NFe.Classes.Servicos.Consulta.retConsSitNFe
    Public cStat As String
    Public xMotivo As String
    Public nProt As String
    Public CaminProt As String
    Public erroRetorno As String
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    ''' <summary>
    ''' Shared by every instance and copied into GerarXMLConsulta; its first row supplies
    ''' PastaXmlEnviado, so it needs at least one row before an authorized note can be saved.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    ''' <param name="schave">chave com 44 caracteres</param>
    ''' <param name="versaoEmissaoNFe">versao da nfe</param>
    Public Function i(nRecibo As String, _nfe As NFe.Classes.NFe, schave As String, caminho As String, Optional versaoEmissaoNFe As String = "4.00") As Boolean
        Dim oRetornoWSNFe As NFe.Servicos.Retorno.RetornoNFeRetAutorizacao
        Dim RenomearNFe As Boolean = False
        Dim vconfig As New ConfiguracaoApp

        ' Schemas are looked up in a SchemasNFe folder beside the running assembly, the model is
        ' fixed to NFe and the layout version comes from the caller.
        vconfig = ConfiguraZeusNF.ConfigurarZeusNF("ConsultaRecibo", Path.GetDirectoryName([Assembly].GetExecutingAssembly().Location.Trim().ToUpper()) & "\SchemasNFe", "", False, ConsultaReciboNFe.dt_uninfeEmpresaSelecionada, DadosEmpresaLogada, 10000, DFe.Classes.Flags.ModeloDocumento.NFe, versaoEmissaoNFe)

        Dim confg = vconfig.CfgServico

        Dim oNfeConsultaProtocolo As New NFe.Servicos.ServicosNFe(confg)
        Try
            ' If this call throws, oRetornoWSNFe stays Nothing and only the message is kept; the
            ' protocol read below then fails and control moves to the key query.
            oRetornoWSNFe = oNfeConsultaProtocolo.NFeRetAutorizacao(nRecibo) ' OK
        Catch ex As Exception
            erroRetorno = ex.Message
        End Try


        If oRetornoWSNFe IsNot Nothing Then
            cStat = oRetornoWSNFe.Retorno.cStat
            xMotivo = oRetornoWSNFe.Retorno.xMotivo
            erroRetorno = cStat & "-" & xMotivo

            ' Se a Consulta de recibo retornar que o lote não pertence a esta autorizadora,  neste caso a sefaz MG redirecionou o processo para a Sefaz SVC
            If cStat = "106" Then
                Dim gerarConsulta As New GerarXMLConsulta
                GerarXMLConsulta.dt_uninfeEmpresaSelecionada = ConsultaReciboNFe.dt_uninfeEmpresaSelecionada
                gerarConsulta.dtConfigGeral = dtConfigGeral
                gerarConsulta._pathApp = _pathApp
                gerarConsulta.executavelUninfe = executavelUninfe
                gerarConsulta.permissaoUsuario = permissaoUsuario
                gerarConsulta.usuario = usuario
                gerarConsulta.DadosEmpresaLogada = DadosEmpresaLogada
                gerarConsulta.LinhaConexao = LinhaConexao
                Dim gerado = gerarConsulta.GerarXML(schave, GerarXMLConsulta.UsarQuem.Zeus, "55", versaoEmissaoNFe)
                ' A failed query by key ends the call with the generator's status in the message;
                ' on success the flow goes on to read the receipt's protocol.
                If gerado = False Then
                    RenomearNFe = False
                    erroRetorno = gerarConsulta.cStat & "-" & gerarConsulta.xMotivo & vbCrLf & ", e o lote não foi encontrado."
                    Throw New Exception(erroRetorno)
                End If
            End If
        End If
        Try
            Try
                Dim nchave, CHave
                ' Any failure in this block, such as no response or an empty protNFe list, sends
                ' control to the key query with the caller's key.
                Try
                    cStat = oRetornoWSNFe.Retorno.protNFe(0).infProt.cStat
                    erroRetorno = oRetornoWSNFe.Retorno.protNFe(0).infProt.cStat & vbCrLf & oRetornoWSNFe.Retorno.protNFe(0).infProt.xMotivo
                    xMotivo = oRetornoWSNFe.Retorno.protNFe(0).infProt.xMotivo
                    nchave = PegaNUmerodeumaString(xMotivo)
                    CHave = oRetornoWSNFe.Retorno.protNFe(0).infProt.chNFe
                    nchave = nchave.Replace(CHave, "").Replace("[", "").Replace(" ", "")
                Catch ex As Exception
                    CHave = schave
                    GoTo ConsultaProtocolo
                End Try
                ' sucesso na consulta, a nota foi autorizada

                nProt = ""

                If cStat = "100" Then
                    nProt = oRetornoWSNFe.Retorno.protNFe(0).infProt.nProt.ToString().Trim()
                    erroRetorno = cStat & "-" & xMotivo
                    Try
                        Dim piPath As String = FormatDateTime(DateTime.Now(), DateFormat.ShortDate)
                        ' Folder name is the current month padded to two digits followed by the
                        ' four-digit year, so month 3 gives "03" and then the year.
                        piPath = ZeroFill(Month(CType(piPath, Date)).ToString(), 2) & ZeroFill(Year(CType(piPath, Date)).ToString(), 4)

                        Dim nomenfe As String = String.Empty
                        Dim oProc As New NFe.Classes.nfeProc() With {
                            .NFe = _nfe,
                            .protNFe = oRetornoWSNFe.Retorno.protNFe(0),
                            .versao = oRetornoWSNFe.Retorno.versao
                        }
                        If oProc.protNFe IsNot Nothing Then
                            ' The nfeProc pairs the note with its protocol and is written to
                            ' PastaXmlEnviado\Autorizados\<month><year>\<key>-procNfe.xml.
                            nomenfe = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & piPath & "\" & oProc.protNFe.infProt.chNFe & "-procNfe.xml"
                            FuncoesXml.ClasseParaArquivoXml(Of NFe.Classes.nfeProc)(oProc, nomenfe)
                        End If


                        If cStat = 100 Then
                            ' The source file is removed only after the procNfe was written, so a
                            ' failed write leaves it in place.
                            File.Delete(caminho)
                            nProt = oProc.protNFe.infProt.nProt
                            cStat = "100"
                            xMotivo = "Autorizado o uso da NF-e"
                            CaminProt = nomenfe
                            RenomearNFe = True
                            Return True
                        End If

                    Catch ex As Exception
                        erroRetorno = ex.Message
                        Throw New Exception(erroRetorno)
                    End Try
                End If

' Reached when the receipt gave no protocol or its protocol status was not 100.
ConsultaProtocolo:
                Using oNfeConsultaProtocolo2 As New NFe.Servicos.ServicosNFe(confg)
                    Dim oRetorno As NFe.Servicos.Retorno.RetornoNfeConsultaProtocolo

                    ' Status 613 is answered by retrying with the value PegaNUmerodeumaString
                    ' extracts from xMotivo as the key; the loop has no retry limit and ends on
                    ' any other status.
                    Do
                        oRetorno = oNfeConsultaProtocolo2.NfeConsultaProtocolo(schave) ' OK
                        cStat = oRetorno.Retorno.cStat.ToString().Trim()
                        xMotivo = oRetorno.Retorno.xMotivo.ToString().Trim()
                        If cStat <> "613" Then Exit Do
                        schave = PegaNUmerodeumaString(xMotivo)
                    Loop

                    erroRetorno = cStat & "-" & xMotivo
                    ' A response without protNFe throws here, and the caller receives erroRetorno
                    ' holding the key query's status.
                    nProt = oRetorno.Retorno.protNFe.infProt.nProt.ToString().Trim()
                    Try
                        Dim piPath As String = FormatDateTime(DateTime.Now(), DateFormat.ShortDate)
                        piPath = ZeroFill(Month(CType(piPath, Date)).ToString(), 2) & ZeroFill(Year(CType(piPath, Date)).ToString(), 4)

                        Dim nomenfe As String = String.Empty
                        Dim data = ""
                        Dim oProc As New NFe.Classes.nfeProc() With {
                            .NFe = _nfe,
                            .protNFe = oRetorno.Retorno.protNFe,
                            .versao = oRetorno.Retorno.versao
                        }
                        ' Unlike the receipt path, the folder comes from the protocol's receipt
                        ' timestamp: with a dd/MM/yyyy short date, index 3 and 4 give the month
                        ' and the last four characters the year, so day 15 of month 3 yields "03"
                        ' plus the year.
                        data = FormatDateTime(CType(oProc.protNFe.infProt.dhRecbto.ToString().Trim(), Date), DateFormat.ShortDate)
                        data = data.Substring(3, 2) & Right(data, 4)
                        piPath = data
                        If oProc.protNFe IsNot Nothing Then
                            nomenfe = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & piPath & "\" & oProc.protNFe.infProt.chNFe & "-procNfe.xml"
                            FuncoesXml.ClasseParaArquivoXml(Of NFe.Classes.nfeProc)(oProc, nomenfe)
                        End If


                        If cStat = 100 Then
                            File.Delete(caminho)
                            nProt = oProc.protNFe.infProt.nProt
                            cStat = "100"
                            xMotivo = "Autorizado o uso da NF-e"
                            CaminProt = nomenfe
                            RenomearNFe = True
                            Return True
                        End If

                    Catch ex As Exception
                        ' Errors here, including a failed write, surface with the key query's
                        ' status text rather than the original message.
                        Throw New Exception(erroRetorno)
                    End Try
                End Using
            Catch ex As Exception
                Throw New Exception(erroRetorno)
            End Try
        Catch ex As Exception
            Throw New Exception(erroRetorno)
        End Try
        ' Reached when the key query answered with a status other than 100, leaving that status in
        ' cStat and xMotivo.
        Return RenomearNFe
    End Function
End Class
