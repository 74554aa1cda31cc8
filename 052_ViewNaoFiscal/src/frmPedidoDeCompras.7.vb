' Posts the item grid of the current document as stock movements. ProdutosDaVenda walks
' dgvProdutos row by row. For each row it loads the product, builds an ES_PRODUTO record and, for
' products of type "M", calls AtualizarEstoque to change the physical and/or fiscal balance and
' write an inventory entry. Both methods share form state: txtDoc (document number), dtCOI
' (operation settings, row 0), dtPessoa, dtProduto, usuario and the progress bar Pb. dtCOI must
' hold at least one row before ProdutosDaVenda runs.
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Changes one product's stock and then records it. sTipo "E" adds aQuant and any other value
    ''' subtracts it. oFisico and oFiscal choose which balances move. FAnt and FIAnt are the
    ''' balances before the change and are used only for the log and the inventory entry. Errors are
    ''' shown in a dialog and never rethrown, so the calling loop goes on to its next row.
    ''' </summary>
    Sub AtualizarEstoque(ByVal sTipo As String, ByVal oFisico As Boolean, ByVal oFiscal As Boolean, ByVal cProd As Integer, ByVal aQuant As Double, ByVal nProd As String, ByVal FAnt As Double, ByVal FIAnt As Double, Optional ByVal _mdtProduto As DataTable = Nothing, Optional ByVal UVenda As Double = 0, Optional ByVal UFabrica As Double = 0)
        Try
            _Atualizar_AlterarEstoqueProduto = New Cadastro.BLL.AlterarEstoqueProdutoBo
            'Atualiza a quantidade em estoque
            _Produto = New Key.Entidades.PRODUTO
            _Produto.CProd = cProd
            _Produto.UVenda = UVenda
            _Produto.UFabrica = UFabrica
            ' Only the flagged balances get aQuant on the entity. A balance that is not flagged
            ' keeps the entity's default value.
            If oFisico Then
                _Produto.Fisico = aQuant
            End If
            If oFiscal Then
                _Produto.Fiscal = aQuant
            End If
            _Atualizar_AlterarEstoqueProduto._PRODUTO = _Produto
            ' The direction is sent as a sign: "+" only when the trimmed sTipo is "E", and "-" for
            ' every other value, including "S".
            Dim x = _Atualizar_AlterarEstoqueProduto.AlterarEstoqueProduto(True, IIf(sTipo.Trim() = "E", "+", "-"), _mdtProduto, UVenda, UFabrica)
            If x = False Then
                ' The thrown error is caught by the outer handler and shown as "Erro Inesperado".
                ' The log and inventory steps are then skipped.
                Throw New Cadastro.BLL.AlterarEstoqueProdutoExceptions("Não conseguimos Atualizar o Estoque do Produto : " & cProd & "-" & nProd & _
                                                                                                              " em " & IIf(sTipo.Trim() = "E", "+", "-"))
            Else
                '********* GRAVA LOG ATUALIZAçÃO DE ESTOQUE *********
                _log = New KeyLog
                ' Letras is the user's code and name followed by today's short date passed through
                ' PreparaStringNFe. It is the third argument to Log.
                Dim Letras As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(System.DateTime.Now, DateFormat.ShortDate).ToString, True, True)
                ' The message records direction, quantity, both previous balances, the document
                ' number, the application user, the Windows user and the timestamp, separated by
                ' "|".
                msgLog = "Atualizou Estoque do Produto : " & ZeroFill(cProd.ToString, 5) & "-" & nProd & " em " & IIf(sTipo.Trim() = "E", "+", "-") & " : " & aQuant & " ,e o Estoque Físico Anterior deste Produto era : " & FAnt & " ,e o Estoque Fiscal Anterior deste Produto era : " & FIAnt & " , Pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, Letras)
                _log = Nothing
                System.GC.Collect()
                ' New balances are worked out locally from the old ones. For example, FAnt 10 and
                ' aQuant 3 give 13 for "E" and 7 for any other type. A balance that is not flagged
                ' stays equal to its previous value.
                Dim FAntAux As Double = FAnt
                Dim FiAntAux As Double = FIAnt
                If oFisico Then
                    If sTipo.Trim() = "E" Then
                        FAntAux = FAnt + aQuant
                    Else
                        FAntAux = FAnt - aQuant
                    End If
                End If
                If oFiscal Then
                    If sTipo.Trim() = "E" Then
                        FiAntAux = FIAnt + aQuant
                    Else
                        FiAntAux = FIAnt - aQuant
                    End If
                End If
                Try
                    _AtualizarInventarioBo = New Cadastro.BLL.AtualizarInventarioBo
                    ' The entry gets the movement date, document, direction "E" or "S", the
                    ' previous balances, the moved quantities (0 for a balance that is not
                    ' flagged) and the new balances. The returned value is stored in x but not
                    ' checked.
                    x = _AtualizarInventarioBo.AtualizarInventario(cProd, FormatDateTime(Date.Now, DateFormat.ShortDate), txtDoc.Text.Trim, IIf(sTipo.Trim = "E", "E", "S"), FAnt, FIAnt, IIf(oFisico, aQuant, 0), IIf(oFiscal, aQuant, 0), FAntAux, FiAntAux, "")
                Catch sqlex As Cadastro.BLL.AtualizarInventarioExceptions
                    ' An inventory failure only shows a dialog. The stock change already made
                    ' above stays in place.
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Não conseguimos atualizar o Inventário de seu produto: " & cProd, sqlex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            End If
        Catch ex As System.Exception
            ' Any other error, including the stock failure thrown above, ends up here.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The shared fields are cleared on every path, so they hold nothing between calls.
            _Produto = Nothing
            _AtualizarInventarioBo = Nothing
            _Atualizar_AlterarEstoqueProduto = Nothing
            System.GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Stops at the first row whose CProd is missing, not numeric, or not positive, so every row
    ''' after such a row is ignored. Each row that passes is fully processed before the next one:
    ''' record built, stock moved, record added, log written, progress stepped.
    ''' </summary>
    Sub ProdutosDaVenda()
        'cabeted Barra progresso - incio
        Pb.Maximum = dgvProdutos.Rows.Count
        Pb.Value = 0
        Pb.Minimum = 0
        Pb.DisplayFormat = "{0}% Aguarde ... Atualizando estoque dos produtos da operação..."
        Pb.Visible = True
        'cabeted Barra progresso - fim
        Dim i As Integer = 0
        Try
            _AdicionarES_PRODUTO = New Vendas.BLL.AdicionarES_PRODUTOBo
            With dgvProdutos
                For i = 0 To .RowCount - 1
                    Dim x As Integer = 0
                    Try
                        ' A Nothing cell makes ToString throw, which ends the loop. Text such as
                        ' "abc" gives Val 0 and ends the loop at the check below.
                        x = Val(.Rows(i).Cells("CProd").Value.ToString)
                    Catch ex As System.Exception
                        Exit For
                    End Try
                    If Val(x) > 0 Then
                        _ES_PRODUTO = New Key.Entidades.ES_PRODUTO
                        _ES_PRODUTO.Doc = txtDoc.Text.Trim
                        ' Reads row 0 of dtCOI. An empty table throws here and the outer handler
                        ' stops the whole run.
                        _ES_PRODUTO.CCOI = dtCOI.Rows(0)("CCOi").ToString
                        _ES_PRODUTO.DEmis = FormatDateTime(Date.Now, DateFormat.ShortDate)
                        '****************************
                        If dtPessoa.Rows.Count = 0 Then
                            Dim CCliFor As Double = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                            RelacaoPessoa(CCliFor, "")
                            If dtPessoa.Rows.Count > 0 Then
                                _ES_PRODUTO.CCliFor = dtPessoa.Rows(0)("CClifor").ToString
                            Else
                                _ES_PRODUTO.CCliFor = cliPadraoCx_Venda
                            End If
                        Else
                            _ES_PRODUTO.CCliFor = dtPessoa.Rows(0)("CClifor").ToString
                        End If
                        '****************************
                        _ES_PRODUTO.CProd = .Rows(i).Cells("CProd").Value.ToString
                        '****************************
                        '**** INICIO PEGAR DADOS DO PRODUTO ****
                        Dim obj As New ObterRelacaoProdutos_2Bo
                        ' Loads the product by its code. The lines below read Rows(0), so a
                        ' product that is not found raises an error that stops the remaining rows.
                        dtProduto = obj.ObterRelacaoProdutos(LinhaConexao, "", _ES_PRODUTO.CProd, "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                        obj = Nothing : System.GC.Collect()
                        '**** FIM PEGAR DADOS DO PRODUTO ****
                        _ES_PRODUTO.NProd = .Rows(i).Cells("NProd").Value.ToString
                        _ES_PRODUTO.Ref = .Rows(i).Cells("Ref").Value.ToString
                        _ES_PRODUTO.Un = .Rows(i).Cells("UN").Value.ToString
                        _ES_PRODUTO.QEmb = dtProduto.Rows(0)("QEmb").ToString.Trim
                        _ES_PRODUTO.Quant = .Rows(i).Cells("QCom").Value.ToString.Trim
                        '****************
                        If dtProduto.Rows(0)("Tipo").ToString = "M" Then
                            '****************
                            If dtCOI.Rows(0)("Tipo").ToString = "E" Then
                                _ES_PRODUTO.Tipo = "E"
                                '****************
                                If dtCOI.Rows(0)("Fisico") OrElse dtCOI.Rows(0)("Fiscal") Then
                                    ' Products flagged NEstoque skip the balance change, but their
                                    ' entry quantities are still written to the record.
                                    If Not CBool(dtProduto.Rows(0)("NEstoque").ToString) Then
                                        ' The cell strings are converted to the Integer and Double
                                        ' parameters at this call. A non-numeric QCom throws here,
                                        ' inside this method's Try.
                                        AtualizarEstoque("E", IIf(dtCOI.Rows(0)("Fisico"), True, False), IIf(dtCOI.Rows(0)("Fiscal"), True, False), .Rows(i).Cells("CProd").Value.ToString, .Rows(i).Cells("QCom").Value.ToString, dtProduto.Rows(0)("NProd").ToString, dtProduto.Rows(0)("Fisico").ToString, dtProduto.Rows(0)("Fiscal").ToString, dtProduto)
                                    End If
                                End If
                                '****************
                                If dtCOI.Rows(0)("Fisico") Then
                                    _ES_PRODUTO.EFisico = .Rows(i).Cells("QCom").Value.ToString.Trim
                                End If
                                If dtCOI.Rows(0)("Fiscal") Then
                                    _ES_PRODUTO.EFiscal = .Rows(i).Cells("QCom").Value.ToString.Trim
                                End If
                                '****************
                            Else
                                _ES_PRODUTO.Tipo = "S"
                                '****************
                                If dtCOI.Rows(0)("Fisico") OrElse dtCOI.Rows(0)("Fiscal") Then
                                    If Not CBool(dtProduto.Rows(0)("NEstoque").ToString) Then
                                        ' Only the exit path passes vUnCom as UVenda. The entry
                                        ' path leaves UVenda and UFabrica at 0.
                                        AtualizarEstoque("S", IIf(dtCOI.Rows(0)("Fisico"), True, False), IIf(dtCOI.Rows(0)("Fiscal"), True, False), .Rows(i).Cells("CProd").Value.ToString, .Rows(i).Cells("QCom").Value.ToString, dtProduto.Rows(0)("NProd").ToString, dtProduto.Rows(0)("Fisico").ToString, dtProduto.Rows(0)("Fiscal").ToString, dtProduto, .Rows(i).Cells("vUnCom").Value.ToString.Trim)
                                    End If
                                End If
                                '****************
                                If dtCOI.Rows(0)("Fisico") Then
                                    _ES_PRODUTO.SFisico = .Rows(i).Cells("QCom").Value.ToString.Trim
                                End If
                                If dtCOI.Rows(0)("Fiscal") Then
                                    _ES_PRODUTO.SFiscal = .Rows(i).Cells("QCom").Value.ToString.Trim
                                End If
                            End If
                        End If
                        _ES_PRODUTO.EFisicoP = 0
                        _ES_PRODUTO.EFiscalP = 0
                        _ES_PRODUTO.SFisicoP = 0
                        Try
                            ' The product's NCM goes into SFiscalP. If converting it fails, 0 is
                            ' stored instead.
                            _ES_PRODUTO.SFiscalP = dtProduto.Rows(0)("NCM").ToString.Trim
                        Catch ex As Exception
                            _ES_PRODUTO.SFiscalP = 0
                        End Try
                        ' The cost and value fields pass through the isNumero extension before
                        ' assignment.
                        _ES_PRODUTO.CUn = .Rows(i).Cells("CMC").Value.ToString.isNumero  ' PRODUTO OU SERVIÇO TEM  CUSTO  NO CADASTRO
                        _ES_PRODUTO.VUn1 = .Rows(i).Cells("vUnCom").Value.ToString.Trim.isNumero
                        _ES_PRODUTO.VUn2 = .Rows(i).Cells("vUnCom").Value.ToString.Trim.isNumero
                        _ES_PRODUTO.VTot = .Rows(i).Cells("vProd").Value.ToString.Trim.isNumero
                        _ES_PRODUTO.ADesc = .Rows(i).Cells("vDesc").Value.ToString.Trim.isNumero

                        ' Every row gets the same CST "090" and CFOP "5949", whatever the product
                        ' or operation.
                        _ES_PRODUTO.CST = "090"  ' TRAZER CS T COM PADRAO090
                        _ES_PRODUTO.CCFOP = "5949"

                        _ES_PRODUTO.AIPI = 0
                        _ES_PRODUTO.AICMS = 0
                        _ES_PRODUTO.VICMS = 0
                        _ES_PRODUTO.CLote = 0
                        _ES_PRODUTO.CGra = 0
                        _ES_PRODUTO.CFunc = 0
                        _ES_PRODUTO.Espe = 0
                        ' Larg and Comp receive the fiscal and physical balances from dtProduto.
                        ' That table was loaded before AtualizarEstoque ran, so these are the
                        ' balances before this row's change.
                        _ES_PRODUTO.Larg = dtProduto.Rows(0)("Fiscal").ToString.Trim
                        _ES_PRODUTO.Comp = dtProduto.Rows(0)("Fisico").ToString.Trim
                        _ES_PRODUTO.Retirado = 0
                        _ES_PRODUTO.Saldo = .Rows(i).Cells("QCom").Value.ToString.Trim
                        _ES_PRODUTO.Obs = ""
                        _ES_PRODUTO.CSerie = 0
                        _ES_PRODUTO.chkEdit = 0
                        _ES_PRODUTO.Origem1 = txtDoc.Text.Trim
                        _ES_PRODUTO.Status = "NORMAL"
                        _ES_PRODUTO.Origem = ""
                        _ES_PRODUTO.VunAv = dtProduto.Rows(0)("VVista").ToString.Trim
                        _ES_PRODUTO.VunAp = dtProduto.Rows(0)("Venda").ToString.Trim
                        _ES_PRODUTO.Desab = False
                        _ES_PRODUTO.BCICMS = 0
                        _ES_PRODUTO.PBCICMS = 0
                        _ES_PRODUTO.VIPI = 0
                        _ES_PRODUTO.BCIPI = 0
                        ' The three ICMS-ST fields are filled from the grid's CUSTO, LUCRO and
                        ' FEDERAIS columns.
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
                        ' A failed insert only shows a dialog. The stock already changed for this
                        ' row stays, and the log, progress step and next row still run.
                        Dim xx = _AdicionarES_PRODUTO.AdicionarES_PRODUTO
                        If Not xx Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos adicionar o Produto : " & _ES_PRODUTO.CProd & "-" & _ES_PRODUTO.NProd & vbNewLine & "Em sua relação de produtos da Operação na tabela ES_PRODUTO.", 2, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                        '********* GRAVA LOG *********
                        _log = New KeyLog
                        Dim Letras As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(System.DateTime.Now, DateFormat.ShortDate).ToString, True, True)
                        ' i is the zero-based row index, so the first row logs "0 produtos". One
                        ' log line is written per row, not one per run.
                        msgLog = "Incluiu MOVIMENTAÇÃO de Estoque a : " & i & " produtos, pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        _log.Log(_pathApp & "\LOG\", msgLog, Letras)
                        _log = Nothing
                        ' dtProduto is cleared so the next row's lookup starts from nothing.
                        dtProduto = Nothing
                        System.GC.Collect()
                        'cabeted Barra progresso - incio
                        If Pb.Value = Pb.Maximum Then
                            Pb.Value = 0
                        End If
                        Pb.PerformStep()
                        'cabeted Barra progresso - fim
                    Else
                        Exit For
                    End If
                    ' Lets the form handle pending window messages so the bar repaints during the
                    ' loop.
                    Application.DoEvents()
                Next
            End With
        Catch ex As System.Exception
            ' Any error stops the remaining rows. Rows processed before it keep their stock
            ' changes and records.
            Pb.Value = 0
            Pb.Visible = False
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The bar is reset and hidden, and the shared fields are cleared, on every exit path.
            Pb.Value = 0
            Pb.Visible = False
            _AdicionarES_PRODUTO = Nothing
            _ES_PRODUTO = Nothing
            System.GC.Collect()
        End Try
    End Sub

End Class
