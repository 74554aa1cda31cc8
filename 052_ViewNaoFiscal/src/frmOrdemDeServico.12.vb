' Persists a service order's results into stock, installment and cash records. ProdutosDaVenda
' turns each product row of the form's grid into an ES_PRODUTO record and moves stock through
' AtualizarEstoque. ParcelasDaVenda records installments, either from the payment form's grid or
' as one installment chosen from the operation type. AdicionarMovimentoCaixa stores a cash entry
' built by the caller. The routines read the operation row dtCOI.Rows(0), the document number in
' txtDoc and the logged-in user, write a text log under _pathApp\LOG\, and create their form-level
' entity and business-object fields at the start and set them to Nothing in Finally, so those
' fields hold nothing between calls.
Imports Vendas.BLL
Imports Cadastro.BLL
Imports Key.Entidades
Imports Financeiro.BLL
Imports Key.LOG
Imports EmailUnidanfe.BLL
Imports System.Net.Mail
Imports System.Drawing.Printing

Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks dgvProdutos from the top and, for each row with a positive product code, saves one
    ''' ES_PRODUTO record and moves stock. The first row whose code is blank, zero or unreadable
    ''' ends the pass, so products must sit in consecutive rows at the top of the grid. dtCOI must
    ''' hold the operation row and the product lookup must return a row; otherwise the exception
    ''' reaches the outer Catch and the remaining rows are skipped.
    ''' </summary>
    Sub ProdutosDaVenda()

        Pb.Maximum = dgvProdutos.Rows.Count
        Pb.Value = 0
        Pb.Minimum = 0
        Pb.DisplayFormat = "{0}% Aguarde ... Atualizando estoque dos produtos da operação..."
        Pb.Visible = True
        Dim i As Int32 = 0
        Try
            ' Created once and reused for every row; each row only assigns a fresh entity through
            ' its _ES_PRODUTO property.
            _AdicionarES_PRODUTO = New Vendas.BLL.AdicionarES_PRODUTOBo

            With dgvProdutos
                For i = 0 To .RowCount - 1


                    Dim cProd As Int32 = 0

                    ' A cell whose value is Nothing throws on ToString here and ends the loop just
                    ' as a zero code does.
                    Try
                        cProd = Val(.Rows(i).Cells("CProd").Value.ToString)
                    Catch ex As Exception
                        Exit For
                    End Try

                    If Val(cProd) > 0 Then


                        _ES_PRODUTO = New Key.Entidades.ES_PRODUTO

                        _ES_PRODUTO.Doc = txtDoc.Text.Trim

                        _ES_PRODUTO.CCOI = dtCOI.Rows(0).Item("CCOi").ToString
                        _ES_PRODUTO.DEmis = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)

                        ' With no client loaded yet, the first five characters of txtCClifor are
                        ' taken as the code, e.g. "00123 - X" gives 123, and RelacaoPessoa is
                        ' asked to fill dtPessoa; if it stays empty, cliPadraoCx_Venda is used.
                        ' Once dtPessoa has a row, later rows reuse it without a new lookup.
                        If dtPessoa.Rows.Count = 0 Then
                            Dim va As Double = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                            RelacaoPessoa(va, "")
                            If dtPessoa.Rows.Count > 0 Then
                                _ES_PRODUTO.CCliFor = dtPessoa.Rows(0).Item("CClifor").ToString
                            Else
                                _ES_PRODUTO.CCliFor = cliPadraoCx_Venda
                            End If
                        Else
                            _ES_PRODUTO.CCliFor = dtPessoa.Rows(0).Item("CClifor").ToString
                        End If


                        _ES_PRODUTO.CProd = .Rows(i).Cells("CProd").Value.ToString

                        ' The product is reloaded by code for every row, so QEmb, NEstoque, NCM,
                        ' the Fisico/Fiscal flags and the price columns come from the product
                        ' record rather than the grid; only the first returned row is read.
                        Dim bllObterRelacaoProdutos As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
                        Me.dtProduto = bllObterRelacaoProdutos.ObterRelacaoProdutos(LinhaConexao, "", _ES_PRODUTO.CProd, "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                        bllObterRelacaoProdutos = Nothing
                        GC.Collect()

                        _ES_PRODUTO.NProd = .Rows(i).Cells("NProd").Value.ToString
                        _ES_PRODUTO.Ref = .Rows(i).Cells("Ref").Value.ToString
                        _ES_PRODUTO.Un = .Rows(i).Cells("UN").Value.ToString
                        _ES_PRODUTO.QEmb = dtProduto.Rows(0).Item("QEmb").ToString.Trim
                        _ES_PRODUTO.Quant = .Rows(i).Cells("QCom").Value.ToString.Trim

                        ' Operation type "E" records an entry and any other value an exit. With
                        ' movimentarestoquemesmoqueachave440seja0 set, stock moves
                        ' unconditionally; otherwise it moves only when the operation affects
                        ' physical or fiscal stock and the product's NEstoque reads as false. The
                        ' operation's Fisico and Fiscal flags decide which balances
                        ' AtualizarEstoque touches.
                        If dtCOI.Rows(0).Item("Tipo").ToString = "E" Then
                            _ES_PRODUTO.Tipo = "E"
                            If movimentarestoquemesmoqueachave440seja0 Then
                                AtualizarEstoque("E", IIf(dtCOI.Rows(0).Item("Fisico"), True, False), IIf(dtCOI.Rows(0).Item("Fiscal"), True, False), .Rows(i).Cells("CProd").Value.ToString, .Rows(i).Cells("QCom").Value.ToString, dtProduto.Rows(0).Item("NProd").ToString, dtProduto.Rows(0).Item("Fisico").ToString, dtProduto.Rows(0).Item("Fiscal").ToString, dtProduto, 0, 0, "")
                            Else
                                If dtCOI.Rows(0).Item("Fisico") OrElse dtCOI.Rows(0).Item("Fiscal") Then
                                    If dtProduto.Rows(0).Item("NEstoque").ToString = False Then
                                        AtualizarEstoque("E", IIf(dtCOI.Rows(0).Item("Fisico"), True, False), IIf(dtCOI.Rows(0).Item("Fiscal"), True, False), .Rows(i).Cells("CProd").Value.ToString, .Rows(i).Cells("QCom").Value.ToString, dtProduto.Rows(0).Item("NProd").ToString, dtProduto.Rows(0).Item("Fisico").ToString, dtProduto.Rows(0).Item("Fiscal").ToString, dtProduto, 0, 0, "")
                                    End If
                                End If
                            End If
                            ' The quantity is copied into EFisico or EFiscal only for the balances
                            ' the operation moves, so an operation flagged only Fisico leaves
                            ' EFiscal unset here.
                            If dtCOI.Rows(0).Item("Fisico") Then
                                _ES_PRODUTO.EFisico = .Rows(i).Cells("QCom").Value.ToString.Trim
                            End If
                            If dtCOI.Rows(0).Item("Fiscal") Then
                                _ES_PRODUTO.EFiscal = .Rows(i).Cells("QCom").Value.ToString.Trim
                            End If
                        Else
                            ' Unlike entries, which pass 0, exits also pass the grid's unit price
                            ' vUnCom to AtualizarEstoque.
                            _ES_PRODUTO.Tipo = "S"
                            If movimentarestoquemesmoqueachave440seja0 Then
                                AtualizarEstoque("S", IIf(dtCOI.Rows(0).Item("Fisico"), True, False), IIf(dtCOI.Rows(0).Item("Fiscal"), True, False), .Rows(i).Cells("CProd").Value.ToString, .Rows(i).Cells("QCom").Value.ToString, dtProduto.Rows(0).Item("NProd").ToString, dtProduto.Rows(0).Item("Fisico").ToString, dtProduto.Rows(0).Item("Fiscal").ToString, dtProduto, .Rows(i).Cells("vUnCom").Value.ToString.Trim, 0, "")
                            Else
                                If dtCOI.Rows(0).Item("Fisico") OrElse dtCOI.Rows(0).Item("Fiscal") Then
                                    If dtProduto.Rows(0).Item("NEstoque").ToString = False Then
                                        AtualizarEstoque("S", IIf(dtCOI.Rows(0).Item("Fisico"), True, False), IIf(dtCOI.Rows(0).Item("Fiscal"), True, False), .Rows(i).Cells("CProd").Value.ToString, .Rows(i).Cells("QCom").Value.ToString, dtProduto.Rows(0).Item("NProd").ToString, dtProduto.Rows(0).Item("Fisico").ToString, dtProduto.Rows(0).Item("Fiscal").ToString, dtProduto, .Rows(i).Cells("vUnCom").Value.ToString.Trim, 0, "")
                                    End If
                                End If
                            End If
                            If dtCOI.Rows(0).Item("Fisico") Then
                                _ES_PRODUTO.SFisico = .Rows(i).Cells("QCom").Value.ToString.Trim
                            End If
                            If dtCOI.Rows(0).Item("Fiscal") Then
                                _ES_PRODUTO.SFiscal = .Rows(i).Cells("QCom").Value.ToString.Trim
                            End If
                        End If

                        ' The P-suffixed fields are zeroed, except SFiscalP, which receives the
                        ' product's NCM text and falls back to 0 if reading it throws.
                        _ES_PRODUTO.EFisicoP = 0
                        _ES_PRODUTO.EFiscalP = 0
                        _ES_PRODUTO.SFisicoP = 0
                        Try
                            _ES_PRODUTO.SFiscalP = dtProduto.Rows(0).Item("NCM").ToString.Trim
                        Catch ex As Exception
                            _ES_PRODUTO.SFiscalP = 0
                        End Try

                        ' Unit and total values come from the grid row; VUn1 and VUn2 both take
                        ' vUnCom.
                        _ES_PRODUTO.CUn = .Rows(i).Cells("CMC").Value.ToString
                        _ES_PRODUTO.VUn1 = .Rows(i).Cells("vUnCom").Value.ToString.Trim
                        _ES_PRODUTO.VUn2 = .Rows(i).Cells("vUnCom").Value.ToString.Trim
                        _ES_PRODUTO.VTot = .Rows(i).Cells("vProd").Value.ToString.Trim
                        _ES_PRODUTO.ADesc = .Rows(i).Cells("vDesc").Value.ToString.Trim

                        ' Fixed CST and CFOP codes and zeroed IPI/ICMS fields are written whatever
                        ' the product.
                        _ES_PRODUTO.CST = "090"
                        _ES_PRODUTO.CCFOP = "5949"

                        _ES_PRODUTO.AIPI = 0
                        _ES_PRODUTO.AICMS = 0
                        _ES_PRODUTO.VICMS = 0
                        _ES_PRODUTO.CLote = 0

                        ' CGra gets the vehicle code only when dtVeiculos has a row with CVeic
                        ' above zero and picVeiculosClientes.Tag is the "v" string; otherwise CGra
                        ' is left unset here.
                        If dtVeiculos.Rows.Count > 0 Then
                            If Val(dtVeiculos.Rows(0).Item("CVeic")) > 0 Then
                                If picVeiculosClientes.Tag Is "v" Then
                                    _ES_PRODUTO.CGra = Val(dtVeiculos.Rows(0).Item("CVeic").ToString)
                                End If
                            End If
                        End If

                        _ES_PRODUTO.CFunc = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(.Rows(i).Cells("CTec").Value.ToString)

                        _ES_PRODUTO.Espe = 0
                        ' Larg and Comp carry the product record's Fiscal and Fisico values, and
                        ' Saldo starts at the full quantity with Retirado at 0.
                        _ES_PRODUTO.Larg = dtProduto.Rows(0).Item("Fiscal").ToString.Trim
                        _ES_PRODUTO.Comp = dtProduto.Rows(0).Item("Fisico").ToString.Trim
                        _ES_PRODUTO.Retirado = 0
                        _ES_PRODUTO.Saldo = .Rows(i).Cells("QCom").Value.ToString.Trim
                        _ES_PRODUTO.Obs = ""
                        _ES_PRODUTO.CSerie = 0
                        _ES_PRODUTO.chkEdit = False
                        _ES_PRODUTO.Origem1 = txtDoc.Text.Trim
                        _ES_PRODUTO.Status = "NORMAL"
                        _ES_PRODUTO.Origem = ""
                        _ES_PRODUTO.VunAv = dtProduto.Rows(0).Item("VVista").ToString.Trim
                        _ES_PRODUTO.VunAp = dtProduto.Rows(0).Item("Venda").ToString.Trim
                        _ES_PRODUTO.Desab = False
                        _ES_PRODUTO.BCICMS = 0
                        _ES_PRODUTO.PBCICMS = 0
                        _ES_PRODUTO.VIPI = 0
                        _ES_PRODUTO.BCIPI = 0

                        ' The grid's CUSTO, LUCRO and FEDERAIS columns are stored in the entity's
                        ' ICMS-ST fields, and QTRIB/VUNTRIB mirror the commercial quantity and
                        ' unit price.
                        _ES_PRODUTO.BCICMSST = .Rows(i).Cells("CUSTO").Value.ToString.Trim
                        _ES_PRODUTO.AICMSST = .Rows(i).Cells("LUCRO").Value.ToString.Trim
                        _ES_PRODUTO.VICMSST = .Rows(i).Cells("FEDERAIS").Value.ToString.Trim
                        _ES_PRODUTO.VOUTRO = .Rows(i).Cells("vOutro").Value.ToString.Trim
                        _ES_PRODUTO.VFRETE = 0
                        _ES_PRODUTO.VSEGURO = 0
                        _ES_PRODUTO.MI = .Rows(i).Cells("MI").Value.ToString.Trim
                        _ES_PRODUTO.QTRIB = .Rows(i).Cells("QCom").Value.ToString.Trim
                        _ES_PRODUTO.VUNTRIB = .Rows(i).Cells("vUnCom").Value.ToString.Trim
                        _ES_PRODUTO.CSTPIS = ""
                        _ES_PRODUTO.CSTCOFINS = ""
                        _ES_PRODUTO.PRBCICMS = 0
                        _AdicionarES_PRODUTO._ES_PRODUTO = _ES_PRODUTO

                        ' A False return is only reported: the loop continues with the next row
                        ' and the log entry below is still written.
                        Dim _Retorno As Boolean = _AdicionarES_PRODUTO.AdicionarES_PRODUTO

                        If _Retorno = False Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos adicionar o Produto : " + _ES_PRODUTO.CProd.ToString + "-" + _ES_PRODUTO.NProd + vbNewLine + "Em sua relação de produtos da Operação na tabela ES_PRODUTO.", 2, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If


                        '''''''''''LOG

                        _log = New Key.LOG.KeyLog
                        ' One log line is written per processed row, and its message includes the
                        ' zero-based loop index i.
                        Dim login As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Now, DateFormat.ShortDate).ToString, True, True)
                        msgLog = "Incluiu MOVIMENTAÇÃO de Estoque a : " & i & " produtos, pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                        _log.Log(_pathApp & "\LOG\", msgLog, login)
                        _log = Nothing

                        ' Released after each row; the lookup in the next iteration assigns a new
                        ' table.
                        dtProduto = Nothing
                        GC.Collect()

                        ' When the bar is already full it is reset, so PerformStep starts a new
                        ' cycle rather than staying at Maximum.
                        If Pb.Value = Pb.Maximum Then
                            Pb.Value = 0
                        End If
                        Pb.PerformStep()
                    Else
                        Exit For
                    End If
                    ' Lets the form repaint the progress bar and process pending messages between
                    ' rows.
                    Application.DoEvents()
                Next
            End With

        Catch ex As Exception
            ' Any exception, including a missing operation or product row, abandons the remaining
            ' rows after the message is shown.
            Pb.Value = 0
            Pb.Visible = False
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on every exit path: it hides the bar and sets the shared entity and business
            ' object to Nothing, so callers must not read _ES_PRODUTO afterwards.
            Pb.Value = 0
            Pb.Visible = False
            _AdicionarES_PRODUTO = Nothing
            _ES_PRODUTO = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Records the operation's installments. When oFormRecebimento has data, each grid row with a
    ''' Documento becomes one installment; otherwise a single installment for txtVTotal is created
    ''' from the operation type, with Areceber checked before AVista. If the payment form is empty
    ''' and neither flag is set, nothing is inserted but the log line is still written.
    ''' </summary>
    Sub ParcelasDaVenda()
        _AdicionarParcela = New Vendas.BLL.AdicionarParcelasBo
        Try
            ' One PARCELA instance serves every row: each iteration overwrites DVenc, Doc and
            ' Valor and submits the same object again.
            _PARCELA = New Key.Entidades.PARCELA
            If oFormRecebimento.temDados = True Then
                With oFormRecebimento.dgParcelas
                    For i As Integer = 0 To .RowCount - 1
                        ' Rows without a document number, such as trailing empty rows, are
                        ' skipped.
                        If .Rows(i).Cells("Documento").Value.ToString = "" Then Continue For
                        _PARCELA.DVenc = FormatDateTime(.Rows(i).Cells("Vencimento").Value.ToString, DateFormat.ShortDate)
                        ' The installment key joins document and installment number, e.g.
                        ' Documento "123" and Parcela "2" give "123-2"; Valor is formatted to two
                        ' decimals, so 150.5 becomes 150.50 in the current culture's format.
                        _PARCELA.Doc = .Rows(i).Cells("Documento").Value.ToString & "-" & .Rows(i).Cells("Parcela").Value.ToString
                        _PARCELA.Valor = FormatNumber(.Rows(i).Cells("Valor").Value.ToString, 2)

                        _AdicionarParcela._Parcela = _PARCELA
                        Dim _RetornoParcela As Boolean = _AdicionarParcela.AdicionarParcelas

                        If _RetornoParcela = False Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " + _PARCELA.Doc + " para esta operação.", 2, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If

                    Next
                End With
            Else
                ' Receivable operation: one installment for the whole total, due 30 days from
                ' today and suffixed "-01", e.g. document 456 gives "456-01".
                If dtCOI.Rows(0).Item("Areceber") Then
                    _PARCELA.DVenc = FormatDateTime(DateAdd("d", 30, Date.Now), DateFormat.ShortDate)
                    _PARCELA.Doc = txtDoc.Text.Trim & "-01"
                    _PARCELA.Valor = FormatNumber(txtVTotal.Text.Trim, 2)

                    _AdicionarParcela._Parcela = _PARCELA
                    Dim _RetornoParcela As Boolean = _AdicionarParcela.AdicionarParcelas

                    If _RetornoParcela = False Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " + _PARCELA.Doc + " para esta operação.", 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If
                ElseIf dtCOI.Rows(0).Item("AVista") Then
                    ' Cash operation: one installment for the whole total, due today and suffixed
                    ' "-00".
                    _PARCELA.DVenc = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    _PARCELA.Doc = txtDoc.Text.Trim & "-00"
                    _PARCELA.Valor = FormatNumber(txtVTotal.Text.Trim, 2)

                    _AdicionarParcela._Parcela = _PARCELA
                    Dim _RetornoParcela As Boolean = _AdicionarParcela.AdicionarParcelas

                    If _RetornoParcela = False Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " + _PARCELA.Doc + " para esta operação.", 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If
                End If
            End If

            '''''''''''LOG

            _log = New Key.LOG.KeyLog
            ' Logged after the installments whether or not each insert succeeded; an exception
            ' skips the log.
            Dim login As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Incluiu PARCELAS à Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, login)
            _log = Nothing
            GC.Collect()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _PARCELA = Nothing
            _AdicionarParcela = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a cash entry built by the caller. Only AdicionarCX_CAIXAExceptions are caught and
    ''' shown; other exceptions propagate after Finally runs. creditar only chooses the log wording:
    ''' empty text logs "Sangria", any other text "Suprimento".
    ''' </summary>
    Public Sub AdicionarMovimentoCaixa(_oCX_CAIXA As Key.Entidades.CX_CAIXA, Optional mensagemSucesso As Boolean = False, Optional creditar As String = "")
        Dim _RetornoCaixa As Boolean = False
        Try
            _AdicionarCX_CAIXA = New Global.Financeiro.BLL.AdicionarCX_CAIXABo
            ' Kept in the form field so the error message and the Finally log can read its Doc.
            _CX_CAIXA = _oCX_CAIXA
            _AdicionarCX_CAIXA._CX_CAIXA = _CX_CAIXA
            _RetornoCaixa = _AdicionarCX_CAIXA.AdicionarCX_CAIXA
            If _RetornoCaixa = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento :  " + _CX_CAIXA.Doc + " para esta operação.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Else
                ' The success message is opt-in and shown only when mensagemSucesso is True.
                If mensagemSucesso Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Caixa Iniciado com Sucesso !!!" + vbNewLine + "Você já pode voltar ao Trabalho.", 0, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End If
        Catch exCaixa As Global.Financeiro.BLL.AdicionarCX_CAIXAExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", exCaixa.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' _RetornoCaixa stays False when the insert failed or threw, so only a stored entry is
            ' logged.
            If _RetornoCaixa Then

                _log = New Key.LOG.KeyLog
                Dim login As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Now, DateFormat.ShortDate).ToString, True, True)
                If creditar.Trim = "" Then
                    msgLog = "Incluiu Caixa Sangria pela Operação Documento : " & _CX_CAIXA.Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                Else
                    msgLog = "Incluiu Caixa Suprimento pela Operação Documento : " & _CX_CAIXA.Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                End If

                _log.Log(_pathApp & "\LOG\", msgLog, login)
                _log = Nothing

            End If

            ' Both fields are cleared on every path; setting _CX_CAIXA to Nothing drops only the
            ' form's reference, not the caller's object.
            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing
            GC.Collect()
        End Try
    End Sub

End Class
