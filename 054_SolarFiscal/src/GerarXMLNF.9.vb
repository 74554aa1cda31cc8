' Builds the recipient (dest) block of an NF-e or NFC-e from state held by the partial class:
' dtPessoa, dtLocalCliente, _aPicCPF, DadosEmpresaLogada, dt_uninfeEmpresaSelecionada, _modelo,
' _versao and cbotTributo. GetDestinatario follows one of three paths: a foreign recipient, a
' typed CPF/CNPJ treated as a final consumer at the issuer's address, or a registered customer
' whose document, IE, address, indIEDest and email are filled in. The email step calls
' RelacionaEmailsPessoa, which refills the shared dtEmails table, and RelacionaTelefonesPessoa
' fills dtFonesx the same way. ObterCEPpelaCIDADE queries the public ViaCEP service by UF and city
' for a CEP and IBGE code.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Permissions
Imports System.Web
Imports System.Web.Script.Serialization
Imports System.Xml.Schema
Imports System.Xml.Serialization
Imports DFe.Classes
Imports DFe.Utils
Imports NFe.Classes
Imports NFe.Classes.Informacoes
Imports NFe.Classes.Informacoes.Destinatario
Imports NFe.Classes.Informacoes.Identificacao.Tipos
Imports NFe.Classes.Informacoes.Detalhe
Imports NFe.Classes.Informacoes.Detalhe.Tipos
Imports NFe.Classes.Informacoes.Pagamento
Imports NFe.Utils.NFe
Imports NFe.Utils.Excecoes
Imports NFe.Utils
Imports NFe.Servicos
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Key.Entidades
Imports CTeTiposBasicos = CTe.Classes.Informacoes.Tipos
Imports CTe.Classes.Informacoes.Complementar.Tipos
Imports CTe.Classes.Informacoes.ComplDocAnterior.Tipos
Imports System.Net
Imports Key.BLL
Imports Vendas.BLL.CondicaoPagamentoBusiness
Imports cCadastro = Cadastro.BLL
Imports Cadastro.BLL

