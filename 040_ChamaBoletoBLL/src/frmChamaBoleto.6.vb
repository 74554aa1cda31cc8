' Builds a batch of bank slips for the bank row picked in dgbancos, one per receivable in
' dtAreceber, then writes the slip data back to each receivable and opens a single PDF.
' GerarBoletoSicoobi runs in two passes that share form state. The first pass fills _oBoleto with
' the issuer data from dtPessoa and with each payer and title, calls IncluirTitulo, and saves the
' bank's running sequence. The second pass matches every receivable to a row of
' BoletoSolar.oDataGrid, stores the nosso número, digitable line and barcode, and then prints the
' shared BoletoSolar.oBoletos collection to a PDF.
Imports System.Data.SqlClient
Imports System.IO
Imports Solar.Core.Utils.Utils
Imports BoletoBancario
Imports BoletoBancario.Boleto
Imports BoletoBancario.Boleto.Enumeradores
Imports System.Windows.Forms


Imports Extencoes_Solar.Solar.Extencao

Imports Solar.Core

Imports Key.BLL
Imports Key.Entidades
Imports Financeiro.BLL

Partial Public Class frmChamaBoleto
    Inherits System.Windows.Forms.Form

    Public Sub GerarBoletoSicoobi()

        ' Erro is set only when IncluirTitulo reports failure, and an exception follows at once,
        ' so the second pass and the printing run only when every title was included.
        Dim Erro As Boolean = False
        Try

            ' The shared static oBoletos collection is rebuilt twice, with a collection between
            ' the two builds, so slips left from an earlier call never reach this batch's PDF.
            _oBoleto = New BoletoBancario.Boleto.BoletoSolar
            Boleto.BoletoSolar.oBoletos = New Boleto2Net.Boletos
            Boleto.BoletoSolar.oBoletos.Clear()

            _oBoleto = Nothing
            GC.Collect()

            _oBoleto = New BoletoBancario.Boleto.BoletoSolar
            Boleto.BoletoSolar.oBoletos = New Boleto2Net.Boletos
            Boleto.BoletoSolar.oBoletos.Clear()

            'dados do banco ****** COnta
            _oBoleto.TipoCobranca = _tipCobranca
            _oBoleto.TamanhoAgencia = 4

            ' The account length comes from the text of the CCor cell, so an account of "12345"
            ' gives 5.
            _oBoleto.TamanhoConta = Me.dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim.Length

            _oBoleto.TamanhoMaximoNossoNum = 7
            _oBoleto.Agencia_Cedente = Me.dgbancos.Rows(linhaSelecionada).Cells("Agencia").Value.ToString.Trim

            _oBoleto.AgenciaDigito_Cedente = Me.dgbancos.Rows(linhaSelecionada).Cells("digAg").Value.ToString.Trim
            ' Issuer data always comes from the first row of dtPessoa, so that table must already
            ' hold the company record before this method runs.
            _oBoleto.Bairro_Cedente = Me.dtPessoa.Rows(0)("Bair").ToString.Trim
            _oBoleto.CaracTitulo = CaracTitulo.SIMPLES
            _oBoleto.CEP_Cedente = Me.dtPessoa.Rows(0)("Cep").ToString.Trim
            _oBoleto.Cidade_Cedente = Me.dtPessoa.Rows(0)("Cid").ToString.Trim
            _oBoleto.CNPJCPF_Cedente = Me.dtPessoa.Rows(0)("CGC").ToString.Trim
            _oBoleto.CodigoCedente = Me.dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim
            _oBoleto.CodigoTransmissao = ""
            _oBoleto.Complemento_Cedente = ""


            _oBoleto.Convenio_Cedente = Me.dgbancos.Rows(linhaSelecionada).Cells("Printer").Value.ToString.Trim


            _oBoleto.Conta_Cedente = Me.dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim


            _oBoleto.ContaDigito_Cedente = Me.dgbancos.Rows(linhaSelecionada).Cells("digCC").Value.ToString.Trim
            _oBoleto.Logradouro_Cedente = Me.dtPessoa.Rows(0)("End").ToString.Trim
            _oBoleto.Modalidade = ""


            _oBoleto.Nome_Cedente = Me.dtPessoa.Rows(0)("NClifor").ToString.Trim
            _oBoleto.NumeroRes = ""
            _oBoleto.ResponEmissao = ResponEmissao.Cedente
            _oBoleto.Telefone_Cedente = Me.dtPessoa.Rows(0)("Fone1").ToString.Trim
            _oBoleto.TipoDocumento = TipoDocumento.Tradicional

            _oBoleto.TipoInscricao_Cedente = PessoaCedente.PessoaJuridica
            _oBoleto.UF_Cedente = Me.dtPessoa.Rows(0)("UF").ToString.Trim

            _oBoleto.DataArquivo = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
            _oBoleto.DataCredito = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
            _oBoleto.DirArqRemessa = Path.GetDirectoryName(Application.ExecutablePath)
            _oBoleto.LayoutRemessa = LayoutRemessa.CNAB400
            _oBoleto.NomeArqRemessa = ""
            _oBoleto.NomeArqRetorno = ""

            ' nSeq starts from the bank's last stored number and rises by one per title. It feeds
            ' SeuNumero, NossoNumero, NumeroDocumento and numeroSequencia.
            Dim nSeq As Integer = Me.ObterUltimoBoletoBanco(CInt(Me.dgbancos.Rows(linhaSelecionada).Cells("CBco").Value.ToString.Trim))

            Dim contTitulo As Integer = 0

            ' contTitulo runs next to the For Each and indexes dtAreceber.Rows, so it always
            ' matches the current row. A blank Doc ends the batch, and later rows are ignored.
            For Each row As DataRow In Me.dtAreceber.Rows
                If row("Doc").ToString = "" Then Exit For

                ' The payer is looked up by the receivable's CClifor. Every field below reads
                ' dtSacado.Rows(0), so this call must leave that payer's record in the first row.
                DadosDoSacaco(CInt(Me.dtAreceber.Rows(contTitulo)("CClifor").ToString.Trim))


                _oBoleto.Nome_Sacado = Me.dtSacado.Rows(0)("NClifor").ToString.Trim


                ' A blank CGC falls back to the CPF column.
                _oBoleto.CNPJCPF_Sacado = IIf(Me.dtSacado.Rows(0)("CGC").ToString.Trim = "", Me.dtSacado.Rows(0)("CPF").ToString.Trim, Me.dtSacado.Rows(0)("CGC").ToString.Trim)

                _oBoleto.Email_Sacado = ""

                ' The billing address (EndCob and its related columns) is used only when
                ' chkCobranca is ticked and EndCob is not blank. In every other case the main
                ' address is used.
                If Me.chkCobranca.Checked = False Then

                    _oBoleto.Logradouro_Sacado = dtSacado.Rows(0)("End").ToString.Trim.PreparaStringNFe

                    _oBoleto.Numero_Sacado = ""
                    _oBoleto.Complemento_Sacado = ""
                    _oBoleto.Bairro_Sacado = dtSacado.Rows(0)("bair").ToString.Trim.PreparaStringNFe
                    _oBoleto.Cidade_Sacado = dtSacado.Rows(0)("CId").ToString.Trim.PreparaStringNFe
                    _oBoleto.UF_Sacado = dtSacado.Rows(0)("UF").ToString.Trim.PreparaStringNFe
                    _oBoleto.CEP_Sacado = dtSacado.Rows(0)("Cep").ToString.Trim.PreparaStringNFe(, True)
                Else


                    If dtSacado.Rows(0)("EndCob").ToString.Trim <> "" Then
                        _oBoleto.Logradouro_Sacado = dtSacado.Rows(0)("EndCob").ToString.Trim.PreparaStringNFe
                        _oBoleto.Numero_Sacado = ""
                        _oBoleto.Complemento_Sacado = ""
                        _oBoleto.Bairro_Sacado = dtSacado.Rows(0)("bairCob").ToString.Trim.PreparaStringNFe
                        _oBoleto.Cidade_Sacado = dtSacado.Rows(0)("CIdCob").ToString.Trim.PreparaStringNFe
                        _oBoleto.UF_Sacado = dtSacado.Rows(0)("UFCob").ToString.Trim.PreparaStringNFe
                        _oBoleto.CEP_Sacado = dtSacado.Rows(0)("CepCob").ToString.Trim.PreparaStringNFe(, True)
                    Else
                        _oBoleto.Logradouro_Sacado = dtSacado.Rows(0)("End").ToString.Trim.PreparaStringNFe
                        _oBoleto.Numero_Sacado = ""
                        _oBoleto.Complemento_Sacado = ""
                        _oBoleto.Bairro_Sacado = dtSacado.Rows(0)("bair").ToString.Trim.PreparaStringNFe
                        _oBoleto.Cidade_Sacado = dtSacado.Rows(0)("CId").ToString.Trim.PreparaStringNFe
                        _oBoleto.UF_Sacado = dtSacado.Rows(0)("UF").ToString.Trim.PreparaStringNFe
                        _oBoleto.CEP_Sacado = dtSacado.Rows(0)("Cep").ToString.Trim.PreparaStringNFe(, True)
                    End If
                End If

                _oBoleto.postoCop = Me.dgbancos.Rows(linhaSelecionada).Cells("PostoCop").Value.ToString.Trim


                _oBoleto.CarteiraEnvio = CarteiraEnvio.Banco
                ' TotalParcelas is the row count of dtAreceber, including any rows after a blank
                ' Doc that the loop skips.
                _oBoleto.TotalParcelas = Me.dtAreceber.Rows.Count

                _oBoleto.Numero_Banco = 756

                _oBoleto.OcorrenciaOriginal = TipoOcorrencia.Remessa

                _oBoleto.MotivoRejeicaoComando = New List(Of String)
                _oBoleto.DescricaoMotivoRejeicaoComando = New List(Of String)

                _oBoleto.ValorDespesaCobranca = 0
                _oBoleto.ValorIOF = 0
                _oBoleto.ValorOutrasDespesas = 0
                _oBoleto.ValorOutrosCreditos = 0
                _oBoleto.ValorRecebido = 0

                _oBoleto.Referencia = ""
                _oBoleto.Versao = ""

                ' With nSeq = 100, SeuNumero and NumeroDocumento become "0000100" and NossoNumero
                ' is 100.
                _oBoleto.SeuNumero = nSeq.ToString.ZeroFill(7)
                _oBoleto.ValorDescontoAntDia = 0

                _oBoleto.TextoLivre = "Fique atento ao vencimento, este documento está sujeito á protesto."
                _oBoleto.TipoDiasProtesto = TipoDiasIntrucao.DiasCorridos
                _oBoleto.LocalPagamento = "Pagar preferêncialmente nas agências "

                _oBoleto.EspecieDoc = "DM"
                _oBoleto.EspecieMod = "$"
                _oBoleto.Aceite = AceiteTitulo.Aceito


                _oBoleto.Carteira = Me.dgbancos.Rows(linhaSelecionada).Cells("Carteira").Value.ToString.Trim


                _oBoleto.NossoNumero = nSeq
                _oBoleto.NumeroDocumento = nSeq.ToString.ZeroFill(7)

                Dim origem As String = ""
                ' If the helper throws, the raw Doc text is used as origem.
                Try
                    origem = PegaNUmerodeumaString(Me.dtAreceber.Rows(contTitulo)("Doc").ToString).Trim
                Catch ex As Exception
                    origem = Me.dtAreceber.Rows(contTitulo)("Doc").ToString
                End Try

                ' A Doc with a numeric part gets its first nine characters zero-filled to nine. A
                ' Doc with no numeric part is passed through trimmed.
                If Val(origem) > 0 Then
                    _oBoleto.origem = ExtencaoSolar.Left(PegaNUmerodeumaString(Me.dtAreceber.Rows(contTitulo)("Doc").ToString).Trim, 9).ZeroFill(9)
                Else
                    _oBoleto.origem = Me.dtAreceber.Rows(contTitulo)("Doc").ToString.Trim
                End If

                ' The parcel comes from the last three characters of Doc with dashes removed.
                ' "12345-002" gives "002", so Parcela is 2. Text whose Val is positive but that is
                ' not fully numeric falls back to contTitulo, which starts at zero. A value of
                ' zero or non-numeric text gives parcel 1.
                Dim strParcela As String = ExtencaoSolar.Right(Me.dtAreceber.Rows(contTitulo)("Doc").ToString.Trim, 3).Replace("-", "")

                If Val(strParcela) > 0 Then

                    If IsNumeric(strParcela) = True Then

                        _oBoleto.Parcela = CInt(ExtencaoSolar.Right(Me.dtAreceber.Rows(contTitulo)("Doc").ToString.Trim, 3).Replace("-", ""))

                    Else
                        _oBoleto.Parcela = contTitulo
                    End If


                Else
                    _oBoleto.Parcela = 1
                End If

                ' Saldo and the interest and fine text boxes are rounded to two decimals by
                ' FormatNumber and parsed back with the current culture. Empty or non-numeric
                ' input throws and is handled by the outer Catch.
                _oBoleto.ValorDocumento = Convert.ToDecimal(FormatNumber(Me.dtAreceber.Rows(contTitulo)("Saldo").ToString.Trim, 2))
                _oBoleto.ValorMoraJuros = Convert.ToDecimal(FormatNumber(Convert.ToDecimal(Me.txtJuros.Text.Trim), 2))
                _oBoleto.ValorDesconto = Convert.ToDecimal("0,00")
                _oBoleto.ValorAbatimento = Convert.ToDecimal("0,00")
                _oBoleto.PercentualMulta = Convert.ToDecimal(FormatNumber(Convert.ToDecimal(Me.txtMora.Text.Trim), 2))

                _oBoleto.DataOcorrencia = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
                _oBoleto.DataCredito = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
                _oBoleto.DataBaixa = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
                _oBoleto.DataDocumento = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
                _oBoleto.DataProcessamento = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
                ' DVenc must parse as a date. The protest date below also starts from it.
                _oBoleto.Vencimento = FormatDateTime(CDate(Me.dtAreceber.Rows(contTitulo)("DVenc").ToString.Trim), DateFormat.ShortDate)
                _oBoleto.DataMoraJuros = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
                _oBoleto.DataDesconto = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
                _oBoleto.DataAbatimento = FormatDateTime(DateTime.Now, DateFormat.ShortDate)


                _oBoleto.logo = ""

                Dim strinstru As String = ""


                Dim intdias As Integer = 0
                Dim intdias1 As Integer = 0
                ' txtDias must hold an integer. Otherwise CInt throws and the whole batch stops in
                ' the outer Catch.
                intdias = CInt(Me.txtDias.Text.Trim)

                ' A positive day count sets the protest date that many calendar days after the due
                ' date, so due date plus 5 gives a date five days later. Zero or a negative count
                ' keeps the due date itself.
                If intdias > 0 Then

                    _oBoleto.DataProtesto = FormatDateTime(DateAdd("d", intdias, Me.dtAreceber.Rows(contTitulo)("DVenc").ToString.Trim), DateFormat.ShortDate)

                Else
                    _oBoleto.DataProtesto = FormatDateTime(CDate(Me.dtAreceber.Rows(contTitulo)("DVenc").ToString.Trim), DateFormat.ShortDate)
                End If

                ' Mensagem always holds two lines. The first is the txtReferente text. The second
                ' is the protest warning when txtDias is positive, and empty otherwise.
                _oBoleto.Mensagem = New List(Of String)
                Dim strMEnsagemAux As String = ""
                strMEnsagemAux = Me.txtReferente.Text.Trim
                _oBoleto.Mensagem.Add(strMEnsagemAux)

                If Val(Me.txtDias.Text) > 0 Then
                    _oBoleto.Mensagem.Add("Favor pagar no vencimento, sujeito a protesto")
                Else
                    _oBoleto.Mensagem.Add("")
                End If

                _oBoleto.numeroSequencia = Val(nSeq)

                ' Carnê wins over delivery receipt. With neither option ticked, the preprinted
                ' layout is used.
                If optCarne.Checked = True Then
                    _oBoleto.LayoutImpressao = LayoutImpressao.carne
                ElseIf optEntrega.Checked = True Then
                    _oBoleto.LayoutImpressao = LayoutImpressao.reciboEntrega
                Else
                    _oBoleto.LayoutImpressao = LayoutImpressao.preImpressoSolar
                End If

                ' True is passed only for the first title of the batch, when contTitulo is 0.
                If _oBoleto.IncluirTitulo(IIf(contTitulo = 0, True, False)) = False Then
                    Erro = True
                End If
                contTitulo += 1

                If Erro = True Then
                    Throw New Exception("Ocorreu um problema quando tentamos incluir o Boleto na relação de Boletos à Emitir e nada foi processado.")
                End If

                ' nSeq moves on before the save, but seqLocal takes numeroSequencia, which still
                ' holds the number just used. With nSeq = 100, the bank stores 100 and the next
                ' title uses 101.
                nSeq += 1
                ' The sequence is saved after each title, not once at the end. A failed save shows
                ' a message and the loop continues. _Bco is kept so that the second pass can read
                ' CBco from it.
                Try
                    _AlterarBcoBo = New AlterarBcoBo

                    _Bco = New Bco
                    _Bco.CBco = CInt(Me.dgbancos.Rows(linhaSelecionada).Cells("Cbco").Value.ToString.Trim)
                    _Bco.seqLocal = _oBoleto.numeroSequencia

                    _AlterarBcoBo._Bco = _Bco
                    _AlterarBcoBo.AlterarBco()
                Catch ex As AlterarBcoExceptions
                    frmModalGlobal = New MetroMessageBox("Não conseguimos atualizar a Sequência do Próximo Número de Boleto." & vbCrLf & _
                                                          "Você precisará informar o problema ao Suporte.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                    _Bco = Nothing
                    _AlterarBcoBo = Nothing
                    GC.Collect()

                End Try

            Next
            If Erro = False Then
                ' When no document reference was set, a date-time string is used, and it names the
                ' single PDF shared by all the slips.
                If _Doc.Trim = "" Then _Doc = ParaDataHoraString_EX(DateTime.Now)

                For Each row As DataRow In Me.dtAreceber.Rows
                    If row("Doc").ToString = "" Then Exit For
                    Try
                        Dim LinhaDigitavel As String = ""
                        Dim CodBarras As String = ""
                        Dim seqref As Integer = 0
                        Dim NOssoNumero As String = ""
                        Dim Origem1 As String = ""
                        Dim BcoDotitulo As String = ""

                        Dim origem2 As String
                        Dim doc As String

                        ' Each receivable is searched for across the rows of oDataGrid. The search
                        ' stops at the first row with a blank numeroSequencia or at the first
                        ' match.
                        With BoletoBancario.Boleto.BoletoSolar.oDataGrid
                            For I As Integer = 0 To .RowCount - 1
                                If .Rows(I).Cells("numeroSequencia").Value.ToString.Trim = "" Then Exit For
                                origem2 = PegaNUmerodeumaString(.Rows(I).Cells("origem").Value.ToString.Trim)
                                If Val(origem2) > 0 Then
                                    ' Grid rows are put in the same shape as doc below: nine
                                    ' zero-filled characters, a dash, and a three-character
                                    ' parcel. Matching fails unless both sides use this exact
                                    ' shape.
                                    origem2 = ExtencaoSolar.Left(PegaNUmerodeumaString(.Rows(I).Cells("origem").Value.ToString.Trim), 9).ZeroFill(9) & "-" & PegaNUmerodeumaString(.Rows(I).Cells("parcela_titulo").Value.ToString.Trim).ZeroFill(3)
                                Else
                                    origem2 = BoletoBancario.Boleto.BoletoSolar.oDataGrid.Rows(I).Cells("origem").Value.ToString.Trim
                                End If


                                'Doc ---------------------------------------.
                                doc = PegaNUmerodeumaString(row("Doc").ToString.Trim)

                                ' If the helper yields 12345 and Doc ends in "002", doc becomes
                                ' "000012345-002". If the last three characters are not numeric,
                                ' the parcel part becomes "000".
                                If Val(doc) > 0 Then
                                    Dim strAuxDoc = ExtencaoSolar.Right(row("Doc").ToString.Trim, 3).Replace("-", "").ZeroFill(3)
                                    If IsNumeric(strAuxDoc) = True Then
                                        doc = ExtencaoSolar.Left(PegaNUmerodeumaString(row("Doc").ToString.Trim), 9).ZeroFill(9) & "-" & ExtencaoSolar.Right(row("Doc").ToString.Trim, 3).Replace("-", "").ZeroFill(3)
                                    Else
                                        doc = ExtencaoSolar.Left(PegaNUmerodeumaString(row("Doc").ToString.Trim), 9).ZeroFill(9) & "-000"
                                    End If
                                Else
                                    doc = row("Doc").ToString.Trim
                                End If

                                'Doc ------------------------------------------
                                If origem2 = doc Then
                                    seqref = CInt(.Rows(I).Cells("numeroSequencia").Value.ToString)
                                    ' The bank code comes from the _Bco object left by the first
                                    ' pass, so this pass depends on the first having run.
                                    BcoDotitulo = _Bco.CBco
                                    NOssoNumero = .Rows(I).Cells("NossoNum_Titulo").Value.ToString.Trim
                                    Origem1 = "DPNF" & origem2
                                    LinhaDigitavel = .Rows(I).Cells("LinhaDigitavel_Tutulo").Value.ToString.Trim
                                    CodBarras = .Rows(I).Cells("CodBarras_Titulo").Value.ToString.Trim

                                    Exit For
                                End If
                            Next

                        End With

                        ' When no grid row matched, the receivable is still updated, with seqref 0
                        ' and blank nosso número, digitable line and barcode.
                        _AlterarAReceberBo = New AlterarAReceberBo
                        _AReceber = New AReceber


                        _AReceber.ID = CInt(row("ID").ToString)

                        _AReceber.Origem2 = NOssoNumero
                        _AReceber.TDoc = "BOL"
                        _AReceber.DMov = FormatDateTime(DateTime.Now, DateFormat.ShortDate)

                        ' The Bco field receives the slip's sequence number, and COutro receives
                        ' the bank code.
                        _AReceber.Bco = seqref
                        _AReceber.COutro = BcoDotitulo
                        _AReceber.CF = "N"
                        _AReceber.CCob = "N"
                        _AReceber.Origem1 = Origem1
                        Dim _Arquivo As String = ""
                        Dim arquivoPath As String

                        ' The PDF folder sits beside the executable and is created when it is
                        ' missing. Every receivable of the batch points to the same file.
                        arquivoPath = Path.GetDirectoryName(Application.ExecutablePath) & "\BOLETO\PDF\"
                        If Not Directory.Exists(arquivoPath) Then Directory.CreateDirectory(arquivoPath)

                        arquivoTemp = arquivoPath & "Boleto_" & _Doc.Trim & ".pdf"

                        _AReceber.Obs1 = "PDF DO BOLETO SALVO EM : " & arquivoTemp & vbCrLf
                        _AReceber.Obs1 += "DOCUMENTO QUE ORIGINOU O BOLETO : " & _Doc.Trim & vbCrLf
                        _AReceber.Obs1 += "NOSSO NÚMERO : " & NOssoNumero & vbCrLf
                        _AReceber.Obs1 += "LINHA DIGITÁVEL : " & LinhaDigitavel & vbCrLf
                        _AReceber.Obs1 += "CÓDIGO DE BARRAS : " & CodBarras

                        _AlterarAReceberBo._AReceber = _AReceber

                        ' A False return is turned into AlterarAReceberExceptions, so it is
                        ' handled like a thrown business error.
                        Dim blnbo As Boolean = _AlterarAReceberBo.AlterarAReceber()

                        If blnbo = False Then
                            Throw New AlterarAReceberExceptions
                        End If

                    Catch ex As AlterarAReceberExceptions
                        ' One receivable that fails to update shows a message, and the loop goes
                        ' on to the next row. Only this exception type is kept inside the loop.
                        frmModalGlobal = New MetroMessageBox("Erro na tentativa alterar o Contas à Receber do Boleto : .", ex.Message, 2)
                        frmModalGlobal.ShowDialog()
                        _ObterRelacaobancos = Nothing
                        GC.Collect()
                    Finally
                        ' The business object and the entity are released after every row, whether
                        ' the update succeeded or failed.
                        _AlterarAReceberBo = Nothing
                        _AReceber = Nothing
                        GC.Collect()
                    End Try

                Next row
                ' The wait screen is closed before printing, so it does not stay open while the
                ' PDF viewer starts.
                Wait.BLL.Wait.Close()


                Dim boletosAux As New Boleto2Net.Boletos


                ' The shared oBoletos collection filled by the first pass is printed as a whole.
                ' The folder and file name given here must match the path opened below.
                boletosAux = Boleto.BoletoSolar.oBoletos
                Dim carnePQ As Boolean = False
                If optEntrega.Checked = True Then carnePQ = True
                _oBoleto.ImprimirBoletoNet(boletosAux, "", "", Path.GetDirectoryName(Application.ExecutablePath) & "\BOLETO\PDF\", "Boleto_" & _Doc.Trim, True, False, True, 1)

                Dim Arquito As String = Path.GetDirectoryName(Application.ExecutablePath) & "\BOLETO\PDF\Boleto_" & _Doc.Trim & ".PDF"


                ' The PDF is opened with the program Windows links to the file type. If the file
                ' is missing, the exception goes to the outer Catch.
                System.Diagnostics.Process.Start(Arquito)
                ' The log line has the shape "CBco-NBco Agencia-CCor" for the chosen bank.
                LogBoleto(Me.dgbancos.Rows(linhaSelecionada).Cells("CBco").Value.ToString.Trim & "-" & Me.dgbancos.Rows(linhaSelecionada).Cells("NBco").Value.ToString.Trim & " " & Me.dgbancos.Rows(linhaSelecionada).Cells("Agencia").Value.ToString.Trim & "-" & Me.dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim)


            End If

        Catch ex As Exception
            ' Any failure in either pass ends up here. The wait screen is closed and the message
            ' is shown, and titles and sequences saved before the failure stay saved.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro na tentativa de gerar o Boleto.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
            _ObterRelacaobancos = Nothing
            GC.Collect()
        End Try

        ' A new boleto and an empty shared collection are left in place whether the method
        ' succeeded or failed, so the next call does not print this batch again.
        _oBoleto = Nothing
        _oBoleto = New BoletoBancario.Boleto.BoletoSolar
        Boleto.BoletoSolar.oBoletos = New Boleto2Net.Boletos
        Boleto.BoletoSolar.oBoletos.Clear()
    End Sub


End Class
