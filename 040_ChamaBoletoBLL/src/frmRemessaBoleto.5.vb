' Builds bank remittance files of boletos from the checked rows of the dvDocumentos grid, with one
' routine for each bank layout. Each routine opens a remittance with AbreRemessa, then walks the
' grid until it reaches the first row without a positive ID. For each checked row it rewrites the
' shared _oBoleto from that row, from the customer loaded by ObterDadosDoSacado and from the bank
' row at linhaSelecionada in dgbancos, and passes it to IncluirTitulo. FechaRemessa runs after the
' loop, depending on bCriado. The Finally blocks copy _oBoleto into _oBoleto2, refresh the
' last-remittance display and clear the form-level state.
Imports Boleto2Net
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Financeiro.BLL

Partial Public Class frmRemessaBoleto
    Inherits System.Windows.Forms.Form


#Region "Atributos"


#End Region


    ''' <summary>
    ''' Fills one title per checked row using the Bradesco layout 400 values. It creates its own
    ''' _oBoleto and shared collection at both the start and the end, so it does not depend on what
    ''' an earlier run left behind.
    ''' </summary>
    Public Sub GerarRemessaBradesco()

        ' Starts with a new instance and an empty shared static oBoletos collection, so no items
        ' from an earlier generation are in the collection this run fills.
        _oBoleto = Nothing
        _oBoleto = New BoletoBancario.Boleto.BoletoSolar
        BoletoBancario.Boleto.BoletoSolar.oBoletos = New Boletos
        BoletoBancario.Boleto.BoletoSolar.oBoletos.Clear()
        Dim bCriado As Boolean = False

        ' The count that AbreRemessa returns is stored unchanged as TotalParcelas on every title
        ' of this run.
        Dim PegaTotaldeParecelasSelecionadas As Integer = AbreRemessa()

        ' Declared outside the Try so the Catch message can report the grid row where the failure
        ' happened.
        Dim i = 0
        Try
            For i = 0 To dvDocumentos.RowCount - 1

                ' Val gives 0 for an empty or non-numeric ID, so the first such row ends the loop,
                ' and any checked rows below it are never processed.
                If Val(dvDocumentos.Rows(i).Cells("ID").Value) > 0 Then

                    Dim chk As Boolean = dvDocumentos.Rows(i).Cells("Escolha").Value

                    If chk = True Then
                        bCriado = True
                        ' Runs before the title fields are set, once per checked row, with that
                        ' row's CClifor value.
                        ObterDadosDoSacado(dvDocumentos.Rows(i).Cells("CClifor").Value)


                        _oBoleto.TipoCobranca = _tipCobranca
                        ' The trimmed text lengths of the bank's Agencia and CCor cells, so an
                        ' agency of "1234" gives TamanhoAgencia = 4.
                        _oBoleto.TamanhoAgencia = dgbancos.Rows(linhaSelecionada).Cells("Agencia").Value.ToString.Trim.Length
                        _oBoleto.TamanhoConta = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim.Length
                        _oBoleto.postoCop = ""
                        _oBoleto.CarteiraEnvio = 1
                        ' Every title in the run gets the same total, taken from AbreRemessa
                        ' rather than counted in this loop.
                        _oBoleto.TotalParcelas = PegaTotaldeParecelasSelecionadas
                        _oBoleto.OcorrenciaOriginal = Nothing
                        'ELEMENTOS DO BOLETO
                        _oBoleto.MotivoRejeicaoComando = New List(Of String)
                        _oBoleto.DescricaoMotivoRejeicaoComando = New List(Of String)
                        _oBoleto.ValorDespesaCobranca = 0
                        _oBoleto.ValorIOF = 0
                        _oBoleto.ValorOutrasDespesas = 0
                        _oBoleto.ValorOutrosCreditos = 0
                        _oBoleto.ValorRecebido = 0
                        _oBoleto.Referencia = ""
                        _oBoleto.Versao = ""

                        'LAYOUT 400
                        _oBoleto.Numero_Banco = 237

                        ' The Bco cell feeds SeuNumero (as its ZeroFill result at width 7), which
                        ' is then copied to NumeroDocumento, and it also feeds NossoNumero
                        ' (trimmed text) and numeroSequencia (through Val).
                        _oBoleto.SeuNumero = ZeroFill(dvDocumentos.Rows(i).Cells("Bco").Value.ToString.Trim, 7)
                        _oBoleto.ValorDescontoAntDia = 0
                        _oBoleto.TextoLivre = "Fique atento ao vencimento, este documento está sujeito á protesto."
                        _oBoleto.TipoDiasProtesto = Nothing
                        _oBoleto.LocalPagamento = "Pagar preferêncialmente nas agências "
                        _oBoleto.EspecieDoc = "DM"
                        _oBoleto.EspecieMod = "$"
                        _oBoleto.Aceite = 1
                        _oBoleto.Carteira = dgbancos.Rows(linhaSelecionada).Cells("Carteira").Value.ToString.Trim

                        _oBoleto.NossoNumero = dvDocumentos.Rows(i).Cells("Bco").Value.ToString.Trim
                        _oBoleto.NumeroDocumento = _oBoleto.SeuNumero
                        Dim soNumero As String = ""
                        Try
                            ' If PegaNUmerodeumaString throws, the raw trimmed Documento text is
                            ' used instead, so the test below still gets a value.
                            soNumero = PegaNUmerodeumaString(dvDocumentos.Rows(i).Cells("Documento").Value.ToString.Trim)
                        Catch ex As Exception
                            soNumero = dvDocumentos.Rows(i).Cells("Documento").Value.ToString.Trim
                        End Try

                        ' With a positive number, origem is the first 9 characters of that number
                        ' run through ZeroFill, and Parcela comes from the last 3 characters of
                        ' Documento with "-" removed. For example "12345-02" gives "-02", then
                        ' "02", so Parcela is "02", and "98765" gives "765".
                        If Val(soNumero) > 0 Then
                            _oBoleto.origem = ZeroFill(ExtencaoSolar.Left(PegaNUmerodeumaString(dvDocumentos.Rows(i).Cells("Documento").Value.ToString.Trim).Trim, 9), 9)
                            Dim Quatsomarcomacostais = ExtencaoSolar.Right(dvDocumentos.Rows(i).Cells("Documento").Value.ToString.Trim, 3)
                            Quatsomarcomacostais = Quatsomarcomacostais.Replace("-", "") 'PRIMEIRA OPÇÃO, TENTA PEGAR PELO TRACINHO COMBINADO COM A DO GRID USADO NA HORA DE PGT PARCIAL 
                            If Val(Quatsomarcomacostais) > 0 Then
                                If IsNumeric(Quatsomarcomacostais) Then
                                    _oBoleto.Parcela = ExtencaoSolar.Right(dvDocumentos.Rows(i).Cells("Documento").Value.ToString.Trim, 3).Replace("-", "")
                                Else
                                    ' Reached when the suffix starts with digits but is not fully
                                    ' numeric: "X-1A" gives "1A", where Val is 1 but IsNumeric is
                                    ' False, so the grid row index becomes the parcel.
                                    _oBoleto.Parcela = i
                                End If
                            Else
                                ' A suffix with no leading digits, such as "ABC", gives Val 0 and
                                ' falls back to parcel 1.
                                _oBoleto.Parcela = 1
                            End If


                        Else
                            ' If Documento holds no positive number, its raw text becomes origem
                            ' and the parcel is always 1.
                            _oBoleto.origem = dvDocumentos.Rows(i).Cells("Documento").Value.ToString.Trim
                            _oBoleto.Parcela = 1

                        End If

                        ' All assignor data comes from the bank row at linhaSelecionada.
                        ' CodigoCedente and Conta_Cedente are both set from the same CCor cell.
                        _oBoleto.Agencia_Cedente = dgbancos.Rows(linhaSelecionada).Cells("Agencia").Value.ToString.Trim
                        _oBoleto.AgenciaDigito_Cedente = dgbancos.Rows(linhaSelecionada).Cells("digAg").Value.ToString.Trim
                        _oBoleto.CodigoCedente = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim
                        _oBoleto.CodigoTransmissao = ""
                        _oBoleto.Complemento_Cedente = ""
                        _oBoleto.Convenio_Cedente = dgbancos.Rows(linhaSelecionada).Cells("SeqBanco").Value.ToString.Trim
                        _oBoleto.Conta_Cedente = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim
                        _oBoleto.ContaDigito_Cedente = dgbancos.Rows(linhaSelecionada).Cells("digCC").Value.ToString.Trim
                        ' Each value is rounded to 2 decimals by FormatNumber and parsed back with
                        ' the current culture. A blank or non-numeric txtJuros makes
                        ' Convert.ToDecimal throw, which the outer Catch handles by aborting the
                        ' whole run. Only txtMora goes through isNumero first.
                        _oBoleto.ValorDocumento = Convert.ToDecimal(FormatNumber(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString.Trim, 2))
                        _oBoleto.ValorMoraJuros = Convert.ToDecimal(FormatNumber(Convert.ToDecimal(txtJuros.Text.Trim), 2))
                        ' "0,00" parses to zero whether the culture reads the comma as the decimal
                        ' or the group separator.
                        _oBoleto.ValorDesconto = Convert.ToDecimal("0,00")
                        _oBoleto.ValorAbatimento = Convert.ToDecimal("0,00")
                        _oBoleto.PercentualMulta = Convert.ToDecimal(FormatNumber(Convert.ToDecimal(isNumero(txtMora.Text.Trim)), 2))
                        ' Every date except Vencimento (from DVenc) and DataArquivo is set from
                        ' the emission date DEmis, stored as short-date text.
                        _oBoleto.DataOcorrencia = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataCredito = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataBaixa = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataDocumento = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataProcessamento = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.Vencimento = FormatDateTime(dvDocumentos.Rows(i).Cells("DVenc").Value, DateFormat.ShortDate)
                        _oBoleto.DataMoraJuros = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataDesconto = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataAbatimento = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        ' The file date is today's date. The Caixa routine does not set it.
                        _oBoleto.DataArquivo = FormatDateTime(Now, DateFormat.ShortDate)
                        Dim DataProtesto As String = ""
                        Dim diasAcoesPreCobranca As Integer = 0
                        Dim diasAcoesPosCobranca As Integer = 0


                        ' The text is converted to Integer implicitly, so non-numeric text throws
                        ' into the outer Catch. For a due date on day 10 with txtDias "5", protest
                        ' falls on day 15. Zero or a negative value keeps the protest date equal
                        ' to the due date.
                        diasAcoesPreCobranca = txtDias.Text.Trim
                        If diasAcoesPreCobranca > 0 Then
                            _oBoleto.DataProtesto = FormatDateTime(DateAdd("d", diasAcoesPreCobranca, dvDocumentos.Rows(i).Cells("DVenc").Value), DateFormat.ShortDate)
                        Else
                            _oBoleto.DataProtesto = FormatDateTime(dvDocumentos.Rows(i).Cells("DVenc").Value, DateFormat.ShortDate)
                        End If


                        ' Each title gets a fresh two-line message list: the origin document
                        ' first, then the fixed protest notice.
                        _oBoleto.Mensagem = New List(Of String)

                        Dim DocOrigem As String = _oBoleto.origem
                        _oBoleto.Mensagem.Add(DocOrigem)
                        _oBoleto.Mensagem.Add("Favor pagar no vencimento, sujeito a protesto")
                        ' The Val conversion turns leading digits of Bco into a number and gives 0
                        ' when there are none.
                        _oBoleto.numeroSequencia = Val(dvDocumentos.Rows(i).Cells("Bco").Value.ToString.Trim)

                        _oBoleto.LayoutImpressao = 1

                        ' The same _oBoleto instance is rewritten for each row before this call.
                        ' True is passed only for grid row 0, not for the first checked row.
                        ' bCriado ends up reflecting only the last call: True when IncluirTitulo
                        ' returned False.
                        If _oBoleto.IncluirTitulo(IIf(i = 0, True, False)) = False Then
                            bCriado = True
                        Else
                            bCriado = False
                        End If
                    End If

                Else
                    Exit For
                End If

            Next

            ' FechaRemessa runs when no row was checked or when the last IncluirTitulo returned
            ' True.
            If bCriado = False Then
                FechaRemessa()
            End If

        Catch ex As Exception
            ' Reports the grid row index i that was being processed, then shows the dialog
            ' modally.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado ... Linha  : " & i, ex.Message + vbNewLine + "Contacte o Suporte e relate o problema.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' Runs after both success and error. It keeps a reference in _oBoleto2 before clearing
            ' _oBoleto and the related form fields, then forces a garbage collection.
            _oBoleto2 = _oBoleto
            UltimaRemessabancoSelecionado()
            Me.txtUltimaRemessa.Refresh()


            _oBoleto = Nothing
            _Areceber = Nothing
            _AlterarArecever = Nothing
            _AlterarCaminhoRemessa = Nothing
            GC.Collect()

        End Try
        ' Leaves the form with a fresh boleto instance and an empty shared collection for the next
        ' generation.
        _oBoleto = Nothing
        _oBoleto = New BoletoBancario.Boleto.BoletoSolar
        BoletoBancario.Boleto.BoletoSolar.oBoletos = New Boletos
        BoletoBancario.Boleto.BoletoSolar.oBoletos.Clear()


    End Sub
    ''' <summary>
    ''' Fills one title per checked row for the Caixa routine. It creates no _oBoleto of its own, so
    ''' it needs an instance to already exist on entry, or the first checked row throws into the
    ''' Catch. Its Finally leaves _oBoleto as Nothing.
    ''' </summary>
    Public Sub GerarRemessaCaixa()


        Dim bCriado As Boolean = False

        ' As in the Bradesco routine, the count from AbreRemessa becomes TotalParcelas on every
        ' title.
        Dim PegaTotaldeParecelasSelecionadas As Integer = AbreRemessa()
        Try


            Dim i = 0

            For i = 0 To dvDocumentos.RowCount - 1

                If Val(dvDocumentos.Rows(i).Cells("ID").Value) > 0 Then

                    Dim chk As Boolean = dvDocumentos.Rows(i).Cells("Escolha").Value

                    If chk = True Then
                        bCriado = True
                        ObterDadosDoSacado(dvDocumentos.Rows(i).Cells("CClifor").Value)



                        ' This routine sets no assignor, agency, account or size fields, so those
                        ' keep whatever the current _oBoleto instance already holds.
                        _oBoleto.CarteiraEnvio = 1
                        _oBoleto.TotalParcelas = PegaTotaldeParecelasSelecionadas
                        _oBoleto.OcorrenciaOriginal = Nothing
                        'ELEMENTOS DO BOLETO
                        _oBoleto.MotivoRejeicaoComando = New List(Of String)
                        _oBoleto.DescricaoMotivoRejeicaoComando = New List(Of String)
                        _oBoleto.ValorDespesaCobranca = 0
                        _oBoleto.ValorIOF = 0
                        _oBoleto.ValorOutrasDespesas = 0
                        _oBoleto.ValorOutrosCreditos = 0
                        _oBoleto.ValorRecebido = 0
                        _oBoleto.Referencia = ""
                        _oBoleto.Versao = ""
                        ' Unlike the Bradesco routine, SeuNumero comes from the Documento cell,
                        ' passed through ZeroFill at width 9, PegaNUmerodeumaString and
                        ' PreparaStringNFe.
                        _oBoleto.SeuNumero = PreparaStringNFe(PegaNUmerodeumaString(ZeroFill(dvDocumentos.Rows(i).Cells("Documento").Value.ToString.Trim, 9)).Trim, True)
                        _oBoleto.ValorDescontoAntDia = 0
                        _oBoleto.TextoLivre = "Fique atento ao vencimento, este documento está sujeito á protesto."
                        _oBoleto.CodigoMora = "2"c
                        _oBoleto.CodigoGeracao = "2"c
                        _oBoleto.TipoDiasProtesto = Nothing
                        _oBoleto.LinhaDigitada = ""
                        _oBoleto.LocalPagamento = "Pagar preferêncialmente nas agências "
                        _oBoleto.EspecieDoc = "DM"
                        _oBoleto.EspecieMod = "$"
                        _oBoleto.Aceite = 1
                        _oBoleto.Carteira = dgbancos.Rows(linhaSelecionada).Cells("Carteira").Value.ToString.Trim
                        _oBoleto.Modalidade = ""
                        _oBoleto.NossoNumero = dvDocumentos.Rows(i).Cells("Bco").Value.ToString.Trim 'NOSSO NUMERO É A SEQUENCIA DO BANCO 
                        ' NumeroDocumento is the ZeroFill result of the Bco-based NossoNumero at
                        ' width 9, so here it differs from SeuNumero.
                        _oBoleto.NumeroDocumento = ZeroFill(_oBoleto.NossoNumero.ToString.Trim, 9)
                        ' origem is always the raw Documento text, whatever the parcel branch
                        ' below decides.
                        _oBoleto.origem = dvDocumentos.Rows(i).Cells("Documento").Value.ToString.Trim

                        Dim soNumero As String = ""
                        Try
                            soNumero = PegaNUmerodeumaString(dvDocumentos.Rows(i).Cells("Documento").Value.ToString.Trim)
                        Catch ex As Exception
                            soNumero = dvDocumentos.Rows(i).Cells("Documento").Value.ToString.Trim
                        End Try

                        ' Same parcel rule as the Bradesco routine: the last 3 characters without
                        ' "-", the grid index when the suffix is only partly numeric, or 1.
                        If Val(soNumero) > 0 Then
                            Dim Quatsomarcomacostais = ExtencaoSolar.Right(dvDocumentos.Rows(i).Cells("Documento").Value.ToString.Trim, 3)
                            Quatsomarcomacostais = Quatsomarcomacostais.Replace("-", "") 'PRIMEIRA OPÇÃO, TENTA PEGAR PELO TRACINHO COMBINADO COM A DO GRID USADO NA HORA DE PGT PARCIAL 
                            If Val(Quatsomarcomacostais) > 0 Then
                                If IsNumeric(Quatsomarcomacostais) Then
                                    _oBoleto.Parcela = ExtencaoSolar.Right(dvDocumentos.Rows(i).Cells("Documento").Value.ToString.Trim, 3).Replace("-", "")
                                Else
                                    _oBoleto.Parcela = i
                                End If
                            Else
                                _oBoleto.Parcela = 1
                            End If


                        Else
                            ' When Documento has no positive number the parcel is 1, and origem
                            ' keeps the raw text set above.
                            _oBoleto.Parcela = 1
                        End If
                        ' Same culture-based rounding as the Bradesco routine. Invalid txtJuros
                        ' text throws and ends the whole run through the Catch.
                        _oBoleto.ValorDocumento = Convert.ToDecimal(FormatNumber(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString.Trim, 2))
                        _oBoleto.ValorMoraJuros = Convert.ToDecimal(FormatNumber(Convert.ToDecimal(txtJuros.Text.Trim), 2))
                        _oBoleto.ValorDesconto = Convert.ToDecimal("0,00")
                        _oBoleto.ValorAbatimento = Convert.ToDecimal("0,00")
                        _oBoleto.PercentualMulta = Convert.ToDecimal(FormatNumber(Convert.ToDecimal(isNumero(txtMora.Text.Trim)), 2))
                        _oBoleto.DataOcorrencia = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataCredito = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataBaixa = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataDocumento = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataProcessamento = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        ' Vencimento is read from the due-date column, and every other date here
                        ' comes from DEmis.
                        _oBoleto.Vencimento = FormatDateTime(dvDocumentos.Rows(i).Cells("dvenc").Value, DateFormat.ShortDate)
                        _oBoleto.DataMoraJuros = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataDesconto = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataAbatimento = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)

                        Dim DataProtesto As String = ""
                        Dim diasAcoesPreCobranca As Integer = 0
                        Dim diasAcoesPosCobranca As Integer = 0


                        ' Non-numeric txtDias throws on the implicit Integer conversion. A
                        ' positive value moves the protest date that many days past the due date.
                        diasAcoesPreCobranca = txtDias.Text.Trim
                        If diasAcoesPreCobranca > 0 Then
                            _oBoleto.DataProtesto = FormatDateTime(DateAdd("d", diasAcoesPreCobranca, dvDocumentos.Rows(i).Cells("DVenc").Value), DateFormat.ShortDate)
                        Else
                            _oBoleto.DataProtesto = FormatDateTime(dvDocumentos.Rows(i).Cells("DVenc").Value, DateFormat.ShortDate)
                        End If


                        _oBoleto.Mensagem = New List(Of String)

                        Dim DocOrigem As String = _oBoleto.origem
                        _oBoleto.Mensagem.Add(DocOrigem)
                        _oBoleto.Mensagem.Add("Favor pagar no vencimento, sujeito a protesto")
                        _oBoleto.numeroSequencia = Val(dvDocumentos.Rows(i).Cells("Bco").Value.ToString.Trim)

                        _oBoleto.LayoutImpressao = 1


                        ' The flag for grid row 0 and the bCriado outcome follow the same rules as
                        ' in the Bradesco routine.
                        If _oBoleto.IncluirTitulo(IIf(i = 0, True, False)) = False Then
                            bCriado = True
                        Else
                            bCriado = False
                        End If


                    End If

                Else
                    Exit For
                End If

            Next

            ' Runs when no row was checked or when the last IncluirTitulo returned True.
            If bCriado = False Then
                FechaRemessa()
            End If


        Catch ex As Exception
            ' Here i lives inside the Try, so the message cannot name the failing row.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message + vbNewLine + "Contacte o Suporte e relate o problema.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' Keeps _oBoleto in _oBoleto2, refreshes the last-remittance display, then clears the
            ' boleto and related fields. No new instance is created afterwards.
            _oBoleto2 = _oBoleto
            UltimaRemessabancoSelecionado()
            Me.txtUltimaRemessa.Refresh()

            _oBoleto = Nothing
            _Areceber = Nothing
            _AlterarArecever = Nothing
            _AlterarCaminhoRemessa = Nothing
            GC.Collect()

        End Try


    End Sub
End Class
