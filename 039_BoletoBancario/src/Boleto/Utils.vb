' Turns bank, payee, payer and amount data into Boleto2Net boletos, then writes them as a
' remittance file, a PDF, or both. ContaBancaria and GerarCedente build the account and payee.
' GerarSacado and GerarAvalista build the payer and guarantor. GerarBoleto combines these into one
' validated boleto and stores it in the shared boleto and _boletos fields through AdicionarBoleto.
' GerarBoleto_Remessa then reads the shared file-name and folder fields, so callers set those
' first. Failures reach callers as plain Exceptions that carry only the message, including NUnit
' assertion failures raised while writing files.
Imports System.IO
Imports System.Text
Imports NReco.PdfGenerator
Imports Boleto2Net

Namespace Boleto
    ''' <summary>
    ''' Every member except _banco is Shared, so all callers in the process share the same current
    ''' boleto, collection, file names and counter.
    ''' </summary>
    Public Class Utils

        ''' <summary>
        ''' Holds the boleto most recently built by GerarBoleto; each call reassigns it, and it is
        ''' also what GerarBoleto returns.
        ''' </summary>
        Friend Shared boleto As Boleto2Net.Boleto
        ''' <summary>
        ''' Callers set these names, without extension, and their folders before
        ''' GerarBoleto_Remessa, which overwrites the two names with full paths ending in .REM and
        ''' .PDF, so they must be set again before a second call.
        ''' </summary>
        Friend Shared nomeArquivoREM, nomeArquivoPDF, dirArquivoREM, dirArquivoPDF As String
        Private _banco As Boleto2Net.IBanco
        ''' <summary>
        ''' Starts at 1 and rises by one after each boleto that passes validation and is added; no
        ''' code in this file reads it.
        ''' </summary>
        Private Shared _contador As Integer = 1

        ''' <summary>
        ''' AdicionarBoleto rebuilds this on every call, so it holds only the latest boleto, not a
        ''' running list.
        ''' </summary>
        Friend Shared _boletos As New Boleto2Net.Boletos


        ''' <summary>
        ''' Each of the codes "237", "756" and "001" gets its own fixed CarteiraPadrao and
        ''' VariacaoCarteiraPadrao, while all three share simple collection, registered cadastration
        ''' and company printing. Any other code leaves _contaBancaria unassigned, so Nothing is
        ''' returned. _banco must not be Nothing, because its Codigo is read first.
        ''' </summary>
        Friend Shared Function ContaBancaria(ByVal _Agencia As String, _
                                                 ByVal _DigitoAgencia As String, _
                                                 ByVal _Conta As String, _
                                                 ByVal _DigitoConta As String, _
                                                 ByVal _banco As IBanco) As Boleto2Net.ContaBancaria
            Dim _contaBancaria As Boleto2Net.ContaBancaria
            ' Codes are compared as exact strings, so "001" must keep its leading zeros; "1"
            ' matches no branch.
            If _banco.Codigo = "237" Then



                _contaBancaria = New Boleto2Net.ContaBancaria()
                _contaBancaria.Agencia = _Agencia
                _contaBancaria.DigitoAgencia = _DigitoAgencia
                _contaBancaria.Conta = _Conta
                _contaBancaria.DigitoConta = _DigitoConta
                _contaBancaria.CarteiraPadrao = "09"
                _contaBancaria.VariacaoCarteiraPadrao = ""

                _contaBancaria.TipoCarteiraPadrao = TipoCarteira.CarteiraCobrancaSimples
                _contaBancaria.TipoFormaCadastramento = TipoFormaCadastramento.ComRegistro
                _contaBancaria.TipoImpressaoBoleto = TipoImpressaoBoleto.Empresa
            ElseIf _banco.Codigo = "756" Then
                _contaBancaria = New Boleto2Net.ContaBancaria()
                _contaBancaria.Agencia = _Agencia
                _contaBancaria.DigitoAgencia = _DigitoAgencia
                _contaBancaria.Conta = _Conta
                _contaBancaria.DigitoConta = _DigitoConta
                _contaBancaria.CarteiraPadrao = "1"
                _contaBancaria.VariacaoCarteiraPadrao = "01"

                _contaBancaria.TipoCarteiraPadrao = TipoCarteira.CarteiraCobrancaSimples
                _contaBancaria.TipoFormaCadastramento = TipoFormaCadastramento.ComRegistro
                _contaBancaria.TipoImpressaoBoleto = TipoImpressaoBoleto.Empresa
            ElseIf _banco.Codigo = "001" Then
                _contaBancaria = New Boleto2Net.ContaBancaria()
                _contaBancaria.Agencia = _Agencia
                _contaBancaria.DigitoAgencia = _DigitoAgencia
                _contaBancaria.Conta = _Conta
                _contaBancaria.DigitoConta = _DigitoConta
                _contaBancaria.CarteiraPadrao = "17"
                _contaBancaria.VariacaoCarteiraPadrao = "027"

                _contaBancaria.TipoCarteiraPadrao = TipoCarteira.CarteiraCobrancaSimples
                _contaBancaria.TipoFormaCadastramento = TipoFormaCadastramento.ComRegistro
                _contaBancaria.TipoImpressaoBoleto = TipoImpressaoBoleto.Empresa
            End If


            Return _contaBancaria
        End Function

        ''' <summary>
        ''' Builds the payee with its address and attaches the account built by ContaBancaria. Every
        ''' text argument except numero must be non-null, because Trim or ToString is called on it.
        ''' </summary>
        Friend Shared Function GerarCedente(ByVal cnpj As String, _
                                            ByVal nome As String, _
                                            ByVal codigoCedente As String, _
                                            ByVal digitoCodigoCedente As String, _
                                            ByVal codigoTransmissao As String, _
                                            ByVal endereco As String, _
                                            ByVal numero As String, _
                                            ByVal complemento As String, _
                                            ByVal bairro As String, _
                                            ByVal cidade As String, _
                                            ByVal uf As String, _
                                            ByVal cep As String, _
                                            ByVal contaBancaria As Boleto2Net.ContaBancaria) As Cedente
            Dim _cedente = New Cedente()

            ' Always formatted as a CNPJ with no length check, unlike GerarSacado, which chooses
            ' between CNPJ and CPF.
            _cedente.CPFCNPJ = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCNPJ(cnpj.ToString)
            _cedente.Nome = nome.Trim.ToUpper
            _cedente.Codigo = codigoCedente
            _cedente.CodigoDV = digitoCodigoCedente
            _cedente.Endereco = New Endereco()
            _cedente.Endereco.LogradouroEndereco = endereco.Trim.ToUpper
            ' numero is copied untouched, neither trimmed nor uppercased, while the other address
            ' texts are normalised to upper case.
            _cedente.Endereco.LogradouroNumero = numero
            _cedente.Endereco.LogradouroComplemento = complemento.Trim.ToUpper
            _cedente.Endereco.Bairro = bairro.Trim.ToUpper
            _cedente.Endereco.Cidade = cidade.Trim.ToUpper
            _cedente.Endereco.UF = uf.Trim.ToUpper
            ' The CEP goes through PegaNUmerodeumaString instead of Trim and ToUpper.
            _cedente.Endereco.CEP = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(cep)
            ' Attached as given, so an account that ContaBancaria returned as Nothing for an
            ' unlisted bank code ends up as Nothing here.
            _cedente.ContaBancaria = contaBancaria

            Return _cedente
        End Function
        ''' <summary>
        ''' Builds the payer. All text arguments except numero must be non-null, because Trim or
        ''' ToString is called on them.
        ''' </summary>
        Friend Shared Function GerarSacado(ByVal cnpj As String, _
                                           ByVal nome As String, _
                                           ByVal local As String, _
                                           ByVal endereco As String, _
                                           ByVal numero As String, _
                                           ByVal bairro As String, _
                                           ByVal cidade As String, _
                                           ByVal uf As String, _
                                           ByVal cep As String) As Boleto2Net.Sacado
            Dim _cpfcnpj As String = String.Empty
            ' The branch depends on the length of PegaNUmerodeumaString's result. A result of 14
            ' characters goes to FormataCNPJ, and any other length, such as 11 or 0, goes to
            ' FormataCPF. Both formatters receive the original cnpj text, not the extracted value.
            Select Case Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(cnpj).ToString.Length
                Case 14
                    _cpfcnpj = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCNPJ(cnpj.ToString)
                Case Else
                    _cpfcnpj = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCPF(cnpj.ToString)
            End Select

            Dim _sacado = New Boleto2Net.Sacado()
            _sacado.CPFCNPJ = _cpfcnpj
            _sacado.Nome = nome.Trim.ToUpper
            ' The local text is stored, uppercased, as the payer's Observacoes.
            _sacado.Observacoes = local.Trim.ToUpper
            _sacado.Endereco = New Endereco()
            _sacado.Endereco.LogradouroEndereco = endereco.Trim.ToUpper
            ' Unlike GerarCedente, the payer address has no complement, and the number is copied
            ' unchanged.
            _sacado.Endereco.LogradouroNumero = numero
            _sacado.Endereco.Bairro = bairro.Trim.ToUpper
            _sacado.Endereco.Cidade = cidade.Trim.ToUpper
            _sacado.Endereco.UF = uf.Trim.ToUpper
            _sacado.Endereco.CEP = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(cep)
            Return _sacado
        End Function
        ''' <summary>
        ''' Follows GerarSacado field for field and returns a Sacado used as the guarantor;
        ''' GerarBoleto later rewrites its name.
        ''' </summary>
        Friend Shared Function GerarAvalista(ByVal cnpj As String, _
                                         ByVal nome As String, _
                                         ByVal local As String, _
                                         ByVal endereco As String, _
                                         ByVal numero As String, _
                                         ByVal bairro As String, _
                                         ByVal cidade As String, _
                                         ByVal uf As String, _
                                         ByVal cep As String) As Boleto2Net.Sacado
            Dim _cpfcnpj As String = String.Empty
            Select Case Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(cnpj).ToString.Length
                Case 14
                    _cpfcnpj = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCNPJ(cnpj.ToString)
                Case Else
                    _cpfcnpj = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCPF(cnpj.ToString)
            End Select

            Dim _sacado = New Boleto2Net.Sacado()
            _sacado.CPFCNPJ = _cpfcnpj
            _sacado.Nome = nome.Trim.ToUpper
            _sacado.Observacoes = local.Trim.ToUpper
            _sacado.Endereco = New Endereco()
            _sacado.Endereco.LogradouroEndereco = endereco.Trim.ToUpper
            _sacado.Endereco.LogradouroNumero = numero
            _sacado.Endereco.Bairro = bairro.Trim.ToUpper
            _sacado.Endereco.Cidade = cidade.Trim.ToUpper
            _sacado.Endereco.UF = uf.Trim.ToUpper
            _sacado.Endereco.CEP = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(cep)
            Return _sacado
        End Function
        Friend Shared Function GerarBoleto(ByVal banco As IBanco,
                                           ByVal _sacado As Boleto2Net.Sacado,
                                           ByVal _avalista As Boleto2Net.Sacado,
                                           ByVal _adataEmissao As DateTime,
                                           ByVal _dataProcessamento As DateTime,
                                           ByVal _dataVencimento As DateTime,
                                           ByVal _valorTitulo As Decimal,
                                           ByVal _numerodoc As String,
                                           ByVal _parcela As String,
                                           ByVal _percentualJurosDia As Decimal,
                                           ByVal _valorMulta As Decimal,
                                           ByVal _percentualMulta As Decimal,
                                           ByVal _valorJurosDia As Decimal,
                                           Optional aceite As String = "?",
                                           Optional _dataDesconto As DateTime? = Nothing,
                                           Optional _valorDesconto As Decimal? = Nothing,
                                           Optional _dataMulta As DateTime? = Nothing,
                                           Optional mensagemreferente As List(Of String) = Nothing) As Boleto2Net.Boleto


            ' Only the default "?" gives "N". Any value passed in, including "N" itself, becomes
            ' "A".
            If aceite = "?" Then
                aceite = "N"
            Else
                aceite = "A"
            End If
            Try


                ' Called inside the Try, so any exception it raises surfaces as the message-only
                ' Exception below.
                banco.FormataCedente()
                ' Missing discount and fine dates fall back to the due date. The fine date also
                ' becomes DataJuros below, so interest starts on the same date as the fine.
                If Not _dataDesconto.HasValue Then
                    _dataDesconto = _dataVencimento
                End If
                If Not _dataMulta.HasValue Then
                    _dataMulta = _dataVencimento
                End If
                ' ZeroFill_BOL receives the document number and width 7. NumeroDocumento and
                ' NumeroControleParticipante instead join the number and the parcela, so "123" and
                ' "2" give "123-2".
                Dim nossonumero As String = Extencao.ZeroFill_BOL(_numerodoc, 7).ToString
                ' A missing discount value counts as 0, which also keeps the discount line out of
                ' the caixa message.
                If Not _valorDesconto.HasValue Then
                    _valorDesconto = 0
                End If

                ' The shared field takes the new object at once, so if a later step throws, boleto
                ' still holds this unvalidated boleto.
                boleto = New Boleto2Net.Boleto(banco) With {
                    .Sacado = _sacado, .DataEmissao = _adataEmissao,
                    .DataProcessamento = _dataProcessamento,
                    .DataVencimento = _dataVencimento,
                    .ValorTitulo = _valorTitulo,
                    .NossoNumero = nossonumero,
                    .NumeroDocumento = _numerodoc & "-" & _parcela,
                    .EspecieDocumento = TipoEspecieDocumento.DM,
                    .Aceite = aceite,
                    .CodigoInstrucao1 = "11",
                    .CodigoInstrucao2 = "22",
                    .DataDesconto = _dataDesconto.Value,
                    .ValorDesconto = _valorDesconto.Value,
                    .DataMulta = _dataMulta.Value,
                    .PercentualMulta = _percentualMulta,
                    .ValorMulta = _valorMulta,
                    .DataJuros = _dataMulta.Value,
                    .PercentualJurosDia = _percentualJurosDia,
                    .ValorJurosDia = _valorJurosDia,
                    .MensagemArquivoRemessa = "",
                    .NumeroControleParticipante = _numerodoc & "-" & _parcela
                }


                ' Each amount above zero adds one line, formatted with the current culture: a
                ' ValorMulta of 15.5 under pt-BR gives "R$ 15,50". If both a fine value and a fine
                ' percent are set, both fine lines appear.
                Dim _msgInstrucaoCaixa As New StringBuilder

                If boleto.ValorDesconto > 0 Then _msgInstrucaoCaixa.AppendLine(String.Format("Conceder desconto de {0} até {1}. ", boleto.ValorDesconto.ToString("R$ ##,##0.00"), boleto.DataDesconto.ToString("dd/MM/yyyy")))
                If boleto.ValorMulta > 0 Then _msgInstrucaoCaixa.AppendLine(String.Format("Cobrar multa de {0} após o vencimento. ", boleto.ValorMulta.ToString("R$ ##,##0.00")))
                If boleto.ValorJurosDia > 0 Then _msgInstrucaoCaixa.AppendLine(String.Format("Cobrar juros de {0} por dia de atraso. ", boleto.ValorJurosDia.ToString("R$ ##,##0.00")))
                If boleto.PercentualMulta > 0 Then _msgInstrucaoCaixa.AppendLine(String.Format("Cobrar multa de {0} % após o vencimento. ", FormatNumber(boleto.PercentualMulta, 2)))

                Dim retornomsginstrucao As List(Of String) = New List(Of String)

                ' Caller messages follow the computed lines in list order; Nothing adds none.
                If mensagemreferente IsNot Nothing Then retornomsginstrucao = mensagemreferente
                For Each msgmulta As String In retornomsginstrucao
                    _msgInstrucaoCaixa.AppendLine(msgmulta)
                Next

                ' The whole text, with the line breaks added by AppendLine, becomes the caixa
                ' instructions.
                boleto.MensagemInstrucoesCaixa = _msgInstrucaoCaixa.ToString()
                ' The guarantor is optional. When one is given, every occurrence of the exact text
                ' "Sacado " in its name is replaced by " Avalista".
                If Not _avalista Is Nothing Then
                    boleto.Avalista = _avalista
                    boleto.Avalista.Nome = boleto.Avalista.Nome.Replace("Sacado ", " Avalista")
                End If
                ' Each boleto gets one demonstrativo group: a parcela of "2" becomes "PARCELA - "
                ' plus ZeroFill_BOL's width-3 result. The item reference is month/year without
                ' padding, so March gives "3/" followed by the year. The value round-trips through
                ' FormatNumber and CDec under the current culture, so 10.456 becomes 10.46.
                Dim _grupo As New GrupoDemonstrativo
                _grupo.Descricao = "PARCELA - " & Extencao.ZeroFill_BOL(_parcela, 3)
                _grupo.Itens.Add(New ItemDemonstrativo() With {.Descricao = FormatDateTime(_dataVencimento, DateFormat.ShortDate), .Referencia = CStr(boleto.DataVencimento.Month) + "/" + CStr(boleto.DataVencimento.Year), .Valor = CDec(FormatNumber(boleto.ValorTitulo, 2))})
                boleto.Demonstrativos.Add(_grupo)

                ' Validation runs before the boleto is added, so a boleto that fails is never put
                ' in _boletos and _contador does not advance.
                boleto.ValidarDados()
                AdicionarBoleto(banco, boleto)
                _contador += 1
            Catch ex As Exception
                ' The original exception type, stack trace and inner exception are dropped;
                ' callers get only the message.
                Throw New Exception(ex.Message)
            End Try
            Return boleto
        End Function

        ''' <summary>
        ''' Returns a new collection for banco that holds only _boleto and stores it in the shared
        ''' _boletos, discarding earlier boletos.
        ''' </summary>
        Friend Shared Function AdicionarBoleto(ByVal banco As IBanco, ByVal _boleto As Boleto2Net.Boleto) As Boleto2Net.Boletos

            _boletos = New Boleto2Net.Boletos

            _boletos.Banco = banco
            Try
                _boletos.Add(_boleto)
            Catch ex As Exception
                Throw New Exception(ex.Message)
            End Try
            Return _boletos
        End Function


        ''' <summary>
        ''' Writes a remittance file when gerarRemessa is set and a PDF when gerarPDF is set.
        ''' Returns True only when the PDF step finishes, so with gerarPDF False the result is False
        ''' even after a remittance file is written. ENTREGA controls the delivery receipt on every
        ''' boleto, and numeroRemessa is used only for bank "237".
        ''' </summary>
        Friend Shared Function GerarBoleto_Remessa(ByVal _boletos As Boletos, Optional ByVal gerarPDF As Boolean = True, Optional ByVal gerarRemessa As Boolean = False, Optional ByVal ENTREGA As Boolean = True, Optional numeroRemessa As Integer = 0) As Boolean
            Dim sucesso As Boolean = False
            Try
                ' Each folder is joined only when set, but the REM path depends on dirArquivoREM
                ' and the PDF path on nomeArquivoPDF: a folder "saida" with the name "lote1" gives
                ' "saida\lote1.REM".
                If Not String.IsNullOrEmpty(dirArquivoREM) Then nomeArquivoREM = Path.Combine(dirArquivoREM, nomeArquivoREM & ".REM")
                If Not String.IsNullOrEmpty(nomeArquivoPDF) Then nomeArquivoPDF = Path.Combine(dirArquivoPDF, nomeArquivoPDF & ".PDF")
                ' Errors while creating folders are swallowed; a folder that is still missing
                ' shows up later, when the file is opened.
                Try
                    If Not Directory.Exists(Path.GetDirectoryName(nomeArquivoREM)) Then
                        Directory.CreateDirectory(Path.GetDirectoryName(nomeArquivoREM))
                    End If
                Catch ex As Exception

                End Try
                Try
                    If Not Directory.Exists(Path.GetDirectoryName(nomeArquivoPDF)) Then
                        Directory.CreateDirectory(Path.GetDirectoryName(nomeArquivoPDF))
                    End If
                Catch ex As Exception

                End Try

                ' Old files are removed first so that a stale file cannot pass for new output.
                ' Assert.Fail throws NUnit's assertion exception, which the outer Catch turns into
                ' a plain Exception.
                If File.Exists(nomeArquivoREM) Then
                    File.Delete(nomeArquivoREM)
                    If File.Exists(nomeArquivoREM) Then
                        NUnit.Framework.Assert.Fail("Arquivo Remessa não foi excluído: " & nomeArquivoREM)
                    End If
                End If

                If File.Exists(nomeArquivoPDF) Then
                    File.Delete(nomeArquivoPDF)
                    If File.Exists(nomeArquivoPDF) Then
                        NUnit.Framework.Assert.Fail("Arquivo Boletos (PDF) não foi excluído: " & nomeArquivoPDF)
                    End If

                End If

                If gerarRemessa Then
                    Try
                        ' Declared as Object, so GerarArquivoRemessa is bound at run time.
                        Dim Remessa As Object
                        ' The layout follows the first boleto's bank: "237" uses CNAB400 with
                        ' numeroRemessa, and any other bank uses CNAB240 with a fixed 1. An empty
                        ' collection makes _boletos(0) throw, which the Catch below handles.
                        If _boletos(0).Banco.Codigo = "237" Then
                            Remessa = New Boleto2Net.ArquivoRemessa(_boletos(0).Banco, Boleto2Net.TipoArquivo.CNAB400, numeroRemessa)
                        Else
                            Remessa = New Boleto2Net.ArquivoRemessa(_boletos(0).Banco, Boleto2Net.TipoArquivo.CNAB240, 1)
                        End If
                        ' FileMode.Create truncates any file that reappeared since the deletion
                        ' above.
                        Using arquivo As New FileStream(nomeArquivoREM, FileMode.Create)
                            Remessa.GerarArquivoRemessa(_boletos, arquivo)
                        End Using
                        If Not File.Exists(nomeArquivoREM) Then
                            NUnit.Framework.Assert.Fail("Arquivo Remessa não encontrado: " & nomeArquivoREM)
                        End If
                    Catch ae As Exception
                        ' Removes a partial remittance file before failing; the reported text is
                        ' the inner exception when one exists.
                        If File.Exists(nomeArquivoREM) Then
                            File.Delete(nomeArquivoREM)
                        End If
                        NUnit.Framework.Assert.Fail(If(ae.InnerException, ae).ToString())
                    End Try

                End If

                If gerarPDF Then
                    Try
                        ' The HTML accumulates across the loop, each boleto in its own div with
                        ' page-break-after. Every pass converts all the HTML so far and overwrites
                        ' the PDF, so with three boletos the converter runs three times and the
                        ' last run writes three pages.
                        Dim html As New StringBuilder
                        For Each boleto As Boleto2Net.Boleto In _boletos
                            Dim ib = New Boleto2Net.BoletoBancario()
                            ib.Boleto = boleto
                            ib.OcultarInstrucoes = False
                            ib.MostrarComprovanteEntrega = ENTREGA
                            ib.MostrarEnderecoCedente = True
                            ib.ExibirDemonstrativo = True

                            Dim pdfBytes As Byte()
                            ' The Using block disposes each BoletoBancario as soon as its HTML has
                            ' been taken.
                            Using boletoBancario As Boleto2Net.BoletoBancario = ib
                                html.Append("<div style=""page-break-after: always;"">")
                                html.Append(boletoBancario.MontaHtml())
                                html.Append("</div>")
                            End Using

                            pdfBytes = New HtmlToPdfConverter().GeneratePdf(html.ToString())
                            Using fs As New FileStream(nomeArquivoPDF, FileMode.Create)
                                fs.Write(pdfBytes, 0, pdfBytes.Length)
                            End Using

                            If Not File.Exists(nomeArquivoPDF) Then
                                NUnit.Framework.Assert.Fail("Arquivo Boletos (PDF) não encontrado: " & nomeArquivoPDF)
                            End If
                        Next
                        ' Also reached for an empty collection: the loop never runs, no PDF is
                        ' written, and the result is still True.
                        sucesso = True
                    Catch ex As Exception
                        ' Removes a partially written PDF so that no broken file is left behind.
                        If File.Exists(nomeArquivoPDF) Then
                            File.Delete(nomeArquivoPDF)
                        End If
                        NUnit.Framework.Assert.Fail(If(ex.InnerException, ex).ToString())
                    End Try
                End If
            Catch ex As Exception
                ' Every failure above, NUnit assertion failures included, leaves as a plain
                ' Exception carrying only the message.
                Throw New Exception(ex.Message)
            End Try
            Return sucesso
        End Function

    End Class
End Namespace
