' Two routines of the service-order form. DetalhesDaVenda builds the sale header in the shared
' _VENDA field and returns it, reading the text boxes, the shared tables dtPessoa, dtVendedor,
' dtCOI, dtVeiculos and dtLocalCliente, and the installment grid of oFormRecebimento.
' AtualizarEstoque moves one product's physical and/or fiscal stock through a business object,
' writes a log line, then records an inventory entry with the before and after balances. Both
' routines catch exceptions and show them in a MetroMessageBox instead of rethrowing, so callers
' get no error signal.
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    'PARA COMTROLE DE LOG DO PROGRAMA

    'Para tratamento do estoque


    Function DetalhesDaVenda() As Key.Entidades.VENDA
        'DETALHES DA VENDA           
        _VENDA = New Key.Entidades.VENDA
        ' _VENDA is replaced before the Try, so if a step fails the caller still receives an
        ' object filled only up to that step.
        Try
            _VENDA.Doc = txtDoc.Text.Trim

            _VENDA.DEmis = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)


            ' Only the first five characters are read, and Val keeps their leading number:
            ' "00012-JOAO" gives 12, and text with no leading digits gives 0.
            Dim idPessoa As Double = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
            ' dtPessoa is read right after this call, so the lookup must leave its result there.
            RelacaoPessoa(idPessoa, "")

            ' If the lookup finds no row, the sale falls back to the default cash customer
            ' cliPadraoCx_Venda.
            If dtPessoa.Rows.Count > 0 Then
                _VENDA.CCliFor = dtPessoa.Rows(0).Item("CClifor").ToString
                _VENDA.NCliFor = dtPessoa.Rows(0).Item("NClifor").ToString
            Else
                _VENDA.CCliFor = cliPadraoCx_Venda
                _VENDA.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
            End If

            _VENDA.Conv = "A"

            ' dtVendedor and dtCOI must hold at least one row; if either is empty, the exception
            ' jumps to the Catch and the rest of the sale stays unset.
            _VENDA.CVend = dtVendedor.Rows(0).Item("CCLifor").ToString.Trim

            _VENDA.CCoi = dtCOI.Rows(0).Item("CCOi").ToString

            _VENDA.CCusto = indexX

            ' Bruto and SubTot both take the subtotal, and iDesc and Desc both take the discount,
            ' each rounded by FormatNumber to two decimals.
            _VENDA.Bruto = FormatNumber(txtSubTotal.Text.Trim, 2)

            _VENDA.SubTot = FormatNumber(txtSubTotal.Text.Trim, 2)

            _VENDA.Acresc = FormatNumber(txtvOutroT.Text.Trim, 2)

            _VENDA.iDesc = FormatNumber(txtvDescT.Text.Trim, 2)

            _VENDA.Desc = FormatNumber(txtvDescT.Text.Trim, 2)

            _VENDA.VDoc = FormatNumber(txtVTotal.Text.Trim, 2)

            _VENDA.CDoc = _VENDA.VDoc

            ' All payment flags start False, with TRcbto "AV" and NParc 1. The branches below only
            ' switch flags to True, so several installment types can be flagged at once.
            _VENDA.Cheque = False

            _VENDA.Cartao = False

            _VENDA.CX = False

            _VENDA.Banco = False

            _VENDA.Duplic = False

            _VENDA.Contrato = False

            _VENDA.Carteira = False

            _VENDA.Boleto = False

            _VENDA.TRcbto = "AV"

            _VENDA.NParc = 1

            ' Only the first vehicle row is used.
            If dtVeiculos.Rows.Count > 0 Then

                _VENDA.CIndic = dtVeiculos.Rows(0).Item("CVeic").ToString
                _VENDA.Placa = dtVeiculos.Rows(0).Item("Placa").ToString


            End If

            ' With no data from the receiving form, the operation's flags decide. Areceber wins
            ' and gives "AP" with the wallet flag; otherwise AVista gives "AV" with the cash flag;
            ' with neither, "NT" is set with 0 installments.
            If oFormRecebimento.temDados = False Then

                If CBool(dtCOI.Rows(0).Item("Areceber")) = True Then

                    _VENDA.TRcbto = "AP"

                    _VENDA.NParc = 1

                    _VENDA.Carteira = True

                Else

                    If CBool(dtCOI.Rows(0).Item("AVista")) = True Then

                        _VENDA.TRcbto = "AV"

                        _VENDA.NParc = 1

                        _VENDA.CX = True

                    Else

                        _VENDA.TRcbto = "NT"

                        _VENDA.NParc = 0

                    End If

                End If

            Else

                If oFormRecebimento.dgParcelas.Rows.Count > 0 Then

                    ' A single installment with 0 days and type "Dinheiro" counts as cash ("AV").
                    ' Any other single row, or two or more rows, counts as "AP". NParc stays 1 on
                    ' this path.
                    If oFormRecebimento.dgParcelas.Rows.Count = 1 Then
                        If Val(oFormRecebimento.dgParcelas.Rows(0).Cells("Dias").Value.ToString) = 0 AndAlso oFormRecebimento.dgParcelas.Rows(0).Cells("Tipo").Value.ToString = "Dinheiro" Then
                            _VENDA.TRcbto = "AV"
                            _VENDA.CX = True
                            _VENDA.Carteira = True
                        Else
                            _VENDA.TRcbto = "AP"
                        End If
                    Else
                        _VENDA.TRcbto = "AP"
                    End If


                    ' Each row's Tipo switches on flags. Cheque, Boleto, Crediário and Dinheiro
                    ' must match exactly, while Cartão, Banc, Dupli and Contr only need to appear
                    ' in the text. For example, rows "Boleto" and "Cartão Crédito" set Boleto,
                    ' Banco and Cartao.
                    For i As Integer = 0 To oFormRecebimento.dgParcelas.RowCount - 1

                        If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString = "Cheque" Then
                            _VENDA.Cheque = True
                        End If

                        If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString.Contains("Cartão") Then
                            _VENDA.Cartao = True
                        End If

                        If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString = "Boleto" Then
                            _VENDA.Boleto = True
                            _VENDA.Banco = True
                        End If

                        If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString = "Crediário" Then
                            _VENDA.Carteira = True

                        End If

                        If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString.Contains("Banc") Then
                            _VENDA.Banco = True

                        End If

                        If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString.Contains("Dupli") Then
                            _VENDA.Duplic = True

                        End If

                        If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString.Contains("Contr") Then
                            _VENDA.Contrato = True

                        End If

                        If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString = "Dinheiro" Then
                            _VENDA.CX = True
                        End If

                    Next

                End If

            End If

            _VENDA.BICMS = FormatNumber(0, 2)

            _VENDA.VICMS = FormatNumber(0, 2)

            _VENDA.VOutro = 0

            ' CDbl throws on text that is not numeric, unlike Val above, so a malformed total ends
            ' the build here.
            _VENDA.VProd = FormatNumber(CDbl(txtVTotal.Text.Trim), 2)

            _VENDA.Printer = True

            _VENDA.Status = "NORMAL"

            _VENDA.Close = True

            _VENDA.CUsuario = usuario.CUsuario

            ' The emission time is the clock time at the moment the sale is built, not taken from
            ' dtEmissao.
            _VENDA.HEmis = FormatDateTime(Date.Now, DateFormat.ShortTime)

            'PARA PEGAR O VALOR DA VENDA A VISTA(TELA RECEBIMENTO)

            If oFormRecebimento.dgParcelas.Rows.Count > 0 Then

                ' These values apply only when the operation is flagged AReceber or CXV. Otherwise
                ' both are set to zero.
                If CBool(dtCOI.Rows(0).Item("AReceber")) = True OrElse CBool(dtCOI.Rows(0).Item("CXV")) = True Then

                    If oFormRecebimento.temDados Then

                        _VENDA.VdocAp = FormatNumber(CDbl(oFormRecebimento.txtAPrazo.Text.Trim), 2)

                        _VENDA.VDocAV = FormatNumber(CDbl(oFormRecebimento.txtAPrazo.Text.Trim), 2)

                    Else

                        ' Without receiving data, the whole total goes to one side according to
                        ' TRcbto. A total of 150 with "AV" gives VDocAV 150 and VdocAp 0.
                        If _VENDA.TRcbto = "AV" Then

                            _VENDA.VdocAp = 0

                            _VENDA.VDocAV = FormatNumber(CDbl(txtVTotal.Text.Trim), 2)
                        Else

                            _VENDA.VdocAp = FormatNumber(CDbl(txtVTotal.Text.Trim), 2)

                            _VENDA.VDocAV = 0

                        End If

                    End If

                Else

                    _VENDA.VdocAp = 0

                    _VENDA.VDocAV = 0

                End If

            Else

                _VENDA.VdocAp = _VENDA.VdocAp

                _VENDA.VDocAV = ExtencaoSolar.isNumero(txtVTotal.Text.Trim) - _VENDA.VdocAp

            End If


            ' Fixed document defaults for this non-fiscal sale are set here: NFe False, TFrete
            ' "9", FORMA 160, CCFOPP 5949 and CCSTP 90.
            _VENDA.NFe = False

            _VENDA.TFrete = "9"

            _VENDA.FORMA = 160

            _VENDA.Lote = False

            _VENDA.CCFOPP = 5949

            _VENDA.CCSTP = 90

            ' obsSt1 and obsCoi are form fields, not parts of _VENDA. obsSt1 is cleared first so
            ' repeated calls do not pile up text. Blank items are skipped and each kept item ends
            ' with CRLF.
            obsSt1 = String.Empty

            For Each itemStp As Object In ListaObssT.Items
                If itemStp.ToString <> "" Then
                    obsSt1 += itemStp.ToString.Trim & vbCrLf
                End If
            Next


            obsCoi = dtCOI.Rows(0).Item("OBSCOI").ToString

            _VENDA.Obs = txtObsDiversas_1.Text.Trim

            ' Documents "12" and "15" append a new line with "CONVERTIDO A PARTIR DOS DOCUMENTOS :
            ' 12, 15, ", trailing separator included.
            If listaDocsconversao.Count > 0 Then

                Dim obsDoc As String = vbCrLf & "CONVERTIDO A PARTIR DOS DOCUMENTOS : "
                For Each obsUnit As String In listaDocsconversao
                    obsDoc += obsUnit.Trim & ", "
                Next

                _VENDA.Obs += obsDoc

            End If

            _VENDA.NRemNFe = String.Empty

            _VENDA.StatusRemNFe = String.Empty

            _VENDA.DocNFe = String.Empty

            _VENDA.Contingencia = True

            _VENDA.StatusNFe = String.Empty

            _VENDA.NProt = String.Empty

            _VENDA.CaminProt = String.Empty

            ' The client location comes from the first row of dtLocalCliente, or 0 when there is
            ' none.
            If dtLocalCliente.Rows.Count > 0 Then

                _VENDA.CLocal = dtLocalCliente.Rows(0).Item("CLocal")

            Else

                _VENDA.CLocal = 0

            End If


        Catch ex As Exception
            ' The error is only displayed, and the method still returns the partly filled _VENDA.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroFrmModal.EnumTypeBtn.OK, MetroFrmModal.EnumTypeIcon.EROOR, String.Empty, String.Empty, False, False, String.Empty)
            frmModalGlobal.ShowDialog()

        End Try

        Return _VENDA

    End Function
    ''' <summary>
    ''' After trimming, sTipo "E" adds aQuant and any other value subtracts it. oFisico and oFiscal
    ''' choose which balances move. FAnt and FIAnt are the balances before the movement, used for
    ''' the log and the inventory.
    ''' </summary>
    Sub AtualizarEstoque(ByVal sTipo As String, oFisico As Boolean, oFiscal As Boolean, cProd As Integer, aQuant As Double, nProd As String, FAnt As Double, FIAnt As Double, Optional _mdtProduto As DataTable = Nothing, Optional UVenda As Double = 0, Optional UFabrica As Double = 0, Optional _odoc As String = "")
        'Sub alterar estoque uma só vez para cada familia

        Try
            'Atualizando estoque do produto na tabela produto
            _Atualizar_AlterarEstoqueProduto = New Cadastro.BLL.AlterarEstoqueProdutoBo
            _Produto = New Key.Entidades.PRODUTO
            _Produto.CProd = cProd
            _Produto.UVenda = UVenda
            _Produto.UFabrica = UFabrica

            ' Only the chosen balance fields receive the quantity. The other keeps the new
            ' entity's default.
            If oFisico Then
                _Produto.Fisico = aQuant
            End If
            If oFiscal Then
                _Produto.Fiscal = aQuant
            End If

            _Atualizar_AlterarEstoqueProduto._PRODUTO = _Produto
            ' If the business object reports failure, the thrown exception reaches the outer
            ' Catch, so no log line and no inventory entry are written.
            Dim sucesso As Boolean = _Atualizar_AlterarEstoqueProduto.AlterarEstoqueProduto(True, IIf(sTipo.Trim = "E", "+", "-"), _mdtProduto, UVenda, UFabrica)
            If Not sucesso Then Throw New Cadastro.BLL.AlterarEstoqueProdutoExceptions("Não conseguimos Atualizar o Estoque do Produto : " & cProd & "-" & nProd & " em " & CStr(IIf(sTipo.Trim = "E", "+", "-")))

            'REGISTRO DE LOG
            _log = New Key.LOG.KeyLog
            ' The log user string joins code, name and today's date passed through
            ' PreparaStringNFe.
            Dim _UsuarioLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString(), True, True)
            msgLog = "Atualizou Estoque do Produto : " & ExtencaoSolar.ZeroFill(cProd.ToString, 5) & "-" & nProd & " em " & CStr(IIf(sTipo.Trim = "E", "+", "-")) & " : " & aQuant & " ,e o Estoque Físico Anterior deste Produto era : " & FAnt & " ,e o Estoque Fiscal Anterior deste Produto era : " & FIAnt & " , Pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)

            _log.Log(_pathApp & "\LOG\", msgLog, _UsuarioLog)
            _log = Nothing

            System.GC.Collect()

            ' New balances are computed locally for the inventory. With FAnt 10, aQuant 3, a type
            ' other than "E" and oFisico True, FF is 7; FI stays FIAnt when oFiscal is False.
            Dim FF, FI As Double
            FF = FAnt
            FI = FIAnt

            If oFisico Then
                If sTipo.Trim = "E" Then
                    FF = FAnt + aQuant
                Else
                    FF = FAnt - aQuant
                End If
            End If

            If oFiscal Then
                If sTipo.Trim = "E" Then
                    FI = FIAnt + aQuant
                Else
                    FI = FIAnt - aQuant
                End If
            End If

            ' Only AtualizarInventarioExceptions is caught here; any other exception goes to the
            ' outer Catch. The stock has already changed by this point, so an inventory failure
            ' does not undo it. The unselected balance's quantity is passed as 0.
            Try
                _AtualizarInventarioBo = New Cadastro.BLL.AtualizarInventarioBo
                sucesso = _AtualizarInventarioBo.AtualizarInventario(cProd, FormatDateTime(Date.Now(), DateFormat.ShortDate), txtDoc.Text.Trim, IIf(sTipo.Trim = "E", "E", "S"), FAnt, FIAnt, IIf(oFisico, aQuant, 0), IIf(oFiscal, aQuant, 0), FF, FI, _odoc)
            Catch ex As Cadastro.BLL.AtualizarInventarioExceptions
                frmModalGlobal = New MetroMessageBox("Não conseguimos atualizar o Inventário de seu produto: " & cProd, ex.Message, MetroFrmModal.EnumTypeBtn.OK, MetroFrmModal.EnumTypeIcon.EROOR, String.Empty, String.Empty, False, False, String.Empty)
                frmModalGlobal.ShowDialog()
            End Try

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroFrmModal.EnumTypeBtn.OK, MetroFrmModal.EnumTypeIcon.EROOR, String.Empty, String.Empty, False, False, String.Empty)
            frmModalGlobal.ShowDialog()

        Finally
            ' The shared business-object fields are cleared on every run, whether it succeeds or
            ' fails.
            _Produto = Nothing
            _AtualizarInventarioBo = Nothing
            _Atualizar_AlterarEstoqueProduto = Nothing
            System.GC.Collect()
        End Try
    End Sub

End Class
