' Builds bank payment slips for the Sicredi layout on the frmChamaBoleto form, using the bank row
' picked in dgbancos, the company data in dtPessoa and the open receivables in dtAreceber. Each
' receivable is filled into the shared _oBoleto object and queued with IncluirTitulo, while the
' bank's stored sequence advances after each slip. A second pass matches the queued slips in
' BoletoSolar.oDataGrid back to the receivables and writes the nosso número, digitable line and
' barcode into each one. It then opens the print form for the chosen layout and writes a log
' entry.
Imports System.IO
Imports System.Windows.Forms
Imports Solar.Core
Imports Financeiro.BLL
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports Wait.BLL
Imports System.Drawing.Imaging
Imports BoletoBancario.Boleto.Enumeradores
Imports Extencoes_Solar.Solar.Extencao


Partial Public Class frmChamaBoleto
    Inherits Form

    ''' <summary>
    ''' Expects linhaSelecionada to point at a valid dgbancos row and dtPessoa, dtAreceber and
    ''' dtEmails to be loaded. The first loop reuses the single _oBoleto instance, overwriting its
    ''' fields for every receivable before queuing it. Any unhandled exception, including bad
    ''' numeric text in txtJuros, txtMora or txtDias, ends in the outer Catch, which closes the wait
    ''' window and shows the message.
    ''' </summary>
    Public Sub GerarBoletoSicredi()
        ' Holds the bank logo path, rebuilt for each slip and later passed to the print form
        ' through _oBoleto.logo.
        Dim logo As String = ""
        ' Set only when IncluirTitulo reports failure, which also throws right away. The
        ' post-processing block therefore runs only after the loop finishes normally.
        Dim erroProcessamento As Boolean = False

        Try


            'CARREGA DADOS DO CEDENTE

            _oBoleto.TipoCobranca = _tipCobranca
            ' Payee (cedente) fields come from two places: bank data from the selected grid row,
            ' and company data from the first row of dtPessoa.
            _oBoleto.Agencia_Cedente = dgbancos.Rows(linhaSelecionada).Cells("Agencia").Value.ToString.Trim
            _oBoleto.AgenciaDigito_Cedente = ""
            _oBoleto.Bairro_Cedente = dtPessoa.Rows(0).Item("Bair").ToString.Trim
            _oBoleto.CaracTitulo = 0
            _oBoleto.CEP_Cedente = dtPessoa.Rows(0).Item("Cep").ToString.Trim
            _oBoleto.Cidade_Cedente = dtPessoa.Rows(0).Item("Cid").ToString.Trim
            _oBoleto.CNPJCPF_Cedente = dtPessoa.Rows(0).Item("CGC").ToString.Trim
            ' CodigoCedente and Conta_Cedente below both take the same "CCor" cell.
            _oBoleto.CodigoCedente = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim
            _oBoleto.CodigoTransmissao = ""
            _oBoleto.Complemento_Cedente = ""
            _oBoleto.Conta_Cedente = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim
            _oBoleto.ContaDigito_Cedente = dgbancos.Rows(linhaSelecionada).Cells("digCC").Value.ToString.Trim
            ' The convênio takes the bank's "seqBanco" cell.
            _oBoleto.Convenio_Cedente = dgbancos.Rows(linhaSelecionada).Cells("seqBanco").Value.ToString.Trim
            _oBoleto.Logradouro_Cedente = dtPessoa.Rows(0).Item("End").ToString.Trim
            _oBoleto.Modalidade = ""
            _oBoleto.Nome_Cedente = dtPessoa.Rows(0).Item("NClifor").ToString.Trim
            _oBoleto.NumeroRes = ""
            _oBoleto.ResponEmissao = 0
            _oBoleto.Telefone_Cedente = dtPessoa.Rows(0).Item("Fone1").ToString.Trim
            _oBoleto.TipoDocumento = 0
            _oBoleto.TipoInscricao_Cedente = 0
            _oBoleto.UF_Cedente = dtPessoa.Rows(0).Item("UF").ToString.Trim
            ' Dates on _oBoleto are assigned as short-date strings in the current culture, not as
            ' Date values.
            _oBoleto.DataArquivo = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
            _oBoleto.DataCredito = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
            ' Remittance files are placed in the executable's folder, with empty file names.
            _oBoleto.DirArqRemessa = Path.GetDirectoryName(Application.ExecutablePath)
            _oBoleto.LayoutRemessa = 0
            _oBoleto.NomeArqRemessa = ""
            _oBoleto.NomeArqRetorno = ""


            'NOSSO NUMERO 
            Dim novoNumero As Integer = ObterUltimoBoletoBanco(dgbancos.Rows(linhaSelecionada).Cells("CBco").Value.ToString.Trim)

            'PERCORRE DADOS DO SACADO PARA MONTAR OS BOLETOS
            Dim cont As Integer = 0
            ' Rows are read through the index cont instead of l. cont rises by one per processed
            ' row and the loop stops at the first row with an empty Doc, so cont always equals the
            ' current row's position. Rows after a blank Doc are never billed.
            For Each l As DataRow In dtAreceber.Rows
                ' A blank Doc ends both this loop and the later update loop. The two passes
                ' therefore always cover the same leading rows.
                If l.Item("Doc").ToString <> "" Then
                    'pega quem vai receber o boleto
                    DadosDoSacaco(CInt(dtAreceber.Rows(cont).Item("CClifor").ToString.Trim))

                    ' DadosDoSacaco reloads dtSacado for this row's client code, so only its first
                    ' row is read here.
                    _oBoleto.Nome_Sacado = dtSacado.Rows(0).Item("NClifor").ToString.Trim
                    ' CNPJ wins when present; a blank CGC falls back to the CPF column. IIf
                    ' evaluates both branches, so both columns must exist.
                    _oBoleto.CNPJCPF_Sacado = IIf(dtSacado.Rows(0).Item("CGC").ToString.Trim = "", dtSacado.Rows(0).Item("CPF").ToString.Trim, dtSacado.Rows(0).Item("CGC").ToString.Trim)
                    _oBoleto.Email_Sacado = ""

                    ' With chkCobranca cleared the main address is used. When it is checked, the
                    ' billing address is used if EndCob is filled; otherwise it falls back to the
                    ' main address. Only the CEP calls pass True as the third argument to
                    ' PreparaStringNFe.
                    If Me.chkCobranca.Checked = False Then
                        _oBoleto.Logradouro_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0).Item("End").ToString.Trim, True, False)
                        _oBoleto.Numero_Sacado = ""
                        _oBoleto.Complemento_Sacado = ""
                        _oBoleto.Bairro_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0).Item("bair").ToString.Trim, True, False)
                        _oBoleto.Cidade_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0).Item("CId").ToString.Trim, True, False)
                        _oBoleto.UF_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0).Item("UF").ToString.Trim, True, False)
                        _oBoleto.CEP_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0).Item("Cep").ToString.Trim, True, True)
                    Else
                        ''arrumar o endereço de cobranca 
                        If dtSacado.Rows(0).Item("EndCob").ToString.Trim <> "" Then
                            _oBoleto.Logradouro_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0).Item("EndCob").ToString.Trim, True, False)
                            _oBoleto.Numero_Sacado = ""
                            _oBoleto.Complemento_Sacado = ""
                            _oBoleto.Bairro_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0).Item("bairCob").ToString.Trim, True, False)
                            _oBoleto.Cidade_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0).Item("CIdCob").ToString.Trim, True, False)
                            _oBoleto.UF_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0).Item("UFCob").ToString.Trim, True, False)
                            _oBoleto.CEP_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0).Item("CepCob").ToString.Trim, True, True)
                        Else
                            _oBoleto.Logradouro_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0).Item("End").ToString.Trim, True, False)
                            _oBoleto.Numero_Sacado = ""
                            _oBoleto.Complemento_Sacado = ""
                            _oBoleto.Bairro_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0).Item("bair").ToString.Trim, True, False)
                            _oBoleto.Cidade_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0).Item("CId").ToString.Trim, True, False)
                            _oBoleto.UF_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0).Item("UF").ToString.Trim, True, False)
                            _oBoleto.CEP_Sacado = ExtencaoSolar.PreparaStringNFe(dtSacado.Rows(0).Item("Cep").ToString.Trim, True, True)
                        End If
                    End If

                    _oBoleto.postoCop = dgbancos.Rows(linhaSelecionada).Cells("PostoCop").Value.ToString.Trim
                    _oBoleto.CarteiraEnvio = 1
                    ' Counts every row in dtAreceber, including any that sit after a blank Doc and
                    ' are never turned into slips.
                    _oBoleto.TotalParcelas = dtAreceber.Rows.Count
                    _oBoleto.OcorrenciaOriginal = 0
                    _oBoleto.MotivoRejeicaoComando = New List(Of String)
                    _oBoleto.DescricaoMotivoRejeicaoComando = New List(Of String)
                    _oBoleto.ValorDespesaCobranca = 0
                    _oBoleto.ValorIOF = 0
                    _oBoleto.ValorOutrasDespesas = 0
                    _oBoleto.ValorOutrosCreditos = 0
                    _oBoleto.ValorRecebido = 0
                    _oBoleto.Referencia = ""
                    _oBoleto.Versao = ""
                    ' SeuNumero and NumeroDocumento both use the same seven-character zero-filled
                    ' form of the current sequence. NossoNumero below receives the raw integer.
                    _oBoleto.SeuNumero = ExtencaoSolar.ZeroFill(novoNumero.ToString, 7)
                    _oBoleto.ValorDescontoAntDia = 0
                    _oBoleto.TextoLivre = "Fique atento ao vencimento, este documento está sujeito á protesto."
                    _oBoleto.TipoDiasProtesto = 0
                    _oBoleto.LocalPagamento = "Pagar preferêncialmente nas agências "
                    _oBoleto.EspecieDoc = "DM"
                    _oBoleto.EspecieMod = "$"
                    _oBoleto.Aceite = 1
                    _oBoleto.Carteira = dgbancos.Rows(linhaSelecionada).Cells("Carteira").Value.ToString.Trim
                    _oBoleto.NossoNumero = novoNumero
                    _oBoleto.NumeroDocumento = ExtencaoSolar.ZeroFill(novoNumero.ToString, 7)
                    Dim numdocBoleto As String = ""

                    Try
                        ' Extracts the numeric part of Doc. If extraction throws, the raw Doc text
                        ' is used instead.
                        numdocBoleto = ExtencaoSolar.PegaNUmerodeumaString(dtAreceber.Rows(cont).Item("Doc").ToString).Trim
                    Catch exDoc As Exception
                        numdocBoleto = dtAreceber.Rows(cont).Item("Doc").ToString
                    End Try
                    ' A numeric document becomes a nine-character origem built from its first nine
                    ' extracted characters. Otherwise the trimmed Doc is kept as is. The second
                    ' loop rebuilds the same nine-character key to find this slip again.
                    If Val(numdocBoleto) > 0 Then
                        _oBoleto.origem = ExtencaoSolar.ZeroFill((ExtencaoSolar.Left(ExtencaoSolar.PegaNUmerodeumaString(dtAreceber.Rows(cont).Item("Doc").ToString).Trim, 9)), 9)
                    Else
                        _oBoleto.origem = dtAreceber.Rows(cont).Item("Doc").ToString.Trim
                    End If

                    ' The installment comes from the last three characters of Doc with hyphens
                    ' removed. For a Doc ending in "-02" this gives "02", which is numeric and
                    ' positive, so Parcela is "02". Text whose Val is zero gives installment 1.
                    ' Text with a positive Val that is not fully numeric falls back to cont, which
                    ' is zero for the first row.
                    Dim pacela As String = (ExtencaoSolar.Right(dtAreceber.Rows(cont).Item("Doc").ToString.Trim, 3)).Replace("-", "")
                    If Val(pacela) > 0 Then
                        If IsNumeric(pacela) Then
                            _oBoleto.Parcela = ExtencaoSolar.Right(dtAreceber.Rows(cont).Item("Doc").ToString.Trim, 3).Replace("-", "")
                        Else
                            _oBoleto.Parcela = cont
                        End If
                    Else
                        _oBoleto.Parcela = 1
                    End If

                    ' Saldo is rounded to two decimals by FormatNumber and parsed back, both under
                    ' the current culture.
                    _oBoleto.ValorDocumento = Convert.ToDecimal(FormatNumber(dtAreceber.Rows(cont).Item("Saldo").ToString.Trim, 2))
                    ' Interest and fine percentage are parsed from the form's text boxes. Empty or
                    ' non-numeric text throws and aborts the whole run.
                    _oBoleto.ValorMoraJuros = Convert.ToDecimal(FormatNumber(Convert.ToDecimal(txtJuros.Text.Trim), 2))
                    ' The literal "0,00" parses as zero only under a culture that uses a comma as
                    ' the decimal separator.
                    _oBoleto.ValorDesconto = Convert.ToDecimal("0,00")
                    _oBoleto.ValorAbatimento = Convert.ToDecimal("0,00")
                    _oBoleto.PercentualMulta = Convert.ToDecimal(FormatNumber(Convert.ToDecimal(txtMora.Text.Trim), 2))
                    _oBoleto.DataOcorrencia = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
                    _oBoleto.DataCredito = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
                    _oBoleto.DataBaixa = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
                    _oBoleto.DataDocumento = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
                    _oBoleto.DataProcessamento = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
                    _oBoleto.Vencimento = FormatDateTime(dtAreceber.Rows(cont).Item("DVenc").ToString.Trim, DateFormat.ShortDate)
                    _oBoleto.DataMoraJuros = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
                    _oBoleto.DataDesconto = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
                    _oBoleto.DataAbatimento = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
                    ' Always points at the fixed 748.jpg file under IMAGENS\LOGOS BANCOS beside
                    ' the executable.
                    logo = Path.GetDirectoryName(Application.ExecutablePath) & "\IMAGENS\LOGOS BANCOS\748.jpg"
                    _oBoleto.logo = logo

                    Dim Mensagens As String = ""
                    Dim dias As Integer = 0
                    Dim aplicaProt As Integer = 0
                    ' Protest date is the due date plus the days typed in txtDias, for example the
                    ' due date plus five days for 5. Zero or negative days leave it equal to the
                    ' due date. CInt throws on non-numeric text.
                    dias = CInt(txtDias.Text.Trim)
                    If dias > 0 Then
                        _oBoleto.DataProtesto = FormatDateTime(DateAdd("d", dias, dtAreceber.Rows(cont).Item("DVenc").ToString.Trim), DateFormat.ShortDate)
                    Else
                        _oBoleto.DataProtesto = FormatDateTime((dtAreceber.Rows(cont).Item("DVenc").ToString.Trim), DateFormat.ShortDate)
                    End If

                    ' The message list always holds two entries: the text from txtReferente, then
                    ' either the protest warning or an empty string.
                    _oBoleto.Mensagem = New List(Of String)
                    Dim Msg As String = txtReferente.Text.Trim
                    _oBoleto.Mensagem.Add(Msg)
                    If Val(txtDias.Text) > 0 Then
                        _oBoleto.Mensagem.Add("Favor pagar no vencimento, sujeito a protesto")
                    Else
                        _oBoleto.Mensagem.Add("")
                    End If

                    ' Stores the same number used for NossoNumero. After this slip is queued, that
                    ' number is persisted to the bank record below.
                    _oBoleto.numeroSequencia = Val(novoNumero)

                    ' Carnê wins over delivery; with neither option checked the Normal layout is
                    ' used. The same choice later selects which print form opens.
                    If optCarne.Checked = True Then
                        _oBoleto.LayoutImpressao = BoletoBancario.Boleto.Enumeradores.LayoutImpressao.CARNE
                    ElseIf optEntrega.Checked = True Then
                        _oBoleto.LayoutImpressao = BoletoBancario.Boleto.Enumeradores.LayoutImpressao.ENTREGA
                    Else
                        _oBoleto.LayoutImpressao = BoletoBancario.Boleto.Enumeradores.LayoutImpressao.Normal
                    End If
                    ' True is passed only for the first queued slip and False for every later one.
                    If _oBoleto.IncluirTitulo(IIf((cont = 0), True, False)) = False Then
                        erroProcessamento = True
                    End If
                    ' cont is advanced before the failure check, so it stays in step with the rows
                    ' even on the failing iteration.
                    cont += 1
                    If erroProcessamento Then
                        Throw New Exception("Ocorreu um problema quando tentamos incluir o Boleto na relação de Boletos à Emitir e nada foi processado.")
                    End If
                    ' The next slip takes the following number. The stored sequence saved below,
                    ' however, is the number just used, read from numeroSequencia.
                    novoNumero += 1
                    Try
                        ' Saves the bank's sequence after each slip, so numbers already issued
                        ' stay recorded even if a later row fails.
                        _AlterarBcoBo = New AlterarBcoBo
                        _Bco = New Bco
                        _Bco.CBco = dgbancos.Rows(linhaSelecionada).Cells("Cbco").Value.ToString.Trim
                        _Bco.seqLocal = _oBoleto.numeroSequencia
                        _AlterarBcoBo._Bco = _Bco
                        _AlterarBcoBo.AlterarBco()

                    Catch exAlt As AlterarBcoExceptions

                        ' A failed sequence update is reported but does not stop the loop. Other
                        ' exception types from AlterarBco are not caught here and go to the outer
                        ' Catch.
                        frmModalGlobal = New MetroMessageBox("Não conseguimos atualizar a Sequência do Próximo Número de Boleto." & vbNewLine &
                                        "Você precisará informar o problema ao Suporte.", exAlt.Message)
                        frmModalGlobal.ShowDialog()
                        _Bco = Nothing
                        _AlterarBcoBo = Nothing
                        GC.Collect()

                    End Try


                Else 'se não achou doc, não entra no loop de boletos
                    Exit For ''sai do for
                End If

            Next

            If erroProcessamento = False Then


                'ATUALIZAR O CONTAS A RECEBER E DAR BAIXA NA RECEITA
                'pode aernder pelo nossso númeroou pelo DOC 

                'JÁ QUE PODE SER VARIOS OBJETOS NA HORA DA IMPRESSÂO
                'ESTOU PEGANDO DIRETAMENTE DO OBJETO GERAL QUE FICA CARREGADO NO GRID INTERNO DO BOLETO
                'E NÂO PELO DATATABEL 


                'FAZER A MONTAGEM DA RELAÇÂO DE EMAILS PARA ENVIO

                If dtEmails.Rows.Count > 0 Then
                    ' Only addresses that pass ValidaEmail are added to the recipient list handed
                    ' to the print form.
                    For Each l As DataRow In dtEmails.Rows
                        Dim e As String = l.Item("Email").ToString.Trim

                        If ExtencaoSolar.ValidaEmail(e) Then

                            _oListaEmailsdestino.Items.Add(e)
                        End If
                    Next
                End If

                If _Doc.Trim = "" Then
                    ' With no source document, a date-time string from ParaDataHoraString_EX
                    ' becomes the identifier used in the PDF file name and in Obs1.
                    _Doc = ExtencaoSolar.ParaDataHoraString_EX(DateTime.Now)
                End If

                'Agora tem que pegar os numeros de boletos para alterar no contas a receber 

                For Each l As DataRow In dtAreceber.Rows
                    ' Second pass: for each receivable, finds its queued slip and writes the
                    ' slip's identifiers back into the receivable.
                    If l.Item("Doc").ToString <> "" Then
                        Try

                            Dim LD As String = ""
                            Dim CodigoBarras As String = ""
                            Dim sequeciaBanc As Integer = 0
                            Dim noNum As String = ""
                            Dim origem2 As String = ""
                            Dim cbcoCOutro As String = ""

                            ' Reads the grid filled by IncluirTitulo, not dtAreceber, and stops at
                            ' the first grid row whose numeroSequencia is blank.
                            With BoletoBancario.Boleto.BoletoSolar.oDataGrid
                                For i = 0 To .RowCount - 1
                                    If .Rows(i).Cells("numeroSequencia").Value.ToString.Trim <> "" Then
                                        ' Builds a comparison key for the grid row: nine
                                        ' characters of the document number, a hyphen, and a
                                        ' three-character installment. Non-numeric origins are
                                        ' compared as raw text.
                                        Dim NumDocGridBol As String = ExtencaoSolar.PegaNUmerodeumaString(.Rows(i).Cells("origem").Value.ToString.Trim)

                                        If Val(NumDocGridBol) > 0 Then
                                            NumDocGridBol = ExtencaoSolar.ZeroFill(ExtencaoSolar.Left(ExtencaoSolar.PegaNUmerodeumaString(.Rows(i).Cells("origem").Value.ToString.Trim), 9), 9) & "-" & ExtencaoSolar.ZeroFill(ExtencaoSolar.PegaNUmerodeumaString(.Rows(i).Cells("parcela_titulo").Value.ToString.Trim), 3)
                                        Else
                                            NumDocGridBol = .Rows(i).Cells("origem").Value.ToString.Trim
                                        End If

                                        'testar essa string com o documento do contas a receber
                                        Dim NumDocTesteArrecer As String = ExtencaoSolar.PegaNUmerodeumaString(l.Item("Doc").ToString.Trim)
                                        ' Builds the same kind of key for the receivable. A
                                        ' non-numeric installment suffix becomes "000". For a Doc
                                        ' ending in "-02", the suffix part of the key is the
                                        ' zero-filled "02".
                                        If Val(NumDocTesteArrecer) > 0 Then

                                            Dim nParc As String = ExtencaoSolar.ZeroFill(((ExtencaoSolar.Right(l.Item("Doc").ToString.Trim, 3)).Replace("-", "")), 3)

                                            If IsNumeric(nParc) Then
                                                NumDocTesteArrecer = ExtencaoSolar.ZeroFill(ExtencaoSolar.Left(ExtencaoSolar.PegaNUmerodeumaString(l.Item("Doc").ToString.Trim), 9), 9) & "-" & ExtencaoSolar.ZeroFill(((ExtencaoSolar.Right(l.Item("Doc").ToString.Trim, 3)).Replace("-", "")), 3)
                                            Else
                                                'se não for numerica
                                                NumDocTesteArrecer = ExtencaoSolar.ZeroFill(ExtencaoSolar.Left(ExtencaoSolar.PegaNUmerodeumaString(l.Item("Doc").ToString.Trim), 9), 9) & "-" & "000"
                                            End If
                                        Else
                                            NumDocTesteArrecer = l.Item("Doc").ToString.Trim
                                        End If


                                        ' On the first match, the slip's sequence, nosso número,
                                        ' digitable line and barcode are captured and the grid
                                        ' scan ends. If nothing matches, these locals keep their
                                        ' empty or zero values and are still written to the
                                        ' receivable.
                                        If NumDocGridBol = NumDocTesteArrecer Then
                                            'se encontrar o mesmo numero 

                                            sequeciaBanc = .Rows(i).Cells("numeroSequencia").Value.ToString
                                            ' The bank code comes from the last _Bco object built
                                            ' in the first loop, not from the grid.
                                            cbcoCOutro = _Bco.CBco
                                            noNum = .Rows(i).Cells("NossoNum_Titulo").Value.ToString.Trim
                                            ' The key is prefixed with "DPNF" and stored as
                                            ' Origem1.
                                            origem2 = "DPNF" & NumDocGridBol

                                            LD = .Rows(i).Cells("LinhaDigitavel_Tutulo").Value.ToString.Trim
                                            CodigoBarras = .Rows(i).Cells("CodBarras_Titulo").Value.ToString.Trim


                                            Exit For
                                        End If
                                    Else
                                        Exit For
                                    End If
                                Next
                            End With

                            ' Marks the receivable as a slip ("BOL") dated today, storing the
                            ' nosso número in Origem2 and the bank sequence in Bco.
                            _AlterarAReceberBo = New AlterarAReceberBo
                            _AReceber = New AReceber

                            _AReceber.ID = l.Item("ID").ToString

                            _AReceber.Origem2 = noNum
                            _AReceber.TDoc = "BOL"
                            _AReceber.DMov = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
                            _AReceber.Bco = sequeciaBanc
                            _AReceber.COutro = cbcoCOutro
                            _AReceber.CF = "N"
                            _AReceber.CCob = "N"
                            _AReceber.Origem1 = origem2

                            'PATCH DA PASTA
                            Dim Resultado As String = ""
                            Dim diretorioSalvo As String
                            ' The PDF folder beside the executable is created on first use.
                            diretorioSalvo = Path.GetDirectoryName(Application.ExecutablePath) & "\BOLETO\PDF\"
                            If Directory.Exists(diretorioSalvo) = False Then
                                Directory.CreateDirectory(diretorioSalvo)
                            End If
                            ''guardado para enviar por email se necessário
                            arquivoTemp = diretorioSalvo & "Boleto_" & _Doc.Trim & ".pdf"

                            ' Obs1 gathers the PDF path, source document, nosso número, digitable
                            ' line and barcode as separate lines.
                            _AReceber.Obs1 = "PDF DO BOLETO SALVO EM : " & arquivoTemp & vbNewLine
                            _AReceber.Obs1 += "DOCUMENTO QUE ORIGINOU O BOLETO : " & _Doc.Trim & vbNewLine
                            _AReceber.Obs1 += "NOSSO NÚMERO : " & noNum & vbNewLine
                            _AReceber.Obs1 += "LINHA DIGITÁVEL : " & LD & vbNewLine
                            _AReceber.Obs1 += "CÓDIGO DE BARRAS : " & CodigoBarras

                            _AlterarAReceberBo._AReceber = _AReceber

                            ' A False result is turned into AlterarAReceberExceptions. It is
                            ' caught just below, so one failed update is reported and the loop
                            ' moves on to the next receivable.
                            Dim _alterado As Boolean = _AlterarAReceberBo.AlterarAReceber

                            If _alterado = False Then
                                Throw New AlterarAReceberExceptions()
                            End If

                        Catch ex As AlterarAReceberExceptions

                            frmModalGlobal = New MetroMessageBox("Erro na tentativa alterar o Contas à Receber do Boleto : .", ex.Message)
                            frmModalGlobal.ShowDialog()

                            _ObterRelacaobancos = Nothing
                            GC.Collect()

                        Finally
                            ' Runs on success and on failure, so each iteration starts with fresh
                            ' update objects.
                            _AlterarAReceberBo = Nothing
                            _AReceber = Nothing
                            GC.Collect()
                        End Try

                    Else 'se não achou doc, não entra no loop de boletos
                        Exit For 'sai do for
                    End If

                Next

                'FECHA A JANELA DE AGUARDE 
                Wait.BLL.Wait.Close()

                ' Every slip in the run shares one layout, so the layout left on _oBoleto decides
                ' the form. Each form receives the folder, user, company, connection, a title, the
                ' file name built from _Doc, the reference text, the e-mail list, the settings and
                ' the logo. It is then shown non-modally.
                Select Case _oBoleto.LayoutImpressao
                    Case BoletoBancario.Boleto.Enumeradores.LayoutImpressao.CARNE
                        oFormCarne = New BoletoBancario.frmCarne
                        oFormCarne.executavelUninfe = executavelUninfe
                        oFormCarne = New BoletoBancario.frmCarne(Path.GetDirectoryName(Application.ExecutablePath), usuario, DadosEmpresaLogada, LinhaConexao, "Impressão de Boleto ", " Bancário", "Boleto_" & _Doc.Trim, True, txtReferente.Text, _oListaEmailsdestino, dtConfigGeral, _oBoleto.logo)
                        oFormCarne.Show()
                    Case BoletoBancario.Boleto.Enumeradores.LayoutImpressao.ENTREGA
                        oFormEntrega = New BoletoBancario.frmEntrega
                        oFormEntrega.executavelUninfe = executavelUninfe
                        oFormEntrega = New BoletoBancario.frmEntrega(Path.GetDirectoryName(Application.ExecutablePath), usuario, DadosEmpresaLogada, LinhaConexao, "Impressão de Boleto ", " Bancário", "Boleto_" & _Doc.Trim, True, txtReferente.Text, _oListaEmailsdestino, dtConfigGeral, _oBoleto.logo)
                        oFormEntrega.Show()
                    Case BoletoBancario.Boleto.Enumeradores.LayoutImpressao.Normal
                        oFormNormal = New BoletoBancario.frmNormal
                        oFormNormal.executavelUninfe = executavelUninfe
                        oFormNormal = New BoletoBancario.frmNormal(Path.GetDirectoryName(Application.ExecutablePath), usuario, DadosEmpresaLogada, LinhaConexao, "Impressão de Boleto ", " Bancário", "Boleto_" & _Doc.Trim, True, txtReferente.Text, _oListaEmailsdestino, dtConfigGeral, _oBoleto.logo)
                        oFormNormal.Show()

                End Select

                '' GRAVA LOG S 
                LogBoleto(dgbancos.Rows(linhaSelecionada).Cells("CBco").Value.ToString.Trim & "-" & dgbancos.Rows(linhaSelecionada).Cells("NBco").Value.ToString.Trim & " " & dgbancos.Rows(linhaSelecionada).Cells("Agencia").Value.ToString.Trim & "-" & dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim)

            End If


        Catch ex As Exception
            'fechar a tela de aguarde 
            Wait.BLL.Wait.Close()
            ' Reports the failure and ends the run. Slips queued and sequences saved before the
            ' failure stay as they are.
            frmModalGlobal = New MetroMessageBox("Erro na tentativa de gerar o Boleto.", ex.Message)
            frmModalGlobal.ShowDialog()

            _ObterRelacaobancos = Nothing
            GC.Collect()
        End Try

    End Sub

End Class
