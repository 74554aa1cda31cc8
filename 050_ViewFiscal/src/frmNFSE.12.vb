' Gathers what was entered on the NFS-e form into the objects saved for a sale. PraondeVaiOServico
' picks the destination state and stores it in the shared field strUFNF. OSProdutosDaVenda turns
' the product grid rows into ES_PRODUTO items, and DetalhesDaVenda fills one VENDA header from the
' text boxes, the loaded DataTables, the observation and installment forms and, when processing is
' requested, the return held in _NFSeSollemex and _ListaNFe_TMP. PraondeVaiOServico must run
' before OSProdutosDaVenda, because strUFNF chooses each item's CFOP. Both functions show any
' exception in a modal message box and still return the partly filled result.
Imports Key
Imports Key.Entidades
Imports Key.BLL
Imports Solar.Fiscal.Dominio.NFSe.MT.XML.Sollemex
Imports Solar.Fiscal
Imports Solar.Fiscal.Dominio.NFSe.MT.XML.Sollemex.Values

Imports ChamaBoleto.BLL

Partial Public Class frmNFSe
    Inherits System.Windows.Forms.Form




#Region "Coleta Dados"

    ''' <summary>
    ''' Reads the grid from the top down and stops at the first row whose CProd is not a positive
    ''' number, so rows below a blank or zero code are ignored even if they are filled. The
    ''' document, COI, emission date and client are copied from the form into every item. The form
    ''' field _ES_PRODUTO gets a new object for each row, so after the call it refers to the last
    ''' item added.
    ''' </summary>
    Public Function OSProdutosDaVenda() As List(Of ES_PRODUTO)

        Dim oLista As New List(Of ES_PRODUTO)

        Dim index = 0

        Try

            With dgvProdutos

                For index = 0 To .RowCount - 1

                    If Val(.Rows(index).Cells("CProd").Value.ToString) > 0 Then

                        _ES_PRODUTO = New ES_PRODUTO

                        _ES_PRODUTO.Doc = txtDOC.Text.Trim()
                        _ES_PRODUTO.CCOI = dtCOI.Rows(0)("CCOi").ToString
                        ' The emission text is parsed and passed through the short-date format,
                        ' which drops any time part before it is converted back to Date.
                        _ES_PRODUTO.DEmis = CType(FormatDateTime(CDate(dtEmissao.Text.Trim()), DateFormat.ShortDate), Date)
                        _ES_PRODUTO.CCliFor = dtPessoa.Rows(0)("CCLifor").ToString

                        _ES_PRODUTO.CProd = CInt(.Rows(index).Cells("CProd").Value.ToString())

                        _ES_PRODUTO.NProd = .Rows(index).Cells("NProd").Value.ToString()
                        _ES_PRODUTO.Un = "UN"

                        _ES_PRODUTO.QEmb = 1
                        _ES_PRODUTO.Quant = CDbl(.Rows(index).Cells("qCOM").Value.ToString())

                        ' Both unit prices take the same grid price.
                        _ES_PRODUTO.VUn1 = CDbl(.Rows(index).Cells("vUnCom").Value.ToString())
                        _ES_PRODUTO.VUn2 = CDbl(.Rows(index).Cells("vUnCom").Value.ToString())
                        _ES_PRODUTO.VTot = CDbl(.Rows(index).Cells("subTotal").Value.ToString())

                        _ES_PRODUTO.ADesc = CDbl(.Rows(index).Cells("DescontoIncondicionado").Value.ToString())

                        _ES_PRODUTO.CUn = 0
                        _ES_PRODUTO.Espe = 0
                        _ES_PRODUTO.Obs = ""
                        _ES_PRODUTO.Desab = 0


                        _ES_PRODUTO.BCICMS = 0
                        _ES_PRODUTO.VICMS = 0
                        _ES_PRODUTO.BCICMSST = 0
                        _ES_PRODUTO.VICMSST = 0

                        ' The grid's withholding columns go into item fields with unrelated names:
                        ' deductions in VUNTRIB, PIS in QTRIB, COFINS in MI, INSS in VSEGURO, IR
                        ' in VFRETE and CSLL in VOUTRO. Code that reads these items back must use
                        ' the same mapping.
                        _ES_PRODUTO.VUNTRIB = CDbl(.Rows(index).Cells("ValorDeducoes").Value.ToString())

                        _ES_PRODUTO.QTRIB = CDbl(.Rows(index).Cells("ValorPis").Value.ToString())
                        _ES_PRODUTO.MI = CDbl(.Rows(index).Cells("ValorCofins").Value.ToString())
                        _ES_PRODUTO.VSEGURO = CDbl(.Rows(index).Cells("ValorInss").Value.ToString())
                        _ES_PRODUTO.VFRETE = CDbl(.Rows(index).Cells("ValorIr").Value.ToString())
                        _ES_PRODUTO.VOUTRO = CDbl(.Rows(index).Cells("ValorCsll").Value.ToString())

                        ' CST is "900" only when the flag is exactly 1, and "090" for any other
                        ' value.
                        If OptantePeloSimplesNacional = 1 Then
                            _ES_PRODUTO.CST = "900"
                        Else
                            _ES_PRODUTO.CST = "090"
                        End If


                        ' CFOP is 6933 when the destination state in strUFNF differs from the
                        ' logged-in company's state, and 5933 when they match. For example,
                        ' company MT and client GO gives 6933. strUFNF is compared without
                        ' trimming, while the company state is trimmed.
                        If strUFNF <> DadosEmpresaLogada.UF.Trim() Then
                            _ES_PRODUTO.CCFOP = "6933"
                        Else
                            _ES_PRODUTO.CCFOP = "5933"
                        End If

                        _ES_PRODUTO.Status = "NORMAL"

                        oLista.Add(_ES_PRODUTO)

                    Else
                        Exit For
                    End If

                Next

            End With

        Catch ex As Exception
            ' An error in any row, such as a cell whose Value is Nothing, ends the loop; the
            ' message is shown and the items collected so far are still returned.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        End Try

        Return oLista

    End Function
    ''' <summary>
    ''' Fills the form field _VENDA from scratch on each call and returns it. If an exception
    ''' occurs, it is shown and the object is returned with only the fields set before the failure.
    ''' </summary>
    Public Function DetalhesDaVenda() As VENDA

        _VENDA = New VENDA

        Try

            With _VENDA

                'COI
                .Doc = txtDOC.Text.Trim()
                ' Starts as the number extracted from the RPS text box. It is replaced further
                ' down by the RPS number of the authorised NFS-e, or cleared, when processing is
                ' checked.
                .StatusRemNFe = CType(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(txtRPS.Text.Trim()), Integer)
                .DEmis = CType(dtEmissao.Text.Trim(), Date)

                'PESSOA
                .CCliFor = dtPessoa.Rows(0)("CCLifor").ToString
                .NCliFor = dtPessoa.Rows(0)("NCLifor").ToString

                ' The delivery location is used only while the farm picture's Tag is "a". The
                ' chosen code is also kept in idCLocal.
                If picFazendaCliente.Tag = "a" Then

                    If dtLocalCliente.Rows.Count > 0 Then

                        .CLocal = dtLocalCliente.Rows(0)("CLocal").ToString

                        idCLocal = .CLocal

                    End If

                End If

                Dim iCvend As Integer

                ' The seller code is the first five characters of txtCVend, so "00012 - name"
                ' gives 12. When that is zero or not numeric, the first row of dtVendedor is used
                ' and passed to RelacaoVendedor.
                iCvend = CType(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCVend.Text.Trim(), 5)), Integer)

                If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCVend.Text.Trim(), 5)) <= 0 Then

                    If dtVendedor.Rows.Count > 0 Then

                        iCvend = dtVendedor.Rows(0)("CVend").ToString
                        RelacaoVendedor(iCvend)

                    End If

                End If

                'VENDEDOR
                .CVend = iCvend

                'COI
                .CCoi = dtCOI.Rows(0)("CCOi").ToString

                Dim oListaNfse As ListaNfse
                Dim oRespostaEnvio As EnviarLoteRpsSincronoResposta

                'CENTRO DE CUSTO
                If cboCCusto.Text.Trim() = "" Then

                    ' With no cost center chosen, the config row with key 215 supplies a default.
                    ' Its Dados value goes through ZeroFill at width 5, and FindString selects the
                    ' first combo item whose text starts with the result, or index -1 when none
                    ' does.
                    Dim filtro As String = "CHAVE = 215"

                    Dim myDataView As New DataView(dtConfigGeral)

                    myDataView.RowFilter = filtro

                    If myDataView.Count > 0 Then

                        Dim itemIndex As Integer = cboCCusto.FindString(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(myDataView(0).Row("Dados").ToString(), 5))

                        cboCCusto.SelectedIndex = itemIndex
                    End If

                End If

                ' CCusto is the first five characters of the combo text converted to Integer, so
                ' combo items must start with a five-digit code.
                .CCusto = CType(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboCCusto.Text.Trim(), 5), Integer)


                .CDiv = 0
                .CCult = 0
                .CIndic = 0

                ' The gross value, subtotal and document value all come from the total box,
                ' rounded to two decimals. The discount fields come from oTotalDescontos.
                .Bruto = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtVTotal.Text.Trim()), 2)
                .SubTot = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtVTotal.Text.Trim()), 2)
                .Acresc = 0

                .iDesc = FormatNumber(oTotalDescontos, 2)
                .Desc = FormatNumber(oTotalDescontos, 2)
                .Entrada = 0

                .VDoc = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtVTotal.Text), 2)

                ' The three observation boxes are joined with line breaks only when the
                ' observation form has data; otherwise the COI observation is used.
                If oFormOBS.temDados Then
                    .Obs = oFormOBS.txtObsDiversas.Text.Trim() & vbCrLf & oFormOBS.txtObsCoi.Text.Trim() & vbCrLf & oFormOBS.txtDeolhoNoImposto.Text.Trim()
                Else
                    .Obs = obsCoi
                End If

                ' All payment flags start at 0 and are only ever switched on below, so a flag ends
                ' up on if any installment row has that type.
                .Cheque = 0
                .Cartao = 0
                .CX = 0
                .Banco = 0
                .Duplic = 0
                .Contrato = 0
                .Carteira = 0
                .Boleto = 0

                ' With no installments, the COI decides: Areceber gives term (AP, wallet), then
                ' AVista gives cash (AV, till), otherwise NT with no installments. Areceber wins
                ' when both are set.
                If oFormParcelas.temDados = False Then

                    If dtCOI.Rows(0)("Areceber") Then
                        .TRcbto = "AP"
                        .NParc = 1
                        .Carteira = 1
                    ElseIf dtCOI.Rows(0)("AVista") Then
                        .TRcbto = "AV"
                        .NParc = 1
                        .CX = 1
                    Else
                        .TRcbto = "NT"
                        .NParc = 0
                    End If

                Else

                    If oFormParcelas.dgParcelas.Rows.Count > 0 Then


                        ' A single installment with 0 days paid in "Dinheiro" counts as cash. Any
                        ' other single row, or two or more rows, counts as term. NParc is not set
                        ' in this branch.
                        If oFormParcelas.dgParcelas.Rows.Count = 1 Then
                            If Val(oFormParcelas.dgParcelas.Rows(0).Cells("Dias").Value.ToString) = 0 AndAlso oFormParcelas.dgParcelas.Rows(0).Cells("Tipo").Value.ToString = "Dinheiro" Then

                                .TRcbto = "AV"
                                .CX = True
                                .Carteira = 1

                            Else

                                .TRcbto = "AP"

                            End If
                        Else
                            .TRcbto = "AP"
                        End If

                        For index As Integer = 0 To oFormParcelas.dgParcelas.RowCount - 1

                            ' "Cheque", "Boleto", "Crediário" and "Dinheiro" must match exactly,
                            ' while card, bank, duplicate and contract types match by substring. A
                            ' boleto row turns on both Boleto and Banco.
                            If oFormParcelas.dgParcelas.Rows(index).Cells("Tipo").Value.ToString = "Cheque" Then
                                _VENDA.Cheque = True
                            End If

                            If oFormParcelas.dgParcelas.Rows(index).Cells("Tipo").Value.ToString.Contains("Cartão") Then
                                _VENDA.Cartao = True


                            End If

                            If oFormParcelas.dgParcelas.Rows(index).Cells("Tipo").Value.ToString = "Boleto" Then
                                _VENDA.Boleto = True
                                _VENDA.Banco = True
                            End If

                            If oFormParcelas.dgParcelas.Rows(index).Cells("Tipo").Value.ToString = "Crediário" Then
                                _VENDA.Carteira = True
                            End If


                            If oFormParcelas.dgParcelas.Rows(index).Cells("Tipo").Value.ToString.Contains("Banc") Then
                                _VENDA.Banco = True
                            End If

                            If oFormParcelas.dgParcelas.Rows(index).Cells("Tipo").Value.ToString.Contains("Dupli") Then
                                _VENDA.Duplic = True
                            End If

                            If oFormParcelas.dgParcelas.Rows(index).Cells("Tipo").Value.ToString.Contains("Contr") Then
                                _VENDA.Contrato = True
                            End If

                            If oFormParcelas.dgParcelas.Rows(index).Cells("Tipo").Value.ToString = "Dinheiro" Then
                                _VENDA.CX = True
                            End If

                        Next
                    End If

                End If



                .VISS = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtValorIss.Text.Trim()), 2)
                .VServ = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtVTotal.Text.Trim()), 2)  'Valor dos serviços
                .Editado = False
                .Printer = True
                .Status = "NORMAL"
                .Devol = 0

                ' Close records whether the invoice was sent for processing in this save.
                If chkProcessar.Checked = True Then
                    .Close = 1
                Else
                    .Close = 0
                End If

                .CUsuario = usuario.CUsuario

                ' Keeps the current time reduced to the short-time format.
                .HEmis = CType(FormatDateTime(Date.Now, DateFormat.ShortTime), Date)

                ' This block relies on TRcbto set above, so the installment logic must stay before
                ' it. With installments, or for cash, both values take the installment form's term
                ' total. Otherwise the term value is the document total and the cash value is 0;
                ' for example, a total of 150.00 with AP and no installments gives VdocAp 150.00
                ' and VDocAV 0.
                If CBool(dtCOI.Rows(0)("AReceber")) OrElse CBool(dtCOI.Rows(0)("CXV")) Then

                    'Quando ARECEBER e Vista
                    If oFormParcelas.temDados Then

                        .VdocAp = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(oFormParcelas.txtAPrazo.Text.Trim()), 2)
                        .VDocAV = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(oFormParcelas.txtAPrazo.Text.Trim()), 2)

                    Else

                        If _VENDA.TRcbto = "AV" Then

                            .VdocAp = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(oFormParcelas.txtAPrazo.Text.Trim()), 2)
                            .VDocAV = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(oFormParcelas.txtAPrazo.Text.Trim()), 2)

                        Else

                            .VdocAp = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtVTotal.Text.Trim()), 2)
                            .VDocAV = 0

                        End If

                    End If


                Else

                    'Quando NAO ARECEBER
                    .VdocAp = 0
                    .VDocAV = 0

                End If

                .Desab = 0
                .NFe = 1


                ' Without installments, the defaults are form 160 and alias "01,00,00", with 0
                ' days for cash and 30 days for term.
                If oFormParcelas.temDados Then
                    .FORMA = CType(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(oFormParcelas.txtCParc.Text.Trim(), 5), Integer)
                    .Alias = oFormParcelas.valorAlias
                    .ValorAlias = oFormParcelas.valorDias
                Else
                    .FORMA = CType("160", Integer)
                    .Alias = "01,00,00"
                    If .TRcbto = "AV" Then
                        .ValorAlias = "0"
                    Else
                        .ValorAlias = "30"
                    End If
                End If

                .NLote = 0
                .Lote = 0
                .DevolParc = 0
                .CCFOPP = 0
                .CCSTP = 0
                .CTEC = 0
                ' VProd holds the total of withholdings taken from txtTotalRetencoes, not a
                ' product value.
                .VProd = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtTotalRetencoes.Text.Trim())

                oListaNfse = New ListaNfse
                oRespostaEnvio = New EnviarLoteRpsSincronoResposta


                ' An invoice that is not processed is saved as pending: contingency 1, status
                ' "Aguardando Envio", and empty key and protocol fields.
                If chkProcessar.Checked = False Then

                    .NRemNFe = ""
                    .DocNFe = ""
                    .Contingencia = 1
                    .StatusNFe = "Aguardando Envio"
                    .NProt = ""
                    .CaminProt = ""

                Else

                    ' The return is copied only when a protocol path exists. In that case the
                    ' first CompNfse of _ListaNFe_TMP supplies the RPS number and its net value,
                    ' which replaces VDoc. If _NFSeSollemex is Nothing, these fields keep what the
                    ' new VENDA held.
                    If Not _NFSeSollemex Is Nothing Then

                        If _NFSeSollemex.CaminProt.Trim() <> "" Then

                            .NRemNFe = _NFSeSollemex.cStat.ToString()
                            .StatusRemNFe = _ListaNFe_TMP.CompNfse(0).Nfse.InfNfse.DeclaracaoPrestacaoServico.InfDeclaracaoPrestacaoServico.Rps.IdentificacaoRps.Numero
                            .Origem = _NFSeSollemex.Origem
                            .StatusNFe = _NFSeSollemex.xMotivo.ToString()
                            .DocNFe = _NFSeSollemex.chNFe.ToString()
                            .NProt = _NFSeSollemex.nProt.ToString()
                            .CaminProt = _NFSeSollemex.CaminProt.ToString()
                            .XMLString = ""

                            .VDoc = FormatNumber(_ListaNFe_TMP.CompNfse(0).Nfse.InfNfse.ValoresNfse.ValorLiquidoNfse.ToString.ToDecimal, 2)

                        Else

                            .NRemNFe = ""
                            .StatusRemNFe = ""
                            .DocNFe = ""
                            .Contingencia = 1
                            .StatusNFe = "Aguardando Envio"
                            .NProt = ""
                            .CaminProt = ""

                        End If

                    End If

                End If


                ' The key and protocol path are kept in form fields so that later steps can use
                ' them after the save.
                sChaveNFe = _VENDA.DocNFe

                sCaminProt = _VENDA.CaminProt

            End With

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        End Try

        Return _VENDA

    End Function
    ''' <summary>
    ''' Sets strUFNF. Starting from the client's state, or the company's state when it is blank or
    ''' no client row exists, a checked delivery location overrides it, and a checked billing
    ''' address overrides both, because that test runs last.
    ''' </summary>
    Public Sub PraondeVaiOServico()

        Try

            Try

                If dtPessoa.Rows.Count > 0 Then

                    strUFNF = dtPessoa.Rows(0)("UF").ToString

                    If strUFNF.Trim = "" Then strUFNF = DadosEmpresaLogada.UF.Trim()

                    'VERIFICANDO O UF DO LOCAL DE ENTREGA 
                    If picFazendaCliente.Tag = "a" Then strUFNF = dtLocalCliente.Rows(0)("CLI_LOCAL.UF").ToString

                    'or no local de cobranca
                    If picEnderecoCobranca.Tag = "a" Then strUFNF = dtPessoa.Rows(0)("UFCob").ToString


                Else
                    strUFNF = DadosEmpresaLogada.UF.Trim()
                End If

            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message)
                frmModalGlobal.ShowDialog()
            End Try

        Finally
            ' Runs on every call, whether or not an error was shown.
            GC.Collect()
        End Try
    End Sub
#End Region

End Class
