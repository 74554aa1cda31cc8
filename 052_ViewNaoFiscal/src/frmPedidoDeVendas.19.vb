' Code for a sales-order form that turns the product code typed in a grid row into a product
' lookup, builds grid rows from the result, recalculates line and document totals, and blanks a
' row. ItemLinha reads the code from the grid and uses dtProduto, which it checks after each
' lookup call, to decide whether to add the product. AdicionarProdutoNoGrid2 shares the form-level
' rowNew between its two modes, so a call with True, which creates and adds the row, has to come
' before a call with False, which fills it. TotalizaItem rebuilds every total from the grid cells
' on each call. ApagarConteudoLinhaFDP resets one row to empty text and comma-decimal zeros.
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the row ends up with a product or a typed code, and False when nothing
    ''' could be found. An empty code opens the lookup and search form, while a filled code is
    ''' looked up only from columns 0 and 1.
    ''' </summary>
    Public Function ItemLinha(ByVal iRow As Integer, ByVal acoluna As Integer) As Boolean
        Dim retornei As Boolean = False
        Try
            ' The code comes from CProd and falls back to Ref. If a cell holds Nothing, the
            ' ToString call throws, and the empty Catch leaves buscaProduto as "".
            Dim buscaProduto As String = ""
            Try
                buscaProduto = dgvProdutos.Rows(iRow).Cells("CProd").Value.ToString.Trim()
                If buscaProduto.Trim = "" Then
                    buscaProduto = dgvProdutos.Rows(iRow).Cells("Ref").Value.ToString.Trim()
                End If
            Catch ex As Exception
            End Try

            If buscaProduto = "" Then
                Try
                    If buscaProduto.Trim = "" Then
                        buscaProduto = dgvProdutos.Rows(iRow).Cells("Ref").Value.ToString.Trim()
                    End If
                    ' When a selection list is already waiting on the search form, the jump goes
                    ' straight to ChamaPesquisa2, which adds the product and returns True.
                    DadosDoProduto(0, True, buscaProduto)
                    If oFormProduto IsNot Nothing Then
                        If oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                            GoTo ChamaPesquisa2
                        End If
                    End If
                    If dtProduto.Rows.Count > 0 Then
                        AdicionarProdutoNoGrid(False)
                    Else
                        ' Opens the search form with no filter only when no Ref text was found
                        ' either.
                        If buscaProduto.Trim = "" Then
                            ChamaFormPesquisaProduto(True, True, "")
                            If oFormProduto IsNot Nothing Then
                                If oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                                    GoTo ChamaPesquisa2
                                End If
                            End If
                        End If
                        ' In this branch the result depends only on whether the lookup or search
                        ' filled dtProduto.
                        If dtProduto.Rows.Count > 0 Then
                            AdicionarProdutoNoGrid(False)
                            retornei = True
                        Else
                            retornei = False
                        End If
                        Return retornei
                    End If
                    If dtProduto.Rows.Count > 0 Then
                        retornei = True
                    End If
                    Return retornei
                Catch ex As Exception
                End Try
                ' Every path in the Try above returns or jumps, so this line runs only after an
                ' exception there. It falls back to the search form.
                ChamaFormPesquisaProduto(True, True, "")
                If oFormProduto IsNot Nothing AndAlso oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                Else
                    ' The user closed the search with no selection and no product is loaded, so
                    ' the row is refused with a message.
                    If dtProduto.Rows.Count = 0 Then
                        frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Para prosseguir você precisa OBRIGATÓRIAMENTE selecionar um produto.")
                        frmModalGlobal.ShowDialog()
                        retornei = False
                        Return retornei
                    End If
                End If
ChamaPesquisa2:
                AdicionarProdutoNoGrid(False)
                retornei = True
            Else
                ' Only edits in the first two columns trigger a lookup, and only when no product
                ' is loaded yet. For example, "00012" is looked up as code 12 and "ABC" as text. A
                ' numeric code too large for CInt throws OverflowException, which the outer Catch
                ' reports, and the function returns False.
                If (acoluna = 0 OrElse acoluna = 1) Then
                    If dtProduto.Rows.Count = 0 Then
                        If IsNumeric(buscaProduto) Then
                            DadosDoProduto(CInt(buscaProduto), True, "")
                        Else
                            DadosDoProduto(0, True, buscaProduto)
                        End If

                        If dtProduto IsNot Nothing Then
                            If dtProduto.Rows.Count > 0 Then
                                AdicionarProdutoNoGrid(False)
                            Else
                                retornei = False
                                Return retornei
                            End If
                        Else
                            ' A lookup that leaves dtProduto as Nothing skips to the end and
                            ' returns False.
                            GoTo ChamaPesquisa

                        End If
                    End If
                    If dtProduto.Rows.Count = 0 Then
                        retornei = False
                        Return retornei
                    End If
                End If

                ' This branch is entered only with a non-empty code, so every path reaching here
                ' returns True, even for other columns with nothing loaded.
                If dtProduto.Rows.Count > 0 Then
                    retornei = True
                End If
                If buscaProduto.Trim <> "" Then
                    retornei = True
                End If
ChamaPesquisa:

            End If
        Catch ex As Exception
            ' Unexpected errors are only shown to the user. The function then returns whatever
            ' retornei held at that moment.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", ex.Message)
            frmModalGlobal.ShowDialog()
        End Try
        Return retornei
    End Function
    ''' <summary>
    ''' Walks the grid from the top, normalises each row's cell text, turns vProd into the net line
    ''' value and writes the document totals and margin. Totals are always rebuilt from the cells,
    ''' never adjusted incrementally.
    ''' </summary>
    Public Sub TotalizaItem()

        btnNovo.Enabled = True
        btnEditar.Enabled = True
        btnParcelamento.Enabled = True
        txtHG.Text = FormatNumber(0, 2)
        Dim sComputarSubTotal As Double = 0.0
        Dim sComputarTotal As Double = 0.0
        Dim sComputarTotalDesconto As Double = 0.0
        Dim sComputarTotalOutro As Double = 0.0
        Dim sComputarTotalProduto As Double = 0.0
        Dim sComputarTotalServico As Double = 0.0

        ' These form-level accumulators are summed with +=, so they must be zeroed here or a
        ' second call would double them.
        sLblCustoTT = 0.0
        sLucroLiq = 0.0
        sValorTT = 0.0
        sSngLucro = 0.0

        Pb.Maximum = dgvProdutos.Rows.Count
        Pb.Value = 0 'Inicio = 0
        Pb.Minimum = 0
        Pb.DisplayFormat = "{0}% Aguarde !!! Totalizando Documento."
        Pb.Visible = True 'Ativa Pb
        Dim Rw As Integer = 0
        Try
            ' Stops at the first row whose vProd is Nothing or blank, so rows below a blank row
            ' are not totalled.
            For Rw = 0 To dgvProdutos.RowCount - 1 Step 1
                If Not dgvProdutos.Rows(Rw).Cells("vProd").Value Is Nothing Then
                    If dgvProdutos.Rows(Rw).Cells("vProd").Value.ToString.Trim = "" Then Exit For
                Else
                    Exit For
                End If
                linhaTotalizada = Rw
                ' A discount written with a trailing "%" is handed to ExtencaoSolar.Percent along
                ' with qCOM times vUnCom. The cell is replaced by the formatted result, so later
                ' passes no longer see the "%".
                If ExtencaoSolar.Right(dgvProdutos.Rows(Rw).Cells("vDesc").Value.ToString.Trim, 1) = "%" Then
                    Dim tempoTotalSemDesconto As Double = ExtencaoSolar.Percent(dgvProdutos.Rows(Rw).Cells("vDesc").Value.ToString, ExtencaoSolar.isNumero(dgvProdutos.Rows(Rw).Cells("qCOM").Value.ToString) * ExtencaoSolar.isNumero(dgvProdutos.Rows(Rw).Cells("vUnCom").Value.ToString))
                    percentualDescontoAplicar = ExtencaoSolar.isNumero(dgvProdutos.Rows(Rw).Cells("vDesc").Value.ToString.Replace("%", ""))
                    dgvProdutos.Rows(Rw).Cells("vDesc").Value = FormatNumber(tempoTotalSemDesconto, 2)
                Else
                    dgvProdutos.Rows(Rw).Cells("vDesc").Value = FormatNumber(ExtencaoSolar.isNumero(dgvProdutos.Rows(Rw).Cells("vDesc").Value.ToString), 2)

                End If
                ' The cells are rewritten as formatted text with fixed decimals (vUnCom 9, qCOM 6,
                ' the others 2). The CDbl reads below parse that text back.
                dgvProdutos.Rows(Rw).Cells("vOutro").Value = FormatNumber(ExtencaoSolar.isNumero(dgvProdutos.Rows(Rw).Cells("vOutro").Value.ToString), 2)
                dgvProdutos.Rows(Rw).Cells("vUnCom").Value = FormatNumber(ExtencaoSolar.isNumero(dgvProdutos.Rows(Rw).Cells("vUnCom").Value.ToString), 9)
                dgvProdutos.Rows(Rw).Cells("qCOM").Value = FormatNumber(ExtencaoSolar.isNumero(dgvProdutos.Rows(Rw).Cells("qCOM").Value.ToString), 6)
                sComputarSubTotal = sComputarSubTotal + (CDbl(dgvProdutos.Rows(Rw).Cells("qCOM").Value.ToString) * CDbl(dgvProdutos.Rows(Rw).Cells("vUnCom").Value))
                dgvProdutos.Rows(Rw).Cells("vProd").Value = FormatNumber(CDbl(dgvProdutos.Rows(Rw).Cells("qCOM").Value.ToString) * CDbl(dgvProdutos.Rows(Rw).Cells("vUnCom").Value), 2)

                sComputarTotalDesconto = sComputarTotalDesconto + CDbl(dgvProdutos.Rows(Rw).Cells("vDesc").Value.ToString)
                sComputarTotalOutro = sComputarTotalOutro + CDbl(dgvProdutos.Rows(Rw).Cells("vOutro").Value.ToString)
                sComputarTotal = sComputarTotal + CDbl(dgvProdutos.Rows(Rw).Cells("vProd").Value.ToString) - CDbl(dgvProdutos.Rows(Rw).Cells("vDesc").Value.ToString) + CDbl(dgvProdutos.Rows(Rw).Cells("vOutro").Value.ToString)
                dgvProdutos.Rows(Rw).Cells("vProd").Value = FormatNumber(CDbl(dgvProdutos.Rows(Rw).Cells("vProd").Value.ToString) - CDbl(dgvProdutos.Rows(Rw).Cells("vDesc").Value.ToString) + CDbl(dgvProdutos.Rows(Rw).Cells("vOutro").Value.ToString), 2)
                ' Tipo "M" counts toward the product total; every other value, blank included,
                ' counts as a service.
                If dgvProdutos.Rows(Rw).Cells("Tipo").Value.ToString.Trim = "M" Then
                    sComputarTotalProduto = sComputarTotalProduto + ExtencaoSolar.isNumero(dgvProdutos.Rows(Rw).Cells("vProd").Value.ToString)
                Else
                    sComputarTotalServico = sComputarTotalServico + ExtencaoSolar.isNumero(dgvProdutos.Rows(Rw).Cells("vProd").Value.ToString)
                End If
                ' Cost, profit and FEDERAIS are stored per unit in the grid, so each is multiplied
                ' by the quantity.
                sLblCustoTT += CDbl(dgvProdutos.Rows(Rw).Cells("CUSTO").Value.ToString) * CDbl(dgvProdutos.Rows(Rw).Cells("qCOM").Value.ToString)
                sLucroLiq += CDbl(dgvProdutos.Rows(Rw).Cells("LUCRO").Value.ToString) * CDbl(dgvProdutos.Rows(Rw).Cells("qCOM").Value.ToString)
                sValorTT += CDbl(dgvProdutos.Rows(Rw).Cells("FEDERAIS").Value.ToString) * CDbl(dgvProdutos.Rows(Rw).Cells("qCOM").Value.ToString)

                ' Wraps the bar back to 0 when it is full before stepping, so the step cannot push
                ' it past its maximum.
                If Pb.Value = Pb.Maximum Then
                    Pb.Value = 0 'reiniciou
                End If
                Pb.PerformStep()

            Next
        Catch ex As Exception
            Pb.Value = 0 'fim do incremento
            Pb.Visible = False 'Desativa Pb
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Pb.Value = 0 'fim do incremento
            Pb.Visible = False 'Desativa Pb
            ' Runs after an error too, so the text boxes then show the sums of the rows processed
            ' before the failure.
            txtSubTotal.Text = FormatNumber(sComputarSubTotal, 2)
            txtVTotal.Text = FormatNumber(sComputarTotal, 2)
            txtvDescT.Text = FormatNumber(sComputarTotalDesconto, 2)
            txtvOutroT.Text = FormatNumber(sComputarTotalOutro, 2)
            txtVTotP.Text = FormatNumber(sComputarTotalProduto, 2) 'Produto
            txtVTotS.Text = FormatNumber(sComputarTotalServico, 2) 'Serviço

            If tonoGrid Then
                If Not adicioneiNovaLinha Then
                End If
            End If

            Select Case formuladePreco
                Case 2
                    sSngLucro = (sLucroLiq / sComputarTotal * 100)
                    txtHG.Text = FormatNumber(sSngLucro, 2)
                Case 1
                    sSngLucro = sLucroLiq - sValorTT
                    sSngLucro = (sSngLucro / sLblCustoTT) * 100
                    txtHG.Text = FormatNumber(sSngLucro, 2)
                Case 3
                    sSngLucro = sLucroLiq
                    sSngLucro = (sSngLucro / sLblCustoTT) * 100
                    txtHG.Text = FormatNumber(sSngLucro, 2)
            End Select
            ' If the formatted margin is not numeric text, it is replaced with the comma-decimal
            ' zero the form uses elsewhere.
            If Not IsNumeric(txtHG.Text) Then
                txtHG.Text = "0,00"
            End If
        End Try
    End Sub
    ''' <summary>
    ''' With True, appends a blank row and starts editing it. With False, fills the rowNew created
    ''' by an earlier True call from the first row of dtProduto, then recalculates the unit margin
    ''' and may assign a document number.
    ''' </summary>
    Public Sub AdicionarProdutoNoGrid2(Optional ByVal apenasaddLinhavazia As Boolean = True)
        Try
            If apenasaddLinhavazia Then
                ' rowNew is kept at form level so that a later call in the False mode can fill
                ' this same row.
                rowNew = dtProdutosDGV.NewRow

                dtProdutosDGV.Rows.Add(rowNew)
                dtProdutosDGV.AcceptChanges()
                dgvProdutos.DataSource = dtProdutosDGV
                dgvProdutos.Focus()
                ' Puts the cursor in column coluna of the new last row and opens the editor, so
                ' typing goes straight into that row.
                Me.dgvProdutos.CurrentCell = dgvProdutos(coluna, dgvProdutos.Rows.Count() - 1)
                dgvProdutos.BeginEdit(False)
                VerificaDadosDataGridProdutosVenda()
                If adicioneiNovaLinha Then
                    TotalizaItem()
                End If
                ' The blank-row mode returns here, so the margin and document-number steps below
                ' run only when a product is filled.
                Exit Sub
            Else
                If dtProduto.Rows.Count = 0 Then
                    Exit Sub
                End If

                ' A row that already has a positive CProd and a non-empty Ref is left as it is.
                ' Val reads leading digits, so "00012" counts as 12.
                If CDbl(Val(dgvProdutos.Rows(dgvProdutos.CurrentCell.RowIndex).Cells("Cprod").Value.ToString)) > 0 AndAlso dgvProdutos.Rows(dgvProdutos.CurrentCell.RowIndex).Cells("Ref").Value.ToString <> "" Then
                Else
                    rowNew("CProd") = ExtencaoSolar.ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                    rowNew("ID") = 0
                    rowNew("Ref") = dtProduto.Rows(0)("Ref").ToString.Trim()
                    rowNew("NCM") = dtProduto.Rows(0)("NCM").ToString.Trim()
                    rowNew("NProd") = dtProduto.Rows(0)("NProd").ToString
                    rowNew("UN") = dtProduto.Rows(0)("UN").ToString
                    rowNew("qCOM") = FormatNumber(txtQuant, 2)
                    ' A non-numeric sale price becomes 0 rather than failing.
                    rowNew("vUnCom") = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("Venda").ToString), CDbl(dtProduto.Rows(0)("Venda").ToString), 0.0), 9)
                    Dim CalculaTotalxQuantidade As Double = 0.0
                    Try
                        ' The line value is quantity times price, for example 2 times 7,5 gives
                        ' 15,00, and it also goes to TProd for Tipo "M" or to TServ otherwise.
                        ' Errors here are swallowed and leave vProd unset.
                        CalculaTotalxQuantidade = ExtencaoSolar.isNumero(rowNew("qCOM").ToString) * ExtencaoSolar.isNumero(rowNew("vUnCom").ToString)
                        rowNew("vProd") = FormatNumber(CalculaTotalxQuantidade, 2)
                        If dtProduto.Rows(0)("Tipo").ToString.Trim = "M" Then
                            rowNew("TProd") = FormatNumber(CalculaTotalxQuantidade, 2)
                        Else
                            rowNew("TServ") = FormatNumber(CalculaTotalxQuantidade, 2)
                        End If
                    Catch ex As Exception
                    End Try
                    rowNew("tipo") = dtProduto.Rows(0)("tipo").ToString
                    rowNew("CUSTO") = 0
                    rowNew("LUCRO") = 0
                    rowNew("FEDERAIS") = 0
                    rowNew("vDesc") = 0
                    rowNew("vOutro") = 0
                    rowNew("MI") = 0
                    rowNew("CMC") = 0
                End If
            End If

            ' Uses the grid's current row, which may differ from the row in rowNew.
            Margem_Lucro_Unitaria(dgvProdutos, dgvProdutos.CurrentRow.Index)
            Wait.BLL.Wait.Close()
            ' A document number is generated once, only when txtDoc is blank and dtCOI has rows.
            ' jaExecuteiele then blocks repeats on later calls.
            If txtDoc.Text.Trim = "" Then
                If dtCOI.Rows.Count > 0 Then
                    If Not jaExecuteiele Then
                        NovoCodigoDoc()
                        jaExecuteiele = True
                    End If
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Resets one grid row to empty text and comma-decimal zeros so a different product can be
    ''' entered. Errors anywhere are swallowed, which can leave the row only partly reset.
    ''' </summary>
    Public Sub ApagarConteudoLinhaFDP(qLinha As Integer)
        Try
            dgvProdutos.Rows(qLinha).Cells("NProd").Value = ""
            dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = "0,00"
            dgvProdutos.Rows(qLinha).Cells("NCM").Value = ""
            dgvProdutos.Rows(qLinha).Cells("CMC").Value = "0,00"
            dgvProdutos.Rows(qLinha).Cells("CProd").Value = ""
            dgvProdutos.Rows(qLinha).Cells("CProdX").Value = ""
            dgvProdutos.Rows(qLinha).Cells("Ref").Value = ""
            dgvProdutos.Rows(qLinha).Cells("vUnCom").Value = "0,00"
            dgvProdutos.Rows(qLinha).Cells("UN").Value = ""
            dgvProdutos.Rows(qLinha).Cells("Tipo").Value = ""
            ' If any of these writes throws, the Catch retries the same four writes after making
            ' sure txtQuant is at least 1. A second failure falls to the outer Catch and the rest
            ' of the row is not reset.
            Try
                dgvProdutos.Rows(qLinha).Cells("QCOM").Value = "1,00"
                dgvProdutos.Rows(qLinha).Cells("vDesc").Value = "0,00"
                dgvProdutos.Rows(qLinha).Cells("vOutro").Value = "0,00"
                dgvProdutos.Rows(qLinha).Cells("MI").Value = "0,00"
            Catch ex As Exception
                If txtQuant = 0 Then
                    txtQuant = 1
                End If
                dgvProdutos.Rows(qLinha).Cells("QCOM").Value = "1,00"
                dgvProdutos.Rows(qLinha).Cells("vDesc").Value = "0,00"
                dgvProdutos.Rows(qLinha).Cells("vOutro").Value = "0,00"
                dgvProdutos.Rows(qLinha).Cells("MI").Value = "0,00"
            End Try
            ' Whether the unit price stays editable depends on the user's Permis24 flag in the
            ' first permission row.
            If CBool(permissaoUsuario.Rows(0)("Permis24")) Then
                dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = False
            Else
                dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = True
            End If
            Dim Preco As Double = 0.0
            Try
                Preco = CDbl("0,00")

                ' The column cleared is chosen by the Tipo of the first row of dtProduto, not by
                ' this grid row. If dtProduto has no rows, neither column is cleared.
                If dtProduto.Rows(0)("Tipo").ToString.Trim = "M" Then
                    dgvProdutos.Rows(qLinha).Cells("TProd").Value = FormatNumber(Preco, 2)
                Else
                    dgvProdutos.Rows(qLinha).Cells("TServ").Value = FormatNumber(Preco, 2)
                End If
            Catch ex As Exception
            End Try
            dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = "0,00"
            dgvProdutos.Rows(qLinha).Cells("LUCRO").Value = "0,00"
            dgvProdutos.Rows(qLinha).Cells("FEDERAIS").Value = "0,00"
            dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = "0,00"
            dgvProdutos.Rows(qLinha).Cells("LUCRO").Value = "0,00"
            dgvProdutos.Rows(qLinha).Cells("FEDERAIS").Value = "0,00"
            dgvProdutos.Rows(qLinha).Cells("Tipo").Value = ""
            ' Clears the form-level troqueiProduto flag once the row has been reset.
            troqueiProduto = False

        Catch ex As Exception
        End Try
    End Sub
End Class
