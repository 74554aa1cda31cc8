' Handles the product grid of the sales quote form: resolving the product typed on a row, filling
' or blanking that row, and recomputing document totals and margin. ItemLinha reads the row's code
' or reference and looks the product up via DadosDoProduto or the search form. It then hands off
' to AdicionarProdutoNoGrid, which reads dtProduto. AdicionarProdutoNoGrid2 either appends an
' empty bound row, kept in the shared rowNew field, or fills that same rowNew from the first row
' of dtProduto. TotalizaItem walks the grid to normalise each row's numbers and write the footer
' totals and the margin box; ApagarConteudoLinhaFDP resets one row to blank defaults.
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL
Imports Key.Entidades
Imports Loguin.BLL
Imports VIew.Cadastros

Partial Public Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resolves the product for grid row iRow and returns True once a product is on the row. A
    ''' Boolean function that never assigns its result returns False, so each bare Exit Function
    ''' without an earlier ItemLinha = True means failure. acoluna limits the lookup by typed value
    ''' to columns 0 and 1.
    ''' </summary>
    Public Function ItemLinha(iRow As Integer, acoluna As Integer) As Boolean

        Try

            Dim sCprod As String = ""

            ' A cell whose Value is Nothing throws on ToString; the swallowed exception leaves
            ' sCprod empty, which routes into the search branch below.
            Try
                sCprod = dgvProdutos.Rows(iRow).Cells("CProd").Value.ToString.Trim
                If sCprod.Trim = "" Then
                    sCprod = dgvProdutos.Rows(iRow).Cells("Ref").Value.ToString().Trim
                End If
            Catch ex As Exception

            End Try

            ' Empty code: try a lookup by reference text, then fall back to the search form;
            ' anything thrown here lands in the Catch, which forces the search form.
            If sCprod = "" Then
                Try
                    If sCprod.Trim = "" Then
                        sCprod = dgvProdutos.Rows(iRow).Cells("Ref").Value.ToString().Trim
                    End If
                    DadosDoProduto(0, True, sCprod)

                    ' Products chosen in the search form take priority over dtProduto; when the
                    ' form's list has entries the grid is filled from them and the function
                    ' succeeds at once.
                    If oFormProduto IsNot Nothing AndAlso oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                        AdicionarProdutoNoGrid(False)
                        ItemLinha = True
                        Exit Function
                    ElseIf dtProduto.Rows.Count > 0 Then
                        AdicionarProdutoNoGrid(False)
                    Else

                        ' Only a still-blank code opens the search form with no filter; a
                        ' non-blank reference that found nothing skips it and fails below.
                        If sCprod.Trim = "" Then
                            ChamaFormPesquisaProduto(True, True, "")
                            If oFormProduto IsNot Nothing AndAlso oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                                AdicionarProdutoNoGrid(False)
                                ItemLinha = True
                                Exit Function
                            End If
                        End If

                        If dtProduto.Rows.Count > 0 Then
                            AdicionarProdutoNoGrid(False)
                            ItemLinha = True
                        Else
                            ItemLinha = False
                        End If
                        Exit Function
                    End If
                    ' Reached only through the dtProduto branch above, so the product has already
                    ' been added and this returns True.
                    If dtProduto.Rows.Count > 0 Then
                        ItemLinha = True
                    Else

                    End If
                    Exit Function

                Catch ex As Exception

                    ' On any failure during lookup the user must pick a product; leaving the form
                    ' with nothing selected and no dtProduto row shows the mandatory-selection
                    ' message and returns False.
                    ChamaFormPesquisaProduto(True, True, "")
                    If oFormProduto IsNot Nothing AndAlso oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                    Else
                        If dtProduto.Rows.Count = 0 Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ESPERADO.", "Para prosseguir você precisa OBRIGATÓRIAMENTE selecionar um produto.")
                            frmModalGlobal.ShowDialog()
                            Return False
                        Else

                        End If
                    End If
                    AdicionarProdutoNoGrid(False)
                    ItemLinha = True
                    Exit Function
                End Try

            Else
                ' A value is present: in columns 0 and 1 with no product loaded yet, a numeric
                ' value is looked up as a code and anything else as a text reference, e.g. "00123"
                ' searches by code, "ABC-1" by reference.
                If acoluna = 0 OrElse acoluna = 1 Then
                    If dtProduto.Rows.Count = 0 Then
                        If IsNumeric(sCprod) Then
                            DadosDoProduto(sCprod, True, "")
                        Else
                            DadosDoProduto(0, True, sCprod)
                        End If
                        ' Lookup found nothing: the bare Exit Function returns False.
                        If dtProduto Is Nothing OrElse dtProduto.Rows.Count = 0 Then
                            Exit Function
                        Else
                            If dtProduto.Rows.Count > 0 Then
                                AdicionarProdutoNoGrid(False)
                            Else
                                Return False
                            End If
                        End If
                    End If
                    If dtProduto.Rows.Count = 0 Then
                        Return False
                    End If
                End If

                If dtProduto.Rows.Count > 0 Then
                    ItemLinha = True
                Else

                End If
                ' On other columns a non-blank code counts as success even if dtProduto is empty,
                ' because the row already carries a product.
                If sCprod.Trim = "" Then
                Else
                    ItemLinha = True
                End If
                Exit Function
            End If

        Catch ex As Exception

            ' Any unexpected error is shown to the user and the function returns False.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado !!!.", ex.Message)
            frmModalGlobal.ShowDialog()
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Recomputes every row and the document totals, and rewrites the grid cells in normalised
    ''' form. The loop stops at the first row whose vProd is Nothing or blank, so only the rows
    ''' before the first blank one are totalled.
    ''' </summary>
    Public Sub TotalizaItem()

        btnNovo.Enabled = True
        btnEditar.Enabled = True
        btnParcelamento.Enabled = True

        ' Margin box starts at zero so a formula value not handled below leaves it at 0,00.
        Me.txtHG.Text = FormatNumber(0, 2)

        Dim prasubtotal As Double
        prasubtotal = 0.0
        Dim prasubtotal2 As Double = 0.0
        Dim praDesc As Double = 0.0
        Dim praOutr As Double = 0.0

        ' Module-level accumulators for cost, profit and federal amount are reset here because
        ' they are summed with += across the loop.
        sLblCustoTT = 0.0
        sLucroLiq = 0.0
        sValorTT = 0.0
        sSngLucro = 0.0

        Dim prapesototalProdutos As Double = 0.0
        Dim prapesototalServico As Double = 0.0

        Me.Pb.Maximum = Me.dgvProdutos.Rows.Count
        Me.Pb.Value = 0
        Me.Pb.Minimum = 0
        Me.Pb.DisplayFormat = "{0}% Aguarde !!! Totalizando Documento."
        Me.Pb.Visible = True

        Dim t As Integer = 0
        Try
            Dim r As Integer = dgvProdutos.RowCount - 1

            For t = 0 To r

                If dgvProdutos.Rows(t).Cells("vProd").Value Is Nothing Then
                    Exit For
                End If

                If dgvProdutos.Rows(t).Cells("vProd").Value.ToString.Trim = "" Then
                    Exit For
                End If

                ' Records the last row processed, so other code can tell how far totalisation got.
                linhaTotalizada = t

                ' A discount typed with a trailing "%" is converted into a money amount over the
                ' row's gross (qCOM × vUnCom) via ExtencaoSolar.Percent. The percentage is kept in
                ' percentualDescontoAplicar before the cell is overwritten with the amount.
                If ExtencaoSolar.Right(dgvProdutos.Rows(t).Cells("vDesc").Value.ToString.Trim, 1) = "%" Then

                    Dim xpercent As Double = ExtencaoSolar.Percent(dgvProdutos.Rows(t).Cells("vDesc").Value.ToString, isNumero(dgvProdutos.Rows(t).Cells("qCOM").Value.ToString) * isNumero(dgvProdutos.Rows(t).Cells("vUnCom").Value.ToString))
                    percentualDescontoAplicar = isNumero(dgvProdutos.Rows(t).Cells("vDesc").Value.ToString.Replace("%", ""))
                    dgvProdutos.Rows(t).Cells("vDesc").Value = FormatNumber(xpercent, 2)

                Else
                    dgvProdutos.Rows(t).Cells("vDesc").Value = FormatNumber(isNumero(dgvProdutos.Rows(t).Cells("vDesc").Value.ToString), 2)
                End If

                dgvProdutos.Rows(t).Cells("vOutro").Value = FormatNumber(isNumero(dgvProdutos.Rows(t).Cells("vOutro").Value.ToString), 2)
                ' Unit price and quantity are rounded to 10 and 6 decimals before the
                ' multiplications below, so every total uses these rounded cell values.
                dgvProdutos.Rows(t).Cells("vUnCom").Value = FormatNumber(isNumero(dgvProdutos.Rows(t).Cells("vUnCom").Value.ToString), 10)
                dgvProdutos.Rows(t).Cells("qCOM").Value = FormatNumber(isNumero(dgvProdutos.Rows(t).Cells("qCOM").Value.ToString), 6)

                ' Worked row: qCOM 2, vUnCom 10, vDesc 2, vOutro 1 gives 20 added to the gross
                ' subtotal, vProd first set to 20, 19 added to the net total, and vProd rewritten
                ' to 19.
                prasubtotal = prasubtotal + (CDbl(dgvProdutos.Rows(t).Cells("qCOM").Value.ToString) * CDbl(dgvProdutos.Rows(t).Cells("vUnCom").Value))
                dgvProdutos.Rows(t).Cells("vProd").Value = FormatNumber((CDbl(dgvProdutos.Rows(t).Cells("qCOM").Value.ToString) * CDbl(dgvProdutos.Rows(t).Cells("vUnCom").Value)), 2)

                praDesc = praDesc + CDbl(dgvProdutos.Rows(t).Cells("vDesc").Value.ToString)
                praOutr = praOutr + CDbl(dgvProdutos.Rows(t).Cells("vOutro").Value.ToString)
                prasubtotal2 = prasubtotal2 + CDbl(dgvProdutos.Rows(t).Cells("vProd").Value.ToString) - CDbl(dgvProdutos.Rows(t).Cells("vDesc").Value.ToString) + CDbl(dgvProdutos.Rows(t).Cells("vOutro").Value.ToString)

                ' From here on vProd holds the net row value, so the product/service split below
                ' sums net values, not gross.
                dgvProdutos.Rows(t).Cells("vProd").Value = FormatNumber(CDbl(dgvProdutos.Rows(t).Cells("vProd").Value.ToString) - CDbl(dgvProdutos.Rows(t).Cells("vDesc").Value.ToString) + CDbl(dgvProdutos.Rows(t).Cells("vOutro").Value.ToString), 2)

                ' Tipo "M" counts as goods; every other type, including blank, is added to the
                ' services total.
                If dgvProdutos.Rows(t).Cells("Tipo").Value.ToString.Trim = "M" Then
                    prapesototalProdutos = prapesototalProdutos + isNumero(dgvProdutos.Rows(t).Cells("vProd").Value.ToString)
                Else
                    prapesototalServico = prapesototalServico + isNumero(dgvProdutos.Rows(t).Cells("vProd").Value.ToString)
                End If
                ' Cost, profit and federal figures are per unit, so each is multiplied by the row
                ' quantity before accumulating.
                sLblCustoTT += (CDbl(dgvProdutos.Rows(t).Cells("CUSTO").Value.ToString) * CDbl(dgvProdutos.Rows(t).Cells("qCOM").Value.ToString))
                sLucroLiq += (CDbl(dgvProdutos.Rows(t).Cells("LUCRO").Value.ToString) * CDbl(dgvProdutos.Rows(t).Cells("qCOM").Value.ToString))
                sValorTT += (CDbl(dgvProdutos.Rows(t).Cells("FEDERAIS").Value.ToString) * CDbl(dgvProdutos.Rows(t).Cells("qCOM").Value.ToString))

                ' Wraps the progress bar back to zero when it is already full, so stepping never
                ' runs past Maximum.
                If Me.Pb.Value = Me.Pb.Maximum Then
                    Me.Pb.Value = 0
                End If
                Me.Pb.PerformStep()

            Next
        Catch ex As Exception

            Me.Pb.Value = 0
            Me.Pb.Visible = False
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado !!!.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Me.Pb.Value = 0
            Me.Pb.Visible = False

            txtSubTotal.Text = FormatNumber(prasubtotal, 2)
            txtVTotal.Text = FormatNumber(prasubtotal2, 2)
            txtvDescT.Text = FormatNumber(praDesc, 2)
            txtvOutroT.Text = FormatNumber(praOutr, 2)

            txtVTotP.Text = FormatNumber(prapesototalProdutos, 2)
            txtVTotS.Text = FormatNumber(prapesototalServico, 2)

            ' Margin formula by formuladePreco: 2 is profit over the net total, 1 is (profit −
            ' federal) over cost, 3 is profit over cost. For example, profit 5 and cost 10 give
            ' 50,00 under formula 3.
            Select Case formuladePreco


                Case 2
                    'MARGEM SOBRE O CUSTO 
                    sSngLucro = (sLucroLiq / prasubtotal2) * 100

                    Me.txtHG.Text = FormatNumber(sSngLucro, 2)


                Case 1
                    'MARGEM LIQIDA
                    sSngLucro = ((sLucroLiq) - sValorTT)

                    sSngLucro = (sSngLucro / sLblCustoTT) * 100
                    Me.txtHG.Text = FormatNumber(sSngLucro, 2)


                Case 3
                    'MARGEM BRUTA
                    sSngLucro = sLucroLiq

                    sSngLucro = (sSngLucro / sLblCustoTT) * 100
                    Me.txtHG.Text = FormatNumber(sSngLucro, 2)

            End Select


            ' With empty or zero totals the Double divisions above yield NaN or infinity instead
            ' of throwing; if that text is not numeric, the box falls back to "0,00".
            If Not IsNumeric(txtHG.Text) Then Me.txtHG.Text = "0,00"

        End Try

    End Sub

    ''' <param name="apenasaddLinhavazia">Se True sera adicionado apenas uma linha nova no grid vazio,
    ''' Se False determinada linha sera preenchida a partir de um Produto.</param>
    ''' <summary>
    ''' Add uma nova Linha no grid.
    ''' </summary>
    Public Sub AdicionarProdutoNoGrid2(Optional apenasaddLinhavazia As Boolean = True)


        Try

            ' Empty-row mode: appends a blank row to the bound table and keeps it in rowNew. The
            ' False mode later fills that same row object.
            If apenasaddLinhavazia = True Then

                rowNew = dtProdutosDGV.NewRow
                dtProdutosDGV.Rows.Add(rowNew)
                ' AcceptChanges marks the appended row as unchanged, so it is not reported as a
                ' pending addition of the table.
                dtProdutosDGV.AcceptChanges()

                Me.dgvProdutos.DataSource = dtProdutosDGV
                dgvProdutos.Focus()
                ' Places the caret on column `coluna` of the last grid row and opens the editor,
                ' so typing goes straight into the new line.
                dgvProdutos.CurrentCell = dgvProdutos.Item(coluna, dgvProdutos.Rows.Count - 1)
                dgvProdutos.BeginEdit(False)

                VerificaDadosDataGridProdutosVenda() 'por motivos logicos é iniciado no dados Cliente.

                If adicioneiNovaLinha Then
                    TotalizaItem()
                End If
                Exit Sub

            ElseIf dtProduto.Rows.Count = 0 Then
                Exit Sub
            Else

                ' If the current grid row already has a positive code and a reference, its cells
                ' are not overwritten; only the margin, doc-number and wait-window steps below
                ' run.
                If Val(dgvProdutos.Rows(dgvProdutos.CurrentCell.RowIndex).Cells("Cprod").Value.ToString) > 0 AndAlso dgvProdutos.Rows(dgvProdutos.CurrentCell.RowIndex).Cells("Ref").Value.ToString() <> "" Then

                Else
                    ' Fills the blank row from the first dtProduto row only; any extra lookup rows
                    ' are ignored. The code is padded through ZeroFill(5).
                    rowNew("CProd") = dtProduto.Rows(0).Item("CProd").ToString.Trim.ZeroFill(5)
                    rowNew("ID") = 0
                    rowNew("Ref") = dtProduto.Rows(0).Item("Ref").ToString.Trim
                    rowNew("NCM") = dtProduto.Rows(0).Item("NCM").ToString.Trim


                    rowNew("NProd") = dtProduto.Rows(0).Item("NProd").ToString
                    rowNew("UN") = dtProduto.Rows(0).Item("UN").ToString
                    rowNew("qCOM") = FormatNumber(txtQuant, 2)


                    ' A non-numeric sale price becomes 0 instead of failing the conversion.
                    rowNew("vUnCom") = FormatNumber(If(IsNumeric(dtProduto.Rows(0).Item("Venda").ToString), CDbl(dtProduto.Rows(0).Item("Venda").ToString), 0), 10)
                    rowNew("tipo") = dtProduto.Rows(0).Item("tipo").ToString

                    Dim xpercent As Double = 0.0
                    Try
                        ' Row value is quantity × unit price, e.g. 3 × 4,50 = 13,50. It also goes
                        ' to TProd or TServ by type; a conversion error is swallowed and leaves
                        ' those cells unset.
                        xpercent = isNumero(rowNew("qCOM").ToString) * isNumero(rowNew("vUnCom").ToString)
                        rowNew("vProd") = FormatNumber(xpercent, 2)

                        If dtProduto.Rows(0).Item("Tipo").ToString.Trim = "M" Then
                            rowNew("TProd") = FormatNumber(xpercent, 2)
                        Else
                            rowNew("TServ") = FormatNumber(xpercent, 2)
                        End If

                    Catch ex As Exception
                    End Try

                    ' Cost, profit, federal, discount and other amounts start at zero;
                    ' Margem_Lucro_Unitaria then works on the current row.
                    rowNew("CUSTO") = 0
                    rowNew("LUCRO") = 0
                    rowNew("FEDERAIS") = 0
                    rowNew("vDesc") = 0
                    rowNew("vOutro") = 0
                    rowNew("MI") = 0
                    rowNew("CMC") = 0
                End If

                Margem_Lucro_Unitaria(Me.dgvProdutos, Me.dgvProdutos.CurrentRow.Index)


                Wait.BLL.Wait.Close()

                ' Only the first product added to a document without a number generates one.
                ' jaExecuteiele keeps NovoCodigoDoc from running again, and dtCOI must have rows
                ' for it to run.
                If txtDoc.Text.Trim = "" Then
                    If dtCOI.Rows.Count > 0 Then
                        If jaExecuteiele = False Then
                            NovoCodigoDoc(False)
                            jaExecuteiele = True
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Resets row qLinha to an empty product line, with quantity 1 and all money cells at 0,00. Any
    ''' exception is swallowed, so a bad row index or missing column leaves the row partly cleared
    ''' with no message.
    ''' </summary>
    Public Sub ApagarConteudoLinhaFDP(qLinha As Integer)

        Try

            Me.dgvProdutos.Rows(qLinha).Cells("NProd").Value = ""
            Me.dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = "0,00"
            Me.dgvProdutos.Rows(qLinha).Cells("NCM").Value = ""
            Me.dgvProdutos.Rows(qLinha).Cells("CMC").Value = "0,00"
            Me.dgvProdutos.Rows(qLinha).Cells("CProd").Value = ""
            Me.dgvProdutos.Rows(qLinha).Cells("CProdX").Value = ""
            Me.dgvProdutos.Rows(qLinha).Cells("Ref").Value = ""
            Me.dgvProdutos.Rows(qLinha).Cells("vUnCom").Value = "0,00"
            Me.dgvProdutos.Rows(qLinha).Cells("UN").Value = ""
            Me.dgvProdutos.Rows(qLinha).Cells("Tipo").Value = ""

            Try
                Me.dgvProdutos.Rows(qLinha).Cells("QCOM").Value = "1,00"
                Me.dgvProdutos.Rows(qLinha).Cells("vDesc").Value = "0,00"
                Me.dgvProdutos.Rows(qLinha).Cells("vOutro").Value = "0,00"
                Me.dgvProdutos.Rows(qLinha).Cells("MI").Value = "0,00"
            Catch ex As Exception
                ' On failure the same defaults are retried after making sure txtQuant is not zero.
                If txtQuant = 0 Then txtQuant = 1
                Me.dgvProdutos.Rows(qLinha).Cells("QCOM").Value = "1,00"
                Me.dgvProdutos.Rows(qLinha).Cells("vDesc").Value = "0,00"
                Me.dgvProdutos.Rows(qLinha).Cells("vOutro").Value = "0,00"
                Me.dgvProdutos.Rows(qLinha).Cells("MI").Value = "0,00"
            End Try

            ' Whether the unit price stays editable after clearing follows the user's Permis24
            ' permission from the first permission row.
            If permissaoUsuario.Rows(0)("Permis24") Then
                dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = False
            Else
                dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = True
            End If

            Dim xpercent As Double = 0.0
            Try
                xpercent = CDbl("0,00")
                ' Which subtotal cell is zeroed depends on the Tipo of dtProduto's first row, not
                ' of the grid row. With no dtProduto row the error is swallowed and neither TProd
                ' nor TServ is cleared.
                If dtProduto.Rows(0).Item("Tipo").ToString.Trim = "M" Then
                    Me.dgvProdutos.Rows(qLinha).Cells("TProd").Value = FormatNumber(xpercent, 2)
                Else
                    Me.dgvProdutos.Rows(qLinha).Cells("TServ").Value = FormatNumber(xpercent, 2)
                End If
            Catch ex As Exception
            End Try


            Me.dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = "0,00"
            Me.dgvProdutos.Rows(qLinha).Cells("LUCRO").Value = "0,00"
            Me.dgvProdutos.Rows(qLinha).Cells("FEDERAIS").Value = "0,00"


            Me.dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = "0,00"
            Me.dgvProdutos.Rows(qLinha).Cells("LUCRO").Value = "0,00"
            Me.dgvProdutos.Rows(qLinha).Cells("FEDERAIS").Value = "0,00"

            Me.dgvProdutos.Rows(qLinha).Cells("Tipo").Value = ""
            ' Clears the product-changed flag because the row no longer holds a product.
            troqueiProduto = False


        Catch ex As Exception

        End Try


    End Sub

End Class
