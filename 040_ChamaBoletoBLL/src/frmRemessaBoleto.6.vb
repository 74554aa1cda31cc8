' Builds bank collection remittance files from the selected rows of the documents grid, with one
' routine for Banco do Brasil and one for Sicredi. Each routine calls AbreRemessa once, then walks
' dvDocumentos. For each ticked row it calls ObterDadosDoSacado with the row's CClifor, fills the
' shared _oBoleto from that row, the account row at linhaSelecionada in dgbancos and the interest,
' fine and protest-day text boxes, and hands the title over through IncluirTitulo. FechaRemessa
' runs after the loop depending on the last IncluirTitulo result. Both routines keep a reference
' in _oBoleto2, then clear _oBoleto and the other shared fields in Finally.
Imports System.Windows.Forms
Imports System

Imports BoletoBancario.Boleto
Imports Financeiro.BLL
Imports Key.Entidades

Imports Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Core.AlterarData


Partial Public Class frmRemessaBoleto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts from a fresh BoletoSolar and a fresh shared BoletoSolar.oBoletos collection, so
    ''' titles from an earlier run are not carried into this file.
    ''' </summary>
    Public Sub GerarRemessaBancoDoBrasil()
        _oBoleto = Nothing
        _oBoleto = New BoletoSolar
        ' oBoletos is reached through the class name, so it is one collection shared by every
        ' BoletoSolar instance and not owned by _oBoleto.
        BoletoSolar.oBoletos = New Boleto2Net.Boletos
        BoletoSolar.oBoletos.Clear()

        Dim EhSac As Boolean = False
        ' The count returned by AbreRemessa is stored as TotalParcelas on every title. It is read
        ' once, before any row is looked at.
        Dim qtdLinhasRemessa As Int32 = AbreRemessa()

        Try
            For I As Integer = 0 To dvDocumentos.RowCount - 1
                If Val(dvDocumentos.Rows(I).Cells("ID").Value) > 0 Then
                    ' EhSac turns True as soon as a row is ticked. After the call to IncluirTitulo
                    ' it becomes False on success and True on failure, so only the last ticked row
                    ' decides whether the file is closed.
                    Dim HouveEscolha As Boolean = dvDocumentos.Rows(I).Cells("Escolha").Value
                    If HouveEscolha Then
                        EhSac = True

                        ' Runs before any _oBoleto field is set for the row, so whatever it loads
                        ' comes from the customer code of this row.
                        ObterDadosDoSacado(dvDocumentos.Rows(I).Cells("CClifor").Value)


                        _oBoleto.TipoCobranca = _tipCobranca
                        _oBoleto.TamanhoAgencia = 4

                        ' The account size is the length of the trimmed CCor text of the chosen
                        ' bank row, so "12345" gives 5.
                        _oBoleto.TamanhoConta = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim.Length

                        _oBoleto.TamanhoMaximoNossoNum = 7

                        _oBoleto.postoCop = ""
                        _oBoleto.CarteiraEnvio = Enumeradores.CarteiraEnvio.Cedente
                        _oBoleto.TotalParcelas = qtdLinhasRemessa
                        _oBoleto.OcorrenciaOriginal = Enumeradores.TipoOcorrencia.Remessa
                        _oBoleto.MotivoRejeicaoComando = New List(Of String)
                        _oBoleto.DescricaoMotivoRejeicaoComando = New List(Of String)
                        _oBoleto.ValorDespesaCobranca = 0
                        _oBoleto.ValorIOF = 0
                        _oBoleto.ValorOutrasDespesas = 0
                        _oBoleto.ValorOutrosCreditos = 0
                        _oBoleto.ValorRecebido = 0
                        _oBoleto.Referencia = ""
                        _oBoleto.Versao = ""
                        _oBoleto.Numero_Banco = 1
                        _oBoleto.SeuNumero = ZeroFill(dvDocumentos.Rows(I).Cells("Bco").Value.ToString.Trim, 7)
                        _oBoleto.ValorDescontoAntDia = 0
                        _oBoleto.TextoLivre = "Fique atento ao vencimento, este documento está sujeito á protesto."
                        _oBoleto.TipoDiasProtesto = Enumeradores.TipoDiasIntrucao.Corridos
                        _oBoleto.LocalPagamento = "Pagar preferêncialmente nas agências "
                        _oBoleto.EspecieDoc = "DM"
                        _oBoleto.EspecieMod = "$"
                        _oBoleto.Aceite = Enumeradores.AceiteTitulo.Nao
                        _oBoleto.Carteira = dgbancos.Rows(linhaSelecionada).Cells("Carteira").Value.ToString.Trim
                        _oBoleto.NossoNumero = dvDocumentos.Rows(I).Cells("Bco").Value.ToString.Trim

                        _oBoleto.NumeroDocumento = _oBoleto.SeuNumero

                        Dim PaCela As String = ""
                        ' If PegaNUmerodeumaString throws, the raw document text is used instead,
                        ' so the Val test below still gets a value.
                        Try
                            PaCela = PegaNUmerodeumaString(dvDocumentos.Rows(I).Cells("Documento").Value.ToString.Trim)
                        Catch ex As Exception
                            PaCela = dvDocumentos.Rows(I).Cells("Documento").Value.ToString.Trim
                        End Try
                        ' Example: document "12345-02". The number part is greater than 0, the
                        ' last three characters "-02" lose the dash and become "02", and Val gives
                        ' 2, so Parcela is "02". For "12345-AB", "AB" gives Val 0, so Parcela is
                        ' 1.
                        If Val(PaCela) > 0 Then
                            ' origem keeps at most the first 9 characters of the number taken from
                            ' the document, then goes through ZeroFill with width 9. This call is
                            ' outside the Try above, so an exception here reaches the outer Catch.
                            _oBoleto.origem = ZeroFill(ExtencaoSolar.Left(PegaNUmerodeumaString(dvDocumentos.Rows(I).Cells("Documento").Value.ToString.Trim).Trim, 9), 9)
                            Dim pcl As String = ExtencaoSolar.Right(dvDocumentos.Rows(I).Cells("Documento").Value.ToString.Trim, 3).Replace("-", "")
                            If Val(pcl) > 0 Then
                                If IsNumeric(pcl) = True Then
                                    _oBoleto.Parcela = ExtencaoSolar.Right(dvDocumentos.Rows(I).Cells("Documento").Value.ToString.Trim, 3).Replace("-", "")
                                Else
                                    _oBoleto.Parcela = I
                                End If
                            Else
                                _oBoleto.Parcela = 1
                            End If
                        Else
                            _oBoleto.origem = dvDocumentos.Rows(I).Cells("Documento").Value.ToString.Trim
                            _oBoleto.Parcela = 1
                        End If

                        _oBoleto.Agencia_Cedente = dgbancos.Rows(linhaSelecionada).Cells("Agencia").Value.ToString.Trim
                        _oBoleto.AgenciaDigito_Cedente = dgbancos.Rows(linhaSelecionada).Cells("digAg").Value.ToString.Trim
                        _oBoleto.CodigoCedente = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim
                        _oBoleto.CodigoTransmissao = ""
                        _oBoleto.Complemento_Cedente = ""
                        _oBoleto.Convenio_Cedente = dgbancos.Rows(linhaSelecionada).Cells("seqBanco").Value.ToString.Trim
                        _oBoleto.Conta_Cedente = dgbancos.Rows(linhaSelecionada).Cells("CCor").Value.ToString.Trim
                        _oBoleto.ContaDigito_Cedente = dgbancos.Rows(linhaSelecionada).Cells("digCC").Value.ToString.Trim

                        ' FormatNumber rounds to two decimals and returns text in the current
                        ' culture, which Convert.ToDecimal parses back. Under a comma-decimal
                        ' culture, a balance of 1234,567 becomes 1234,57.
                        _oBoleto.ValorDocumento = Convert.ToDecimal(FormatNumber(dvDocumentos.Rows(I).Cells("Saldo").Value.ToString.Trim, 2))
                        ' Convert.ToDecimal throws on empty or non-numeric interest text. The
                        ' outer Catch then stops the whole run before FechaRemessa.
                        _oBoleto.ValorMoraJuros = Convert.ToDecimal(FormatNumber(Convert.ToDecimal(txtJuros.Text.Trim), 2))
                        _oBoleto.ValorDesconto = Convert.ToDecimal("0,00")
                        _oBoleto.ValorAbatimento = Convert.ToDecimal("0,00")
                        ' The fine text goes through isNumero before conversion, unlike the
                        ' interest box above.
                        _oBoleto.PercentualMulta = Convert.ToDecimal(FormatNumber(Convert.ToDecimal(isNumero(txtMora.Text.Trim)), 2))
                        ' For Banco do Brasil, the issue date DEmis is used for every event date
                        ' except due date, file date and protest date.
                        _oBoleto.DataOcorrencia = FormatDateTime(dvDocumentos.Rows(I).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataCredito = FormatDateTime(dvDocumentos.Rows(I).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataBaixa = FormatDateTime(dvDocumentos.Rows(I).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataDocumento = FormatDateTime(dvDocumentos.Rows(I).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataProcessamento = FormatDateTime(dvDocumentos.Rows(I).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.Vencimento = FormatDateTime(dvDocumentos.Rows(I).Cells("DVenc").Value, DateFormat.ShortDate)


                        _oBoleto.DataMoraJuros = FormatDateTime(dvDocumentos.Rows(I).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataDesconto = FormatDateTime(dvDocumentos.Rows(I).Cells("DEmis").Value, DateFormat.ShortDate)
                        _oBoleto.DataAbatimento = FormatDateTime(dvDocumentos.Rows(I).Cells("DEmis").Value, DateFormat.ShortDate)
                        ' The file date is the machine's current date, not a value from the row.
                        _oBoleto.DataArquivo = FormatDateTime(Date.Now, DateFormat.ShortDate)


                        Dim dtProtesto As String = ""
                        Dim qtdDias As Int32 = 0
                        Dim qtdCartorio As Int32 = 0
                        ' CInt of an empty or non-numeric protest-day box throws into the outer
                        ' Catch. Example: DVenc 10/03 with 5 days gives a protest date of 15/03,
                        ' and 0 or fewer days keeps the due date itself.
                        qtdDias = CInt(txtDias.Text.Trim)
                        If qtdDias > 0 Then
                            _oBoleto.DataProtesto = FormatDateTime(DateAdd("d", qtdDias, dvDocumentos.Rows(I).Cells("DVenc").Value), DateFormat.ShortDate)
                        Else
                            _oBoleto.DataProtesto = FormatDateTime(dvDocumentos.Rows(I).Cells("DVenc").Value, DateFormat.ShortDate)
                        End If

                        ' A new message list is made for each title, first holding origem and then
                        ' a fixed warning text.
                        _oBoleto.Mensagem = New List(Of String)
                        Dim origem As String = _oBoleto.origem
                        _oBoleto.Mensagem.Add(origem)
                        _oBoleto.Mensagem.Add("Favor pagar no vencimento, sujeito a protesto")

                        ' numeroSequencia is the numeric value of Bco, so "000123" gives 123.
                        _oBoleto.numeroSequencia = Val(dvDocumentos.Rows(I).Cells("Bco").Value.ToString.Trim)
                        _oBoleto.LayoutImpressao = Enumeradores.LayoutImpressao.Oito_Meio
                        ' True is passed only when the grid row index is 0, not for the first
                        ' ticked row. If row 0 is not ticked, no call gets True.
                        If _oBoleto.IncluirTitulo(IIf(I = 0, True, False)) = True Then EhSac = False Else EhSac = True
                    End If
                Else
                    ' Leaves the loop at the first row without a positive ID.
                    Exit For
                End If
            Next

            ' The file is closed when no row was ticked or when the last IncluirTitulo call
            ' succeeded. An exception anywhere in the loop skips this line.
            If EhSac = False Then FechaRemessa()

        Catch ex As Exception
            ' Any failure from a row, including a conversion error, ends up here as a modal
            ' message, and no more rows are processed.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & "Contacte o Suporte e relate o problema.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' _oBoleto2 keeps a reference to the object in use before _oBoleto is set to Nothing
            ' on the lines below.
            _oBoleto2 = _oBoleto
            UltimaRemessabancoSelecionado()
            txtUltimaRemessa.Refresh()

            _oBoleto = Nothing
            _Areceber = Nothing
            _AlterarArecever = Nothing
            _AlterarCaminhoRemessa = Nothing

            ' Forces a collection after the shared references are dropped.
            GC.Collect()
        End Try

        ' Leaves a new BoletoSolar and an empty shared collection behind, so the next call finds
        ' _oBoleto set even though Finally cleared it.
        _oBoleto = Nothing
        _oBoleto = New BoletoSolar
        BoletoSolar.oBoletos = New Boleto2Net.Boletos
        BoletoSolar.oBoletos.Clear()
    End Sub


    ''' <summary>
    ''' Needs _oBoleto to already hold an instance, because this routine does not create one and its
    ''' Finally sets it to Nothing. Fields that only the Banco do Brasil routine sets, such as
    ''' TipoCobranca, account sizes and cedente account data, are not assigned here and keep
    ''' whatever the current instance holds.
    ''' </summary>
    Public Sub GerarRemessaSicredi()
        Dim EhSac As Boolean = False
        Dim qtdLinhasRemessa As Int32 = AbreRemessa()

        Try
            For I As Integer = 0 To dvDocumentos.RowCount - 1
                If Val(dvDocumentos.Rows(I).Cells("ID").Value) > 0 Then
                    Dim HouveEscolha As Boolean = dvDocumentos.Rows(I).Cells("Escolha").Value
                    If HouveEscolha Then
                        EhSac = True

                        ObterDadosDoSacado(dvDocumentos.Rows(I).Cells("CClifor").Value)

                        ' Sicredi reads the PostoCop column of the chosen bank row, where Banco do
                        ' Brasil uses an empty text.
                        _oBoleto.postoCop = dgbancos.Rows(linhaSelecionada).Cells("PostoCop").Value.ToString.Trim
                        _oBoleto.CarteiraEnvio = Enumeradores.CarteiraEnvio.Cedente
                        _oBoleto.TotalParcelas = qtdLinhasRemessa
                        _oBoleto.OcorrenciaOriginal = Enumeradores.TipoOcorrencia.Remessa
                        _oBoleto.MotivoRejeicaoComando = New List(Of String)
                        _oBoleto.DescricaoMotivoRejeicaoComando = New List(Of String)
                        _oBoleto.ValorDespesaCobranca = 0
                        _oBoleto.ValorIOF = 0
                        _oBoleto.ValorOutrasDespesas = 0
                        _oBoleto.ValorOutrosCreditos = 0
                        _oBoleto.ValorRecebido = 0
                        _oBoleto.Referencia = ""
                        _oBoleto.Versao = ""

                        ' SeuNumero is built from the number taken out of the document text and
                        ' passed through PreparaStringNFe. Here PegaNUmerodeumaString has no
                        ' fallback, so an exception goes to the outer Catch.
                        _oBoleto.SeuNumero = PreparaStringNFe(PegaNUmerodeumaString(dvDocumentos.Rows(I).Cells("Documento").Value.ToString.Trim).Trim, True)
                        _oBoleto.ValorDescontoAntDia = 0
                        _oBoleto.TextoLivre = "Fique atento ao vencimento, este documento está sujeito á protesto."
                        _oBoleto.TipoDiasProtesto = Enumeradores.TipoDiasIntrucao.Corridos
                        _oBoleto.LocalPagamento = "Pagar preferêncialmente nas agências "
                        _oBoleto.EspecieDoc = "DM"
                        _oBoleto.EspecieMod = "$"
                        _oBoleto.Aceite = Enumeradores.AceiteTitulo.Nao
                        _oBoleto.Carteira = dgbancos.Rows(linhaSelecionada).Cells("Carteira").Value.ToString.Trim
                        _oBoleto.NossoNumero = dvDocumentos.Rows(I).Cells("Bco").Value.ToString.Trim
                        ' NumeroDocumento comes from NossoNumero, that is the Bco column, through
                        ' ZeroFill with width 9, unlike Banco do Brasil, which reuses SeuNumero.
                        _oBoleto.NumeroDocumento = ZeroFill(_oBoleto.NossoNumero.ToString.Trim, 9)
                        ' origem is the full trimmed document text, without the 9-character cut
                        ' used for Banco do Brasil, and it is the first message line.
                        _oBoleto.origem = dvDocumentos.Rows(I).Cells("Documento").Value.ToString.Trim

                        Dim PaCela As String = ""
                        Try
                            PaCela = PegaNUmerodeumaString(dvDocumentos.Rows(I).Cells("Documento").Value.ToString.Trim)
                        Catch ex As Exception
                            PaCela = dvDocumentos.Rows(I).Cells("Documento").Value.ToString.Trim
                        End Try
                        ' Same instalment rule as Banco do Brasil, but origem is already set, so
                        ' only Parcela depends on this test.
                        If Val(PaCela) > 0 Then
                            Dim pcl As String = ExtencaoSolar.Right(dvDocumentos.Rows(I).Cells("Documento").Value.ToString.Trim, 3).Replace("-", "")
                            If Val(pcl) > 0 Then
                                If IsNumeric(pcl) = True Then
                                    _oBoleto.Parcela = ExtencaoSolar.Right(dvDocumentos.Rows(I).Cells("Documento").Value.ToString.Trim, 3).Replace("-", "")
                                Else
                                    _oBoleto.Parcela = I
                                End If
                            Else
                                _oBoleto.Parcela = 1
                            End If
                        Else
                            _oBoleto.Parcela = 1
                        End If
                        ' Amounts follow the same round-then-parse path as Banco do Brasil, so the
                        ' same text-box conversion failures stop the run.
                        _oBoleto.ValorDocumento = Convert.ToDecimal(FormatNumber(dvDocumentos.Rows(I).Cells("Saldo").Value.ToString.Trim, 2))
                        _oBoleto.ValorMoraJuros = Convert.ToDecimal(FormatNumber(Convert.ToDecimal(txtJuros.Text.Trim), 2))
                        _oBoleto.ValorDesconto = Convert.ToDecimal("0,00")
                        _oBoleto.ValorAbatimento = Convert.ToDecimal("0,00")
                        _oBoleto.PercentualMulta = Convert.ToDecimal(FormatNumber(Convert.ToDecimal(isNumero(txtMora.Text.Trim)), 2))
                        ' Sicredi takes every event date from DMov instead of the DEmis used for
                        ' Banco do Brasil.
                        _oBoleto.DataOcorrencia = FormatDateTime(dvDocumentos.Rows(I).Cells("DMov").Value, DateFormat.ShortDate)
                        _oBoleto.DataCredito = FormatDateTime(dvDocumentos.Rows(I).Cells("DMov").Value, DateFormat.ShortDate)
                        _oBoleto.DataBaixa = FormatDateTime(dvDocumentos.Rows(I).Cells("DMov").Value, DateFormat.ShortDate)
                        _oBoleto.DataDocumento = FormatDateTime(dvDocumentos.Rows(I).Cells("DMov").Value, DateFormat.ShortDate)
                        _oBoleto.DataProcessamento = FormatDateTime(dvDocumentos.Rows(I).Cells("DMov").Value, DateFormat.ShortDate)
                        _oBoleto.Vencimento = FormatDateTime(dvDocumentos.Rows(I).Cells("DVenc").Value, DateFormat.ShortDate)

                        _oBoleto.DataMoraJuros = FormatDateTime(dvDocumentos.Rows(I).Cells("DMov").Value, DateFormat.ShortDate)
                        _oBoleto.DataDesconto = FormatDateTime(dvDocumentos.Rows(I).Cells("DMov").Value, DateFormat.ShortDate)
                        _oBoleto.DataAbatimento = FormatDateTime(dvDocumentos.Rows(I).Cells("DMov").Value, DateFormat.ShortDate)
                        _oBoleto.DataArquivo = FormatDateTime(Date.Now, DateFormat.ShortDate)


                        Dim dtProtesto As String = ""
                        Dim qtdDias As Int32 = 0
                        Dim qtdCartorio As Int32 = 0
                        ' Protest date is due date plus the typed days, or the due date itself
                        ' when the days are 0 or fewer.
                        qtdDias = CInt(txtDias.Text.Trim)
                        If qtdDias > 0 Then
                            _oBoleto.DataProtesto = FormatDateTime(DateAdd("d", qtdDias, dvDocumentos.Rows(I).Cells("DVenc").Value), DateFormat.ShortDate)
                        Else
                            _oBoleto.DataProtesto = FormatDateTime(dvDocumentos.Rows(I).Cells("DVenc").Value, DateFormat.ShortDate)
                        End If

                        _oBoleto.Mensagem = New List(Of String)
                        Dim origem As String = _oBoleto.origem
                        _oBoleto.Mensagem.Add(origem)
                        _oBoleto.Mensagem.Add("Favor pagar no vencimento, sujeito a protesto")

                        _oBoleto.numeroSequencia = Val(dvDocumentos.Rows(I).Cells("Bco").Value.ToString.Trim)
                        _oBoleto.LayoutImpressao = Enumeradores.LayoutImpressao.Oito_Meio

                        ' Row 0 alone gets True, and the result drives EhSac exactly as in the
                        ' Banco do Brasil loop.
                        If _oBoleto.IncluirTitulo(IIf(I = 0, True, False)) = True Then EhSac = False Else EhSac = True
                    End If
                Else
                    Exit For
                End If
            Next

            ' Closing depends only on the last ticked row's inclusion result, or on no row having
            ' been ticked.
            If EhSac = False Then FechaRemessa()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & "Contacte o Suporte e relate o problema.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Unlike the Banco do Brasil routine, nothing new is assigned to _oBoleto after this
            ' Finally, so it stays Nothing when the method returns.
            _oBoleto2 = _oBoleto
            UltimaRemessabancoSelecionado()
            txtUltimaRemessa.Refresh()

            _oBoleto = Nothing
            _Areceber = Nothing
            _AlterarArecever = Nothing
            _AlterarCaminhoRemessa = Nothing

            GC.Collect()
        End Try

    End Sub

End Class
