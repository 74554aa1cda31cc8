' Builds a batch of bank slips for the bank in row linhaSelecionada of dgbancos, from the
' receivable rows in dtAreceber, and then writes and opens one PDF for the whole batch. Issuer
' data comes from that grid row and from row 0 of dtPessoa. Each receivable with a non-empty Doc
' loads its payer into dtSacado through DadosDoSacaco, is added to the static BoletoSolar.oBoletos
' collection through IncluirTitulo, and has its number saved to the bank through AlterarBcoBo. A
' second pass matches each receivable to a row of BoletoSolar.oDataGrid and writes the nosso
' número, digitable line and bar code back through AlterarAReceberBo. The static collection is
' reset before and after the run so batches never mix.
Imports System.IO

Imports Key.BLL
Imports Key.Entidades

Imports Financeiro.BLL

Imports Solar.Core
Imports BoletoBancario
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmChamaBoleto
    Inherits System.Windows.Forms.Form

#Region "Declaração dos Objetos"


#End Region

#Region "Declaração das Propriedades"

#End Region

#Region "Evento do Form"

#End Region

#Region "Taskes do Botões da Toolbar"
#End Region

#Region "Métodos"

    ''' <summary>
    ''' One _oBoleto instance is reused for every title. Issuer fields are set once, before the
    ''' loop, and per-title fields are overwritten on each pass, so any field not set inside the
    ''' loop carries its value from the previous title.
    ''' </summary>
    Sub GerarBoletoBradesco()
        ' Declara a variável que será usada para controlar o loop
        Dim loopInterrompido As Boolean = False

        ' Any exception inside this Try goes to the message at the Catch near the end, skipping
        ' PDF generation. That includes a failed CInt or CDate on a text box or on a due date. The
        ' reset after End Try runs in both cases.
        Try

            ' BoletoSolar.oBoletos is shared, so it is replaced and cleared twice here. This keeps
            ' titles left from an earlier run out of this batch.
            _oBoleto = New BoletoBancario.Boleto.BoletoSolar
            BoletoBancario.Boleto.BoletoSolar.oBoletos = New Boleto2Net.Boletos
            BoletoBancario.Boleto.BoletoSolar.oBoletos.Clear()
            _oBoleto = Nothing
            System.GC.Collect()
            _oBoleto = New BoletoBancario.Boleto.BoletoSolar
            BoletoBancario.Boleto.BoletoSolar.oBoletos = New Boleto2Net.Boletos
            BoletoBancario.Boleto.BoletoSolar.oBoletos.Clear()
            'Dados
            _oBoleto.TipoCobranca = _tipCobranca

            ' The sizes are the lengths of the trimmed agency and account text; for example, an
            ' agency of "1234" gives 4.
            _oBoleto.TamanhoAgencia = dgbancos.Rows(linhaSelecionada).Cells("Agencia").Value.ToString.Trim.Length
            _oBoleto.TamanhoConta = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim.Length

            _oBoleto.Agencia_Cedente = dgbancos.Rows(linhaSelecionada).Cells("Agencia").Value.ToString.Trim
            _oBoleto.AgenciaDigito_Cedente = dgbancos.Rows(linhaSelecionada).Cells("digAg").Value.ToString.Trim

            _oBoleto.Bairro_Cedente = dtPessoa.Rows(0)("Bair").ToString.Trim
            _oBoleto.CaracTitulo = BoletoBancario.Boleto.Enumeradores.CaracTitulo.Simples
            _oBoleto.CEP_Cedente = dtPessoa.Rows(0)("Cep").ToString.Trim
            _oBoleto.Cidade_Cedente = dtPessoa.Rows(0)("Cid").ToString.Trim
            _oBoleto.CNPJCPF_Cedente = dtPessoa.Rows(0)("CGC").ToString.Trim

            ' CCor feeds both CodigoCedente and Conta_Cedente, while the convenio comes from the
            ' seqBanco column.
            _oBoleto.CodigoCedente = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim

            _oBoleto.CodigoTransmissao = ""
            _oBoleto.Complemento_Cedente = ""
            _oBoleto.Convenio_Cedente = dgbancos.Rows(linhaSelecionada).Cells("seqBanco").Value.ToString.Trim
            _oBoleto.Conta_Cedente = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim
            _oBoleto.ContaDigito_Cedente = dgbancos.Rows(linhaSelecionada).Cells("digCC").Value.ToString.Trim
            _oBoleto.Logradouro_Cedente = dtPessoa.Rows(0)("End").ToString.Trim
            _oBoleto.Modalidade = ""
            _oBoleto.Nome_Cedente = dtPessoa.Rows(0)("NClifor").ToString.Trim
            _oBoleto.NumeroRes = ""
            _oBoleto.ResponEmissao = BoletoBancario.Boleto.Enumeradores.ResponEmissao.BancoEmite
            _oBoleto.Telefone_Cedente = dtPessoa.Rows(0)("Fone1").ToString.Trim
            _oBoleto.TipoDocumento = BoletoBancario.Boleto.Enumeradores.TipoDocumento.Tradicional
            _oBoleto.TipoInscricao_Cedente = BoletoBancario.Boleto.Enumeradores.PessoaCedente.Juridica
            _oBoleto.UF_Cedente = dtPessoa.Rows(0)("UF").ToString.Trim

            _oBoleto.DataArquivo = FormatDateTime(Date.Now, DateFormat.ShortDate)
            _oBoleto.DataCredito = FormatDateTime(Date.Now, DateFormat.ShortDate)
            ' The remittance directory is the folder holding the running executable.
            _oBoleto.DirArqRemessa = Path.GetDirectoryName(Application.ExecutablePath)
            _oBoleto.LayoutRemessa = Boleto.Enumeradores.LayoutRemessa.CNAB400

            _oBoleto.NomeArqRemessa = ""
            _oBoleto.NomeArqRetorno = ""

            ' NumBco is the starting number returned by ObterUltimoBoletoBanco for the bank code
            ' in CBco. Each title uses one number, and the value is incremented after each title.
            Dim NumBco As Integer = ObterUltimoBoletoBanco(CInt(dgbancos.Rows(linhaSelecionada).Cells("CBco").Value.ToString.Trim))

            ' i advances in step with the For Each, so dtAreceber.Rows(i) is always the same row
            ' as oLinha.
            Dim i As Integer = 0
            For Each oLinha As DataRow In dtAreceber.Rows
                ' The first row with an empty Doc ends the loop, so no row after it is issued. The
                ' second pass stops at the same row.
                If oLinha("Doc").ToString = "" Then
                    Exit For
                End If

                ' DadosDoSacaco must run before the reads below, because they take the payer's
                ' data from row 0 of dtSacado.
                Call DadosDoSacaco(CInt(dtAreceber.Rows(i)("CClifor").ToString.Trim))

                _oBoleto.Nome_Sacado = dtSacado.Rows(0)("NClifor").ToString.Trim
                ' The payer's document number is CGC when that is not empty; otherwise it is CPF.
                _oBoleto.CNPJCPF_Sacado = IIf(dtSacado.Rows(0)("CGC").ToString.Trim = "", dtSacado.Rows(0)("CPF").ToString.Trim, dtSacado.Rows(0)("CGC").ToString.Trim)
                _oBoleto.Email_Sacado = ""
                ' With chkCobranca unchecked, the main address columns are used.
                If Not chkCobranca.Checked Then
                    _oBoleto.Logradouro_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0)("End").ToString.Trim, True, False)
                    _oBoleto.Numero_Sacado = ""
                    _oBoleto.Complemento_Sacado = ""
                    _oBoleto.Bairro_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0)("bair").ToString.Trim, True, False)
                    _oBoleto.Cidade_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0)("CId").ToString.Trim, True, False)
                    _oBoleto.UF_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0)("UF").ToString.Trim, True, False)
                    _oBoleto.CEP_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0)("Cep").ToString.Trim, True, True)
                Else
                    ' The billing address columns (EndCob, bairCob, CIdCob, UFCob, CepCob) are
                    ' used only when EndCob has text. Otherwise the code falls back to the main
                    ' address, so an empty billing address never reaches the slip.
                    If dtSacado.Rows(0)("EndCob").ToString.Trim <> "" Then
                        _oBoleto.Logradouro_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0)("EndCob").ToString.Trim, True, False)
                        _oBoleto.Numero_Sacado = ""
                        _oBoleto.Complemento_Sacado = ""
                        _oBoleto.Bairro_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0)("bairCob").ToString.Trim, True, False)
                        _oBoleto.Cidade_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0)("CIdCob").ToString.Trim, True, False)
                        _oBoleto.UF_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0)("UFCob").ToString.Trim, True, False)
                        _oBoleto.CEP_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0)("CepCob").ToString.Trim, True, True)
                    Else
                        _oBoleto.Logradouro_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0)("End").ToString.Trim, True, False)
                        _oBoleto.Numero_Sacado = ""
                        _oBoleto.Complemento_Sacado = ""
                        _oBoleto.Bairro_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0)("bair").ToString.Trim, True, False)
                        _oBoleto.Cidade_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0)("CId").ToString.Trim, True, False)
                        _oBoleto.UF_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0)("UF").ToString.Trim, True, False)
                        _oBoleto.CEP_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0)("Cep").ToString.Trim, True, True)
                    End If
                End If

                _oBoleto.postoCop = dgbancos.Rows(linhaSelecionada).Cells("PostoCop").Value.ToString.Trim

                _oBoleto.CarteiraEnvio = Boleto.Enumeradores.CarteiraEnvio.Op01

                ' TotalParcelas counts every row of dtAreceber, including any rows after a blank
                ' Doc that the loop never reaches.
                _oBoleto.TotalParcelas = dtAreceber.Rows.Count
                '---------------------------------------
                'Retorno
                _oBoleto.Numero_Banco = 237
                _oBoleto.OcorrenciaOriginal = BoletoBancario.Boleto.Enumeradores.TipoOcorrencia.Remessa
                _oBoleto.MotivoRejeicaoComando = New List(Of String)
                _oBoleto.DescricaoMotivoRejeicaoComando = New List(Of String)
                _oBoleto.ValorDespesaCobranca = 0.0
                _oBoleto.ValorIOF = 0.0
                _oBoleto.ValorOutrasDespesas = 0.0
                _oBoleto.ValorOutrosCreditos = 0.0
                _oBoleto.ValorRecebido = 0.0
                _oBoleto.Referencia = ""
                _oBoleto.Versao = ""
                '------------------------------------
                _oBoleto.SeuNumero = ExtencaoSolar.ZeroFill(NumBco.ToString, 7)

                _oBoleto.ValorDescontoAntDia = 0.0
                _oBoleto.TextoLivre = "Fique atento ao vencimento, este documento está sujeito á protesto."    'TEXO LIVRE DO BOLETO
                _oBoleto.TipoDiasProtesto = BoletoBancario.Boleto.Enumeradores.TipoDiasIntrucao.DiasCorridos
                _oBoleto.LocalPagamento = "Pagar preferêncialmente nas agências "    'LOCAL DE PAGAMENTO
                _oBoleto.EspecieDoc = "DM"    'ESPECIE XXX 
                _oBoleto.EspecieMod = "$"    'MOEDA R$
                _oBoleto.Aceite = BoletoBancario.Boleto.Enumeradores.AceiteTitulo.N
                _oBoleto.Carteira = dgbancos.Rows(linhaSelecionada).Cells("Carteira").Value.ToString.Trim                                                 'TIPO DA CARTEIRA

                _oBoleto.NossoNumero = CStr(NumBco)

                _oBoleto.NumeroDocumento = ExtencaoSolar.ZeroFill(NumBco.ToString, 7)

                Dim numeroArecebr As String = ""
                Try
                    ' If PegaNUmerodeumaString throws on this Doc, the raw Doc text is used for
                    ' the test below.
                    numeroArecebr = ExtencaoSolar.PegaNUmerodeumaString(dtAreceber.Rows(i)("Doc").ToString).Trim
                Catch ex As Exception
                    numeroArecebr = dtAreceber.Rows(i)("Doc").ToString
                End Try


                ' When Val of that text is above zero, origem is built with Left 9 and ZeroFill 9;
                ' otherwise it is the trimmed Doc. The second pass rebuilds this same form to find
                ' the title again, so the two must stay in step.
                If Val(numeroArecebr) > 0 Then
                    _oBoleto.origem = ExtencaoSolar.ZeroFill(ExtencaoSolar.Left(ExtencaoSolar.PegaNUmerodeumaString(dtAreceber.Rows(i)("Doc").ToString).Trim, 9), 9)
                Else
                    _oBoleto.origem = dtAreceber.Rows(i)("Doc").ToString.Trim
                End If

                ' The parcela is taken from the last three characters of Doc, with hyphens
                ' removed. A tail of "-01" gives "01": Val is 1 and the text is numeric, so
                ' Parcela is 1. A tail such as "1A" has Val 1 but is not numeric, so Parcela
                ' becomes the row index i. A tail with no leading digit has Val 0, so Parcela is
                ' 1.
                Dim parcela As String = ExtencaoSolar.Right(dtAreceber.Rows(i)("Doc").ToString.Trim, 3).Replace("-", "")
                If Val(parcela) > 0 Then

                    If IsNumeric(parcela) Then
                        _oBoleto.Parcela = CInt(ExtencaoSolar.Right(dtAreceber.Rows(i)("Doc").ToString.Trim, 3).Replace("-", ""))

                    Else
                        _oBoleto.Parcela = i
                    End If
                Else
                    _oBoleto.Parcela = 1
                End If


                ' Saldo is rounded to two decimals before conversion. Interest and fine come from
                ' txtJuros and txtMora, and a non-numeric entry in either throws and aborts the
                ' whole batch.
                _oBoleto.ValorDocumento = Convert.ToDecimal(FormatNumber(dtAreceber.Rows(i)("Saldo").ToString.Trim, 2))
                _oBoleto.ValorMoraJuros = Convert.ToDecimal(FormatNumber(Convert.ToDecimal(txtJuros.Text.Trim), 2))
                _oBoleto.ValorDesconto = Convert.ToDecimal("0,00")
                _oBoleto.ValorAbatimento = Convert.ToDecimal("0,00")
                _oBoleto.PercentualMulta = Convert.ToDecimal(FormatNumber(Convert.ToDecimal(txtMora.Text.Trim), 2))

                _oBoleto.DataOcorrencia = FormatDateTime(Date.Now, DateFormat.ShortDate)
                _oBoleto.DataCredito = FormatDateTime(Date.Now, DateFormat.ShortDate)
                _oBoleto.DataBaixa = FormatDateTime(Date.Now, DateFormat.ShortDate)
                _oBoleto.DataDocumento = FormatDateTime(Date.Now, DateFormat.ShortDate)
                _oBoleto.DataProcessamento = FormatDateTime(Date.Now, DateFormat.ShortDate)
                ' Only Vencimento comes from the receivable's DVenc; every other date on the title
                ' is today's short date.
                _oBoleto.Vencimento = FormatDateTime(CDate(dtAreceber.Rows(i)("DVenc").ToString.Trim), DateFormat.ShortDate)
                _oBoleto.DataMoraJuros = FormatDateTime(Date.Now, DateFormat.ShortDate)
                _oBoleto.DataDesconto = FormatDateTime(Date.Now, DateFormat.ShortDate)
                _oBoleto.DataAbatimento = FormatDateTime(Date.Now, DateFormat.ShortDate)

                _oBoleto.logo = ""


                Dim msgAviso As String = ""
                Dim numdias As Integer = 0
                Dim ValMulta As Integer = 0

                ' The protest date is DVenc plus txtDias days; for example, 5 gives the due day
                ' plus five. Zero or a negative value gives the due date itself. Empty or
                ' non-numeric text makes CInt throw.
                numdias = CInt(txtDias.Text.Trim)
                If numdias > 0 Then
                    _oBoleto.DataProtesto = FormatDateTime(DateAdd("d", numdias, dtAreceber.Rows(i)("DVenc").ToString.Trim), DateFormat.ShortDate)
                Else
                    _oBoleto.DataProtesto = FormatDateTime(CDate(dtAreceber.Rows(i)("DVenc").ToString.Trim), DateFormat.ShortDate)
                End If

                ' A new list is built for each title, so every slip carries exactly two message
                ' lines: the txtReferente text, then the protest warning or an empty string.
                _oBoleto.Mensagem = New List(Of String)
                Dim linhaComp As String = txtReferente.Text.Trim
                _oBoleto.Mensagem.Add(linhaComp)

                ' mensagem de Aviso de Protesto
                If Val(txtDias.Text) > 0 Then
                    _oBoleto.Mensagem.Add("Favor pagar no vencimento, sujeito a protesto")
                Else
                    _oBoleto.Mensagem.Add("")
                End If

                ' numeroSequencia carries the number of this title. It is saved as the bank's
                ' seqLocal and later read back from the numeroSequencia column of oDataGrid.
                _oBoleto.numeroSequencia = Val(NumBco)

                ' The layout is chosen in priority order: carnê first, then the delivery slip,
                ' then the plain slip.
                If optCarne.Checked Then
                    _oBoleto.LayoutImpressao = Boleto.Enumeradores.LayoutImpressao.Carne
                Else
                    If optEntrega.Checked Then
                        _oBoleto.LayoutImpressao = Boleto.Enumeradores.LayoutImpressao.boletoEntrega
                    Else
                        _oBoleto.LayoutImpressao = Boleto.Enumeradores.LayoutImpressao.boleto
                    End If
                End If

                ' chama o metodo para mandar imprimir o boleto
                If Not _oBoleto.IncluirTitulo(IIf(i = 0, True, False)) Then
                    ' IncluirTitulo receives True only for the first title (i = 0). A False result
                    ' marks the loop as interrupted.
                    loopInterrompido = True
                End If


                i += 1
                ' The throw jumps to the outer Catch, so no PDF is produced and no receivable is
                ' updated. Sequence numbers saved for earlier titles stay saved.
                If loopInterrompido = True Then
                    Throw New Exception("Ocorreu um problema quando tentamos incluir o Boleto na relação de Boletos à Emitir e nada foi processado.")
                End If

                ' NumBco moves to the next number. The save below uses _oBoleto.numeroSequencia,
                ' which still holds the number just issued.
                NumBco = NumBco + 1


                Try
                    ' The bank's sequence is saved after every title, so the numbers of titles
                    ' already included are stored even if a later title fails.
                    _AlterarBcoBo = New AlterarBcoBo
                    _Bco = New Bco
                    _Bco.CBco = CInt(dgbancos.Rows(linhaSelecionada).Cells("Cbco").Value.ToString.Trim)
                    _Bco.seqLocal = _oBoleto.numeroSequencia
                    _AlterarBcoBo._Bco = _Bco
                    _AlterarBcoBo.AlterarBco()
                Catch ex As AlterarBcoExceptions
                    ' A failed save only shows this message. The loop goes on with the NumBco held
                    ' in memory.
                    frmModalGlobal = New MetroMessageBox("Não conseguimos atualizar a Sequência do Próximo Número de Boleto." & vbNewLine & _
                                                    "Você precisará informar o problema ao Suporte.", _
                                                    ex.Message, 2, 0)
                    frmModalGlobal.ShowDialog()
                    _Bco = Nothing

                    _AlterarBcoBo = Nothing
                    System.GC.Collect()
                End Try


            Next

            ' The second pass runs only when every title was included. It writes each slip's bank
            ' data back to its receivable.
            If loopInterrompido = False Then
                '  GERAR O BOLETO

                If _Doc.Trim = "" Then
                    ' When _Doc is empty, a date-time string from ParaDataHoraString_EX becomes
                    ' the document name. That name is used for the PDF file and in Obs1.
                    _Doc = ExtencaoSolar.ParaDataHoraString_EX(Date.Now)
                End If

                For Each oLinha As DataRow In dtAreceber.Rows
                    If oLinha("Doc").ToString <> "" Then
                        Try

                            Dim linhadigit As String = ""
                            Dim codbarra As String = ""
                            Dim numlocal As Integer = 0
                            Dim nosso_numero As String = ""
                            Dim nosso_num As String = ""
                            Dim cod_banco As String = ""

                            ' The grid is scanned for the row whose key equals this receivable's
                            ' key, and the scan stops at the first row with an empty
                            ' numeroSequencia.
                            Dim dtBoletoPDF As DataGridView = BoletoBancario.Boleto.BoletoSolar.oDataGrid
                            For j As Integer = 0 To dtBoletoPDF.RowCount - 1
                                If dtBoletoPDF.Rows(j).Cells("numeroSequencia").Value.ToString.Trim <> "" Then
                                    Dim origemBoleto As String = ExtencaoSolar.PegaNUmerodeumaString(dtBoletoPDF.Rows(j).Cells("origem").Value.ToString.Trim)
                                    If Val(origemBoleto) > 0 Then
                                        ' The grid key is origem cut and padded to 9, then a
                                        ' hyphen, then parcela_titulo padded to 3.
                                        origemBoleto = ExtencaoSolar.ZeroFill(ExtencaoSolar.Left(ExtencaoSolar.PegaNUmerodeumaString(dtBoletoPDF.Rows(j).Cells("origem").Value.ToString.Trim), 9), 9) & "-" & ExtencaoSolar.ZeroFill(ExtencaoSolar.PegaNUmerodeumaString(dtBoletoPDF.Rows(j).Cells("parcela_titulo").Value.ToString.Trim), 3)
                                    Else
                                        origemBoleto = dtBoletoPDF.Rows(j).Cells("origem").Value.ToString.Trim
                                    End If

                                    Dim numeroArec As String = ExtencaoSolar.PegaNUmerodeumaString(oLinha("Doc").ToString.Trim)
                                    If Val(numeroArec) > 0 Then
                                        ' The receivable key is rebuilt in the same form from Doc.
                                        ' When the three-character tail is not numeric, the suffix
                                        ' becomes "-000".
                                        Dim parcela_ As String = ExtencaoSolar.ZeroFill(ExtencaoSolar.Right(oLinha("Doc").ToString.Trim, 3).Replace("-", ""), 3)

                                        If IsNumeric(parcela_) Then
                                            numeroArec = ExtencaoSolar.ZeroFill(ExtencaoSolar.Left(ExtencaoSolar.PegaNUmerodeumaString(oLinha("Doc").ToString.Trim), 9), 9) & "-" & ExtencaoSolar.ZeroFill(ExtencaoSolar.Right(oLinha("Doc").ToString.Trim, 3).Replace("-", ""), 3)
                                        Else
                                            numeroArec = ExtencaoSolar.ZeroFill(ExtencaoSolar.Left(ExtencaoSolar.PegaNUmerodeumaString(oLinha("Doc").ToString.Trim), 9), 9) & "-" & "000"
                                        End If
                                    Else
                                        numeroArec = oLinha("Doc").ToString.Trim
                                    End If

                                    ' On a match the sequence number, nosso número, digitable line
                                    ' and bar code are taken from that grid row. With no match
                                    ' they keep their initial 0 and empty strings.
                                    If origemBoleto = numeroArec Then
                                        numlocal = CInt(dtBoletoPDF.Rows(j).Cells("numeroSequencia").Value.ToString)
                                        ' The bank code is read from the _Bco left by the last
                                        ' pass of the first loop.
                                        cod_banco = _Bco.CBco
                                        nosso_numero = dtBoletoPDF.Rows(j).Cells("NossoNum_Titulo").Value.ToString.Trim
                                        ' Origem1 is stored as "DPNF" followed by the matched key.
                                        nosso_num = "DPNF" + origemBoleto

                                        linhadigit = dtBoletoPDF.Rows(j).Cells("LinhaDigitavel_Tutulo").Value.ToString.Trim
                                        codbarra = dtBoletoPDF.Rows(j).Cells("CodBarras_Titulo").Value.ToString.Trim
                                        Exit For
                                    End If
                                Else
                                    Exit For
                                End If
                            Next
                            dtBoletoPDF = Nothing

                            _AlterarAReceberBo = New AlterarAReceberBo
                            _AReceber = New AReceber
                            ' The receivable is updated by its ID. TDoc is set to "BOL", Bco gets
                            ' the slip's sequence number, COutro gets the bank code, and CF and
                            ' CCob both get "N".
                            _AReceber.ID = CInt(oLinha("ID").ToString)

                            _AReceber.Origem2 = nosso_numero

                            _AReceber.TDoc = "BOL"
                            _AReceber.DMov = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
                            _AReceber.Bco = CInt(numlocal)
                            _AReceber.COutro = CInt(cod_banco)
                            _AReceber.CF = "N"
                            _AReceber.CCob = "N"

                            _AReceber.Origem1 = nosso_num

                            ' Identificação e gravação do arquivo PDF 
                            ' ver se já existe o diretório pra guardar
                            Dim nomArqTemp As String = ""
                            ' The BOLETO\PDF folder under the executable's folder is created if it
                            ' is absent. The same folder is where ImprimirBoletoNet writes the PDF
                            ' below.
                            Dim dir As String = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\BOLETO\PDF\"
                            If Not IO.Directory.Exists(dir) Then
                                IO.Directory.CreateDirectory(dir)
                            End If
                            ' The file name depends only on _Doc, so every receivable in the batch
                            ' records the same PDF path.
                            arquivoTemp = dir & "Boleto_" & _Doc.Trim & ".pdf"
                            _AReceber.Obs1 = "PDF DO BOLETO SALVO EM : " + arquivoTemp + vbNewLine
                            _AReceber.Obs1 += "DOCUMENTO QUE ORIGINOU O BOLETO : " + _Doc.Trim + vbNewLine
                            _AReceber.Obs1 += "NOSSO NÚMERO : " + nosso_numero + vbNewLine
                            _AReceber.Obs1 += "LINHA DIGITÁVEL : " + linhadigit + vbNewLine
                            _AReceber.Obs1 += "CÓDIGO DE BARRAS : " + codbarra

                            _AlterarAReceberBo._AReceber = _AReceber
                            ' A False result is turned into AlterarAReceberExceptions so it shares
                            ' the message path with a thrown failure. The loop then continues with
                            ' the next row.
                            Dim resultAlt As Boolean = _AlterarAReceberBo.AlterarAReceber()
                            ' se nao alterou e nao deu Execption
                            If Not resultAlt Then
                                Throw New AlterarAReceberExceptions
                            End If

                        Catch ex As AlterarAReceberExceptions
                            frmModalGlobal = New MetroMessageBox("Erro na tentativa alterar o Contas à Receber do Boleto : .", _
                                                        ex.Message, 2, 0)
                            frmModalGlobal.ShowDialog()
                            _ObterRelacaobancos = Nothing
                            System.GC.Collect()
                        Finally
                            ' Runs for every row, success or failure, so each receivable gets
                            ' fresh objects.
                            _AlterarAReceberBo = Nothing
                            _AReceber = Nothing
                            System.GC.Collect()
                        End Try
                    Else
                        Exit For
                    End If
                Next

                Wait.BLL.Wait.Close()


                ' Boletos ends up referring to the shared BoletoSolar.oBoletos collection filled
                ' by IncluirTitulo.
                Dim Boletos = New Boleto2Net.Boletos
                Boletos = BoletoBancario.Boleto.BoletoSolar.oBoletos


                Dim arqpdf As Boolean = False
                If optEntrega.Checked Then
                    arqpdf = True
                End If

                ' The whole batch is written as one PDF named "Boleto_" plus _Doc in the
                ' BOLETO\PDF folder.
                _oBoleto.ImprimirBoletoNet(Boletos, "", "", System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\BOLETO\PDF\", "Boleto_" & _Doc.Trim, True, False, True, 1)
                Dim caminho As String = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\BOLETO\PDF\" & "Boleto_" & _Doc.Trim & ".PDF"
                ' Process.Start opens the PDF with the application the system associates with that
                ' file type.
                Process.Start(caminho)

                ' The log text has the form "CBco-NBco Agencia-CCor", taken from the selected bank
                ' row.
                LogBoleto(dgbancos.Rows(linhaSelecionada).Cells("CBco").Value.ToString.Trim & "-" & dgbancos.Rows(linhaSelecionada).Cells("NBco").Value.ToString.Trim & " " & dgbancos.Rows(linhaSelecionada).Cells("Agencia").Value.ToString.Trim & "-" & dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim)
            End If

            ' GERAR O BOLETO, OU SE OCORREU O LOOP INTERROMPIDO
        Catch ex As Exception
            ' The error path also closes the wait window before showing the message, so the window
            ' never stays open behind the dialog.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro na tentativa de gerar o Boleto.", _
                                                     ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
            _ObterRelacaobancos = Nothing
            System.GC.Collect()
        End Try

        ' This reset runs after both success and failure, leaving an empty shared collection for
        ' the next call.
        _oBoleto = Nothing
        _oBoleto = New BoletoBancario.Boleto.BoletoSolar
        BoletoBancario.Boleto.BoletoSolar.oBoletos = New Boleto2Net.Boletos
        BoletoBancario.Boleto.BoletoSolar.oBoletos.Clear()

    End Sub

#End Region

End Class
