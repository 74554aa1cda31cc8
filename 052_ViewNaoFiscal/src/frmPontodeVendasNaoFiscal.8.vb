' Records the sale's product lines as stock movements. ProdutosDaVenda walks the dgvProdutos grid
' and builds one ES_PRODUTO record per line, using the operation row in dtCoi, the customer in
' dtPessoa and a product lookup into dtProduto. It may move stock through AtualizarEstoque, then
' saves the record with AdicionarES_PRODUTOBo and writes a log entry. dtCoi and the grid must
' already be filled before it runs. The form-level fields _ES_PRODUTO, _AdicionarES_PRODUTO and
' dtProduto are overwritten for each row and cleared at the end.
Imports Solar.Extencao.ExtencaoSolar
Imports Key.Entidades
Imports Key.BLL
Imports View.Fiscal
Imports VIew.Cadastros
Imports Solar.Core
Imports Financeiro.BLL
Imports Cadastro.BLL
Imports Key.LOG
Partial Public Class frmPontodeVendasNaoFiscal
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' A wait window stays open for the whole run; Finally closes it whether the loop completes or
    ''' fails.
    ''' </summary>
    Sub ProdutosDaVenda()
        Wait.BLL.Wait.Show("Aguarde ... Atualizando estoque dos produtos da operação...")
        Dim x As Integer = 0

        Try
            ' One business object serves every row; each row's record reaches it through its
            ' _ES_PRODUTO property just before saving.
            _AdicionarES_PRODUTO = New Vendas.BLL.AdicionarES_PRODUTOBo

            With dgvProdutos
                For x = 0 To .RowCount - 1
                    ' DoEvents inside the loop keeps the form repainting during long grids, so UI
                    ' events can run between rows.
                    Application.DoEvents()
                    ' Processing stops at the first row whose CProd parses to zero or less (Val of
                    ' "" or text gives 0). For example, a blank trailing row ends the loop, and
                    ' rows after it are never recorded.
                    If Val(.Rows(x).Cells("CProd").Value.ToString()) > 0 Then
                        ' Each row gets a fresh record, so values from the previous row never leak
                        ' into optional fields.
                        _ES_PRODUTO = New ES_PRODUTO

                        _ES_PRODUTO.Doc = txtDoc.Text.Trim
                        ' dtCoi must contain at least one row; only row 0 supplies the operation
                        ' code, its E/S type and its Fisico/Fiscal flags.
                        _ES_PRODUTO.CCOI = dtCoi.Rows(0)("CCOi").ToString
                        ' The emission date is stored as a short-date string in the current
                        ' culture, not as a Date.
                        _ES_PRODUTO.DEmis = FormatDateTime(CDate(dtEmissao), DateFormat.ShortDate)

                        ' If no customer is loaded yet, the code looks one up from the customer
                        ' box and falls back to the default sale customer.
                        If dtPessoa.Rows.Count = 0 Then
                            ' Left keeps the first five characters and Val reads their leading
                            ' digits. For example, "00123 - Name" gives "00123", which becomes 123
                            ' and is passed to RelacaoPessoa, which refills dtPessoa.
                            RelacaoPessoa(Val(Solar.Extencao.ExtencaoSolar.Left(CType(Me.txtCClifor, TextBox).Text.Trim, 5)), "")
                            If dtPessoa.Rows.Count > 0 Then
                                _ES_PRODUTO.CCliFor = dtPessoa.Rows(0)("CClifor").ToString
                            Else
                                _ES_PRODUTO.CCliFor = cliPadraoCx_Venda
                            End If

                        Else
                            _ES_PRODUTO.CCliFor = dtPessoa.Rows(0)("CClifor").ToString
                        End If
                        _ES_PRODUTO.CProd = CType(.Rows(x).Cells("CProd").Value.ToString, Integer)

                        Dim obterProdutos As New ObterRelacaoProdutos_2Bo
                        ' The lookup filters on the product code alone. The code below reads
                        ' dtProduto.Rows(0), so an unknown product raises an exception. The Catch
                        ' then shows it and stops the loop, while earlier rows stay saved.
                        dtProduto = obterProdutos.ObterRelacaoProdutos(LinhaConexao, "", Me._ES_PRODUTO.CProd, "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                        obterProdutos = Nothing
                        GC.Collect()


                        _ES_PRODUTO.NProd = .Rows(x).Cells("NProd").Value.ToString()
                        _ES_PRODUTO.Ref = .Rows(x).Cells("Ref").Value.ToString()
                        _ES_PRODUTO.Un = .Rows(x).Cells("UN").Value.ToString()
                        _ES_PRODUTO.QEmb = CType(dtProduto.Rows(0)("QEmb").ToString.Trim, Double)
                        _ES_PRODUTO.Quant = CType(.Rows(x).Cells("QCom").Value.ToString.Trim, Double)


                        ' Any operation type other than "E" is treated as an exit ("S"). Only the
                        ' quantity columns differ between the two branches: EFisico/EFiscal for
                        ' entries, SFisico/SFiscal for exits.
                        If dtCoi.Rows(0)("Tipo").ToString = "E" Then
                            _ES_PRODUTO.Tipo = "E"
                            ' Stock moves if the form-level flag is set. Otherwise it moves only
                            ' when the operation is physical or fiscal and the product's NEstoque
                            ' is False. For example, with Fisico=True, Fiscal=False and
                            ' NEstoque=False, AtualizarEstoque is called with True, False, so only
                            ' the physical balance changes.
                            If Me.movimentarestoquemesmoqueachave440seja0 OrElse ((CBool(dtCoi.Rows(0)("Fisico")) OrElse CBool(dtCoi.Rows(0)("Fiscal"))) AndAlso CBool(dtProduto.Rows(0)("NEstoque").ToString) = False) Then
                                AtualizarEstoque(
                                    "E",
                                    IIf(CBool(dtCoi.Rows(0)("Fisico")) = True, True, False),
                                    IIf(CBool(dtCoi.Rows(0)("Fiscal")) = True, True, False),
                                    .Rows(x).Cells("CProd").Value.ToString(),
                                    .Rows(x).Cells("QCom").Value.ToString(),
                                    dtProduto.Rows(0)("NProd").ToString(),
                                    dtProduto.Rows(0)("Fisico").ToString(),
                                    dtProduto.Rows(0)("Fiscal").ToString(),
                                    dtProduto,
                                    0,
                                    0)
                            End If
                            ' The movement quantity is recorded on the record even when
                            ' AtualizarEstoque was skipped above; only the operation's flags
                            ' decide it.
                            If CBool(dtCoi.Rows(0)("Fisico")) = True Then
                                _ES_PRODUTO.EFisico = CType(.Rows(x).Cells("QCom").Value.ToString.Trim, Double)
                            End If

                            If CBool(dtCoi.Rows(0)("Fiscal")) = True Then
                                _ES_PRODUTO.EFiscal = CType(.Rows(x).Cells("QCom").Value.ToString.Trim, Double)
                            End If

                        Else
                            _ES_PRODUTO.Tipo = "S"
                            ' Same rule as the entry branch, with direction "S".
                            If Me.movimentarestoquemesmoqueachave440seja0 OrElse ((CBool(dtCoi.Rows(0)("Fisico")) OrElse CBool(dtCoi.Rows(0)("Fiscal"))) AndAlso CBool(dtProduto.Rows(0)("NEstoque").ToString) = False) Then
                                AtualizarEstoque(
                                    "S",
                                    IIf(CBool(dtCoi.Rows(0)("Fisico")) = True, True, False),
                                    IIf(CBool(dtCoi.Rows(0)("Fiscal")) = True, True, False),
                                    .Rows(x).Cells("CProd").Value.ToString(),
                                    .Rows(x).Cells("QCom").Value.ToString(),
                                    dtProduto.Rows(0)("NProd").ToString(),
                                    dtProduto.Rows(0)("Fisico").ToString(),
                                    dtProduto.Rows(0)("Fiscal").ToString(),
                                    dtProduto,
                                    0,
                                    0)
                            End If
                            If CBool(dtCoi.Rows(0)("Fisico")) = True Then
                                _ES_PRODUTO.SFisico = CType(.Rows(x).Cells("QCom").Value.ToString.Trim, Double)
                            End If

                            If CBool(dtCoi.Rows(0)("Fiscal")) = True Then
                                _ES_PRODUTO.SFiscal = CType(.Rows(x).Cells("QCom").Value.ToString.Trim, Double)
                            End If

                        End If
                        Application.DoEvents()

                        ' Unused quantity slots are zeroed explicitly instead of being left at
                        ' their defaults.
                        _ES_PRODUTO.EFisicoP = 0
                        _ES_PRODUTO.EFiscalP = 0
                        _ES_PRODUTO.SFisicoP = 0
                        _ES_PRODUTO.SFiscalP = CType(.Rows(x).Cells("NCM").Value.ToString, Double)
                        ' The remaining fields are copied straight from the grid columns. CType
                        ' raises an exception on a non-numeric cell, which ends the whole run
                        ' through the Catch.
                        _ES_PRODUTO.CUn = CType(.Rows(x).Cells("CMC").Value.ToString, Double)
                        _ES_PRODUTO.VUn1 = CType(.Rows(x).Cells("vUnCom").Value.ToString.Trim, Double)
                        _ES_PRODUTO.VUn2 = CType(.Rows(x).Cells("vUnCom").Value.ToString.Trim, Double)
                        _ES_PRODUTO.VTot = CType(.Rows(x).Cells("vProd").Value.ToString.Trim, Double)
                        _ES_PRODUTO.ADesc = CType(.Rows(x).Cells("vDesc").Value.ToString.Trim, Double)
                        _ES_PRODUTO.CST = .Rows(x).Cells("CST").Value.ToString
                        _ES_PRODUTO.CCFOP = .Rows(x).Cells("CFOP").Value.ToString
                        _ES_PRODUTO.AIPI = CType(.Rows(x).Cells("pIPI").Value.ToString.Trim, Double)
                        _ES_PRODUTO.AICMS = CType(.Rows(x).Cells("pICMS").Value.ToString.Trim, Double)
                        _ES_PRODUTO.VICMS = CType(.Rows(x).Cells("vICMS").Value.ToString.Trim, Double)
                        _ES_PRODUTO.CLote = 0
                        _ES_PRODUTO.CGra = 0
                        _ES_PRODUTO.CFunc = 0
                        _ES_PRODUTO.Espe = 0


                        _ES_PRODUTO.Larg = CType(dtProduto.Rows(0)("Fiscal").ToString.Trim, Double)
                        _ES_PRODUTO.Comp = CType(dtProduto.Rows(0)("Fisico").ToString.Trim, Double)

                        _ES_PRODUTO.Retirado = 0
                        _ES_PRODUTO.Saldo = CType(.Rows(x).Cells("QCom").Value.ToString.Trim, Double)
                        _ES_PRODUTO.Obs = ""
                        _ES_PRODUTO.CSerie = 0
                        _ES_PRODUTO.chkEdit = False
                        _ES_PRODUTO.Origem1 = .Rows(x).Cells("Origem1").Value.ToString
                        Application.DoEvents()

                        _ES_PRODUTO.Status = "NORMAL"
                        _ES_PRODUTO.Origem = ""
                        ' Cash and term unit prices come from the product lookup, not from the
                        ' grid.
                        _ES_PRODUTO.VunAv = CType(dtProduto.Rows(0)("VVista").ToString.Trim, Double)
                        _ES_PRODUTO.VunAp = CType(dtProduto.Rows(0)("Venda").ToString.Trim, Double)

                        _ES_PRODUTO.Desab = False
                        _ES_PRODUTO.BCICMS = CType(.Rows(x).Cells("vBC").Value.ToString.Trim, Double)
                        ' PBCICMS holds the share of the ICMS base kept, and PRBCICMS (set below)
                        ' holds the reduction itself. For example, pRedBC 20 gives PBCICMS 80 and
                        ' PRBCICMS 20.
                        _ES_PRODUTO.PBCICMS = 100 - CType(.Rows(x).Cells("pRedBC").Value.ToString.Trim, Double)
                        _ES_PRODUTO.VIPI = CType(.Rows(x).Cells("vIPI").Value.ToString.Trim, Double)
                        _ES_PRODUTO.BCIPI = CType(.Rows(x).Cells("vBCIPI").Value.ToString.Trim, Double)
                        _ES_PRODUTO.BCICMSST = CType(.Rows(x).Cells("vBCST").Value.ToString.Trim, Double)
                        _ES_PRODUTO.AICMSST = CType(.Rows(x).Cells("pICMSST").Value.ToString.Trim, Double)
                        _ES_PRODUTO.VICMSST = CType(.Rows(x).Cells("vICMSST").Value.ToString.Trim, Double)
                        _ES_PRODUTO.VOUTRO = CType(.Rows(x).Cells("vOutro").Value.ToString.Trim, Double)
                        _ES_PRODUTO.VFRETE = CType(.Rows(x).Cells("vFrete").Value.ToString.Trim, Double)
                        _ES_PRODUTO.VSEGURO = CType(.Rows(x).Cells("vSeg").Value.ToString.Trim, Double)
                        _ES_PRODUTO.MI = CType(.Rows(x).Cells("MI").Value.ToString.Trim, Double)
                        ' Taxable quantity and unit value mirror the commercial ones (QCom,
                        ' vUnCom).
                        _ES_PRODUTO.QTRIB = CType(.Rows(x).Cells("QCom").Value.ToString.Trim, Double)
                        _ES_PRODUTO.VUNTRIB = CType(.Rows(x).Cells("vUnCom").Value.ToString.Trim, Double)
                        _ES_PRODUTO.CSTPIS = .Rows(x).Cells("CSTPis").Value.ToString
                        _ES_PRODUTO.CSTCOFINS = .Rows(x).Cells("CSTCOFINS").Value.ToString
                        _ES_PRODUTO.PRBCICMS = CType(.Rows(x).Cells("pRedBC").Value.ToString.Trim, Double)
                        Application.DoEvents()

                        _AdicionarES_PRODUTO._ES_PRODUTO = _ES_PRODUTO
                        ' A False result only shows a message; the loop continues and the log
                        ' entry below is still written for this row.
                        Dim r As Boolean = _AdicionarES_PRODUTO.AdicionarES_PRODUTO


                        If r = False Then
                            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos adicionar o Produto : " & _ES_PRODUTO.CProd & "-" & _ES_PRODUTO.NProd & vbNewLine & "Em sua relação de produtos da Operação na tabela ES_PRODUTO.", 2, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If


                        _log = New KeyLog
                        ' The log is labelled with user code, name and a short date passed through
                        ' PreparaStringNFe.
                        Dim strUsuarioEmpresa As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                        ' The message includes the loop index x, which is zero-based, along with
                        ' the document, the app user and the Windows user.
                        msgLog = "Incluiu MOVIMENTAÇÃO de Estoque a : " & x & " produtos, pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        ' Log files go under the application path in a LOG folder.
                        _log.Log(_pathApp & "\LOG\", msgLog, strUsuarioEmpresa)
                        _log = Nothing


                        ' Clearing dtProduto here means the next row always works from a fresh
                        ' lookup result.
                        dtProduto = Nothing
                        GC.Collect()
                        Application.DoEvents()
                    Else
                        Exit For
                    End If

                    Application.DoEvents()
                Next

            End With

        Catch ex As Exception
            ' The wait window is closed before the error dialog so it does not stay over the
            ' message. Finally closes it again on every path.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
            ' The shared fields are left as Nothing, so code that runs after this method cannot
            ' reuse the last row's record.
            _AdicionarES_PRODUTO = Nothing
            _ES_PRODUTO = Nothing
            GC.Collect()
        End Try
    End Sub


End Class
