' Issues bank payment slips (boletos) through the BoletoBancario component for the receivables
' listed in dtAreceber, using the bank row picked in dgbancos and the company data in dtPessoa. A
' first pass fills _oBoleto with the beneficiary data, then adds one title per receivable, giving
' each a consecutive nosso número and saving that number as the bank's sequence. A second pass
' matches each receivable against the generated titles in BoletoSolar.oDataGrid and writes the
' boleto data back into the receivable. Afterwards the print form for the chosen layout opens with
' the collected e-mail recipients, and a log entry is saved. The form's grids, tables and option
' controls must already be loaded before GerarBoletoCaixa runs.
Imports System.IO
Imports BoletoBancario
Imports BoletoBancario.Boleto
Imports BoletoBancario.Boleto.Enumeradores
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Key.BLL
Imports Key.Entidades
Imports Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Wait.BLL

Partial Public Class frmChamaBoleto
    Inherits Form


#Region "HOME BANK"

    ''' <summary>
    ''' Builds and registers the boletos in two passes over dtAreceber, then opens the print form.
    ''' Any exception not caught inside the loops, including the one raised when a title is
    ''' rejected, ends up in the outer Catch, which closes the wait dialog and shows the message. It
    ''' requires dgbancos to have a valid row at linhaSelecionada and dtPessoa to have at least one
    ''' row.
    ''' </summary>
    Public Sub GerarBoletoCaixa()
        Dim erro As String = ""
        Dim Existe As Boolean = False
        Try
            ' The beneficiary (cedente) fields are set once, before the loop, so every title
            ' shares them. Bank data comes from the selected dgbancos row and company data from
            ' row 0 of dtPessoa.
            _oBoleto.TipoCobranca = _tipCobranca
            _oBoleto.Agencia_Cedente = dgbancos.Rows(linhaSelecionada).Cells("Agencia").Value.ToString.Trim
            _oBoleto.AgenciaDigito_Cedente = ""
            _oBoleto.Bairro_Cedente = dtPessoa.Rows(0)("Bair").ToString.Trim
            _oBoleto.CaracTitulo = CaracTitulo.TipoSimples
            _oBoleto.CEP_Cedente = dtPessoa.Rows(0)("Cep").ToString.Trim
            _oBoleto.Cidade_Cedente = dtPessoa.Rows(0)("Cid").ToString.Trim
            _oBoleto.CNPJCPF_Cedente = dtPessoa.Rows(0)("CGC").ToString.Trim
            ' CodigoCedente and Conta_Cedente both receive the CCor cell, and the bank's seqBanco
            ' cell is used as the agreement (convênio) code.
            _oBoleto.CodigoCedente = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim
            _oBoleto.CodigoTransmissao = ""
            _oBoleto.Complemento_Cedente = ""
            _oBoleto.Conta_Cedente = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim
            _oBoleto.ContaDigito_Cedente = dgbancos.Rows(linhaSelecionada).Cells("digCC").Value.ToString.Trim
            _oBoleto.Convenio_Cedente = dgbancos.Rows(linhaSelecionada).Cells("seqBanco").Value.ToString.Trim
            _oBoleto.Logradouro_Cedente = dtPessoa.Rows(0)("End").ToString.Trim
            _oBoleto.Modalidade = ""
            _oBoleto.Nome_Cedente = dtPessoa.Rows(0)("NClifor").ToString.Trim
            _oBoleto.NumeroRes = ""
            _oBoleto.ResponEmissao = ResponEmissao.Cedente
            _oBoleto.Telefone_Cedente = dtPessoa.Rows(0)("Fone1").ToString.Trim
            _oBoleto.TipoDocumento = TipoDocumento.Escritural
            _oBoleto.TipoInscricao_Cedente = PessoaCedente.PessoaJuridica
            _oBoleto.UF_Cedente = dtPessoa.Rows(0)("UF").ToString.Trim
            ' FormatDateTime returns a string holding today's short date, which is converted back
            ' when assigned to the date properties. The same pattern is used for every date set
            ' below.
            _oBoleto.DataArquivo = FormatDateTime(Date.Now, DateFormat.ShortDate)
            _oBoleto.DataCredito = FormatDateTime(Date.Now, DateFormat.ShortDate)
            _oBoleto.DirArqRemessa = Path.GetDirectoryName(Application.ExecutablePath)
            _oBoleto.LayoutRemessa = LayoutRemessa.Cnab400
            _oBoleto.NomeArqRemessa = ""
            _oBoleto.NomeArqRetorno = ""
            Dim cont As Integer
            Dim nnum As Integer
            ' nnum starts at the value ObterUltimoBoletoBanco returns for the bank code and goes
            ' up by one per title. Each title's nosso número is nnum at the moment it is built.
            nnum = ObterUltimoBoletoBanco(dgbancos.Rows(linhaSelecionada).Cells("CBco").Value.ToString.Trim)
            cont = 0
            ' Rows are processed in order, and the first row with an empty Doc ends the loop. Rows
            ' after it are never issued, and the second pass stops at the same row.
            For Each dr As DataRow In dtAreceber.Rows
                If dr("Doc").ToString <> "" Then
                    ' cont tracks the index of dr, so dtAreceber.Rows(cont) is the current row.
                    ' The client code is converted implicitly to Integer, so a non-numeric value
                    ' raises an error into the outer Catch.
                    Dim isSa As Integer = dtAreceber.Rows(cont)("CClifor").ToString.Trim
                    ' DadosDoSacaco refills dtSacado for this client, and every payer field below
                    ' reads row 0 of that table.
                    DadosDoSacaco(isSa)
                    _oBoleto.Nome_Sacado = dtSacado.Rows(0)("NClifor").ToString.Trim
                    ' Uses the CGC column when it has a value, otherwise the CPF column.
                    _oBoleto.CNPJCPF_Sacado = IIf(dtSacado.Rows(0)("CGC").ToString.Trim = "", dtSacado.Rows(0)("CPF").ToString.Trim, dtSacado.Rows(0)("CGC").ToString.Trim)
                    _oBoleto.Email_Sacado = ""
                    ' With chkCobranca unchecked the main address is used. When it is checked, the
                    ' billing address is used, but only if EndCob is filled; otherwise it falls
                    ' back to the main address. Street number and complement are always sent
                    ' empty.
                    If chkCobranca.Checked = False Then
                        _oBoleto.Logradouro_Sacado = PreparaStringNFe(dtSacado.Rows(0)("End").ToString.Trim, True, False)
                        _oBoleto.Numero_Sacado = ""
                        _oBoleto.Complemento_Sacado = ""
                        _oBoleto.Bairro_Sacado = PreparaStringNFe(dtSacado.Rows(0)("bair").ToString.Trim, True, False)
                        _oBoleto.Cidade_Sacado = PreparaStringNFe(dtSacado.Rows(0)("CId").ToString.Trim, True, False)
                        _oBoleto.UF_Sacado = PreparaStringNFe(dtSacado.Rows(0)("UF").ToString.Trim, True, False)
                        _oBoleto.CEP_Sacado = PreparaStringNFe(dtSacado.Rows(0)("Cep").ToString.Trim, True, True)
                    Else
                        If dtSacado.Rows(0)("EndCob").ToString.Trim <> "" Then
                            _oBoleto.Logradouro_Sacado = PreparaStringNFe(dtSacado.Rows(0)("EndCob").ToString.Trim, True, False)
                            _oBoleto.Numero_Sacado = ""
                            _oBoleto.Complemento_Sacado = ""
                            _oBoleto.Bairro_Sacado = PreparaStringNFe(dtSacado.Rows(0)("bairCob").ToString.Trim, True, False)
                            _oBoleto.Cidade_Sacado = PreparaStringNFe(dtSacado.Rows(0)("CIdCob").ToString.Trim, True, False)
                            _oBoleto.UF_Sacado = PreparaStringNFe(dtSacado.Rows(0)("UFCob").ToString.Trim, True, False)
                            _oBoleto.CEP_Sacado = PreparaStringNFe(dtSacado.Rows(0)("CepCob").ToString.Trim, True, True)
                        Else
                            _oBoleto.Logradouro_Sacado = PreparaStringNFe(dtSacado.Rows(0)("End").ToString.Trim, True, False)
                            _oBoleto.Numero_Sacado = ""
                            _oBoleto.Complemento_Sacado = ""
                            _oBoleto.Bairro_Sacado = PreparaStringNFe(dtSacado.Rows(0)("bair").ToString.Trim, True, False)
                            _oBoleto.Cidade_Sacado = PreparaStringNFe(dtSacado.Rows(0)("CId").ToString.Trim, True, False)
                            _oBoleto.UF_Sacado = PreparaStringNFe(dtSacado.Rows(0)("UF").ToString.Trim, True, False)
                            _oBoleto.CEP_Sacado = PreparaStringNFe(dtSacado.Rows(0)("Cep").ToString.Trim, True, True)
                        End If
                    End If

                    _oBoleto.LocalPagamento = "Pagar preferêncialmente nas agências "
                    ' codigo modelo do boleto
                    _oBoleto.EspecieDoc = "DM"
                    _oBoleto.EspecieMod = "$"

                    _oBoleto.Aceite = AceiteTitulo.Sim
                    ' Saldo is rounded to two decimals through FormatNumber and parsed back. For
                    ' example, a balance of 150.456 becomes 150.46.
                    _oBoleto.ValorDocumento = Convert.ToDecimal(FormatNumber(dtAreceber.Rows(cont)("Saldo").ToString.Trim, 2))
                    ' Deve Ser numerico; Maximo 7 digitos.
                    _oBoleto.NossoNumero = nnum
                    _oBoleto.NumeroDocumento = PreparaStringNFe(PegaNUmerodeumaString(dtAreceber.Rows(cont)("Doc").ToString).Trim, True)
                    _oBoleto.Vencimento = FormatDateTime(CDate(dtAreceber.Rows(cont)("DVenc").ToString.Trim), DateFormat.ShortDate)

                    _oBoleto.Carteira = dgbancos.Rows(linhaSelecionada).Cells("Carteira").Value.ToString.Trim
                    ' txtJuros is converted directly, so a blank or non-numeric entry throws and
                    ' aborts the whole run. txtMora goes through isNumero first.
                    _oBoleto.ValorMoraJuros = Convert.ToDecimal(FormatNumber(Convert.ToDecimal(txtJuros.Text.Trim), 2))
                    _oBoleto.ValorDesconto = Convert.ToDecimal("0,00")
                    _oBoleto.ValorAbatimento = Convert.ToDecimal("0,00")
                    _oBoleto.PercentualMulta = Convert.ToDecimal(FormatNumber(Convert.ToDecimal(isNumero(txtMora.Text.Trim)), 2))
                    _oBoleto.DataOcorrencia = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    _oBoleto.CarteiraEnvio = CarteiraEnvio.Cedente
                    ' TotalParcelas is the full row count of dtAreceber, including any rows after
                    ' the first empty Doc that are not issued.
                    _oBoleto.TotalParcelas = dtAreceber.Rows.Count
                    _oBoleto.OcorrenciaOriginal = TipoOcorrencia.RemessaRegistrar
                    _oBoleto.MotivoRejeicaoComando = New List(Of String)()
                    _oBoleto.DescricaoMotivoRejeicaoComando = New List(Of String)()
                    _oBoleto.ValorDespesaCobranca = 0
                    _oBoleto.ValorIOF = 0
                    _oBoleto.ValorOutrasDespesas = 0
                    _oBoleto.ValorOutrosCreditos = 0
                    _oBoleto.ValorRecebido = 0
                    _oBoleto.Referencia = ""
                    _oBoleto.Versao = ""
                    _oBoleto.SeuNumero = PreparaStringNFe(PegaNUmerodeumaString(dtAreceber.Rows(cont)("Doc").ToString).Trim, True)
                    _oBoleto.ValorDescontoAntDia = 0
                    _oBoleto.TextoLivre = "Fique atento ao vencimento, este documento está sujeito á protesto."
                    _oBoleto.TipoDiasProtesto = TipoDiasIntrucao.DiasCorridos

                    ' origem keeps the raw Doc text. The second pass reads it back from the origem
                    ' column of the generated grid to match titles to receivables.
                    _oBoleto.origem = dtAreceber.Rows(cont)("Doc").ToString
                    Dim Origem As String = ""
                    Try
                        Origem = PegaNUmerodeumaString(dtAreceber.Rows(cont)("Doc").ToString).Trim
                    Catch ex As Exception
                        Origem = dtAreceber.Rows(cont)("Doc").ToString
                    End Try
                    ' Parcela uses the last three characters of Doc with dashes removed. For
                    ' "…-02" this gives "02": Val is 2 and it is numeric, so Parcela is "02". For
                    ' "1AB", Val is 1 but it is not numeric, so Parcela falls back to cont. For
                    ' "ABC", Val is 0, so Parcela is 1.
                    Dim Parcela = ExtencaoSolar.Right(dtAreceber.Rows(cont)("Doc").ToString.Trim, 3).Replace("-", "")
                    If Val(Parcela) > 0 Then
                        If IsNumeric(Parcela) Then
                            _oBoleto.Parcela = ExtencaoSolar.Right(dtAreceber.Rows(cont)("Doc").ToString.Trim, 3).Replace("-", "")
                        Else
                            _oBoleto.Parcela = cont
                        End If
                    Else
                        _oBoleto.Parcela = 1
                    End If

                    _oBoleto.DataCredito = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    _oBoleto.DataBaixa = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    _oBoleto.DataDocumento = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    _oBoleto.DataProcessamento = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    _oBoleto.DataMoraJuros = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    _oBoleto.DataDesconto = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    _oBoleto.DataAbatimento = FormatDateTime(Date.Now, DateFormat.ShortDate)

                    Dim Instrucoes As String = ""
                    Dim diasProtesto As Integer = 0
                    Dim diasBaixa As Integer = 0

                    _oBoleto.Instrucao1 = ""
                    _oBoleto.Instrucao2 = ""

                    ' The days field is converted implicitly to Integer. A positive value sets the
                    ' protest date to the due date plus that many calendar days, for example due
                    ' date plus 5. Zero or a negative value keeps the protest date equal to the
                    ' due date.
                    diasProtesto = txtDias.Text.Trim
                    If diasProtesto > 0 Then
                        _oBoleto.DataProtesto = FormatDateTime(DateAdd("d", diasProtesto, dtAreceber.Rows(cont)("DVenc").ToString.Trim), DateFormat.ShortDate)
                    Else
                        _oBoleto.DataProtesto = FormatDateTime(CDate(dtAreceber.Rows(cont)("DVenc").ToString.Trim), DateFormat.ShortDate)
                    End If
                    ' The message list always gets two entries. The first is txtReferente; the
                    ' second is the protest warning when txtDias is positive, or an empty string
                    ' otherwise.
                    _oBoleto.Mensagem = New List(Of String)
                    Dim mensagem1 = txtReferente.Text.Trim
                    _oBoleto.Mensagem.Add(mensagem1)
                    If Val(txtDias.Text) > 0 Then
                        _oBoleto.Mensagem.Add("Favor pagar no vencimento, sujeito a protesto")
                    Else
                        _oBoleto.Mensagem.Add("")
                    End If
                    ' numeroSequencia holds this title's nosso número before nnum is incremented.
                    ' It is the value saved as the bank's seqLocal further down.
                    _oBoleto.numeroSequencia = Val(nnum)

                    ' ESPECIFICA DE DADOS ADICIONAS PARA O CARNE
                    'Funcionalidade em  teste
                    If optCarne.Checked = True Then
                        ' optCarne takes precedence over optEntrega; with neither checked the
                        ' layout is Normal. The value left after the loop decides which print form
                        ' opens.
                        _oBoleto.LayoutImpressao = LayoutImpressao.Carne
                    ElseIf optEntrega.Checked = True Then
                        _oBoleto.LayoutImpressao = LayoutImpressao.Entrega
                    Else
                        _oBoleto.LayoutImpressao = LayoutImpressao.Normal
                    End If

                Else
                    Exit For
                End If

                ' The argument is True only for the first title (cont = 0). A False return marks
                ' the run as failed.
                If Not _oBoleto.IncluirTitulo((IIf(cont = 0, True, False))) Then
                    Existe = True
                End If
                cont = cont + 1

                ' A rejected title throws into the outer Catch, so nothing after this point runs.
                ' Bank sequence updates already saved for earlier titles stay in place.
                If Existe = True Then
                    Throw New Exception("Ocorreu um problema quando tentamos incluir o Boleto na relação de Boletos à Emitir e nada foi processado.")
                End If
                ' nnum advances only after a title is accepted, so consecutive titles get
                ' consecutive numbers.
                nnum = nnum + 1

                'Atualiza o Sequencia BCO com um incremento
                Try
                    ' The bank sequence is saved after every title, so it always holds the last
                    ' nosso número used. If the update fails, only a warning is shown and _Bco is
                    ' cleared, and the loop continues with the next receivable.
                    _AlterarBcoBo = New AlterarBcoBo
                    _Bco = New Bco
                    _Bco.CBco = dgbancos.Rows(linhaSelecionada).Cells("Cbco").Value.ToString.Trim
                    _Bco.seqLocal = _oBoleto.numeroSequencia

                    _AlterarBcoBo._Bco = _Bco
                    _AlterarBcoBo.AlterarBco()
                Catch exN As AlterarBcoExceptions
                    frmModalGlobal = New MetroMessageBox("Não conseguimos atualizar a Sequência do Próximo Número de Boleto." &
                                                vbCrLf & "Você precisará informar o problema ao Suporte.", exN.Message,
                                                MetroMessageBox.amTipo.Aviso)
                    frmModalGlobal.ShowDialog()
                    _Bco = Nothing
                    _AlterarBcoBo = Nothing
                    GC.Collect()
                End Try
            Next dr
            ' The second pass runs only when no title was rejected.
            If Not Existe = True Then

                ' Only addresses accepted by ValidaEmail are added as recipients for the print
                ' form.
                If dtEmails.Rows.Count > 0 Then
                    For Each dr As DataRow In dtEmails.Rows
                        Dim email = dr("Email").ToString.Trim
                        If ValidaEmail(email) Then
                            _oListaEmailsdestino.Items.Add(email)
                        End If
                    Next dr
                End If

                ' When _Doc is blank, it gets a string built from the current date and time by
                ' ParaDataHoraString_EX. This string names the PDF file and the print job.
                If _Doc.Trim = "" Then
                    _Doc = ParaDataHoraString_EX(DateTime.Now)
                End If

                'atualizando o contas a receber
                For Each dr As DataRow In dtAreceber.Rows
                    ' Each receivable is updated in its own Try, so one failure shows a message
                    ' and the loop moves on to the next row. The same empty-Doc rule as the first
                    ' pass stops this loop.
                    If dr("Doc").ToString <> "" Then
                        Try
                            Dim Linha_digitavel As String = ""
                            Dim Cod_Barras As String = ""
                            Dim nosso_Numero As Integer = 0
                            Dim Nosso_Num_Titulo As String = ""
                            Dim Origem1Titulo = ""
                            Dim CBco_Linha = ""

                            ' Scans the generated titles until it finds the first grid row with an
                            ' empty numeroSequencia. Both sides are normalized to the same key
                            ' before comparing.
                            With BoletoSolar.oDataGrid
                                For j = 0 To .RowCount - 1
                                    If Not .Rows(j).Cells("numeroSequencia").Value.ToString.Trim = "" Then
                                        ' The grid key is the first nine characters of
                                        ' PegaNUmerodeumaString of origem, padded by ZeroFill to
                                        ' nine, then a dash and parcela_titulo padded to three.
                                        ' When that value is not positive, the raw origem text is
                                        ' used instead.
                                        Dim doc_linha = PegaNUmerodeumaString(.Rows(j).Cells("origem").Value.ToString.Trim)
                                        If Val(doc_linha) > 0 Then
                                            doc_linha = ZeroFill(ExtencaoSolar.Left(PegaNUmerodeumaString(.Rows(j).Cells("origem").Value.ToString.Trim), 9), 9) &
                                                        "-" & ZeroFill(PegaNUmerodeumaString(.Rows(j).Cells("parcela_titulo").Value.ToString.Trim), 3)
                                        Else
                                            doc_linha = .Rows(j).Cells("origem").Value.ToString.Trim
                                        End If
                                        ' The receivable key is built the same way from Doc,
                                        ' except that the part after the dash comes from Doc's
                                        ' last three characters without dashes. When those are not
                                        ' numeric, "-000" is used. For example, a Doc ending "-02"
                                        ' supplies "02" before padding.
                                        Dim doc_temp = PegaNUmerodeumaString(dr("Doc").ToString.Trim)
                                        If Val(doc_temp) > 0 Then
                                            Dim Parcel_temp = ZeroFill(ExtencaoSolar.Right(dr("Doc").ToString.Trim, 3).Replace("-", ""), 3)
                                            If IsNumeric(Parcel_temp) Then
                                                doc_temp = ZeroFill(ExtencaoSolar.Left(PegaNUmerodeumaString(dr("Doc").ToString.Trim), 9), 9) &
                                                           "-" & ZeroFill(ExtencaoSolar.Right(dr("Doc").ToString.Trim, 3).Replace("-", ""), 3)
                                            Else
                                                doc_temp = ZeroFill(ExtencaoSolar.Left(PegaNUmerodeumaString(dr("Doc").ToString.Trim), 9), 9) & "-000"
                                            End If
                                        Else
                                            doc_temp = dr("Doc").ToString.Trim
                                        End If

                                        ' On a match, the title's nosso número, barcode, digitable
                                        ' line and grid number are taken, and Origem1 becomes
                                        ' "DPNF" followed by the key. Without a match, the
                                        ' defaults of 0 and empty strings stay in place.
                                        If doc_linha = doc_temp Then
                                            nosso_Numero = .Rows(j).Cells("numeroSequencia").Value.ToString
                                            ' The bank code comes from the _Bco object created for
                                            ' the last sequence update in the first pass.
                                            CBco_Linha = _Bco.CBco
                                            Nosso_Num_Titulo = .Rows(j).Cells("NossoNum_Titulo").Value.ToString.Trim
                                            Origem1Titulo = "DPNF" & doc_linha
                                            'linha digitável
                                            Linha_digitavel = .Rows(j).Cells("LinhaDigitavel_Tutulo").Value.ToString.Trim
                                            Cod_Barras = .Rows(j).Cells("CodBarras_Titulo").Value.ToString.Trim
                                            Exit For
                                        End If
                                    Else
                                        Exit For
                                    End If
                                Next j
                            End With

                            ' The receivable is updated even when no grid row matched, in which
                            ' case it receives the default values. It is marked as document type
                            ' BOL with today as its movement date.
                            _AlterarAReceberBo = New AlterarAReceberBo
                            _AReceber = New AReceber
                            _AReceber.ID = dr("ID").ToString
                            _AReceber.Origem2 = Nosso_Num_Titulo
                            _AReceber.TDoc = "BOL"
                            _AReceber.Bco = nosso_Numero
                            _AReceber.DMov = FormatDateTime(Date.Now, DateFormat.ShortDate)
                            _AReceber.COutro = CBco_Linha
                            _AReceber.CF = "N"
                            _AReceber.CCob = "N"
                            _AReceber.Origem1 = Origem1Titulo

                            ' The PDF folder under the executable's directory is created on
                            ' demand, so the path written to Obs1 exists.
                            Dim Pdfboleto As String =
                                        Path.GetDirectoryName(Application.ExecutablePath) & "\BOLETO\" & "PDF\"
                            If Not System.IO.Directory.Exists(Pdfboleto) Then
                                System.IO.Directory.CreateDirectory(Pdfboleto)
                            End If
                            ' All receivables in the run point to the same file name, built from
                            ' _Doc.
                            arquivoTemp = Pdfboleto & "Boleto_" & _Doc.Trim & ".pdf"
                            _AReceber.Obs1 = "PDF DO BOLETO SALVO EM : " & arquivoTemp & vbCrLf
                            _AReceber.Obs1 &= "DOCUMENTO QUE ORIGINOU O BOLETO : " & _Doc.Trim & vbCrLf
                            _AReceber.Obs1 &= "NOSSO NÚMERO : " & Nosso_Num_Titulo & vbCrLf
                            _AReceber.Obs1 &= "LINHA DIGITÁVEL : " & Linha_digitavel & vbCrLf
                            _AReceber.Obs1 &= "CÓDIGO DE BARRAS : " & Cod_Barras

                            _AlterarAReceberBo._AReceber = _AReceber
                            ' A False result is turned into AlterarAReceberExceptions so that it
                            ' goes through the same warning path as a thrown failure.
                            Dim _resultado As Boolean = _AlterarAReceberBo.AlterarAReceber()
                            If Not _resultado Then
                                Throw New AlterarAReceberExceptions
                            End If
                        Catch exp As AlterarAReceberExceptions
                            ' Shows the failure for this receivable only; the loop continues with
                            ' the remaining rows.
                            frmModalGlobal = New MetroMessageBox("Erro na tentativa alterar o Contas à Receber do Boleto : .",
                                                        exp.Message,
                                                        MetroMessageBox.amTipo.Aviso)
                            frmModalGlobal.ShowDialog()
                            _ObterRelacaobancos = Nothing
                            GC.Collect()
                        Finally
                            _AlterarAReceberBo = Nothing
                            _AReceber = Nothing
                            GC.Collect()
                        End Try
                    Else
                        Exit For
                    End If
                Next dr

                ' The wait dialog is closed before the print form opens so that the form is not
                ' hidden behind it.
                Wait.BLL.Wait.Close()

                'Emitindo boleto
                Select Case _oBoleto.LayoutImpressao
                    Case LayoutImpressao.Carne
                        oFormCarne = New frmCarne
                        oFormCarne.executavelUninfe = executavelUninfe
                        ' The print form receives the application folder, user, company data,
                        ' connection, job titles, the "Boleto_" file base name, the reference
                        ' text, recipients, configuration and the bank logo.
                        oFormCarne = New frmCarne(Path.GetDirectoryName(Application.ExecutablePath), usuario,
                                                DadosEmpresaLogada, LinhaConexao, "Impressão de Boleto ",
                                                " Bancário", "Boleto_" & _Doc.Trim, True, txtReferente.Text,
                                                _oListaEmailsdestino, dtConfigGeral, _oBoleto.logo)
                        oFormCarne.Show()
                    Case LayoutImpressao.Entrega
                        oFormEntrega = New frmEntrega
                        oFormEntrega.executavelUninfe = executavelUninfe
                        oFormEntrega = New frmEntrega(Path.GetDirectoryName(Application.ExecutablePath), usuario,
                                                       DadosEmpresaLogada, LinhaConexao, "Impressão de Boleto ",
                                                       " Bancário", "Boleto_" & _Doc.Trim, True, txtReferente.Text,
                                         _oListaEmailsdestino, dtConfigGeral, _oBoleto.logo)
                        oFormEntrega.Show()
                    Case LayoutImpressao.Normal
                        oFormNormal = New frmNormal
                        oFormNormal.executavelUninfe = executavelUninfe
                        oFormNormal = New frmNormal(Path.GetDirectoryName(Application.ExecutablePath), usuario,
                                                     DadosEmpresaLogada, LinhaConexao, "Impressão de Boleto ",
                                                     " Bancário", "Boleto_" & _Doc.Trim, True, txtReferente.Text,
                                                     _oListaEmailsdestino, dtConfigGeral, _oBoleto.logo)
                        oFormNormal.Show()
                End Select

                'Gravar Log Do Boleto
                LogBoleto(dgbancos.Rows(linhaSelecionada).Cells("CBco").Value.ToString.Trim & "-" &
                          dgbancos.Rows(linhaSelecionada).Cells("NBco").Value.ToString.Trim & " " &
                          dgbancos.Rows(linhaSelecionada).Cells("Agencia").Value.ToString.Trim & "-" &
                          dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim)

            End If
        Catch ex As Exception

            'AQUI E O TRAMTAMENTO DO STATUS DA WAIT
            Wait.BLL.Wait.Close()

            ' Reports the failure after the wait dialog is closed. The title rejected in the first
            ' pass reaches here with its own message.
            frmModalGlobal = New MetroMessageBox("Erro na tentativa de gerar o Boleto.", ex.Message,
                                            MetroMessageBox.amTipo.Aviso)
            frmModalGlobal.ShowDialog()
            _ObterRelacaobancos = Nothing
            GC.Collect()
        End Try

    End Sub


#End Region

End Class
