' Walks the product grid of the entry form and, for each row with a product code, records one
' stock movement of the selected operation. Each row's product code is checked against the product
' lookup, the stock balance is updated through AtualizarEstoque when the operation affects stock,
' and the filled ES_PRODUTO entity is then saved through the business object. The code relies on
' form state that must already be loaded: the operation row in dtCOI, the supplier row in
' dtPessoa, the document number and the emission date. A progress bar tracks the rows, and each
' saved row writes a log line. Any exception ends the loop, is logged with its stack trace and is
' shown to the user.
Imports Key.Entidades
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Cadastro.BLL

Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lança os produtos da Operação Selecionada para o Estoque
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ProdutosDaVenda()
        Dim i As Integer = 0
        Dim Quant As Double = 0.0
        Try
            ' One business object is reused for every row; it is released in Finally, so a new one
            ' is needed on each call.
            _AdicionarES_PRODUTO = New Vendas.BLL.AdicionarES_PRODUTOBo()

            With dgvProdutos
                Pb.Minimum = 0
                Pb.Value = 0
                Pb.Step = 1
                ' The bar's maximum is the full row count, but it only steps for rows that are
                ' saved. Rows that are skipped or that come after the stop condition leave the bar
                ' short of 100%.
                Pb.Maximum = .RowCount
                Pb.Visible = True
                Pb.DisplayFormat = "{0}% Atualizando Estoque !!!"
                ' adicionar Produtos pela operação.
                For i = 0 To .RowCount - 1
                    ' Val yields 0 for empty or non-numeric text. The first row whose code is not
                    ' positive therefore ends the whole loop through Exit For, and rows below it
                    ' are never processed.
                    If Val(.Rows(i).Cells("CProd").Value.ToString) > 0 Then
                        _ES_PRODUTO = New ES_PRODUTO
                        _ES_PRODUTO.Doc = txtDoc.Text.Trim
                        ' Only the first row of dtCOI and dtPessoa is read. If either table is
                        ' empty, the exception goes to the Catch block and the loop stops.
                        _ES_PRODUTO.CCOI = CInt(dtCOI.Rows(0)("CCOi").ToString)
                        _ES_PRODUTO.DEmis = FormatDateTime(CDate(dtEmis.Text.Trim), DateFormat.ShortDate)
                        'mudei para Fornecedor.
                        _ES_PRODUTO.CCliFor = CInt(dtPessoa.Rows(0)("CCLifor").ToString)
                        _ES_PRODUTO.CProd = CInt(.Rows(i).Cells("CProd").Value.ToString)

                        'Obtem os dados do produto.
                        Dim objOb As New ObterRelacaoProdutos_2Bo
                        ' The product is looked up by code alone, with every other filter left
                        ' blank or zero. The result in dtProduto supplies the NEstoque flag and
                        ' the current Fisico and Fiscal balances used below.
                        dtProduto = objOb.ObterRelacaoProdutos(LinhaConexao, "", CInt(.Rows(i).Cells("CProd").Value.ToString), "", "", "", "", "", 0, 0, 0, Nothing, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                        objOb = Nothing
                        GC.Collect()

                        ' Valida se o produto existe em nossa base de dados.
                        If dtProduto.Rows.Count <= 0 Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Verifique !!!", "Verifique com o departamento de compras porque o produto" & vbNewLine &
                                                                     CInt(.Rows(i).Cells("CProd").Value.ToString) & "-" & .Rows(i).Cells("NProd").Value.ToString & vbNewLine &
                                                                     "Não foi localizado em sua base de dados." & vbNewLine &
                                                                     "Este produto não será incluído na relação.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            Continue For
                        End If


                        If _ES_PRODUTO.CProd = 171 Then
                            _ES_PRODUTO.CProd = _ES_PRODUTO.CProd
                        End If
                        _ES_PRODUTO.NProd = .Rows(i).Cells("NProd").Value.ToString
                        _ES_PRODUTO.Ref = .Rows(i).Cells("Ref").Value.ToString
                        _ES_PRODUTO.Un = .Rows(i).Cells("UN").Value.ToString
                        _ES_PRODUTO.QEmb = CDbl(.Rows(i).Cells("QEmb").Value.ToString)
                        _ES_PRODUTO.Quant = CDbl(.Rows(i).Cells("QCom").Value.ToString.Trim)

                        ' Multiplicação das quantidades e medidas.
                        Quant = _ES_PRODUTO.QEmb * _ES_PRODUTO.Quant

                        ' Only an operation of type "E" counts as an entry. Any other value in the
                        ' operation row, including an empty one, records the row as an exit "S".
                        If dtCOI.Rows(0)("Tipo").ToString = "E" Then
                            _ES_PRODUTO.Tipo = "E"
                            ' Stock is changed only when the operation affects physical or fiscal
                            ' stock and the product's NEstoque flag is False. The two IIf calls
                            ' pass the operation's Fisico and Fiscal flags through unchanged.
                            If CBool(dtCOI.Rows(0)("Fisico")) = True OrElse CBool(dtCOI.Rows(0)("Fiscal")) = True Then
                                If CBool(dtProduto.Rows(0)("NEstoque").ToString()) = False Then
                                    ' Each call passes the converted quantity, the product's
                                    ' current balances, the grid's unit price, today's date, the
                                    ' unit and the packing quantity. The same argument list is
                                    ' used for exits except for the "S" type.
                                    AtualizarEstoque("E", IIf(CBool(dtCOI.Rows(0)("Fisico")) = True, True, False), IIf(CBool(dtCOI.Rows(0)("Fiscal")) = True, True, False), CInt(.Rows(i).Cells("CProd").Value.ToString), Quant, dtProduto.Rows(0)("NProd").ToString(), CDbl(dtProduto.Rows(0)("Fisico").ToString()), CDbl(dtProduto.Rows(0)("Fiscal").ToString()), dtProduto, 0,
                                    CDbl(.Rows(i).Cells("vUnCom").Value.ToString().Trim), "", FormatDateTime(Date.Now(), DateFormat.ShortDate), .Rows(i).Cells("UN").Value.ToString().Trim(), CDbl(.Rows(i).Cells("QEmb").Value.ToString))
                                End If
                            End If
                            If CBool(dtCOI.Rows(0)("Fisico")) Then
                                _ES_PRODUTO.EFisico = CDbl(.Rows(i).Cells("QCom").Value.ToString.Trim)
                            End If
                            If CBool(dtCOI.Rows(0)("Fiscal")) Then
                                _ES_PRODUTO.EFiscal = CDbl(.Rows(i).Cells("QCom").Value.ToString.Trim)
                            End If
                        Else
                            ' The exit branch mirrors the entry branch and fills SFisico and
                            ' SFiscal instead of EFisico and EFiscal.
                            _ES_PRODUTO.Tipo = "S"
                            If CBool(dtCOI.Rows(0)("Fisico")) = True OrElse CBool(dtCOI.Rows(0)("Fiscal")) = True Then
                                If CBool(dtProduto.Rows(0)("NEstoque").ToString()) = False Then
                                    AtualizarEstoque("S", IIf(CBool(dtCOI.Rows(0)("Fisico")) = True, True, False), IIf(CBool(dtCOI.Rows(0)("Fiscal")) = True, True, False), CInt(.Rows(i).Cells("CProd").Value.ToString), Quant, dtProduto.Rows(0)("NProd").ToString(), CDbl(dtProduto.Rows(0)("Fisico").ToString()), CDbl(dtProduto.Rows(0)("Fiscal").ToString()), dtProduto, 0,
                                    CDbl(.Rows(i).Cells("vUnCom").Value.ToString().Trim), "", FormatDateTime(Date.Now(), DateFormat.ShortDate), .Rows(i).Cells("UN").Value.ToString().Trim(), CDbl(.Rows(i).Cells("QEmb").Value.ToString))
                                End If
                            End If
                            If CBool(dtCOI.Rows(0)("Fisico")) Then
                                _ES_PRODUTO.SFisico = CDbl(.Rows(i).Cells("QCom").Value.ToString.Trim)
                            End If
                            If CBool(dtCOI.Rows(0)("Fiscal")) Then
                                _ES_PRODUTO.SFiscal = CDbl(.Rows(i).Cells("QCom").Value.ToString.Trim)
                            End If
                        End If

                        'Refazendo esse logica para que no banco de dados fique igual ao painel de controle.
                        _ES_PRODUTO.EFisicoP = CDbl(0.0)
                        _ES_PRODUTO.EFiscalP = CDbl(0.0)

                        ' The entity's fields are filled from grid columns whose names differ from
                        ' the field names. For example, SFisicoP takes vBCST, SFiscalP takes NCM,
                        ' and VFRETE2 and VICMSST2 take CUSTO and LUCRO; the target fields follow
                        ' this mapping rather than their names.
                        _ES_PRODUTO.SFisicoP = CDbl(.Rows(i).Cells("vBCST").Value.ToString.Trim)
                        _ES_PRODUTO.SFiscalP = Val(.Rows(i).Cells("NCM").Value.ToString)

                        _ES_PRODUTO.VFRETE2 = CDbl(.Rows(i).Cells("CUSTO").Value.ToString)
                        _ES_PRODUTO.VICMSST2 = CDbl(.Rows(i).Cells("LUCRO").Value.ToString.Trim)
                        _ES_PRODUTO.CUn = CDbl(.Rows(i).Cells("CMC").Value.ToString)
                        _ES_PRODUTO.VUn1 = CDbl(.Rows(i).Cells("vUnCom").Value.ToString.Trim)
                        _ES_PRODUTO.VUn2 = CDbl(.Rows(i).Cells("vUnCom").Value.ToString.Trim)
                        _ES_PRODUTO.VTot = CDbl(.Rows(i).Cells("vProd").Value.ToString.Trim)
                        _ES_PRODUTO.ADesc = CDbl(.Rows(i).Cells("vDesc").Value.ToString.Trim)
                        _ES_PRODUTO.CST = .Rows(i).Cells("CST").Value.ToString
                        _ES_PRODUTO.CCFOP = .Rows(i).Cells("CFOP").Value.ToString
                        _ES_PRODUTO.AIPI = CDbl(.Rows(i).Cells("pIPI").Value.ToString.Trim)
                        _ES_PRODUTO.AICMS = CDbl(.Rows(i).Cells("pICMS").Value.ToString.Trim)
                        _ES_PRODUTO.VICMS = CDbl(.Rows(i).Cells("vICMS").Value.ToString.Trim)
                        _ES_PRODUTO.CLote = 0
                        _ES_PRODUTO.CGra = 0
                        _ES_PRODUTO.CFunc = 0
                        _ES_PRODUTO.Espe = 0
                        ' Larg and Comp receive the product's fiscal and physical balances as
                        ' found in dtProduto.
                        _ES_PRODUTO.Larg = CDbl(dtProduto.Rows(0)("Fiscal").ToString.Trim)
                        _ES_PRODUTO.Comp = CDbl(dtProduto.Rows(0)("Fisico").ToString.Trim)
                        _ES_PRODUTO.Retirado = CDbl(.Rows(i).Cells("vICMSST").Value.ToString.Trim)
                        _ES_PRODUTO.Saldo = CDbl(.Rows(i).Cells("vFrete").Value.ToString.Trim)
                        _ES_PRODUTO.Obs = ""
                        _ES_PRODUTO.CSerie = 0
                        _ES_PRODUTO.chkEdit = False
                        _ES_PRODUTO.Origem1 = .Rows(i).Cells("Origem1").Value.ToString

                        ' The status starts as NORMAL, and the operation's Transf and Devol flags
                        ' below overwrite it, with the later checks winning.
                        Dim TipoMov As String = "NORMAL"
                        If CBool(dtCOI.Rows(0)("Transf")) Then
                            TipoMov = "NF_TRANSF"
                        End If

                        If CBool(dtCOI.Rows(0)("Devol")) Then
                            TipoMov = "NF_DEVOL"
                        End If
                        If CBool(dtCOI.Rows(0)("Devol")) Then
                            TipoMov = "NF_DIV"
                        End If


                        _ES_PRODUTO.Status = TipoMov
                        _ES_PRODUTO.Origem = ""
                        _ES_PRODUTO.VunAv = CDbl(.Rows(i).Cells("vBCIPI").Value.ToString.Trim)
                        _ES_PRODUTO.VunAp = CDbl(.Rows(i).Cells("vIPI").Value.ToString.Trim)
                        _ES_PRODUTO.Desab = False
                        _ES_PRODUTO.BCICMS = CDbl(.Rows(i).Cells("vBC").Value.ToString.Trim)
                        ' The grid holds the reduction percentage, so the stored base is the
                        ' remainder. For example, pRedBC 40 gives PBCICMS 60, while PRBCICMS keeps
                        ' the 40.
                        _ES_PRODUTO.PBCICMS = 100 - CDbl(.Rows(i).Cells("pRedBC").Value.ToString.Trim)
                        _ES_PRODUTO.VIPI = CDbl(.Rows(i).Cells("vIPI").Value.ToString.Trim)
                        _ES_PRODUTO.BCIPI = CDbl(.Rows(i).Cells("vBCIPI").Value.ToString.Trim)
                        _ES_PRODUTO.BCICMSST = CDbl(.Rows(i).Cells("vBCST").Value.ToString.Trim)
                        _ES_PRODUTO.AICMSST = CDbl(.Rows(i).Cells("pICMSST").Value.ToString.Trim)
                        _ES_PRODUTO.VICMSST = CDbl(.Rows(i).Cells("vICMSST").Value.ToString.Trim)
                        _ES_PRODUTO.VOUTRO = CDbl(.Rows(i).Cells("vOutro").Value.ToString.Trim)
                        _ES_PRODUTO.VFRETE = CDbl(.Rows(i).Cells("vFrete").Value.ToString.Trim)
                        _ES_PRODUTO.VSEGURO = CDbl(.Rows(i).Cells("vSeg").Value.ToString.Trim)
                        _ES_PRODUTO.MI = CDbl(.Rows(i).Cells("MI").Value.ToString.Trim)
                        _ES_PRODUTO.QTRIB = CDbl(.Rows(i).Cells("Qtrib").Value.ToString.Trim)
                        _ES_PRODUTO.VUNTRIB = CDbl(.Rows(i).Cells("VUnTrib").Value.ToString.Trim)
                        _ES_PRODUTO.CSTPIS = .Rows(i).Cells("CSTPis").Value.ToString
                        _ES_PRODUTO.CSTCOFINS = .Rows(i).Cells("CSTCOFINS").Value.ToString
                        _ES_PRODUTO.PRBCICMS = CDbl(.Rows(i).Cells("pRedBC").Value.ToString.Trim)


                        _AdicionarES_PRODUTO._ES_PRODUTO = _ES_PRODUTO
                        ' The entity is handed to the business object and inserted. A False result
                        ' only shows a message, and the loop still logs the row and continues with
                        ' the next one.
                        retorno = _AdicionarES_PRODUTO.AdicionarES_PRODUTO()

                        If retorno = False Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos adicionar o Produto : " & _ES_PRODUTO.CProd & "-" & _ES_PRODUTO.NProd & vbNewLine & "Em sua relação de produtos da Operação na tabela ES_PRODUTO.", 2, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                        _log = New KeyLog

                        ' A log entry is written to the LOG folder under the application path for
                        ' every row that reaches this point, whether or not the insert succeeded.
                        Dim Assunto As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                        msgLog = "Incluiu MOVIMENTAÇÃO de Estoque a : " & i & " produtos, pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                        _log.Log(_pathApp & "\LOG\", msgLog, Assunto)
                        _log = Nothing
                        dtProduto = Nothing
                        GC.Collect()
                        Pb.PerformStep()

                    Else
                        Exit For
                    End If
                    ' DoEvents lets the form repaint the progress bar and handle input during a
                    ' long loop.
                    Application.DoEvents()
                Next

            End With
        Catch ex As Exception
            ' The error is logged with its message and stack trace before the user sees it. Rows
            ' saved before the failure stay saved, and the remaining rows are not processed.
            _log = New KeyLog
            Dim Assunto As String = "Erros View.COMPRAS"
            msgLog = "Erro Origem ProdutosDaVenda" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, Assunto)
            _log = Nothing
            GC.Collect()

            Pb.Value = 0
            Pb.Visible = False

            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Finally runs on both the normal path and the error path, so the bar is always hidden
            ' and the shared fields are always cleared for the next call.
            Pb.Value = 0
            Pb.Visible = False
            _AdicionarES_PRODUTO = Nothing
            _ES_PRODUTO = Nothing
            GC.Collect()
        End Try
    End Sub
End Class
