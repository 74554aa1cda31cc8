' Posts the stock side of a sales operation: it walks the product grid, updates stock for items
' whose type is M, and writes one ES_PRODUTO movement record per row. ProdutosDaVenda drives the
' loop. For each row it looks up the product and decides entry or exit from the first row of
' dtCOI. It calls AtualizarEstoque when the flags allow, then fills and inserts the movement
' record and writes a log line. AtualizarEstoque changes the physical and/or fiscal balance, logs
' the change with the previous balances, and records an inventory entry with before and after
' values. Both methods read form state (txtDoc, dtCOI, dtPessoa, usuario, _pathApp), which must
' already be filled, and both show errors in modal message boxes instead of rethrowing.
Imports System.Windows.Forms
Imports Key.BLL
Imports Vendas.BLL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro.BLL
Imports Solar.Core
Imports Solar.Core.MetroMessageBox
Imports Key.LOG
Imports View.Fiscal
Imports Key.EmpresaBLL
Imports Loguin.BLL
Imports Loguin.Entidades
Imports View.Cadastros
Imports View.NaoFiscal.Relatorios


Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sTipo "E" means entry and any other value means exit. oFisico and oFiscal choose which
    ''' balances aQuant applies to, and FAnt/FIAnt are the balances before the change, used only for
    ''' the log and the inventory. Errors are shown and swallowed, so ProdutosDaVenda carries on
    ''' with its record and the next row either way.
    ''' </summary>
    Public Sub AtualizarEstoque(sTipo As String, oFisico As Boolean, oFiscal As Boolean, cProd As Integer, aQuant As Double, nProd As String, FAnt As Double, FIAnt As Double, Optional _mdtProduto As DataTable = Nothing, Optional UVenda As Double = 0, Optional UFabrica As Double = 0)
        Try
            _Atualizar_AlterarEstoqueProduto = New AlterarEstoqueProdutoBo
            _Produto = New Key.Entidades.PRODUTO
            _Produto.CProd = cProd
            _Produto.UVenda = UVenda
            _Produto.UFabrica = UFabrica
            ' Only the flagged balances receive the quantity; an unflagged one keeps whatever the
            ' new entity starts with.
            If oFisico Then _Produto.Fisico = aQuant
            If oFiscal Then _Produto.Fiscal = aQuant
            _Atualizar_AlterarEstoqueProduto._PRODUTO = _Produto

            ' Sign for the business object: "E" gives "+", and every other code, including "S",
            ' gives "-".
            Dim sQuantidadeE_S As String = IIf(sTipo.Trim = "E", "+", "-")
            Dim _Ok As Boolean = _Atualizar_AlterarEstoqueProduto.AlterarEstoqueProduto(True, sQuantidadeE_S, _mdtProduto, UVenda, UFabrica)

            ' A refused update raises an exception that the outer Catch handles, so the log and
            ' inventory steps below are skipped for this product.
            If _Ok = False Then
                Throw New AlterarEstoqueProdutoExceptions("Não conseguimos Atualizar o Estoque do Produto : " & cProd & "-" & nProd & " em " & sQuantidadeE_S)
            End If

            '-----------------------------------------------------------------------
            _log = New Key.LOG.KeyLog
            ' The log key is the user code and name plus today's date passed through
            ' PreparaStringNFe; files go under _pathApp\LOG\.
            Dim cns As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Atualizou Estoque do Produto : " & ZeroFill(cProd.ToString, 5) & "-" & nProd & " em " & IIf(sTipo.Trim = "E", "+", "-") & " : " & aQuant & " ,e o Estoque Físico Anterior deste Produto era : " & FAnt & " ,e o Estoque Fiscal Anterior deste Produto era : " & FIAnt & " , Pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, cns)
            _log = Nothing
            GC.Collect()
            '-----------------------------------------------------------------------
            Dim FAnt2 As Double = FAnt
            Dim FIAnt2 As Double = FIAnt

            If oFisico Then
                If sTipo.Trim = "E" Then
                    FAnt2 = FAnt + aQuant
                Else
                    FAnt2 = FAnt - aQuant
                End If
            End If

            If oFiscal Then
                If sTipo.Trim = "E" Then
                    FIAnt2 = FIAnt + aQuant
                Else
                    FIAnt2 = FIAnt - aQuant
                End If
            End If

            ' Nested Try so an inventory failure gets its own message after the stock has already
            ' changed; other exception types fall through to the outer Catch. The quantity sent
            ' for an unflagged balance is 0.
            Try
                _AtualizarInventarioBo = New AtualizarInventarioBo
                _Ok = _AtualizarInventarioBo.AtualizarInventario(cProd, FormatDateTime(Now, DateFormat.ShortDate), txtDoc.Text.Trim, IIf(sTipo.Trim = "E", "E", "S"), FAnt, FIAnt, IIf(oFisico, aQuant, 0), IIf(oFiscal, aQuant, 0), FAnt2, FIAnt2, "")
            Catch ex As AtualizarInventarioExceptions
                frmModalGlobal = New MetroMessageBox("Não conseguimos atualizar o Inventário de seu produto: " & cProd, ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try

        Catch Ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", Ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Fields are cleared in Finally so every call starts with fresh business objects,
            ' success or failure.
            _Produto = Nothing
            _AtualizarInventarioBo = Nothing
            _Atualizar_AlterarEstoqueProduto = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' The progress bar's maximum is the grid row count. The loop stops at the first row whose
    ''' CProd cell is missing or not positive, so later rows are never processed. dtCOI must hold at
    ''' least one row, since its first row supplies the operation code and flags.
    ''' </summary>
    Public Sub ProdutosDaVenda()
        Pb.Maximum = dgvProdutos.Rows.Count
        Pb.Value = 0
        Pb.Minimum = 0
        Pb.DisplayFormat = "{0}% Aguarde ... Atualizando estoque dos produtos da operação..."
        Pb.Visible = True
        '----------------------------------------------
        Dim i As Integer = 0
        Dim iProd As Integer = 0

        Try

            _AdicionarES_PRODUTO = New AdicionarES_PRODUTOBo

            With dgvProdutos
                For i = 0 To .RowCount - 1
                    Try
                        ' A null CProd cell makes ToString throw; the Catch ends the whole loop
                        ' rather than skipping the row.
                        iProd = Val(.Rows(i).Cells("CProd").Value.ToString)
                    Catch ex As Exception
                        Exit For
                    End Try

                    ' Val turns "0" or a non-numeric code into 0, which also ends the loop.
                    If Not Val(iProd) > 0 Then
                        Exit For
                    End If

                    _ES_PRODUTO = New Key.Entidades.ES_PRODUTO
                    _ES_PRODUTO.Doc = txtDoc.Text.Trim
                    _ES_PRODUTO.CCOI = dtCOI.Rows(0).Item("CCOi").ToString
                    _ES_PRODUTO.DEmis = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)
                    'Aqui tem que ir no dt de Pessoas Relacao do CliFor para pegar o cliente atribuido neste produto
                    If dtPessoa.Rows.Count = 0 Then
                        ' dtPessoa is loaded once from the first five characters of txtCClifor and
                        ' reused for later rows. Example: "00012 - Cliente" gives Left "00012",
                        ' and Val makes that 12. If no person is found, cliPadraoCx_Venda is used.
                        Dim ClieFor = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                        RelacaoPessoa(ClieFor, "")

                        If dtPessoa.Rows.Count > 0 Then
                            _ES_PRODUTO.CCliFor = dtPessoa.Rows(0).Item("CClifor").ToString
                        Else
                            _ES_PRODUTO.CCliFor = cliPadraoCx_Venda
                        End If
                    Else
                        _ES_PRODUTO.CCliFor = dtPessoa.Rows(0).Item("CClifor").ToString
                    End If

                    _ES_PRODUTO.CProd = Val(.Rows(i).Cells("CProd").Value.ToString)

                    Dim cProduto = New ObterRelacaoProdutos_2Bo
                    ' Rows(0) of the result is read below without a count check, so a code with no
                    ' product row throws into the outer Catch and stops the remaining rows.
                    dtProduto = cProduto.ObterRelacaoProdutos(LinhaConexao, "", _ES_PRODUTO.CProd, "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                    cProduto = Nothing
                    GC.Collect()

                    _ES_PRODUTO.NProd = .Rows(i).Cells("NProd").Value.ToString
                    _ES_PRODUTO.Ref = .Rows(i).Cells("Ref").Value.ToString
                    _ES_PRODUTO.Un = .Rows(i).Cells("UN").Value.ToString
                    _ES_PRODUTO.QEmb = dtProduto.Rows(0).Item("QEmb").ToString.Trim

                    _ES_PRODUTO.Quant = .Rows(i).Cells("QCom").Value.ToString.Trim

                    'Somente produtos do Tipo M movimentam o estoque
                    If dtProduto.Rows(0).Item("Tipo").ToString <> "M" Then
                        'Não movimenta ES_PRODUTO
                    Else
                        ' Reached only for type M; other rows are still inserted into ES_PRODUTO
                        ' but with no Tipo and no entry or exit quantities set here. The stock
                        ' call runs when movimentarestoquemesmoqueachave440seja0 is True, or when
                        ' at least one of the Fisico/Fiscal flags is set and NEstoque is False.
                        If dtCOI.Rows(0).Item("Tipo").ToString = "E" Then
                            _ES_PRODUTO.Tipo = "E"
                            'Se o Produto Não Tem Estoque então eu não atualizo o Estoque
                            If movimentarestoquemesmoqueachave440seja0 OrElse ((CBool(dtCOI.Rows(0).Item("Fisico")) OrElse CBool(dtCOI.Rows(0).Item("Fiscal"))) AndAlso Not CBool(dtProduto.Rows(0).Item("NEstoque").ToString)) Then
                                AtualizarEstoque("E", IIf(dtCOI.Rows(0).Item("Fisico"), True, False), IIf(dtCOI.Rows(0).Item("Fiscal"), True, False), .Rows(i).Cells("CProd").Value.ToString, .Rows(i).Cells("QCom").Value.ToString, dtProduto.Rows(0).Item("NProd").ToString, dtProduto.Rows(0).Item("Fisico").ToString, dtProduto.Rows(0).Item("Fiscal").ToString, dtProduto)
                            End If
                            ' The movement quantities follow the operation flags even when the
                            ' NEstoque check skipped the stock update.
                            If dtCOI.Rows(0).Item("Fisico") Then _ES_PRODUTO.EFisico = .Rows(i).Cells("QCom").Value.ToString.Trim
                            If dtCOI.Rows(0).Item("Fiscal") Then _ES_PRODUTO.EFiscal = .Rows(i).Cells("QCom").Value.ToString.Trim
                        Else
                            _ES_PRODUTO.Tipo = "S"
                            'Se o Produto Não Tem Estoque então eu não atualizo o Estoque
                            If movimentarestoquemesmoqueachave440seja0 OrElse ((CBool(dtCOI.Rows(0).Item("Fisico")) OrElse CBool(dtCOI.Rows(0).Item("Fiscal"))) AndAlso Not CBool(dtProduto.Rows(0).Item("NEstoque").ToString)) Then
                                ' Only exits pass the row's vUnCom as UVenda to AtualizarEstoque.
                                AtualizarEstoque("S", IIf(dtCOI.Rows(0).Item("Fisico"), True, False), IIf(dtCOI.Rows(0).Item("Fiscal"), True, False), .Rows(i).Cells("CProd").Value.ToString, .Rows(i).Cells("QCom").Value.ToString, dtProduto.Rows(0).Item("NProd").ToString, dtProduto.Rows(0).Item("Fisico").ToString, dtProduto.Rows(0).Item("Fiscal").ToString, dtProduto, .Rows(i).Cells("vUnCom").Value.ToString.Trim)
                            End If
                            If dtCOI.Rows(0).Item("Fisico") Then _ES_PRODUTO.SFisico = .Rows(i).Cells("QCom").Value.ToString.Trim
                            If dtCOI.Rows(0).Item("Fiscal") Then _ES_PRODUTO.SFiscal = .Rows(i).Cells("QCom").Value.ToString.Trim
                        End If
                    End If

                    _ES_PRODUTO.EFisicoP = 0
                    _ES_PRODUTO.EFiscalP = 0

                    _ES_PRODUTO.SFisicoP = 0
                    Try
                        ' Stores the product's NCM; if reading or converting it throws, 0 is
                        ' stored instead.
                        _ES_PRODUTO.SFiscalP = dtProduto.Rows(0).Item("NCM").ToString().Trim
                    Catch ex As Exception
                        _ES_PRODUTO.SFiscalP = 0
                    End Try

                    _ES_PRODUTO.CUn = isNumero(.Rows(i).Cells("CMC").Value.ToString)
                    _ES_PRODUTO.VUn1 = isNumero(.Rows(i).Cells("vUnCom").Value.ToString.Trim)
                    _ES_PRODUTO.VUn2 = isNumero(.Rows(i).Cells("vUnCom").Value.ToString.Trim)
                    _ES_PRODUTO.VTot = isNumero(.Rows(i).Cells("vProd").Value.ToString.Trim)
                    _ES_PRODUTO.ADesc = isNumero(.Rows(i).Cells("vDesc").Value.ToString.Trim)
                    ' Tax fields are written as fixed constants and zeros for every row, not taken
                    ' from the product or the operation.
                    _ES_PRODUTO.CST = "090"
                    _ES_PRODUTO.CCFOP = "5949"
                    _ES_PRODUTO.AIPI = 0
                    _ES_PRODUTO.AICMS = 0
                    _ES_PRODUTO.VICMS = 0
                    _ES_PRODUTO.CLote = 0
                    _ES_PRODUTO.CGra = 0
                    _ES_PRODUTO.CFunc = 0
                    _ES_PRODUTO.Espe = 0
                    ' Larg and Comp receive the fiscal and physical balances as read by the
                    ' product lookup above.
                    _ES_PRODUTO.Larg = dtProduto.Rows(0).Item("Fiscal").ToString.Trim
                    _ES_PRODUTO.Comp = dtProduto.Rows(0).Item("Fisico").ToString.Trim
                    _ES_PRODUTO.Retirado = 0
                    _ES_PRODUTO.Saldo = .Rows(i).Cells("QCom").Value.ToString.Trim
                    _ES_PRODUTO.Obs = ""
                    _ES_PRODUTO.CSerie = 0
                    _ES_PRODUTO.chkEdit = False
                    _ES_PRODUTO.Origem1 = txtDoc.Text.Trim 'Utilizado Para identificar que este Produto, veio de Geração por outro ES_COI
                    _ES_PRODUTO.Status = "NORMAL"
                    _ES_PRODUTO.Origem = ""
                    _ES_PRODUTO.VunAv = dtProduto.Rows(0).Item("VVista").ToString.Trim
                    _ES_PRODUTO.VunAp = dtProduto.Rows(0).Item("Venda").ToString.Trim

                    _ES_PRODUTO.Desab = False
                    _ES_PRODUTO.BCICMS = 0
                    _ES_PRODUTO.PBCICMS = 0
                    _ES_PRODUTO.VIPI = 0
                    _ES_PRODUTO.BCIPI = 0
                    ' The grid's CUSTO, LUCRO and FEDERAIS columns are stored in the ICMS-ST
                    ' fields.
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

                    ' A failed insert only shows a message; the loop continues and the log line
                    ' below is still written.
                    Dim ok As Boolean = _AdicionarES_PRODUTO.AdicionarES_PRODUTO()

                    If Not ok Then
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos adicionar o Produto : " & _ES_PRODUTO.CProd & "-" & _ES_PRODUTO.NProd & vbNewLine & "Em sua relação de produtos da Operação na tabela ES_PRODUTO.", 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If

                    '-----------------------------------------------------------------------
                    _log = New Key.LOG.KeyLog
                    Dim cns As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Now, DateFormat.ShortDate).ToString, True, True)
                    ' The count in the message is the zero-based index i, so the first row logs 0.
                    msgLog = "Incluiu MOVIMENTAÇÃO de Estoque a : " & i & " produtos, pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, cns)
                    _log = Nothing
                    ' Cleared so each row's lookup fills dtProduto afresh.
                    dtProduto = Nothing
                    GC.Collect()
                    '-----------------------------------------------------------------------

                    If Pb.Value = Pb.Maximum Then
                        Pb.Value = 0
                    End If

                    Pb.PerformStep()
                    ' DoEvents lets the form repaint during the loop, but it also lets other UI
                    ' events run between rows.
                    Application.DoEvents()

                Next i

            End With

        Catch ex As Exception
            ' Any unhandled row error hides the bar and shows the message; the rows after it are
            ' not processed.
            Pb.Value = 0
            Pb.Visible = False

            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and on error, so the bar is hidden and the shared fields are cleared
            ' either way.
            Pb.Value = 0
            Pb.Visible = False
            _AdicionarES_PRODUTO = Nothing
            _ES_PRODUTO = Nothing

            GC.Collect()
        End Try
    End Sub

End Class
