' Issues, cancels and queries NFS-e documents by exchanging XML files through folders named in row
' 0 of the shared dt_uninfeEmpresaSelecionada table. Each public function builds a request with a
' Dominio.NFSe.MT.XML.Sollemex type, writes it to PastaValidar through GravarArquivoParaEnvio, and
' then polls once a second for a validation reply in PastaXmlRetorno, keeping the form alive with
' Application.DoEvents. When that reply carries cStat "1", the validated copy in
' PastaValidar\Validado is moved into PastaXmlEnvio, and a second wait picks up the final
' response. Successful issue and cancellation calls move that response into
' PastaXmlEnviado\Autorizados\<month><year>. Results reach callers through the Boolean return, the
' public fields cStat, xMotivo, erroRetorno and related ones (which each call clears at its
' start), and the private retornoWebService status that is set on early exits and caught errors.
Imports System.Drawing
Imports System.Windows.Forms
Imports Extencoes_Solar.Solar

Public Class NFSeSollemex

    ''' <summary>
    ''' Holds the message box form last shown by GravarArquivoParaEnvio; each failure replaces it
    ''' with a new MetroMessageBox before showing it modally.
    ''' </summary>
    Private frmModalGlobal As New Form
    Dim FileHandler As Infraestrutura.Ajudantes.FileHandler
    Private _ObterDadosDocumento As Vendas.BLL.ObterDadosDocumentoBo
    Private _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Private _LocalCliente As Cadastro.BLL.ObterLocalClienteBo
    Private _Pessoa As Key.Entidades.Pessoa
    Private _Cliente As Key.Entidades.Cliente
    Private _Funcionario As Key.Entidades.Funcionario
    Private _Fornecedor As Key.Entidades.Fornecedor
    ''' <summary>
    ''' Gerar overwrites dtVenda, dtProdutosdaVenda and dtClienteVenda with its optional table
    ''' parameters on every pass; the empty tables created here are only starting values.
    ''' </summary>
    Private dtVenda As New DataTable
    Private dtProdutosdaVenda As New DataTable
    Private dtClienteVenda As New DataTable
    ''' <summary>
    ''' Gerar loads this only when the sale's CLocal is above zero. Otherwise it keeps the table an
    ''' earlier Gerar call on this instance loaded, or this empty one, and that table is still
    ''' passed to the XML builder.
    ''' </summary>
    Private dtLocalCliente As New DataTable
    Private dsDadosDocumento As New DataSet
    ''' <summary>
    ''' Controls currently marked as invalid; ErroRemove restores a control's look and takes it out
    ''' of this list.
    ''' </summary>
    Private ErrosValidacao As New List(Of Control)
    Private GravarDadosValidados As Boolean
    ''' <summary>
    ''' The Boolean result shared by GerarCancelamento, GerarConsultaPorFaixa and Gerar. Each sets
    ''' it to False at the start, and only their success paths set it to True before it is returned.
    ''' </summary>
    Private _retorno As Boolean
    ''' <summary>
    ''' Receives a RetornoWebService with status and message whenever a call exits early or lands in
    ''' its outer Catch; successful completions do not replace it.
    ''' </summary>
    Private retornoWebService As New RetornoWebService
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    ''' <summary>
    ''' Shared across instances; Gerar passes it to CarregarXMLGerarNfseEnvio together with the
    ''' company data.
    ''' </summary>
    Public Shared kEYNFSe As KEY_NFSe
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    Public deolhonoimposto As String
    ''' <summary>
    ''' erroRetorno, cStat and xMotivo are the main outputs read after a call. On failure
    ''' erroRetorno holds the text of an error file or the accumulated Codigo/Mensagem/Correcao
    ''' lines. On success it holds a summary such as "100-Autorizado o uso da NFS-e.".
    ''' </summary>
    Public erroRetorno As String = ""
    Public cStat As String = ""
    Public xMotivo As String = ""
    ''' <summary>
    ''' After a successful Gerar, chNFe holds the CodigoVerificacao and Origem the Numero of the
    ''' first CompNfse in the stored response.
    ''' </summary>
    Public chNFe As String = ""
    Public Origem As String
    ''' <summary>
    ''' After Gerar succeeds, this is the full path of the authorised response in
    ''' PastaXmlEnviado\Autorizados\&lt;month&gt;&lt;year&gt;; every call clears it first.
    ''' </summary>
    Public CaminProt As String = ""
    Public nProt As String = ""
    Public nDataRecebimento As String
    ''' <summary>
    ''' Cleared at the start of each Gerar pass, handed to the XML builder and used in the lot file
    ''' name. It is then overwritten with NumeroLote from the synchronous response.
    ''' </summary>
    Public nNumeroLote As String
    Public Numero As String
    Public CodigoVerificacao As String = ""
    Public DataEmissaoNF As Date
    ''' <summary>
    ''' Passed straight to the XML builder by Gerar; nothing else in this class reads it.
    ''' </summary>
    Public UsarEnderecoCobranca As Boolean = False
    Public Shared dtEnderecoCliente As New DataTable
    ''' <summary>
    ''' Shared configuration for the selected company. Row 0 supplies PastaXmlEnvio,
    ''' PastaXmlRetorno, PastaValidar, PastaXmlEnviado and CertificadoSerial. All three public
    ''' functions read Rows(0) before entering their Try blocks, so an empty table raises an
    ''' exception straight to the caller.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    ''' <summary>
    ''' Converts the text to a stream (UTF-8 or the other conversion, per isUTF8), parses it into an
    ''' XmlDocument and saves it as pasta\Arquivo. The file is therefore re-saved from a parsed
    ''' document rather than written raw, and text that is not well-formed XML fails at Load. Every
    ''' exception, including a missing Arquivo, is caught and shown in a modal MetroMessageBox;
    ''' nothing is rethrown, so callers carry on.
    ''' </summary>
    Protected Sub GravarArquivoParaEnvio(ByVal Arquivo As String, ByVal Conteudo As String, Optional ByVal isUTF8 As Boolean = True, Optional ByVal pasta As String = "")
        Try
            If String.IsNullOrEmpty(Arquivo) Then
                Throw New Exception("Nome do arquivo deve ser informado")
            End If

            Dim ms As IO.MemoryStream
            If isUTF8 Then
                ms = Extencao.Funcoes.funcoes.StringXmlToStreamUTF8(Conteudo)
            Else
                ms = Extencao.Funcoes.funcoes.StringXmlToStream(Conteudo)
            End If

            Dim _doc As New Xml.XmlDocument
            _doc.Load(ms)
            _doc.Save(pasta & "\" & Arquivo)
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message, Solar.Core.MetroMessageBox.Botoes.OK, Solar.Core.MetroMessageBox.TipoCorMensagem.Erro, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Requests cancellation of the NFS-e numbered documento and returns True only when the final
    ''' response holds a Confirmacao row. ExcluirRetorno decides whether reply files are deleted
    ''' after reading. tempoLeituraRetorno adds that many seconds of wait before the final response
    ''' is parsed. Exceptions inside the Try end as False with erroRetorno and retornoWebService
    ''' filled. If no reply or error file appears during the first wait, it returns False with the
    ''' fields left empty.
    ''' </summary>
    Public Function GerarCancelamento(documento As String, Optional ByVal ExcluirRetorno As Boolean = True, Optional ByVal tempoLeituraRetorno As Integer = 0) As Boolean
        Dim RetornoErr As String

        _retorno = False
        erroRetorno = String.Empty
        cStat = String.Empty
        xMotivo = String.Empty
        chNFe = String.Empty
        Origem = String.Empty
        CaminProt = String.Empty
        Dim RetornoWSCancelar As String
        Dim retornoWS As New RetornoWebService

        ' Builds the month folder name as ZeroFill(month, 2) followed by ZeroFill(year, 4), so
        ' July yields "07" followed by the four-digit year. PastaXmlEnviado\Autorizados\<that
        ' name> is then created if missing.
        Dim dataAtual As String = FormatDateTime(Date.Now, DateFormat.ShortDate)
        dataAtual = Extencao.ExtencaoSolar.ZeroFill(Month(CDate(dataAtual)).ToString, 2) & Extencao.ExtencaoSolar.ZeroFill(Year(CDate(dataAtual)).ToString, 4)
        If Not IO.Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & dataAtual) Then
            IO.Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & dataAtual)
        End If
        Try
            ' With no document or no company data, the call records ErroMontagem and leaves
            ' through Exit Try, so Finally runs while RetornoWSCancelar is still Nothing.
            If documento Is Nothing OrElse DadosEmpresaLogada Is Nothing Then
                retornoWS.StatusRetorno = Enums.StatusRetorno.ErroMontagem
                retornoWS.MensagemRetorno = "Problema na montagem do documento."
                retornoWebService = retornoWS
                Exit Try
            End If

            ' CancelarNfseEnvio builds the request from the logged company and the document
            ' number. The UTF-8 declaration is removed from the serialised text before it reaches
            ' GravarArquivoParaEnvio.
            Dim Oxmlenviarnfsecancelamento As New Dominio.NFSe.MT.XML.Sollemex.CancelarNfseEnvio
            Oxmlenviarnfsecancelamento.CarregarXMLGerarNfseCancelamentoEnvio(DadosEmpresaLogada, documento)

            Dim conteudoXML = Oxmlenviarnfsecancelamento.Serialise.Replace("<?xml version=""1.0"" encoding=""utf-8""?>", "")
            ' All paths derive from one name. For documento "123" the request is
            ' NFSE_123-ped-cannfse.XML, and PastaXmlRetorno receives the validation reply
            ' NFSE_123-ped-cannfse-ret.XML, the validation error NFSE_123-ped-cannfse-ret.err and
            ' the final response NFSE_123-cannfse.XML.
            Dim arquivo As String = "NFSE_" & documento & "-ped-cannfse.XML"

            Dim PhatCanc = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString() & "\" & arquivo
            Dim RetornoEsperadoCanc = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & arquivo.Replace("-ped-cannfse.XML", "-cannfse.XML")
            Dim PhatCancValidar = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString() & "\" & arquivo
            RetornoWSCancelar = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & arquivo.Replace("-ped-cannfse.XML", "-ped-cannfse-ret.XML")
            Dim PhatCancValidado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString() & "\Validado\" & arquivo
            Dim PhatCancErro = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & arquivo.Replace("-ped-cannfse.XML", "-ped-cannfse-ret.err")

            ' Files left from an earlier attempt with the same name are removed first, so the
            ' polling below reacts only to new files.
            If IO.File.Exists(PhatCanc) Then IO.File.Delete(PhatCanc)
            If IO.File.Exists(PhatCancValidar) Then IO.File.Delete(PhatCancValidar)
            If IO.File.Exists(RetornoEsperadoCanc) Then IO.File.Delete(RetornoEsperadoCanc)
            If IO.File.Exists(RetornoWSCancelar) Then IO.File.Delete(RetornoWSCancelar)
            If IO.File.Exists(PhatCancValidado) Then IO.File.Delete(PhatCancValidado)
            If IO.File.Exists(PhatCancErro) Then IO.File.Delete(PhatCancErro)
            If Not IO.Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & dataAtual) Then
                IO.Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & dataAtual)
            End If
            ' The request goes to PastaValidar, not PastaXmlEnvio; it reaches the send folder only
            ' after validation reports cStat "1".
            GravarArquivoParaEnvio(arquivo, conteudoXML, True, dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString())

            RetornoErr = ""
            ' First wait: up to 40 one-second sleeps, ending early when the validated copy, the
            ' .err file or the -ret.XML validation reply appears. Only the .err case sets
            ' RetornoErr, so the branch below reads an error file only when one was seen during
            ' this wait.
            For i = 0 To 39
                System.Threading.Thread.Sleep(1000)
                Application.DoEvents()
                If i >= 40 Then Exit For
                If IO.File.Exists(PhatCancValidado) Then Exit For
                If IO.File.Exists(PhatCancErro) Then
                    RetornoErr = PhatCancErro
                    Exit For
                End If
                If IO.File.Exists(RetornoWSCancelar) Then Exit For
            Next

            ' The .err text becomes erroRetorno and is thrown, so the outer Catch records
            ' ErroInesperado with that text. The file is deleted first only when ExcluirRetorno is
            ' True.
            If IO.File.Exists(RetornoErr) Then
                Dim sr As New IO.StreamReader(RetornoErr)
                Dim leitor As String = sr.ReadToEnd
                sr.Close()
                sr.Dispose()
                sr = Nothing
                If ExcluirRetorno Then
                    IO.File.Delete(RetornoErr)
                End If

                erroRetorno = leitor
                Throw New Exception(erroRetorno)
            Else
                ' cStat and xMotivo come from the validation reply. The request copy in
                ' PastaXmlEnvio is deleted before the validated file is moved there, because
                ' File.Move does not overwrite an existing destination.
                If IO.File.Exists(RetornoWSCancelar) Then
                    cStat = Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("cStat", RetornoWSCancelar)
                    xMotivo = Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", RetornoWSCancelar)

                    'Aqui tem que parar o sistema pra nao mover si mesmo
                    IO.File.Delete(PhatCanc)

                    ' "1" is the only validation value treated as accepted. The validated copy
                    ' moves into PastaXmlEnvio, and a second wait of up to 40 seconds looks for
                    ' the -cannfse.XML response.
                    If cStat = "1" Then

                        IO.File.Move(PhatCancValidado, PhatCanc)
                        For i = 0 To 39
                            System.Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            If i >= 40 Then Exit For
                            If IO.File.Exists(RetornoEsperadoCanc) Then Exit For
                        Next

                        ' Adds whole seconds of sleep (3 gives 3000 ms) before reading. If the
                        ' response never appeared, ReadXml throws and the outer Catch records the
                        ' error.
                        If tempoLeituraRetorno > 0 Then System.Threading.Thread.Sleep(1000 * tempoLeituraRetorno)

                        Dim DS2 As New DataSet
                        DS2.ReadXml(RetornoEsperadoCanc)
                        Dim dt2 As New DataTable
                        ' A MensagemRetorno table marks a rejection: each row appends an "ERRO :"
                        ' block with Codigo, Mensagem and Correcao to erroRetorno. With no such
                        ' table the response counts as error-free.
                        dt2 = DS2.Tables("MensagemRetorno")

                        If dt2 Is Nothing Then
                            erroRetorno = ""
                            DS2 = Nothing
                        Else

                            If dt2.Rows.Count > 0 Then
                                DS2 = Nothing
                                For Each row As DataRow In dt2.Rows
                                    erroRetorno += vbNewLine & "ERRO : " & CStr(row("Codigo").ToString) & vbNewLine & CStr(row("Mensagem").ToString) & vbNewLine & CStr(row("Correcao").ToString)
                                Next
                                If ExcluirRetorno Then
                                    IO.File.Delete(RetornoEsperadoCanc)
                                End If
                            End If
                        End If
                        dt2 = Nothing
                        DS2 = Nothing
                        GC.Collect()

                        Try
                            ' Any accumulated error becomes cStat "999", xMotivo "ERRO" and an
                            ' exception. Otherwise the file is read again, and each Confirmacao
                            ' row sets cStat "135" and copies its DataHora into nDataRecebimento.
                            If erroRetorno.Trim <> ("") Then
                                cStat = "999"
                                xMotivo = "ERRO"
                                Throw New Exception(erroRetorno)

                            Else
                                Dim DS As New DataSet
                                DS.ReadXml(RetornoEsperadoCanc)
                                Dim dt As New DataTable
                                dt = DS.Tables("Confirmacao")


                                If dt.Rows.Count > 0 Then
                                    DS = Nothing
                                    For Each row As DataRow In dt.Rows
                                        cStat = "135"
                                        xMotivo = "Cancelamento de NFS-e Homologado."
                                        nDataRecebimento = row("DataHora").ToString
                                        erroRetorno = cStat & "-" & xMotivo
                                    Next

                                End If
                                dt = Nothing
                                DS = Nothing
                            End If
                            GC.Collect()

                            ' Only a confirmed cancellation moves the response into the
                            ' Autorizados month folder under its -cannfse.XML name and sets the
                            ' return value to True.
                            If cStat = "135" Then
                                'cria pastas autorizados
                                Dim dataFolder As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & dataAtual
                                If Not IO.Directory.Exists(dataFolder) Then
                                    IO.Directory.CreateDirectory(dataFolder)
                                End If
                                If IO.File.Exists(RetornoEsperadoCanc) Then
                                    IO.File.Move(RetornoEsperadoCanc, dataFolder & "\" & arquivo.Replace("-ped-cannfse.XML", "-cannfse.XML"))
                                End If

                                _retorno = True
                            End If
                        Catch ex As Exception
                            ' Rethrows to the outer Catch, which turns any failure into an
                            ' ErroInesperado status.
                            Throw
                        End Try


                    Else
                        ' Any other validation cStat ends without an exception: erroRetorno
                        ' becomes "cStat-xMotivo" and the method returns False.
                        cStat = Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("cStat", RetornoWSCancelar)
                        xMotivo = Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", RetornoWSCancelar)

                        erroRetorno = cStat & "-" & xMotivo
                    End If
                End If
            End If
        Catch ex As Exception
            Dim msgEx As String = ex.Message

            retornoWS.StatusRetorno = Enums.StatusRetorno.ErroInesperado
            retornoWS.MensagemRetorno = "Erro inesperado ao gerar Cancelamento NFS-e " & vbNewLine & msgEx
            retornoWebService = retornoWS

        Finally
            ' Runs on every exit from the Try and deletes only the validation reply. The final
            ' response is handled in the branches above.
            If ExcluirRetorno AndAlso RetornoWSCancelar IsNot Nothing Then
                IO.File.Delete(RetornoWSCancelar)
            End If
            GC.Collect()

        End Try
        Return _retorno
    End Function
    ''' <summary>
    ''' Queries the status of NFS-e documento using the same validate-then-send file exchange as
    ''' GerarCancelamento, with -ped-sitnfse and -sitnfse names. It returns True when the response
    ''' lists at least one InfNfse row, whether the note is active or cancelled, and reports which
    ''' one in xMotivo and erroRetorno. Caught errors leave the method returning False with
    ''' erroRetorno and retornoWebService filled.
    ''' </summary>
    Public Function GerarConsultaPorFaixa(documento As String, Optional ByVal ExcluirRetorno As Boolean = True, Optional ByVal tempoLeituraRetorno As Integer = 0) As Boolean
        Dim RetornoErr As String

        _retorno = False
        erroRetorno = String.Empty
        cStat = String.Empty
        xMotivo = String.Empty
        chNFe = String.Empty
        Origem = String.Empty
        CaminProt = String.Empty
        nProt = String.Empty
        nNumeroLote = String.Empty
        Numero = String.Empty
        CodigoVerificacao = String.Empty
        Dim retornoWS As New RetornoWebService
        Dim RetornoWSConsultar As String
        Dim dataAtual As String = FormatDateTime(Date.Now, DateFormat.ShortDate)
        dataAtual = Extencao.ExtencaoSolar.ZeroFill(Month(CDate(dataAtual)).ToString, 2) & Extencao.ExtencaoSolar.ZeroFill(Year(CDate(dataAtual)).ToString, 4)
        If Not IO.Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & dataAtual) Then
            IO.Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & dataAtual)
        End If

        Try

            If documento Is Nothing OrElse DadosEmpresaLogada Is Nothing Then
                retornoWS.StatusRetorno = Enums.StatusRetorno.ErroMontagem
                retornoWS.MensagemRetorno = "Problema na montagem do documento."
                retornoWebService = retornoWS
                Exit Try
            End If

            Dim Oxmlenviarnfseconsulta As New Dominio.NFSe.MT.XML.Sollemex.ConsultarNfseFaixaEnvio
            ' Passing documento as both ends makes the queried range a single number.
            Oxmlenviarnfseconsulta.CarregarXMLConsultarNfseFaixaEnvio(DadosEmpresaLogada, documento, documento)

            Dim conteudoXML = Oxmlenviarnfseconsulta.Serialise.Replace("<?xml version=""1.0"" encoding=""utf-8""?>", "")
            ' For documento "123" the names are NFSE_123-ped-sitnfse.XML (request),
            ' NFSE_123-ped-sitnfse-ret.XML and NFSE_123-ped-sitnfse-ret.err (validation reply and
            ' error), and NFSE_123-sitnfse.XML (final response).
            Dim arquivo As String = "NFSE_" & documento & "-ped-sitnfse.XML"

            Dim PhatConsulta = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString() & "\" & arquivo
            Dim RetornoEsperadoConsulta = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & arquivo.Replace("-ped-sitnfse.XML", "-sitnfse.XML")
            Dim PhatConsultaValidar = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString() & "\" & arquivo
            RetornoWSConsultar = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & arquivo.Replace("-ped-sitnfse.XML", "-ped-sitnfse-ret.XML")
            Dim PhatConsultaValidado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString() & "\Validado\" & arquivo
            Dim PhatConsultaErro = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & arquivo.Replace("-ped-sitnfse.XML", "-ped-sitnfse-ret.err")

            If IO.File.Exists(PhatConsulta) Then IO.File.Delete(PhatConsulta)
            If IO.File.Exists(PhatConsultaValidar) Then IO.File.Delete(PhatConsultaValidar)
            If IO.File.Exists(RetornoEsperadoConsulta) Then IO.File.Delete(RetornoEsperadoConsulta)
            If IO.File.Exists(RetornoWSConsultar) Then IO.File.Delete(RetornoWSConsultar)
            If IO.File.Exists(PhatConsultaValidado) Then IO.File.Delete(PhatConsultaValidado)
            If IO.File.Exists(PhatConsultaErro) Then IO.File.Delete(PhatConsultaErro)
            If Not IO.Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & dataAtual) Then
                IO.Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & dataAtual)
            End If
            GravarArquivoParaEnvio(arquivo, conteudoXML, True, dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString())

            RetornoErr = ""
            ' The same first wait as the cancellation: up to 40 seconds, ending on the validated
            ' copy, the .err file or the validation reply.
            For i = 0 To 39
                System.Threading.Thread.Sleep(1000)
                Application.DoEvents()
                If i >= 40 Then Exit For
                If IO.File.Exists(PhatConsultaValidado) Then Exit For
                If IO.File.Exists(PhatConsultaErro) Then
                    RetornoErr = PhatConsultaErro
                    Exit For
                End If
                If IO.File.Exists(RetornoWSConsultar) Then Exit For
            Next

            If IO.File.Exists(RetornoErr) Then
                Dim sr As New IO.StreamReader(RetornoErr)
                Dim leitor As String = sr.ReadToEnd
                sr.Close()
                sr.Dispose()
                sr = Nothing
                If ExcluirRetorno Then
                    IO.File.Delete(RetornoErr)
                End If

                erroRetorno = leitor
                Throw New Exception(erroRetorno)
            Else
                ' As in the cancellation, the request in PastaXmlEnvio is deleted so the validated
                ' file can be moved to that path.
                If IO.File.Exists(RetornoWSConsultar) Then
                    cStat = Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("cStat", RetornoWSConsultar)
                    xMotivo = Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", RetornoWSConsultar)

                    'Aqui tem que parar o sistema pra nao mover si mesmo
                    IO.File.Delete(PhatConsulta)

                    If cStat = "1" Then

                        IO.File.Move(PhatConsultaValidado, PhatConsulta)
                        For i = 0 To 39
                            System.Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            If i >= 40 Then Exit For
                            If IO.File.Exists(RetornoEsperadoConsulta) Then Exit For
                        Next
                        If tempoLeituraRetorno > 0 Then System.Threading.Thread.Sleep(1000 * tempoLeituraRetorno)

                        Dim DS2 As New DataSet
                        DS2.ReadXml(RetornoEsperadoConsulta)
                        Dim dt2 As New DataTable
                        ' Rows in a ConsultarNfseFaixaResposta table become error lines, and the
                        ' response is then deleted whatever ExcluirRetorno says. With no such
                        ' table the response is treated as error-free.
                        dt2 = DS2.Tables("ConsultarNfseFaixaResposta")

                        If dt2 Is Nothing Then
                            erroRetorno = ""
                            DS2 = Nothing
                        Else

                            If dt2.Rows.Count > 0 Then
                                DS2 = Nothing
                                For Each row As DataRow In dt2.Rows
                                    erroRetorno += vbNewLine & "ERRO : " & CStr(row("Codigo").ToString) & vbNewLine & CStr(row("Mensagem").ToString) & vbNewLine & CStr(row("Correcao").ToString)
                                Next
                                IO.File.Delete(RetornoEsperadoConsulta)
                            End If
                        End If
                        dt2 = Nothing
                        DS2 = Nothing
                        GC.Collect()


                        Try
                            If erroRetorno.Trim <> ("") Then
                                cStat = "999"
                                xMotivo = "ERRO"
                                Throw New Exception(erroRetorno)
                            Else


                                Dim DS As New DataSet
                                DS.ReadXml(RetornoEsperadoConsulta)
                                Dim dt As New DataTable
                                ' Each InfNfse row overwrites xMotivo with its OutrasInformacoes,
                                ' so only the last row's text is tested for "NOTA CANCELADA". Both
                                ' outcomes return True: a cancelled note gets a 135 prefix, and
                                ' any other text is replaced by the 100 message. cStat keeps the
                                ' "1" from validation.
                                dt = DS.Tables("InfNfse")


                                If dt.Rows.Count > 0 Then
                                    DS = Nothing
                                    For Each row As DataRow In dt.Rows
                                        xMotivo = row("OutrasInformacoes").ToString
                                    Next

                                    If xMotivo.Contains("NOTA CANCELADA") Then
                                        xMotivo = "135-Cancelamento de NFS-e Homologado" & vbNewLine & xMotivo
                                        _retorno = True
                                    Else
                                        xMotivo = "100-Autorizado o uso da NFS-e."
                                        _retorno = True
                                    End If
                                    erroRetorno = xMotivo


                                End If
                                dt = Nothing
                                DS = Nothing
                            End If
                            GC.Collect()

                            ' The response is deleted only when ExcluirRetorno is True; unlike the
                            ' cancellation, nothing is moved to Autorizados.
                            If ExcluirRetorno Then
                                IO.File.Delete(RetornoEsperadoConsulta)
                            End If

                        Catch ex As Exception
                            Throw
                        End Try


                    Else
                        ' Any other validation cStat returns False with "cStat-xMotivo" in
                        ' erroRetorno and no exception.
                        cStat = Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("cStat", RetornoWSConsultar)
                        xMotivo = Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", RetornoWSConsultar)

                        erroRetorno = cStat & "-" & xMotivo
                    End If
                End If
            End If
        Catch ex As Exception
            Dim msgEx As String = ex.Message

            retornoWS.StatusRetorno = Enums.StatusRetorno.ErroInesperado
            retornoWS.MensagemRetorno = "Erro inesperado ao gerar Cancelamento NFS-e " & vbNewLine & msgEx
            retornoWebService = retornoWS

        Finally
            ' Deletes the validation reply when requested; the path is Nothing only if the call
            ' left before the path was built.
            If ExcluirRetorno AndAlso RetornoWSConsultar IsNot Nothing Then
                IO.File.Delete(RetornoWSConsultar)
            End If
            GC.Collect()

        End Try
        Return _retorno
    End Function
    ''' <summary>
    ''' Issues an NFS-e for one sale through a synchronous RPS lot. It builds and signs the XML,
    ''' writes it to PastaValidar, waits for validation, moves the validated file to PastaXmlEnvio
    ''' and waits for the -ret-loterps.XML response. _dtVenda needs a first row, and so does
    ''' _dtPessoa when CLocal is positive. With ApenasValidar it stops after a successful validation
    ''' and returns True. The body sits in a Do loop that runs once, unless a validation error
    ''' saying the file is in use restarts it.
    ''' </summary>
    Public Function Gerar(documento As String, ambiente As Enums.TipoAmbienteNFSe, iSSRetido As Boolean, Optional ByVal RPS As String = "", Optional ByVal ApenasValidar As Boolean = False, Optional ByVal _dtPessoa As DataTable = Nothing, Optional ByVal _dtProdutos As DataTable = Nothing, Optional ByVal _dtVenda As DataTable = Nothing, Optional ByVal ExcluirRetorno As Boolean = True, Optional ByVal tempoLeituraRetorno As Integer = 0) As Boolean
        Do
            _retorno = False
            CaminProt = String.Empty
            erroRetorno = String.Empty
            cStat = String.Empty
            xMotivo = String.Empty
            chNFe = String.Empty
            Origem = String.Empty
            CaminProt = String.Empty
            nProt = String.Empty
            nNumeroLote = String.Empty
            Numero = String.Empty
            CodigoVerificacao = String.Empty
            Dim retornoWS As New RetornoWebService

            Dim RetornoErr As String = String.Empty
            Dim RetornoNFSe As String = String.Empty
            Dim PathEnvio As String = String.Empty
            Dim PathProcessando As String = String.Empty
            Dim PathValidar As String = String.Empty
            Dim PathValidado As String = String.Empty
            Dim PathErr As String = String.Empty
            Dim NomeArquivo As String = String.Empty
            Dim RetornoWSEnviar As String = String.Empty
            ' ano is the four-digit year that prefixes the lot file name; dataAtual is
            ' ZeroFill(month, 2) followed by ZeroFill(year, 4), naming the Autorizados subfolder.
            Dim dataAtual As String = FormatDateTime(Date.Now, DateFormat.ShortDate)
            Dim ano As String = Extencao.ExtencaoSolar.ZeroFill(Year(CDate(dataAtual)).ToString, 4)
            dataAtual = Extencao.ExtencaoSolar.ZeroFill(Month(CDate(dataAtual)).ToString, 2) & Extencao.ExtencaoSolar.ZeroFill(Year(CDate(dataAtual)).ToString, 4)

            If Not IO.Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & dataAtual) Then
                IO.Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & dataAtual)
            End If

            Try
                ' The optional tables replace the instance fields on every pass, so a Continue Do
                ' retry reuses the same inputs.
                dtVenda = _dtVenda
                dtProdutosdaVenda = _dtProdutos
                dtClienteVenda = _dtPessoa


                ' The client location lookup runs only when Val(CLocal) is positive, keyed by the
                ' client's CClifor and the sale's CLocal.
                If Val(dtVenda.Rows(0).Item("CLocal")) > 0 Then
                    _LocalCliente = New Cadastro.BLL.ObterLocalClienteBo
                    dtLocalCliente = _LocalCliente.ObterLocaisCliente(CInt(dtClienteVenda.Rows(0).Item("CClifor").ToString), "", CInt(dtVenda.Rows(0)("CLocal")), "", "", "")
                End If

                ' A sale whose StatusNFe already contains "Autorizado" is not sent again.
                ' retornoWebService gets an Autorizado status, and the call returns False because
                ' _retorno stays unset.
                Dim status As String = dtVenda.Rows(0)("StatusNFe").ToString

                If status.Contains("Autorizado") Then
                    retornoWS.StatusRetorno = Enums.StatusRetorno.Autorizado
                    retornoWS.MensagemRetorno = "Autorizado o uso da NFS-e."
                    retornoWS.Documento = documento
                    retornoWebService = retornoWS
                    Exit Try
                End If

                If dtVenda Is Nothing OrElse dtProdutosdaVenda Is Nothing OrElse DadosEmpresaLogada Is Nothing OrElse dtClienteVenda Is Nothing Then
                    retornoWS.StatusRetorno = Enums.StatusRetorno.ErroMontagem
                    retornoWS.MensagemRetorno = "Problema na montagem do documento."
                    retornoWebService = retornoWS
                    Exit Try
                End If

                Dim Xmlenviarloterpssincrono As New Dominio.NFSe.MT.XML.Sollemex.XMLEnviarLoteRpsSincronoEnvio
                Dim XMLEnviarLoteRpsSincronoEnvio As String = String.Empty

                Try
                    ' Builder and signing failures are each reduced to a fixed message thrown as
                    ' AdicionarMonofasicosExceptions, while erroRetorno keeps the detailed
                    ' ex.Message. The outer Catch then sets retornoWebService to ErroInesperado.
                    Xmlenviarloterpssincrono.CarregarXMLGerarNfseEnvio(DadosEmpresaLogada, kEYNFSe, dtVenda, dtProdutosdaVenda, ambiente, iSSRetido, dtClienteVenda, nNumeroLote, dtLocalCliente, UsarEnderecoCobranca)
                    XMLEnviarLoteRpsSincronoEnvio = Xmlenviarloterpssincrono.Serialise.Replace("<?xml version=""1.0"" encoding=""utf-8""?>", "")
                Catch ex As Exception
                    erroRetorno = "Encontramos problemas na tentativa de criar o arquivo XML." & vbNewLine & ex.Message
                    Throw New Cadastro.BLL.AdicionarMonofasicosExceptions("Encontramos problemas na tentativa de criar o arquivo XML.")
                End Try

                Try
                    ' The certificate is looked up by the company's CertificadoSerial. The text is
                    ' then signed twice with the same reference "#" & LoteRps.id: first with
                    ' "Rps", then with "EnviarLoteRpsSincronoEnvio", each call receiving the
                    ' previous output.
                    Dim x509 As Security.Cryptography.X509Certificates.X509Certificate2 = Assinatura.ObterDoRepositorio(dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString, Nothing)
                    XMLEnviarLoteRpsSincronoEnvio = Dominio.Util.Assinatura.Assinar(XMLEnviarLoteRpsSincronoEnvio, "#" & Xmlenviarloterpssincrono.LoteRps.id, x509, "Rps")
                    XMLEnviarLoteRpsSincronoEnvio = Dominio.Util.Assinatura.Assinar(XMLEnviarLoteRpsSincronoEnvio, "#" & Xmlenviarloterpssincrono.LoteRps.id, x509, "EnviarLoteRpsSincronoEnvio")

                Catch ex As Exception
                    erroRetorno = "Encontramos problemas na tentativa de assinar o arquivo XML." & vbNewLine & ex.Message
                    Throw New Cadastro.BLL.AdicionarMonofasicosExceptions("Encontramos problemas na tentativa de assinar o arquivo XML.")
                End Try

                Try
                    ' Names combine the year, the lot number passed through ZeroFill with width
                    ' 11, the trimmed Doc and a suffix. The suffixes are -env-loterps.XML
                    ' (request), -env-loterps.err (validation error), -env-loterps-ret.XML
                    ' (validation reply) and -ret-loterps.XML (final response). PathProcessando
                    ' and RetornoErr are the same path: PastaXmlRetorno plus the request name.
                    NomeArquivo = ano & Extencao.ExtencaoSolar.ZeroFill(nNumeroLote, 11) & "_" & dtVenda.Rows(0).Item("Doc").ToString.Trim & "-env-loterps.XML"
                    PathEnvio = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnvio").ToString() & "\" & NomeArquivo
                    PathErr = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & NomeArquivo.ToString.Replace("-env-loterps.XML", "-env-loterps.err")
                    PathProcessando = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & NomeArquivo.ToString
                    RetornoNFSe = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & NomeArquivo.ToString.Replace("-env-loterps.XML", "-env-loterps-ret.XML")
                    RetornoWSEnviar = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & NomeArquivo.ToString.Replace("-env-loterps.XML", "-ret-loterps.XML")

                    'pasta validar
                    PathValidar = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString() & "\" & NomeArquivo
                    PathValidado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString() & "\Validado\" & NomeArquivo
                    RetornoErr = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlRetorno").ToString() & "\" & NomeArquivo


                    'pasta validar
                    If Not IO.Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString() & "\Validado\") Then
                        IO.Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString() & "\Validado\")
                    End If
                    ' Files from an earlier attempt with the same name are deleted, ignoring any
                    ' failure, so the waits below react only to new files.
                    Try
                        If IO.File.Exists(RetornoWSEnviar) Then
                            IO.File.Delete(RetornoWSEnviar)
                        End If
                        If IO.File.Exists(PathEnvio) Then
                            IO.File.Delete(PathEnvio)
                        End If
                        If IO.File.Exists(PathErr) Then
                            IO.File.Delete(PathErr)
                        End If
                        If IO.File.Exists(PathProcessando) Then
                            IO.File.Delete(PathProcessando)
                        End If
                        If IO.File.Exists(RetornoNFSe) Then
                            IO.File.Delete(RetornoNFSe)
                        End If
                        If IO.File.Exists(PathValidar) Then
                            IO.File.Delete(PathValidar)
                        End If
                        If IO.File.Exists(PathValidado) Then
                            IO.File.Delete(PathValidado)
                        End If
                        If IO.File.Exists(RetornoErr) Then
                            IO.File.Delete(RetornoErr)
                        End If


                    Catch ex As Exception

                    End Try
                    Try
                        GravarArquivoParaEnvio(NomeArquivo, XMLEnviarLoteRpsSincronoEnvio, True, dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString())
                    Catch ex As Exception
                        erroRetorno = "Encontramos problemas na tentativa gravar o arquivo XML em disco no local." & dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString() & NomeArquivo
                        Throw New Cadastro.BLL.AdicionarMonofasicosExceptions("Encontramos problemas na tentativa gravar o arquivo XML em disco no local." & dt_uninfeEmpresaSelecionada.Rows(0)("PastaValidar").ToString() & NomeArquivo)
                    End Try

                Catch ex As Exception
                    erroRetorno = "Encontramos problemas na tentativa tratar caminhos relacionados à operação."
                    Throw New Cadastro.BLL.AdicionarMonofasicosExceptions("Encontramos problemas na tentativa tratar caminhos relacionados à operação.")
                End Try

                Dim RetornoErro = ""
                ' First wait: up to 40 one-second polls. Its exit tests include PathValidar, the
                ' file just written, so while that file is still in PastaValidar the loop ends
                ' after one second. The wait for the validation reply then happens in the second
                ' loop below.
                For i = 0 To 39
                    System.Threading.Thread.Sleep(1000)
                    Application.DoEvents()
                    If i >= 40 Then Exit For
                    If IO.File.Exists(RetornoWSEnviar) Then Exit For
                    If IO.File.Exists(PathErr) Then
                        RetornoErro = PathErr
                        Exit For
                    ElseIf IO.File.Exists(PathProcessando) Then
                        RetornoErro = PathProcessando
                        Exit For
                    End If
                    If IO.File.Exists(PathProcessando) Then Exit For
                    If IO.File.Exists(RetornoNFSe) Then Exit For
                    If IO.File.Exists(PathValidar) Then Exit For
                    If IO.File.Exists(PathValidado) Then Exit For
                    If IO.File.Exists(RetornoErr) Then Exit For
                Next

                ' A validation .err is read into erroRetorno and thrown; the file deleted is the
                ' one recorded in RetornoErro during the wait.
                If IO.File.Exists(PathErr) Then
                    Dim sr As New IO.StreamReader(PathErr)
                    Dim leitor As String = sr.ReadToEnd
                    sr.Close()
                    sr.Dispose()
                    sr = Nothing
                    IO.File.Delete(RetornoErro)

                    erroRetorno = leitor
                    Throw New Exception(erroRetorno)
                End If
                ' Second wait: up to 40 seconds for the -env-loterps-ret.XML validation reply,
                ' then the optional tempoLeituraRetorno seconds.
                For i = 0 To 39
                    System.Threading.Thread.Sleep(1000)
                    Application.DoEvents()
                    If i >= 40 Then Exit For
                    If IO.File.Exists(RetornoNFSe) Then Exit For
                Next
                If tempoLeituraRetorno > 0 Then System.Threading.Thread.Sleep(1000 * tempoLeituraRetorno)

                ' cStat and xMotivo come from the validation reply. The request in PastaXmlEnvio
                ' is removed, ignoring failures, so the validated file can take that path.
                If IO.File.Exists(RetornoNFSe) Then
                    cStat = Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("cStat", RetornoNFSe)
                    xMotivo = Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", RetornoNFSe)

                    'Aqui tem que parar o sistema pra nao mover si mesmo
                    Try
                        IO.File.Delete(PathEnvio)
                    Catch ex As Exception

                    End Try

                    If cStat = "1" Then
                        ' With ApenasValidar the reply is deleted and True is returned at once.
                        ' The Finally block still runs and deletes the validated copy, so nothing
                        ' is sent.
                        If ApenasValidar Then
                            Try
                                IO.File.Delete(RetornoNFSe)
                            Catch ex As Exception

                            End Try
                            Return True
                        End If

                        ' If the move fails, the file is copied instead, and the copy left in
                        ' Validado is deleted by the Finally block.
                        Try
                            IO.File.Move(PathValidado, PathEnvio)
                        Catch ex As Exception
                            IO.File.Copy(PathValidado, PathEnvio)
                        End Try

                        ' Waits up to 40 seconds for the -ret-loterps.XML response to the sent
                        ' lot, then the optional extra delay.
                        For i = 0 To 39
                            System.Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            If i >= 40 Then Exit For
                            If IO.File.Exists(RetornoWSEnviar) Then Exit For
                        Next
                        If tempoLeituraRetorno > 0 Then System.Threading.Thread.Sleep(1000 * tempoLeituraRetorno)

                        ''***ESPERA PROTOCOLO
                        Dim DS2 As New DataSet
                        ' A response that DataSet.ReadXml cannot load is read as plain text,
                        ' deleted if ExcluirRetorno is True, and thrown as the error.
                        Try
                            DS2.ReadXml(RetornoWSEnviar)
                        Catch ex As Exception
                            DS2 = Nothing
                            Dim sr As New IO.StreamReader(RetornoWSEnviar)
                            Dim leitor As String = sr.ReadToEnd
                            sr.Close()
                            sr.Dispose()
                            sr = Nothing
                            If ExcluirRetorno Then
                                IO.File.Delete(RetornoWSEnviar)
                            End If

                            erroRetorno = leitor
                            DS2 = Nothing
                            GC.Collect()
                            Throw New Exception(erroRetorno)

                        End Try

                        erroRetorno = ""
                        Dim dt2 As New DataTable
                        ' MensagemRetorno rows mark a rejected lot: each adds an "ERRO :" block
                        ' with Codigo, Mensagem and Correcao. The response is deleted if
                        ' ExcluirRetorno is True, and the collected text is thrown.
                        dt2 = DS2.Tables("MensagemRetorno")

                        If dt2 Is Nothing Then
                            erroRetorno = ""
                            DS2 = Nothing
                        ElseIf dt2.Rows.Count > 0 Then
                            DS2 = Nothing
                            For Each row As DataRow In dt2.Rows
                                erroRetorno += vbNewLine & "ERRO : " & CStr(row("Codigo").ToString) & vbNewLine & CStr(row("Mensagem").ToString) & vbNewLine & CStr(row("Correcao").ToString)
                            Next
                            If ExcluirRetorno Then
                                IO.File.Delete(RetornoWSEnviar)
                            End If
                            If erroRetorno.Trim <> ("") Then

                                dt2 = Nothing
                                DS2 = Nothing
                                GC.Collect()

                                Throw New Exception(erroRetorno)

                            End If
                        End If
                        dt2 = Nothing
                        DS2 = Nothing
                        GC.Collect()

                        Try
                            If erroRetorno.Trim <> ("") Then
                                cStat = "999"
                                xMotivo = "ERRO"
                                Throw New Exception(erroRetorno)
                            Else
                                Dim DS As New DataSet
                                DS.ReadXml(RetornoWSEnviar)
                                Dim dt As New DataTable
                                ' With no errors, each EnviarLoteRpsSincronoResposta row supplies
                                ' Protocolo, DataRecebimento and NumeroLote, and sets cStat "100"
                                ' with the summary in erroRetorno; with several rows the last one
                                ' wins.
                                dt = DS.Tables("EnviarLoteRpsSincronoResposta")
                                If dt.Rows.Count > 0 Then
                                    DS = Nothing
                                    For Each row As DataRow In dt.Rows

                                        nProt = row("Protocolo").ToString
                                        cStat = "100"
                                        xMotivo = "Autorizado o uso da NFS-e."
                                        nDataRecebimento = row("DataRecebimento").ToString
                                        nNumeroLote = row("NumeroLote").ToString
                                        erroRetorno = cStat & "-" & xMotivo
                                    Next
                                End If
                                dt = Nothing
                                DS = Nothing
                            End If
                            GC.Collect()


                            ' On cStat "100" the response moves into
                            ' PastaXmlEnviado\Autorizados\<month><year> under its -ret-loterps.XML
                            ' name, and CaminProt points there. DadosparaImpressao then parses it
                            ' to fill chNFe and Origem from the first CompNfse before the return
                            ' value becomes True.
                            If cStat = "100" Then

                                Dim dataFolder As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & dataAtual

                                If Not IO.Directory.Exists(dataFolder) Then
                                    IO.Directory.CreateDirectory(dataFolder)
                                End If
                                If IO.File.Exists(RetornoWSEnviar) Then
                                    IO.File.Move(RetornoWSEnviar, dataFolder & "\" & NomeArquivo.Replace("-env-loterps.XML", "-ret-loterps.XML"))
                                End If

                                CaminProt = dataFolder & "\" & NomeArquivo.Replace("-env-loterps.XML", "-ret-loterps.XML")

                                Dim List As New Dominio.NFSe.MT.XML.Sollemex.ListaNfse
                                Dim Loterps_ret As New Dominio.NFSe.MT.XML.Sollemex.EnviarLoteRpsSincronoResposta
                                List = Loterps_ret.DadosparaImpressao(CaminProt)
                                chNFe = List.CompNfse(0).Nfse.InfNfse.CodigoVerificacao
                                Origem = List.CompNfse(0).Nfse.InfNfse.Numero

                                List = Nothing
                                Loterps_ret = Nothing

                                _retorno = True

                            End If
                        Catch ex As Exception
                            ' Failures after validation are rethrown with the stack trace
                            ' appended, so erroRetorno carries both message and trace.
                            Dim msgEx As String = ex.Message
                            erroRetorno = msgEx & vbNewLine & ex.StackTrace
                            Throw New Exception(erroRetorno)

                        End Try

                    Else

                        ' Any validation cStat other than "1" lands here. If the text contains
                        ' "porque ele está sendo usado por outro processo." (file in use by
                        ' another process), the reply is deleted and Continue Do reruns the whole
                        ' attempt after Finally. Otherwise cStat and xMotivo are read again and
                        ' the "cStat-xMotivo" text is thrown.
                        erroRetorno = cStat & "-" & xMotivo
                        Const processando As String = "porque ele está sendo usado por outro processo."
                        If erroRetorno.Trim.Contains(processando) Then
                            Try
                                IO.File.Delete(RetornoNFSe)
                            Catch ex As Exception

                            End Try
                            Continue Do
                        End If
                        cStat = Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("cStat", RetornoNFSe)
                        xMotivo = Extencao.ExtencaoSolar.ObterNodeDeArquivoXml("xMotivo", RetornoNFSe)
                        Throw New Exception(erroRetorno)

                    End If
                End If

            Catch ex As Exception
                Dim msgEx As String = ex.Message

                retornoWS.StatusRetorno = Enums.StatusRetorno.ErroInesperado
                retornoWS.MensagemRetorno = "Erro inesperado ao gerar NFS-e " & vbNewLine & msgEx
                retornoWebService = retornoWS

            Finally
                ' Runs after every pass, including the ApenasValidar return and a Continue Do
                ' retry. It deletes the validation reply when ExcluirRetorno is True, deletes the
                ' validated copy ignoring failures, and drops the location and document helpers.
                If IO.File.Exists(RetornoNFSe) Then
                    If ExcluirRetorno Then
                        IO.File.Delete(RetornoNFSe)
                    End If
                End If
                Try
                    IO.File.Delete(PathValidado)
                Catch ex As Exception

                End Try


                _LocalCliente = Nothing
                _ObterDadosDocumento = Nothing
                GC.Collect()

            End Try
            ' Leaves the loop after a single pass; only the Continue Do above repeats it.
            Exit Do
        Loop
        Return _retorno
    End Function
    ''' <summary>
    ''' Restores a control flagged invalid to a white background, the foreground RGB (53, 67, 83)
    ''' and the given Enabled state, and drops it from ErrosValidacao. Removing a control that is
    ''' not in the list changes nothing there.
    ''' </summary>
    Private Sub ErroRemove(ByVal controle As Control, ByVal enabled As Boolean)
        controle.BackColor = Color.White
        controle.ForeColor = Color.FromArgb(53, 67, 83)
        controle.Enabled = enabled
        ErrosValidacao.Remove(controle)
    End Sub

    ''' <summary>
    ''' Returns True only when cCid equals one of the codes tested below, and False for any other
    ''' value. Each test is plain equality, so their order does not affect the result.
    ''' </summary>
    Function VerificarCidade(ByVal cCid As Integer) As Boolean
        Dim retorno As Boolean = False
        If cCid = 5100201 Then
            retorno = True
        ElseIf cCid = 5100250 Then
            retorno = True
        ElseIf cCid = 5100607 Then
            retorno = True
        ElseIf cCid = 5102637 Then
            retorno = True
        ElseIf cCid = 5102678 Then
            retorno = True
        ElseIf cCid = 5103205 Then
            retorno = True
        ElseIf cCid = 5103353 Then
            retorno = True
        ElseIf cCid = 5103858 Then
            retorno = True
        ElseIf cCid = 5103858 Then
            retorno = True
        ElseIf cCid = 5104203 Then
            retorno = True
        ElseIf cCid = 5105580 Then
            retorno = True
        ElseIf cCid = 5106224 Then
            retorno = True
        ElseIf cCid = 5106307 Then
            retorno = True
        ElseIf cCid = 5107008 Then
            retorno = True
        ElseIf cCid = 5107065 Then
            retorno = True
        ElseIf cCid = 5107180 Then
            retorno = True
        ElseIf cCid = 5107180 Then
            retorno = True
        End If
        Return retorno
    End Function

End Class
