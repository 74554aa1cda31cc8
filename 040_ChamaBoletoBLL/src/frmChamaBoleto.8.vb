' Generates Banco do Brasil boletos for the receivables listed in dtAreceber, using the bank row
' chosen in dgbancos (linhaSelecionada) and the issuer data in dtPessoa. The first loop fills the
' shared _oBoleto with issuer settings once, then with per-title payer, value and date fields,
' includes each title and saves the advancing sequence number through AlterarBcoBo. After every
' title is included, a second loop matches each receivable to a row of BoletoSolar.oDataGrid by a
' normalised document key and writes the bank number, digitable line and barcode back through
' AlterarAReceberBo. Finally the shared BoletoSolar.oBoletos collection is printed to a PDF named
' from _Doc, opened and logged, and then reset.
Imports Solar
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports System.IO
Imports BoletoBancario.Boleto
Imports BoletoBancario.Boleto.Enumeradores
Imports Financeiro.BLL
Imports Key.Entidades

Partial Public Class frmChamaBoleto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Preconditions: linhaSelecionada must index a row of dgbancos, dtPessoa must have a first
    ''' row, and txtJuros, txtMora and txtDias must hold numbers. Any exception not caught inside a
    ''' loop ends the whole run in the outer Catch, which shows a message and skips printing.
    ''' </summary>
    Public Sub GerarBoletoBancoDoBrasil()
        ' Set only when IncluirTitulo returns False, and then thrown at once, so the second phase
        ' and the PDF run only when every title was included.
        Dim erro As Boolean = False
        Try
            'BOLETO BANCO DO BRASIL
            '******************
            _oBoleto = New BoletoSolar
            ' BoletoSolar.oBoletos is reached through the class, not the instance, so it is
            ' replaced and cleared before use; titles left from an earlier generation in this
            ' process are not printed with these.
            BoletoSolar.oBoletos = New Boleto2Net.Boletos
            BoletoSolar.oBoletos.Clear()
            _oBoleto = Nothing
            GC.Collect()

            ' The second creation is the instance the rest of the method fills; the collection is
            ' again fresh and empty.
            _oBoleto = New BoletoSolar
            BoletoSolar.oBoletos = New Boleto2Net.Boletos
            BoletoSolar.oBoletos.Clear()
            '******************
            'CONFIGURAÇÕES INICIAIS DO BOLETO
            _oBoleto.TipoCobranca = _tipCobranca
            _oBoleto.TamanhoAgencia = 4 'ok
            ' The account size follows the trimmed CCor text, so the same value fed to
            ' CodigoCedente and Conta_Cedente always matches its declared length.
            _oBoleto.TamanhoConta = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim.Length 'ok
            _oBoleto.TamanhoMaximoNossoNum = 7 'ok
            _oBoleto.Agencia_Cedente = dgbancos.Rows(linhaSelecionada).Cells("Agencia").Value.ToString.Trim 'ok
            _oBoleto.AgenciaDigito_Cedente = dgbancos.Rows(linhaSelecionada).Cells("digAg").Value.ToString.Trim 'ok
            ' Every issuer address field comes from row 0 of dtPessoa; an empty table throws here,
            ' before any title is included.
            _oBoleto.Bairro_Cedente = dtPessoa.Rows(0).Item("Bair").ToString.Trim 'ok
            _oBoleto.CaracTitulo = CaracTitulo.SIMPLES 'ok
            _oBoleto.CEP_Cedente = dtPessoa.Rows(0).Item("Cep").ToString.Trim 'ok, conter 8 dígitos
            _oBoleto.Cidade_Cedente = dtPessoa.Rows(0).Item("Cid").ToString.Trim 'ok
            _oBoleto.CNPJCPF_Cedente = dtPessoa.Rows(0).Item("CGC").ToString.Trim 'ok
            _oBoleto.CodigoCedente = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim
            _oBoleto.CodigoTransmissao = "" 'não é utilizado em nenhum dos bancos
            _oBoleto.Complemento_Cedente = "" 'ok
            ' The agreement number is read from the SeqBanco column of the selected bank row.
            _oBoleto.Convenio_Cedente = dgbancos.Rows(linhaSelecionada).Cells("SeqBanco").Value.ToString.Trim
            _oBoleto.Conta_Cedente = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim 'ok
            _oBoleto.ContaDigito_Cedente = dgbancos.Rows(linhaSelecionada).Cells("digCC").Value.ToString.Trim 'ok
            _oBoleto.Logradouro_Cedente = dtPessoa.Rows(0).Item("End").ToString.Trim 'ok, sem número. Máximo de 80 caracteres
            _oBoleto.Modalidade = "" 'ok, coloco em branco
            _oBoleto.Nome_Cedente = dtPessoa.Rows(0).Item("NClifor").ToString.Trim 'ok
            _oBoleto.NumeroRes = "" 'ok, coloco em branco, já está no logradouro
            _oBoleto.ResponEmissao = ResponEmissao.Cliente 'ok, como nunca fazemos impressão, sempre é o cliente de responsáveel pela emissão do boleto
            _oBoleto.Telefone_Cedente = dtPessoa.Rows(0).Item("Fone1").ToString.Trim 'ok
            _oBoleto.TipoDocumento = TipoDocumento.Tradicional 'ok
            _oBoleto.TipoInscricao_Cedente = PessoaCedente.PessoaJuridica 'ok
            _oBoleto.UF_Cedente = dtPessoa.Rows(0).Item("UF").ToString.Trim 'ok
            ' Dates are stored as short-date strings in the current culture.
            _oBoleto.DataArquivo = FormatDateTime(Date.Now, DateFormat.ShortDate)
            _oBoleto.DataCredito = FormatDateTime(Date.Now, DateFormat.ShortDate)
            ' The remittance directory is the folder of the running executable.
            _oBoleto.DirArqRemessa = IO.Path.GetDirectoryName(Application.ExecutablePath)
            _oBoleto.LayoutRemessa = LayoutRemessa.CNAB400
            _oBoleto.NomeArqRemessa = "" 'ok, coloco em branco
            _oBoleto.NomeArqRetorno = "" 'ok, coloco em branco

            'VARIÁVEIS DO BOLETO
            Dim numero_Bco As Integer = ObterUltimoBoletoBanco(dgbancos.Rows(linhaSelecionada).Cells("CBco").Value.ToString.Trim)
            ' Indexes dtAreceber.Rows in step with the For Each, so dtAreceber.Rows(contador) is
            ' the same row as documento; it is also 0 only for the first title passed to
            ' IncluirTitulo.
            Dim contador As Integer = 0

            For Each documento As DataRow In dtAreceber.Rows

                ' The first row with an empty Doc ends the loop and later rows are ignored; the
                ' second loop uses the same rule, so both work on the same leading rows.
                If documento("Doc").ToString = "" Then
                    Exit For
                End If

                ' Loads dtSacado for this client code; every payer field below is read from its
                ' row 0.
                DadosDoSacaco(dtAreceber.Rows(contador).Item("CClifor").ToString.Trim)

                _oBoleto.Nome_Sacado = dtSacado.Rows(0).Item("NClifor").ToString.Trim
                ' The company number CGC is preferred; the personal CPF is used only when CGC is
                ' blank.
                _oBoleto.CNPJCPF_Sacado = IIf(dtSacado.Rows(0).Item("CGC").ToString.Trim = "", dtSacado.Rows(0).Item("CPF").ToString.Trim, dtSacado.Rows(0).Item("CGC").ToString.Trim)
                _oBoleto.Email_Sacado = ""

                ' With chkCobranca unchecked the main address is used; when checked, the billing
                ' columns are used only if EndCob is filled, otherwise it falls back to the main
                ' address. Only EndCob is tested, so a filled EndCob with a blank bairCob still
                ' takes the billing set.
                If chkCobranca.Checked = False Then
                    _oBoleto.Logradouro_Sacado = PreparaStringNFe(dtSacado.Rows(0).Item("End").ToString.Trim, True)
                    _oBoleto.Numero_Sacado = ""
                    _oBoleto.Complemento_Sacado = ""
                    _oBoleto.Bairro_Sacado = PreparaStringNFe(dtSacado.Rows(0).Item("bair").ToString.Trim, True)
                    _oBoleto.Cidade_Sacado = PreparaStringNFe(dtSacado.Rows(0).Item("CId").ToString.Trim, True)
                    _oBoleto.UF_Sacado = PreparaStringNFe(dtSacado.Rows(0).Item("UF").ToString.Trim, True)
                    ' Only the postal-code calls pass the third True argument to PreparaStringNFe.
                    _oBoleto.CEP_Sacado = PreparaStringNFe(dtSacado.Rows(0).Item("Cep").ToString.Trim, True, True)
                Else
                    If dtSacado.Rows(0).Item("EndCob").ToString.Trim <> "" Then
                        _oBoleto.Logradouro_Sacado = PreparaStringNFe(dtSacado.Rows(0).Item("EndCob").ToString.Trim, True)
                        _oBoleto.Numero_Sacado = ""
                        _oBoleto.Complemento_Sacado = ""
                        _oBoleto.Bairro_Sacado = PreparaStringNFe(dtSacado.Rows(0).Item("bairCob").ToString.Trim, True)
                        _oBoleto.Cidade_Sacado = PreparaStringNFe(dtSacado.Rows(0).Item("CIdCob").ToString.Trim, True)
                        _oBoleto.UF_Sacado = PreparaStringNFe(dtSacado.Rows(0).Item("UFCob").ToString.Trim, True)
                        _oBoleto.CEP_Sacado = PreparaStringNFe(dtSacado.Rows(0).Item("CepCob").ToString.Trim, True, True)
                    Else
                        _oBoleto.Logradouro_Sacado = PreparaStringNFe(dtSacado.Rows(0).Item("End").ToString.Trim, True)
                        _oBoleto.Numero_Sacado = ""
                        _oBoleto.Complemento_Sacado = ""
                        _oBoleto.Bairro_Sacado = PreparaStringNFe(dtSacado.Rows(0).Item("bair").ToString.Trim, True)
                        _oBoleto.Cidade_Sacado = PreparaStringNFe(dtSacado.Rows(0).Item("CId").ToString.Trim, True)
                        _oBoleto.UF_Sacado = PreparaStringNFe(dtSacado.Rows(0).Item("UF").ToString.Trim, True)
                        _oBoleto.CEP_Sacado = PreparaStringNFe(dtSacado.Rows(0).Item("Cep").ToString.Trim, True, True)
                    End If
                End If
                _oBoleto.postoCop = dgbancos.Rows(linhaSelecionada).Cells("PostoCop").Value.ToString.Trim
                ''Ok, preciso conferir ainda, pois para casa bloquinho, estaremos mandando algumas informações.

                _oBoleto.CarteiraEnvio = CarteiraEnvio.Eletrônica 'ok, sempre eletrônica
                ' Counts every row of dtAreceber, including any after the first empty Doc that the
                ' loop skips.
                _oBoleto.TotalParcelas = dtAreceber.Rows.Count 'ok preenche o último campo dos bloquinhos, reproduz a quantidade som documetnos a receber.
                _oBoleto.Numero_Banco = 1 'ok
                _oBoleto.OcorrenciaOriginal = TipoOcorrencia.Remessa 'ok, entrada de cobrança eletrônica
                _oBoleto.MotivoRejeicaoComando = New List(Of String)
                _oBoleto.DescricaoMotivoRejeicaoComando = New List(Of String)
                _oBoleto.ValorDespesaCobranca = 0
                _oBoleto.ValorIOF = 0
                _oBoleto.ValorOutrasDespesas = 0
                _oBoleto.ValorOutrosCreditos = 0
                _oBoleto.ValorRecebido = 0
                _oBoleto.Referencia = ""
                _oBoleto.Versao = ""

                ' SeuNumero and NumeroDocumento are both numero_Bco passed through ZeroFill to 7
                ' positions, while NossoNumero keeps the plain integer.
                _oBoleto.SeuNumero = ZeroFill(numero_Bco.ToString, 7) 'OK, variar. Começando de 7 dígitos, o mesmo valor do cnpj
                _oBoleto.ValorDescontoAntDia = 0
                _oBoleto.TextoLivre = "Fique atento ao vencimento, este documento está sujeito á protesto."
                _oBoleto.TipoDiasProtesto = TipoDiasIntrucao.Corridos
                _oBoleto.LocalPagamento = "Pagar preferêncialmente nas agências "
                _oBoleto.EspecieDoc = "DM" 'ok
                _oBoleto.EspecieMod = "$" 'ok, R$, real.
                _oBoleto.Aceite = AceiteTitulo.Nao
                _oBoleto.Carteira = dgbancos.Rows(linhaSelecionada).Cells("Carteira").Value.ToString.Trim
                _oBoleto.NossoNumero = numero_Bco
                _oBoleto.NumeroDocumento = ZeroFill(numero_Bco.ToString, 7)
                'Trato o Documento, se tiver Letras e Números, vou manter somente os números, se não tiver letras e nem números, vou manter os sinais.

                Dim documCrie As String = ""
                ' PegaNUmerodeumaString extracts the digits of Doc; if it throws, the raw Doc text
                ' is kept so the title is still built.
                Try
                    documCrie = PegaNUmerodeumaString(dtAreceber.Rows(contador).Item("Doc").ToString).Trim
                Catch ex As Exception
                    documCrie = dtAreceber.Rows(contador).Item("Doc").ToString
                End Try

                ' When the digits are a positive number, origem is their first 9 characters
                ' zero-filled to 9; otherwise, for example a Doc of only symbols or zeros, the raw
                ' trimmed Doc is used. The second phase rebuilds this same key to find the title
                ' again.
                If Val(documCrie) > 0 Then
                    _oBoleto.origem = ZeroFill(ExtencaoSolar.Left(PegaNUmerodeumaString(dtAreceber.Rows(contador).Item("Doc").ToString).Trim, 9), 9)
                Else
                    _oBoleto.origem = dtAreceber.Rows(contador).Item("Doc").ToString.Trim
                End If

                ' The parcel comes from the last three characters of Doc without hyphens:
                ' "4512-03" gives "03", Val 3, numeric, so Parcela is 3. "12-3A" gives "3A", where
                ' Val reads 3 but IsNumeric fails, so the zero-based contador is used. "ABC" gives
                ' Val 0, so Parcela is 1.
                Dim parcela As String = ExtencaoSolar.Right(dtAreceber.Rows(contador).Item("Doc").ToString.Trim, 3).Replace("-", "")
                If Val(parcela) > 0 Then
                    If IsNumeric(parcela) = True Then
                        _oBoleto.Parcela = CInt(ExtencaoSolar.Right(dtAreceber.Rows(contador).Item("Doc").ToString.Trim, 3).Replace("-", ""))
                    Else
                        _oBoleto.Parcela = contador
                    End If
                Else
                    _oBoleto.Parcela = 1
                End If
                ' Saldo is rounded to two decimals by FormatNumber and parsed back in the current
                ' culture.
                _oBoleto.ValorDocumento = Convert.ToDecimal(FormatNumber(dtAreceber.Rows(contador).Item("Saldo").ToString.Trim, 2)) 'ok total do debito, somando juros e mora.

                ' Interest and fine come from the form text boxes; text that is not a decimal
                ' throws and ends the whole run.
                _oBoleto.ValorMoraJuros = Convert.ToDecimal(FormatNumber(Convert.ToDecimal(txtJuros.Text.Trim), 2))
                _oBoleto.ValorDesconto = Convert.ToDecimal("0,00")
                _oBoleto.ValorAbatimento = Convert.ToDecimal("0,00")
                _oBoleto.PercentualMulta = Convert.ToDecimal(FormatNumber(Convert.ToDecimal((txtMora.Text.Trim)), 2))
                _oBoleto.DataOcorrencia = FormatDateTime(Date.Now, DateFormat.ShortDate)
                _oBoleto.DataCredito = FormatDateTime(Date.Now, DateFormat.ShortDate)
                _oBoleto.DataBaixa = FormatDateTime(Date.Now, DateFormat.ShortDate)
                _oBoleto.DataDocumento = FormatDateTime(Date.Now, DateFormat.ShortDate)  'ok, data da entrega da cobrança para o banco
                _oBoleto.DataProcessamento = FormatDateTime(Date.Now, DateFormat.ShortDate)
                _oBoleto.Vencimento = FormatDateTime(dtAreceber.Rows(contador).Item("DVenc").ToString.Trim, DateFormat.ShortDate) 'ok, data de Vencimento da cobraça
                _oBoleto.DataMoraJuros = FormatDateTime(Date.Now, DateFormat.ShortDate)
                _oBoleto.DataDesconto = FormatDateTime(Date.Now, DateFormat.ShortDate)
                _oBoleto.DataAbatimento = FormatDateTime(Date.Now, DateFormat.ShortDate)
                _oBoleto.logo = ""
                'Defini a instrução
                Dim instrucao As String = ""
                'Verifica se a validadede da cobrança
                Dim diasvalidade As Integer = 0
                Dim diasprotesto As Integer = 0
                ' Assigns text straight to an Integer through implicit conversion; non-numeric
                ' text throws an InvalidCastException that reaches the outer Catch.
                diasvalidade = ((txtDias.Text.Trim))


                ' With a positive value the protest date is the due date plus that many calendar
                ' days, e.g. due date plus 5; zero or a negative value keeps the due date itself.
                If diasvalidade > 0 Then
                    _oBoleto.DataProtesto = FormatDateTime(DateAdd("d", diasvalidade, dtAreceber.Rows(contador).Item("DVenc").ToString.Trim), DateFormat.ShortDate)
                Else
                    _oBoleto.DataProtesto = FormatDateTime(dtAreceber.Rows(contador).Item("DVenc").ToString.Trim, DateFormat.ShortDate)
                End If
                'Defino as mensagens de informação do boleto.
                _oBoleto.Mensagem = New List(Of String)
                ' Mensagem always ends with two entries: the reference text, then either the
                ' protest warning or an empty string.
                Dim mensagem As String = (txtReferente.Text.Trim)
                _oBoleto.Mensagem.Add(mensagem)

                ' Uses Val on the raw text, which reads leading digits, while diasvalidade needs
                ' the whole text numeric; both give the same answer for plain numbers.
                If Val(txtDias.Text) > 0 Then
                    _oBoleto.Mensagem.Add("Favor pagar no vencimento, sujeito a protesto")
                Else
                    _oBoleto.Mensagem.Add("")
                End If
                ' The number just used for this title; it is stored as the bank's seqLocal below
                ' and is matched later through the grid column numeroSequencia.
                _oBoleto.numeroSequencia = Val(numero_Bco)

                If optCarne.Checked = True Then
                    _oBoleto.LayoutImpressao = LayoutImpressao.Facil 'Ok, boletos em bloquinhos, menos pane de papeis.
                Else
                    If optEntrega.Checked = True Then
                        _oBoleto.LayoutImpressao = LayoutImpressao.Todos
                    Else
                        _oBoleto.LayoutImpressao = LayoutImpressao.Completo 'ok, em bloquinhos ou não
                    End If
                End If

                ' Only the first title is passed True.
                If _oBoleto.IncluirTitulo(IIf(contador = 0, True, False)) = False Then
                    erro = True
                End If

                contador = contador + 1

                ' Throwing here stops the run with no PDF, but titles already included keep their
                ' saved sequence numbers.
                If erro = True Then
                    Throw New Exception("Ocorreu um problema quando tentamos incluir o Boleto na relação de Boletos à Emitir e nada foi processado.")
                End If

                ' Raised before the update, yet the update stores _oBoleto.numeroSequencia, so
                ' after title 120 seqLocal is 120 while numero_Bco is already 121.
                numero_Bco = numero_Bco + 1
                'Atualizo a Sequência depois que o boleto foi considerado serguro.
                Try
                    ' _Bco is kept after a successful update, and its CBco is read again in the
                    ' second phase.
                    _AlterarBcoBo = New AlterarBcoBo
                    _Bco = New Bco
                    _Bco.CBco = dgbancos.Rows(linhaSelecionada).Cells("Cbco").Value.ToString.Trim
                    _Bco.seqLocal = _oBoleto.numeroSequencia
                    _AlterarBcoBo._Bco = _Bco
                    _AlterarBcoBo.AlterarBco()
                Catch ex As AlterarBcoExceptions
                    frmModalGlobal = New MetroMessageBox("Não conseguimos atualizar a Sequência do Próximo Número de Boleto." & vbCrLf & _
                                                         "Você precisará informar o problema ao Suporte.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    _Bco = Nothing
                    _AlterarBcoBo = Nothing
                    GC.Collect()
                End Try
            Next

            If erro = False Then
                ' A blank _Doc is replaced by a date-time string; it names the PDF and is written
                ' into each receivable's notes.
                If _Doc.Trim = "" Then
                    _Doc = ParaDataHoraString_EX(DateTime.Now)
                End If
                ' Runs only after every title was included, so the grid holds a row for each one.
                For Each documento As DataRow In dtAreceber.Rows
                    If documento("Doc").ToString = "" Then
                        Exit For
                    End If
                    Try
                        '******************************************************************************************
                        Dim LinhaDigitavel As String = ""
                        Dim CodBarras As String = ""
                        Dim ID As Integer = 0
                        Dim Nosso_Num As String = ""
                        Dim OrigemAlt As String = ""
                        Dim CBco As String = ""

                        With BoletoSolar.oDataGrid
                            ' Scans from the top and stops at the first row whose numeroSequencia
                            ' is blank.
                            For row = 0 To .RowCount - 1
                                If .Rows(row).Cells("numeroSequencia").Value.ToString.Trim <> "" Then
                                    ' Builds the grid-side key: nine zero-filled origin digits, a
                                    ' hyphen and the zero-filled parcel, or the raw origem when it
                                    ' has no positive number.
                                    Dim teste = PegaNUmerodeumaString(.Rows(row).Cells("origem").Value.ToString.Trim)
                                    If Val(teste) > 0 Then
                                        teste = ZeroFill(ExtencaoSolar.Left(PegaNUmerodeumaString(.Rows(row).Cells("origem").Value.ToString.Trim), 9), 9) & "-" & ZeroFill(PegaNUmerodeumaString(.Rows(row).Cells("parcela_titulo").Value.ToString.Trim), 3)
                                    Else
                                        teste = .Rows(row).Cells("origem").Value.ToString.Trim
                                    End If

                                    ' Builds the receivable-side key in the same shape from Doc; a
                                    ' last-three-character suffix that is not numeric becomes
                                    ' "-000", and a Doc with no positive number stays raw.
                                    Dim parcela2 = PegaNUmerodeumaString(documento("Doc").ToString.Trim)
                                    If Val(parcela2) > 0 Then
                                        Dim teste2 As String = ZeroFill(ExtencaoSolar.Right(documento("Doc").ToString.Trim, 3).Replace("-", ""), 3)
                                        If IsNumeric(teste2) = True Then
                                            parcela2 = ZeroFill(ExtencaoSolar.Left(PegaNUmerodeumaString(documento("Doc").ToString.Trim), 9), 9) & "-" & ZeroFill(ExtencaoSolar.Right(documento("Doc").ToString.Trim, 3).Replace("-", ""), 3)
                                        Else
                                            parcela2 = ZeroFill(ExtencaoSolar.Left(PegaNUmerodeumaString(documento("Doc").ToString.Trim), 9), 9) & "-000"
                                        End If
                                    Else
                                        parcela2 = documento("Doc").ToString.Trim
                                    End If

                                    ' On a match, the sequence, bank number, digitable line and
                                    ' barcode are captured and the scan stops. With no match they
                                    ' keep their defaults, ID 0 and empty strings, and the
                                    ' receivable is still updated with them.
                                    If teste = parcela2 Then
                                        ID = .Rows(row).Cells("numeroSequencia").Value.ToString
                                        CBco = _Bco.CBco
                                        Nosso_Num = .Rows(row).Cells("NossoNum_Titulo").Value.ToString.Trim
                                        ' Origem1 is the matched key prefixed with "DPNF".
                                        OrigemAlt = "DPNF" & teste
                                        LinhaDigitavel = .Rows(row).Cells("LinhaDigitavel_Tutulo").Value.ToString.Trim
                                        CodBarras = .Rows(row).Cells("CodBarras_Titulo").Value.ToString.Trim
                                        Exit For
                                    End If
                                Else
                                    Exit For
                                End If
                            Next
                        End With

                        _AlterarAReceberBo = New AlterarAReceberBo
                        _AReceber = New AReceber

                        ' The receivable is marked as a boleto (TDoc "BOL"), Bco takes the title
                        ' sequence, COutro the bank code, and CF and CCob are set to "N".
                        _AReceber.ID = documento("ID").ToString
                        _AReceber.Origem2 = Nosso_Num
                        _AReceber.TDoc = "BOL"
                        _AReceber.DMov = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
                        _AReceber.Bco = ID
                        _AReceber.COutro = CBco
                        _AReceber.CF = "N"
                        _AReceber.CCob = "N"
                        _AReceber.Origem1 = OrigemAlt

                        Dim caminhoArquivo As String = ""
                        Dim diretorioTemp As String = Path.GetDirectoryName(Application.ExecutablePath) & "\BOLETO\PDF\"

                        ' The PDF folder under the executable directory is created when missing,
                        ' before its path is written into the notes.
                        If (Not System.IO.Directory.Exists(diretorioTemp)) Then
                            System.IO.Directory.CreateDirectory(diretorioTemp)
                        End If

                        ' Same path that ImprimirBoletoNet writes below; only the extension case
                        ' differs.
                        arquivoTemp = diretorioTemp & "Boleto_" & _Doc.Trim & ".pdf"

                        _AReceber.Obs1 = ("PDF DO BOLETO SALVO EM : " & arquivoTemp & vbCrLf)
                        _AReceber.Obs1 &= ("DOCUMENTO QUE ORIGINOU O BOLETO : " & _Doc.Trim & vbCrLf)
                        _AReceber.Obs1 &= ("NOSSO NÚMERO : " & Nosso_Num & vbCrLf)
                        _AReceber.Obs1 &= ("LINHA DIGITÁVEL : " & LinhaDigitavel & vbCrLf)
                        _AReceber.Obs1 &= ("CÓDIGO DE BARRAS : " & CodBarras)

                        _AlterarAReceberBo._AReceber = _AReceber
                        Dim _IsAlterarAreceber As Boolean = _AlterarAReceberBo.AlterarAReceber()

                        ' A False result is turned into AlterarAReceberExceptions so the same
                        ' Catch reports it; a failed row does not stop the remaining rows or the
                        ' PDF.
                        If _IsAlterarAreceber = False Then
                            Throw New AlterarAReceberExceptions
                        End If

                    Catch ex As AlterarAReceberExceptions
                        frmModalGlobal = New MetroMessageBox("Erro na tentativa alterar o Contas à Receber do Boleto : .", ex.Message, 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        _ObterRelacaobancos = Nothing
                        GC.Collect()
                    Finally
                        _AlterarAReceberBo = Nothing
                        _AReceber = Nothing
                        GC.Collect()
                    End Try
                Next

                ' The wait screen is closed before printing and opening the PDF; the outer Catch
                ' closes it as well on failure.
                Wait.BLL.Wait.Close()

                Dim oBoletosChama As New Boleto2Net.Boletos
                ' oBoletosChama ends up referring to the shared collection that holds every
                ' included title, so the new instance on the line above is replaced.
                oBoletosChama = BoletoSolar.oBoletos
                Dim entrega As Boolean = False

                ' entrega records the delivery option.
                If optEntrega.Checked = True Then
                    entrega = True
                End If

                ' Writes all titles to one PDF named Boleto_ plus _Doc in the BOLETO\PDF folder;
                ' Process.Start then opens it with the system's associated viewer.
                _oBoleto.ImprimirBoletoNet(oBoletosChama, "", "", Path.GetDirectoryName(Application.ExecutablePath) & "\BOLETO\PDF\", "Boleto_" & _Doc.Trim, True, False, True, 1)
                Dim arqPDF As String = (Path.GetDirectoryName(Application.ExecutablePath) & "\BOLETO\PDF\" & "Boleto_" & _Doc.Trim & ".PDF")
                Process.Start(arqPDF)

                ' The log entry is bank code-name followed by agency-account from the selected
                ' bank row.
                LogBoleto(dgbancos.Rows(linhaSelecionada).Cells("CBco").Value.ToString.Trim & "-" & dgbancos.Rows(linhaSelecionada).Cells("NBco").Value.ToString.Trim & " " & dgbancos.Rows(linhaSelecionada).Cells("Agencia").Value.ToString.Trim & "-" & dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim)

            End If

        Catch ex As Exception
            ' Reached for any failure in either phase not handled by an inner Catch; includes
            ' already made and sequences already saved remain.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro na tentativa de gerar o Boleto.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            _ObterRelacaobancos = Nothing
            GC.Collect()
        End Try

        'FINALIZO O BOLETO
        _oBoleto = Nothing
        _oBoleto = New BoletoSolar
        BoletoSolar.oBoletos = New Boleto2Net.Boletos
        BoletoSolar.oBoletos.Clear()
    End Sub

End Class