Partial Public Class GerarXMLNF

    ''' <summary>
    ''' Every read of dtPessoa and dt_uninfeEmpresaSelecionada uses Rows(0), so each table must hold
    ''' at least one row. Any failure, including the missing-address error below, is rethrown with
    ''' the recipient prefix and the original message.
    ''' </summary>
    Protected Overridable Function GetDestinatario(Optional VersaoProcesso As String = "4.00") As dest
        ' _versao is converted with CInt and then cast to the service version enum, so a
        ' non-numeric value raises an exception that the Catch block rewraps.
        Dim destinatario As New dest(CType(CInt(_versao), DFe.Classes.Flags.VersaoServico))

        Try
            With destinatario
                If dtPessoa IsNot Nothing Then
                    ' A country code that is non-blank, numeric, above zero and not "1058" takes
                    ' the foreign path. For example, "249" goes foreign, while "1058", "" and "0"
                    ' fall through to the domestic checks.
                    If dtPessoa.Rows(0)("CPais").ToString().Trim() <> "1058" AndAlso dtPessoa.Rows(0)("CPais").ToString().Trim() <> "" AndAlso Val(dtPessoa.Rows(0)("CPais").ToString().Trim()) > 0 Then
                        ' When AmbienteCodigo is "2" the name becomes the fixed homologation text,
                        ' and any other value uses the registered NCLifor name.
                        If dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString() = "2" Then
                            .xNome = "NF-E EMITIDA EM AMBIENTE DE HOMOLOGACAO - SEM VALOR FISCAL"
                        Else
                            .xNome = PreparaStringNFe(dtPessoa.Rows(0)("NCLifor").ToString(), True, False)
                        End If
                        ' The foreign path sets no CPF or CNPJ and returns at once, so the IE,
                        ' indIEDest override and email logic never run for it.
                        .idEstrangeiro = ""
                        .indIEDest = indIEDest.NaoContribuinte
                        destinatario.enderDest = GetEnderecoDestinatario()
                        Return destinatario
                    End If
                End If

                Dim documento As String = ""
                Dim tamanho As Integer

                ' A typed document takes priority over the registered customer. Length 11 becomes
                ' CPF and any other length becomes CNPJ, with no digit validation on this path.
                If _aPicCPF.Trim() <> "" Then
                    documento = _aPicCPF.Trim()
                    If _aPicCPF.Trim().Length = 11 Then
                        .CPF = documento
                        destinatario.indIEDest = indIEDest.NaoContribuinte
                    Else
                        .CNPJ = documento
                        .indIEDest = indIEDest.NaoContribuinte
                    End If
                    .xNome = "CONSUMIDOR FINAL"

                    ' The address comes from the logged company, with text fields cut to 60
                    ' characters and the number fixed as "SN". CLng on CCid throws if the city
                    ' code is not numeric.
                    Dim endereco As New enderDest
                    With endereco
                        .xLgr = Left(PreparaStringNFe(DadosEmpresaLogada.End, True), 60)
                        .nro = "SN"
                        .xBairro = Left(PreparaStringNFe(DadosEmpresaLogada.Bair, True), 60)
                        .cMun = CLng(DadosEmpresaLogada.CCid)
                        .xMun = Left(PreparaStringNFe(DadosEmpresaLogada.Cid, True), 60)
                        .UF = DadosEmpresaLogada.UF
                        .CEP = PegaNUmerodeumaString(DadosEmpresaLogada.Cep)
                    End With
                    destinatario.enderDest = endereco
                    Return destinatario
                End If

                ' When _temLocal is set, MatrCRI from the local-client row replaces the CPF
                ' column, and a blank MatrCRI falls back to the CPF column.
                If dtPessoa IsNot Nothing Then
                    If Not _temLocal Then
                        documento = PreparaStringNFe(dtPessoa.Rows(0)("CPF").ToString(), True, True)
                    Else
                        documento = PreparaStringNFe(dtLocalCliente.Rows(0)("MatrCRI").ToString(), True, True)
                    End If
                    If documento.Trim() = "" Then documento = PreparaStringNFe(dtPessoa.Rows(0)("CPF").ToString(), True, True)

                    tamanho = documento.ToString().Length

                    ' An 11-character document is checked as a CPF and cleared if invalid. Any
                    ' other length rereads the CGC column (or MatrCRI again) and checks it as a
                    ' CNPJ.
                    If tamanho = 11 Then
                        If Not validaCPF(documento.ToString()) Then
                            documento = ""
                        Else
                            .CPF = documento
                        End If
                    Else
                        If Not _temLocal Then
                            documento = PreparaStringNFe(dtPessoa.Rows(0)("CGC").ToString(), True, True)
                        Else
                            documento = PreparaStringNFe(dtLocalCliente.Rows(0)("MatrCRI").ToString(), True, True)
                        End If
                        If documento.Trim() = "" Then documento = PreparaStringNFe(dtPessoa.Rows(0)("CGC").ToString(), True, True)

                        If Not ValidaCNPJ(documento.ToString()) Then
                            documento = ""
                        Else
                            .CNPJ = documento
                        End If
                    End If
                End If

                ' Nothing is returned when no valid document remains, including when dtPessoa is
                ' Nothing and no CPF was typed, so callers must handle a missing recipient.
                If documento = "" Then Return Nothing

                If dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString() = "2" Then
                    .xNome = "NF-E EMITIDA EM AMBIENTE DE HOMOLOGACAO - SEM VALOR FISCAL"
                Else
                    .xNome = PreparaStringNFe(dtPessoa.Rows(0)("NCLifor").ToString(), True, False)
                End If

                If dtPessoa IsNot Nothing Then
                    ' The IE is skipped for names containing "CONSUMIDOR". The check is
                    ' case-sensitive, so "Consumidor" still gets an IE.
                    If Not dtPessoa.Rows(0)("NClifor").ToString().Trim().Contains("CONSUMIDOR") Then
                        If Not _temLocal Then
                            .IE = PreparaStringNFe(dtPessoa.Rows(0)("IE").ToString(), True, True)
                        Else
                            .IE = PreparaStringNFe(dtLocalCliente.Rows(0)("CLI_LOCAL.IE").ToString(), True, True)
                        End If
                    End If

                    ' For models other than NFe, a blank End is overwritten in the shared dtPessoa
                    ' row with the company address. The change persists for later reads of that
                    ' row.
                    If Not (_modelo = ModeloDocumento.NFe) Then
                        If dtPessoa.Rows(0)("End").ToString().Trim() = "" Then dtPessoa.Rows(0)("End") = DadosEmpresaLogada.End.Trim()
                    End If

                    If dtPessoa.Rows(0)("End").ToString().Trim() <> "" Then
                        destinatario.enderDest = GetEnderecoDestinatario()
                    Else
                        ' Only NFe reaches the exception, because NFCe rows with a blank End were
                        ' already given the company address above.
                        If Not (_modelo = ModeloDocumento.NFCe) Then
                            Throw New Exception("O Endereço é um campo OBRIGATÓRIO quando o documento é uma NFe." & vbCrLf & "Não conseguimos verificar todas inconsistências de seus cadastros antes de tentar gerar um arquivo de NFe." & vbCrLf & "Então para evitar problemas indesejados, verifique seus cadastros antes de tentar efetuar uma operação desta.")
                        End If
                    End If
                End If

                ' The method returns here unless _versao is "3.10" or VersaoProcesso is "4.00".
                ' For example, _versao "2.00" with VersaoProcesso "3.10" returns without indIEDest
                ' or email.
                If _versao <> "3.10" AndAlso VersaoProcesso.Trim() <> "4.00" Then Return destinatario

                If _modelo = ModeloDocumento.NFCe Then
                    ' For NFCe, indIEDest changes only when _picIE is blank. Otherwise it keeps
                    ' whatever was set earlier.
                    If _picIE.Trim() = "" Then destinatario.indIEDest = indIEDest.NaoContribuinte
                Else
                    If cbotTributo Is Nothing Then cbotTributo = ""

                    ' A blank or "0" tTributo is written back to the row as "1" when an IE was
                    ' set, or as "9" when none was.
                    If dtPessoa.Rows(0)("tTributo").ToString() = "" OrElse dtPessoa.Rows(0)("tTributo").ToString() = "0" Then
                        If If(.IE, "").Trim() <> "" Then
                            dtPessoa.Rows(0)("tTributo") = "1"
                        Else
                            dtPessoa.Rows(0)("tTributo") = "9"
                        End If
                    End If

                    ' A non-blank cbotTributo overrides the registry value. Only the first
                    ' character counts, so "1 - Contribuinte" gives Val 1 and ContribuinteICMS.
                    ' Any digit other than 0, 1, 2 or 9 leaves indIEDest unchanged.
                    If cbotTributo.Trim() = "" Then
                        Select Case Val(Left(dtPessoa.Rows(0)("tTributo").ToString().Trim(), 1))
                            Case 0
                                destinatario.indIEDest = indIEDest.NaoContribuinte
                            Case 1
                                destinatario.indIEDest = indIEDest.ContribuinteICMS
                            Case 2
                                destinatario.indIEDest = indIEDest.Isento
                            Case 9
                                destinatario.indIEDest = indIEDest.NaoContribuinte
                        End Select
                    Else
                        Select Case Val(Left(cbotTributo.ToString().Trim(), 1))
                            Case 0
                                destinatario.indIEDest = indIEDest.NaoContribuinte
                            Case 1
                                destinatario.indIEDest = indIEDest.ContribuinteICMS
                            Case 2
                                destinatario.indIEDest = indIEDest.Isento
                            Case 9
                                destinatario.indIEDest = indIEDest.NaoContribuinte
                        End Select
                    End If
                End If

                If dtPessoa IsNot Nothing Then
                    ' The registered Email is used when ValidaEmail accepts it. Otherwise the
                    ' first row of dtEmails is used, and that table is not refreshed when CClifor
                    ' is not above zero.
                    RelacionaEmailsPessoa()
                    If ValidaEmail(dtPessoa.Rows(0)("Email").ToString()) Then destinatario.email = dtPessoa.Rows(0)("Email").ToString()
                    If destinatario.email Is Nothing Then
                        If dtEmails.Rows.Count > 0 Then destinatario.email = dtEmails.Rows(0)("Email").ToString()
                    End If
                End If
            End With
        Catch ex As Exception
            Throw New Exception("Problemas com o DADOS do Destinatário VERIFIQUE SEU CADASTRO." & vbCrLf & ex.Message)
        End Try

        Return destinatario
    End Function

    Public Function ObterCEPpelaCIDADE(uf As String, cidade As String) As retornoviacep

        Dim objRetViaCEP As New retornoviacep

        Try
            ' This sets the protocol for the whole process, so every later ServicePointManager
            ' connection uses TLS 1.2 only.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            ' The UF and city are inserted into the path as given, with no encoding.
            Dim url As String = "https://viacep.com.br/ws/" & uf & "/" & cidade & "/json"

            Dim uri As System.Uri = New Uri(url)

            Dim request As HttpWebRequest = HttpWebRequest.Create(uri)
            request.Method = "get"

            Dim response As HttpWebResponse = request.GetResponse()
            Dim leitor As StreamReader = New StreamReader(response.GetResponseStream())
            Dim strCep As String = leitor.ReadToEnd()


            Dim js As New JavaScriptSerializer()

            ' The reply is read as a JSON array of objects. The loop overwrites the fields on each
            ' pass, so with three results the CEP and code come from the third.
            Dim ojAddress As Object = js.Deserialize(Of List(Of Object))(strCep)
            Dim ojBomFormato As String = js.Serialize(ojAddress)

            For Each oj As Object In ojAddress
                objRetViaCEP.cep = PegaNUmerodeumaString(oj("cep").ToString())
                objRetViaCEP.cMuni = PegaNUmerodeumaString(oj("ibge").ToString())
            Next

        Catch ex As Exception

        End Try

        ' Any failure, such as a network error, an HTTP error or bad JSON, is swallowed, and an
        ' object with unset fields is returned.
        Return objRetViaCEP
    End Function

    ''' <summary>
    ''' The query runs only when CClifor is above zero, with empty strings for the three remaining
    ''' filters. The Finally block drops the business object and forces a collection whether or not
    ''' the query succeeded.
    ''' </summary>
    Public Sub RelacionaEmailsPessoa()

        Try
            If Val(dtPessoa.Rows(0)("CClifor")) > 0 Then
                dtEmails = New DataTable
                _ObterRelacaoEmailsCliente = New ObterRelacaoEmailsClienteBo

                dtEmails = _ObterRelacaoEmailsCliente.ObterRelacaoEmailsCliente(Val(dtPessoa.Rows(0)("CClifor")), "", "", "")
            End If
        Catch ex As Exception
            ' The message names the customer from NClifor, and the original exception's message is
            ' not included.
            Throw New Exception("Encontramos problemas ao retornar os dados do(s) Email(s) do Cadastro : " & dtPessoa.Rows(0)("NClifor").ToString())
        Finally
            _ObterRelacaoEmailsCliente = Nothing
            GC.Collect()
        End Try

    End Sub
    ''' <summary>
    ''' This mirrors RelacionaEmailsPessoa but fills dtFonesx. It has the same CClifor guard, the
    ''' same cleanup and the same error wrapping.
    ''' </summary>
    Public Sub RelacionaTelefonesPessoa()

        Try
            If Val(dtPessoa.Rows(0)("CClifor")) > 0 Then
                dtFonesx = New DataTable
                _ObterRelacaoFonesCliente = New ObterRelacaoTelefonesClienteBo

                dtFonesx = _ObterRelacaoFonesCliente.ObterRelacaoTelefonesCliente(Val(dtPessoa.Rows(0)("CClifor")), "", "", "")
            End If
        Catch ex As Exception
            Throw New Exception("Encontramos problemas ao retornar os dados do(s) Telefone(s) do Cadastro : " & dtPessoa.Rows(0)("NClifor").ToString())
        Finally
            _ObterRelacaoFonesCliente = Nothing
            GC.Collect()
        End Try

    End Sub

End Class
