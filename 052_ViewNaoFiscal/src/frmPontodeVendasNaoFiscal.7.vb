' Builds the sale record for this point-of-sale form and applies stock movements for single
' products. DetalhesDaVenda reads the document text boxes, the customer table dtPessoa, the
' operation table dtCoi and the payment form oFormRecebimento into a new _VENDA. It returns that
' object even when a step throws, after showing the error, so a caller may get a partly filled
' sale. AtualizarEstoque changes physical and/or fiscal stock through a business object, writes a
' text log entry, then records an inventory movement with before and after balances. Both methods
' share form state such as dtEmissao, txtDoc and usuario.
Partial Public Class frmPontodeVendasNaoFiscal
    Inherits System.Windows.Forms.Form


    Public Function DetalhesDaVenda() As Key.Entidades.VENDA
        ' A new instance is created on every call, before the Try, so old values never carry over
        ' and the final Return always has an object.
        _VENDA = New Key.Entidades.VENDA
        Try
            ' Cliente 
            _VENDA.Doc = txtDoc.Text.Trim()
            ' Turning dtEmissao into short-date text and back drops the time part: 14:30 on a day
            ' becomes midnight of that day. The time is stored separately in HEmis further down.
            _VENDA.DEmis = CDate(FormatDateTime(CDate(dtEmissao), DateFormat.ShortDate))

            ' Only the first customer row is used. With no row loaded, the sale falls back to the
            ' cliPadraoCx_Venda code with a fixed anonymous-consumer name.
            If dtPessoa.Rows.Count > 0 Then
                _VENDA.CCliFor = CType(dtPessoa.Rows(0).Item("CClifor").ToString, Integer)
                _VENDA.NCliFor = dtPessoa.Rows(0).Item("NClifor").ToString
            Else
                _VENDA.CCliFor = cliPadraoCx_Venda
                _VENDA.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
            End If
            'Condicao 
            _VENDA.Conv = "A"
            ' usuario must cast to IntCClifor. If it does not, the exception is caught below and
            ' the sale is returned only partly filled.
            _VENDA.CVend = CType(usuario, Loguin.Entidades.IntCClifor).CCLifor
            ' dtCoi must hold at least one row. Its first row is read again for the receivable
            ' flags and for OBSCOI.
            _VENDA.CCoi = CType(dtCoi.Rows(0).Item("CCOi").ToString, Integer)
            ' The cost center is the numeric prefix of the combo text: "00012 - LOJA" gives
            ' "00012", which Val turns into 12. Text that does not start with digits gives 0.
            _VENDA.CCusto = CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboCCusto.Text.Trim, 5)))
            ' FormatNumber rounds to two decimals before CDbl parses the text back, so 10.456
            ' becomes 10.46. Gross and subtotal both come from the subtotal box, and the discount
            ' fills both iDesc and Desc.
            _VENDA.Bruto = CDbl(FormatNumber(txtSubTotal.Text.Trim, 2))
            _VENDA.SubTot = CDbl(FormatNumber(txtSubTotal.Text.Trim, 2))
            _VENDA.Acresc = CDbl(FormatNumber(txtVOutro.Text.Trim, 2))
            _VENDA.iDesc = CDbl(FormatNumber(txtVDesc.Text.Trim, 2))
            _VENDA.Desc = CDbl(FormatNumber(txtVDesc.Text.Trim, 2))
            _VENDA.VDoc = CDbl(FormatNumber(txtVTotal.Text.Trim, 2))
            _VENDA.CDoc = CDbl(_VENDA.VDoc)

            ' Every payment flag starts false and is only set true by the payment analysis below,
            ' so the flags reflect just the methods found.
            _VENDA.Cheque = False
            _VENDA.Cartao = False
            _VENDA.CX = False
            _VENDA.Banco = False
            _VENDA.Duplic = False
            _VENDA.Contrato = False
            _VENDA.Carteira = False
            _VENDA.Boleto = False

            ' These defaults, at-sight with one installment, stay in place when no installment
            ' rows exist and no credit-card or other amount is typed.
            _VENDA.TRcbto = "AV"
            _VENDA.NParc = 1

            ' The payment data comes from one of two places. If the installment table has rows,
            ' the grid is inspected; otherwise the plain amount boxes are used.
            If oFormRecebimento.dtParcelarOperacao.Rows.Count > 0 Then
                If oFormRecebimento.dgParcelas.Rows.Count > 0 Then
                    If oFormRecebimento.dgParcelas.Rows.Count() = 1 Then
                        ' A lone installment counts as at-sight only when it is due in 0 days and
                        ' its type is exactly "Dinheiro". For example, one 30-day installment or
                        ' one card payment makes the sale "AP".
                        If Val(oFormRecebimento.dgParcelas.Rows(0).Cells("Dias").Value.ToString) = 0 _
                            AndAlso oFormRecebimento.dgParcelas.Rows(0).Cells("Tipo").Value.ToString = "Dinheiro" Then
                            _VENDA.TRcbto = "AV"
                            _VENDA.CX = True
                            _VENDA.Carteira = True
                        Else
                            _VENDA.TRcbto = "AP"

                        End If
                    Else
                        _VENDA.TRcbto = "AP"

                    End If
                    ' verificar se tem combinações 
                    For x As Integer = 0 To oFormRecebimento.dgParcelas.RowCount - 1

                        If oFormRecebimento.dgParcelas.Rows(x).Cells("Tipo").Value.ToString = "Cheque" Then
                            _VENDA.Cheque = True
                        End If
                        If oFormRecebimento.dgParcelas.Rows(x).Cells("Tipo").Value.ToString.Contains("Cartão") Then
                            _VENDA.Cartao = True
                        End If
                        If oFormRecebimento.dgParcelas.Rows(x).Cells("Tipo").Value.ToString = "Boleto" Then
                            _VENDA.Boleto = True
                            _VENDA.Banco = True
                        End If
                        If oFormRecebimento.dgParcelas.Rows(x).Cells("Tipo").Value.ToString = "Crediário" Then
                            _VENDA.Carteira = True

                        End If
                        If oFormRecebimento.dgParcelas.Rows(x).Cells("Tipo").Value.ToString.Contains("Banc") Then
                            _VENDA.Banco = True
                        End If
                        If oFormRecebimento.dgParcelas.Rows(x).Cells("Tipo").Value.ToString.Contains("Dupli") Then
                            _VENDA.Duplic = True
                        End If
                        If oFormRecebimento.dgParcelas.Rows(x).Cells("Tipo").Value.ToString.Contains("Contr") Then
                            _VENDA.Contrato = True
                        End If

                        If oFormRecebimento.dgParcelas.Rows(x).Cells("Tipo").Value.ToString = "Dinheiro" Then
                            _VENDA.CX = True
                        End If

                    Next
                    ' The installment count comes from dtParcelarOperacao rows, not from the grid
                    ' rows.
                    _VENDA.NParc = oFormRecebimento.dtParcelarOperacao.Rows.Count

                End If
            Else
                ' A positive isNumero result counts as an amount. Credit-card and "outros" amounts
                ' turn the sale into "AP", while cash and debit amounts only set their flags.
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(oFormRecebimento.txtDinheiro.Text.Trim) > 0 Then
                    _VENDA.CX = True
                End If
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(oFormRecebimento.txtCCredito.Text.Trim) > 0 Then
                    _VENDA.Cartao = True
                    _VENDA.TRcbto = "AP"
                End If
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(oFormRecebimento.txtCDebito.Text.Trim) > 0 Then
                    _VENDA.Cartao = True

                End If
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(oFormRecebimento.txtOutros.Text.Trim) > 0 Then
                    _VENDA.Carteira = True
                    _VENDA.TRcbto = "AP"
                End If

            End If



            ' The ICMS base and value are fixed at zero. VProd takes the final total, after
            ' discount and additions, not the subtotal.
            _VENDA.BICMS = CDbl(FormatNumber(0, 2))
            _VENDA.VICMS = CDbl(FormatNumber(0, 2))
            _VENDA.VOutro = 0
            _VENDA.VProd = CDbl(FormatNumber(CDbl(txtVTotal.Text.Trim()), 2))
            _VENDA.Printer = True
            _VENDA.Status = "NORMAL"
            _VENDA.Close = True
            _VENDA.CUsuario = usuario.CUsuario
            ' The time part comes from the same dtEmissao, in short-time form.
            _VENDA.HEmis = CDate(FormatDateTime(CDate(dtEmissao), DateFormat.ShortTime))
            ' With grid rows and an operation flagged AReceber or CXV, temDados makes both split
            ' values equal the parcel form's txtAPrazo. Without temDados, the whole total goes to
            ' whichever side TRcbto chose. If neither flag is set, both values are zero.
            If oFormRecebimento.dgParcelas.Rows.Count > 0 Then
                If CBool(dtCoi.Rows(0).Item("AReceber")) OrElse CBool(dtCoi.Rows(0).Item("CXV")) Then
                    If oFormRecebimento.temDados Then
                        _VENDA.VdocAp = CDbl(FormatNumber(CDbl(oFormRecebimento.oFormParcelas.txtAPrazo.Text.Trim()), 2))
                        _VENDA.VDocAV = CDbl(FormatNumber(CDbl(oFormRecebimento.oFormParcelas.txtAPrazo.Text.Trim()), 2))
                    Else
                        If _VENDA.TRcbto = "AV" Then
                            _VENDA.VdocAp = 0
                            _VENDA.VDocAV = CDbl(FormatNumber(CDbl(txtVTotal.Text.Trim()), 2))
                        Else
                            _VENDA.VdocAp = CDbl(FormatNumber(CDbl(txtVTotal.Text.Trim()), 2))
                            _VENDA.VDocAV = 0
                        End If

                    End If
                Else
                    _VENDA.VdocAp = 0
                    _VENDA.VDocAV = 0

                End If
            Else
                ' Without grid rows, the deferred value is credit plus debit plus others, and the
                ' at-sight value is the total minus that. For example, a total of 100 with credit
                ' 30 and others 20 gives 50 and 50. When none of the three is positive, both
                ' fields are left untouched.
                If (Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(oFormRecebimento.txtCCredito.Text.Trim) > 0 OrElse
                    Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(oFormRecebimento.txtCDebito.Text.Trim) > 0) OrElse
                    Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(oFormRecebimento.txtOutros.Text.Trim) > 0 Then

                    _VENDA.VdocAp = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(oFormRecebimento.txtCCredito.Text.Trim) +
                        Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(oFormRecebimento.txtCDebito.Text.Trim) +
                                                                    Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(oFormRecebimento.txtOutros.Text.Trim)
                    _VENDA.VDocAV = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtVTotal.Text.Trim) - _VENDA.VdocAp
                End If
            End If

            ' These fiscal fields get fixed defaults: no NF-e, freight type "9", CFOP 5949, CST
            ' 90, empty NF-e identifiers, and Contingencia set to true.
            _VENDA.NFe = False
            _VENDA.TFrete = "9"
            _VENDA.FORMA = 160
            _VENDA.Lote = False
            _VENDA.CCFOPP = 5949
            _VENDA.CCSTP = 90
            ' obsSt1 is cleared first so repeated calls do not keep appending. Each non-empty list
            ' item is trimmed and ended with a newline.
            obsSt1 = ""
            For Each obsD As Object In ListaObssT.Items
                If obsD.ToString <> "" Then
                    obsSt1 &= obsD.ToString.Trim & vbNewLine
                End If

            Next
            obsCoi = dtCoi.Rows(0).Item("OBSCOI").ToString
            ' The tax note joins the operation's observation, the list lines and the free-text
            ' box, separated by newlines.
            _VENDA.ObsTrib = obsCoi & vbNewLine & obsSt1 & vbNewLine & txtObsDiversas.Text.Trim
            _VENDA.NRemNFe = ""
            _VENDA.StatusRemNFe = ""
            _VENDA.DocNFe = ""
            _VENDA.Contingencia = True
            _VENDA.StatusNFe = ""
            _VENDA.NProt = ""
            _VENDA.CaminProt = ""


        Catch ex As Exception

            ' Any failure only shows a modal message, and execution falls through to return _VENDA
            ' with whatever fields were set before the error.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.MessageBoxButtons.OK, Solar.Core.MetroMessageBox.MessageBoxIcons.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return _VENDA

    End Function

    ''' <summary>
    ''' An sTipo of "E" means an entry, and any other value means an exit. oFisico and oFiscal
    ''' choose which balances change, and FAnt/FIAnt are the previous balances used for the log and
    ''' the inventory.
    ''' </summary>
    Public Sub AtualizarEstoque(sTipo As String, oFisico As Boolean, oFiscal As Boolean, cProd As Integer, aQuant As Double,
                                nProd As String, FAnt As Double, FIAnt As Double, Optional _mdtProduto As DataTable = Nothing, Optional UVenda As Double = 0, Optional UFabrica As Double = 0)
        Try
            _Atualizar_AlterarEstoqueProduto = New Cadastro.BLL.AlterarEstoqueProdutoBo
            _produto = New Key.Entidades.PRODUTO
            ' produtos 
            _produto.CProd = cProd
            _produto.UVenda = UVenda
            _produto.UFabrica = UFabrica
            ' Only the chosen stock fields receive the quantity. The direction is passed
            ' separately as "+" or "-".
            If oFisico Then _produto.Fisico = aQuant
            If oFiscal Then _produto.Fiscal = aQuant
            _Atualizar_AlterarEstoqueProduto._PRODUTO = _produto
            ' A False result is turned into an exception, so the outer handler shows it and the
            ' log and inventory steps are skipped.
            Dim c As Boolean = _Atualizar_AlterarEstoqueProduto.AlterarEstoqueProduto(True, CType(IIf(sTipo.Trim = "E", "+", "-"), String), _mdtProduto, UVenda, UFabrica)
            If c = False Then Throw New Cadastro.BLL.AlterarEstoqueProdutoExceptions("Não conseguimos Atualizar o Estoque do Produto : " &
                                                                              cProd & "-" & nProd &
                                                                           " em " & CType(IIf(sTipo.Trim = "E", "+", "-"), String))


            _log = New Key.LOG.KeyLog
            Dim logUsuario = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
            ' The product code is zero-filled to five digits, so 42 becomes "00042".
            msgLog = "Atualizou Estoque do Produto : " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(cProd.ToString(), 5) & "-" & nProd &
                                                                                                  " em " & CType(IIf(sTipo.Trim = "E", "+", "-"), String) & " : " & aQuant &
                                                                                                  " ,e o Estoque Físico Anterior deste Produto era : " & FAnt &
                                                                                                  " ,e o Estoque Fiscal Anterior deste Produto era : " & FIAnt &
                                                                                                  " , Pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName() & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, logUsuario)
            _log = Nothing
            GC.Collect()
            ' The new balances are worked out locally from the previous ones. For example, FAnt 10
            ' with an exit of 3 and oFisico true gives 7, while the fiscal balance stays at FIAnt
            ' when oFiscal is false.
            Dim novoFisico = FAnt
            Dim novoFiscal = FIAnt
            If oFisico Then
                If sTipo.Trim = "E" Then
                    novoFisico += aQuant
                Else
                    novoFisico -= aQuant
                End If
            End If
            If oFiscal Then
                If sTipo.Trim = "E" Then
                    novoFiscal += aQuant
                Else
                    novoFiscal -= aQuant
                End If
            End If
            ' Only AtualizarInventarioExceptions are caught here, so a failed inventory record
            ' leaves the stock change already made in place. The returned c is not checked.
            Try
                _AtualizarInventarioBo = New Cadastro.BLL.AtualizarInventarioBo
                c = _AtualizarInventarioBo.AtualizarInventario(cProd, CDate(FormatDateTime(CDate(dtEmissao), DateFormat.ShortDate)),
                                                                        txtDoc.Text.Trim, CType(IIf(sTipo.Trim = "E", "E", "S"), String), FAnt, FIAnt, CDbl(IIf(oFisico, aQuant, 0)),
                                                                       CDbl(IIf(oFiscal, aQuant, 0)), novoFisico, novoFiscal, "")

            Catch ex As Cadastro.BLL.AtualizarInventarioExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Não conseguimos atualizar o Inventário de seu produto: " & cProd, ex.Message, Solar.Core.MetroMessageBox.MessageBoxButtons.OK, Solar.Core.MetroMessageBox.MessageBoxIcons.Error, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.MessageBoxButtons.OK, Solar.Core.MetroMessageBox.MessageBoxIcons.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The business objects and product field are released whether the update succeeded or
            ' failed.
            _produto = Nothing
            _AtualizarInventarioBo = Nothing
            _Atualizar_AlterarEstoqueProduto = Nothing
            GC.Collect()
        End Try
    End Sub
End Class
