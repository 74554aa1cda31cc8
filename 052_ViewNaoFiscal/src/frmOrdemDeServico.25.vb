' Keeps the service-order item grid and its totals in step. Rows are added empty, filled from the
' first row of dtProduto, copied in bulk from another table into dtProdutosDGVOSa, or reset to
' defaults. TotalizaItem recomputes every line and the document totals. State passes through form
' fields rather than parameters: rowNew holds the row being filled, dtProduto the looked-up
' product, and sLblCustoTT, sLucroLiq and sValorTT collect cost, profit and federal values that
' TotalizaItem reads back after calling Margem_Lucro_Unitaria. Grid numbers are kept as formatted
' text with comma decimals and parsed again with isNumero or CDbl on each pass.
Imports Solar.Core
Imports Solar.Core.Solar.Extencao
Imports System.ComponentModel
Imports Key.Entidades
Imports Key.EmpresaBLL
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL.Key.View
Imports Wait.BLL.Wait
Imports ChamaBoleto.BLL
Imports RPT.Vendas.View
Imports Key.Entidades.Key

Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

#Region "Totaliza Item"
    ''' <summary>
    ''' Walks the grid from the top and stops at the first row whose vProd is empty, so rows below a
    ''' blank line are not counted. With forcarMargem, each row's CUSTO, LUCRO and FEDERAIS are
    ''' refreshed through Margem_Lucro_Unitaria before they are summed.
    ''' </summary>
    Public Sub TotalizaItem(Optional forcarMargem As Boolean = False)
        btnParcelamento.Enabled = True
        txtHG.Text = FormatNumber(0, 2)
        Dim QTOTAL As Double = 0.0R
        Dim VTOTAL As Double = 0.0R
        Dim VDESCT As Double = 0.0R
        Dim VOUTROT As Double = 0.0R
        ' Reset so the cost, profit and federal sums start from nothing, because the Finally block
        ' divides by them to get the margin.
        sLblCustoTT = Nothing
        sLucroLiq = Nothing
        sValorTT = Nothing
        sSngLucro = Nothing
        Dim VPRODT As Double = 0.0R
        Dim VSERVT As Double = 0.0R
        Dim I As Integer = 0
        Pb.Maximum = dgvProdutos.Rows.Count
        Pb.Value = 0
        Pb.Minimum = 0
        Pb.DisplayFormat = "{0}% Aguarde !!! Totalizando Documento."
        Pb.Visible = True
        Try
            For I = 0 To dgvProdutos.RowCount - 1
                If (dgvProdutos.Rows(I).Cells("vProd").Value Is Nothing) Then Exit For
                If dgvProdutos.Rows(I).Cells("vProd").Value.ToString().Trim = "" Then Exit For
                ' Records the last row reached, including a row that fails part way through.
                linhaTotalizada = I
                ' A discount typed with a trailing % becomes a money value. Percent receives the
                ' typed text and the gross amount qCOM × vUnCom, and its result replaces the cell.
                ' The text without the % sign, read through isNumero, is kept in
                ' percentualDescontoAplicar.
                If (ExtencaoSolar.Right(dgvProdutos.Rows(I).Cells("vDesc").Value.ToString.Trim, 1) = "%") Then
                    Dim valordescontoPercent As Double = Percent(dgvProdutos.Rows(I).Cells("vDesc").Value.ToString, (isNumero(dgvProdutos.Rows(I).Cells("qCOM").Value.ToString) * isNumero(dgvProdutos.Rows(I).Cells("vUnCom").Value.ToString)))
                    percentualDescontoAplicar = isNumero(dgvProdutos.Rows(I).Cells("vDesc").Value.ToString.Replace("%", ""))
                    dgvProdutos.Rows(I).Cells("vDesc").Value = FormatNumber(valordescontoPercent, 2)
                Else
                    dgvProdutos.Rows(I).Cells("vDesc").Value = FormatNumber(isNumero(dgvProdutos.Rows(I).Cells("vDesc").Value.ToString), 2)
                End If
                dgvProdutos.Rows(I).Cells("vOutro").Value = FormatNumber(isNumero(dgvProdutos.Rows(I).Cells("vOutro").Value.ToString), 2)
                dgvProdutos.Rows(I).Cells("vUnCom").Value = FormatNumber(isNumero(dgvProdutos.Rows(I).Cells("vUnCom").Value.ToString), 4)
                dgvProdutos.Rows(I).Cells("qCOM").Value = FormatNumber(isNumero(dgvProdutos.Rows(I).Cells("qCOM").Value.ToString), 6)
                ' The subtotal uses the gross amount before discount and extras. For example, qCOM
                ' 2 and vUnCom 50 add 100 here.
                QTOTAL += CDbl(dgvProdutos.Rows(I).Cells("qCOM").Value.ToString) * CDbl(dgvProdutos.Rows(I).Cells("vUnCom").Value)
                ' vProd holds the gross amount first so the following lines can read it. It is
                ' overwritten with the net value once VTOTAL has taken it.
                dgvProdutos.Rows(I).Cells("vProd").Value = FormatNumber(CDbl(dgvProdutos.Rows(I).Cells("qCOM").Value.ToString) * CDbl(dgvProdutos.Rows(I).Cells("vUnCom").Value), 2)
                VDESCT += CDbl(dgvProdutos.Rows(I).Cells("vDesc").Value.ToString)
                VOUTROT += CDbl(dgvProdutos.Rows(I).Cells("vOutro").Value.ToString)
                ' Net line value: with a gross of 100, vDesc 10 and vOutro 5, VTOTAL grows by 95
                ' and vProd below becomes 95,00.
                VTOTAL += CDbl(dgvProdutos.Rows(I).Cells("vProd").Value.ToString) - CDbl(dgvProdutos.Rows(I).Cells("vDesc").Value.ToString) + CDbl(dgvProdutos.Rows(I).Cells("vOutro").Value.ToString)
                dgvProdutos.Rows(I).Cells("vProd").Value = FormatNumber(CDbl(dgvProdutos.Rows(I).Cells("vProd").Value.ToString) - CDbl(dgvProdutos.Rows(I).Cells("vDesc").Value.ToString) + CDbl(dgvProdutos.Rows(I).Cells("vOutro").Value.ToString), 2)
                ' Type M rows count toward the products total and every other type toward
                ' services. The split uses the net value written just above.
                If dgvProdutos.Rows(I).Cells("Tipo").Value.ToString.Trim() = "M" Then
                    VPRODT = VPRODT + isNumero(dgvProdutos.Rows(I).Cells("vProd").Value.ToString)
                Else
                    VSERVT = VSERVT + isNumero(dgvProdutos.Rows(I).Cells("vProd").Value.ToString)
                End If
                If forcarMargem Then
                    ' Called with the row index in qLinhaestou. The values it leaves in
                    ' sLblCustoTT, sLucroLiq and sValorTT are written to this row, or 0 when they
                    ' are not numeric.
                    Margem_Lucro_Unitaria(dgvProdutos, qLinhaestou)
                    dgvProdutos.Rows(I).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), sLblCustoTT, 0), 2)
                    dgvProdutos.Rows(I).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), sLucroLiq, 0), 2)
                    dgvProdutos.Rows(I).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), sValorTT, 0), 2)
                End If
                ' Per-unit cost, profit and federal values are multiplied by the quantity before
                ' being added to the document sums.
                sLblCustoTT += CDbl(dgvProdutos.Rows(I).Cells("CUSTO").Value.ToString) * CDbl(dgvProdutos.Rows(I).Cells("qCOM").Value.ToString)
                sLucroLiq += (CDbl(dgvProdutos.Rows(I).Cells("LUCRO").Value.ToString) * CDbl(dgvProdutos.Rows(I).Cells("qCOM").Value.ToString))
                sValorTT += (CDbl(dgvProdutos.Rows(I).Cells("FEDERAIS").Value.ToString) * CDbl(dgvProdutos.Rows(I).Cells("qCOM").Value.ToString))
                ' Wraps the bar back to zero when it is already full, so stepping restarts from
                ' the beginning.
                If Pb.Value = Pb.Maximum Then Pb.Value = 0
                Pb.PerformStep()
                dgvProdutos.Rows(I).Cells("NProd").Value = dgvProdutos.Rows(I).Cells("NProd").Value.ToString.ToUpper
            Next
        Catch ex As Exception
            ' On error the loop stops, but Finally still writes the totals gathered before the
            ' failing row.
            Pb.Value = 0
            Pb.Visible = False
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Pb.Value = 0
            Pb.Visible = False
            txtSubTotal.Text = FormatNumber(QTOTAL, 2)
            txtVTotal.Text = FormatNumber(VTOTAL, 2)
            txtvDescT.Text = FormatNumber(VDESCT, 2)
            txtvOutroT.Text = FormatNumber(VOUTROT, 2)
            txtVTotP.Text = FormatNumber(VPRODT, 2)
            txtVTotS.Text = FormatNumber(VSERVT, 2)
            ' formuladePreco chooses the margin formula, always as a percentage. Formula 2 is
            ' profit over the net total, 1 is profit minus federal values over cost, and 3 is
            ' profit over cost. For example, profit 30, federal 5 and cost 100 give 25,00 under
            ' formula 1. Any other value leaves txtHG at the 0,00 set at the start.
            Select Case formuladePreco
                Case 2
                    sSngLucro = sLucroLiq / VTOTAL * 100
                    txtHG.Text = FormatNumber(sSngLucro, 2)
                Case 1
                    sSngLucro = (sLucroLiq - sValorTT)
                    sSngLucro = (sSngLucro / sLblCustoTT) * 100
                    txtHG.Text = FormatNumber(sSngLucro, 2)
                Case 3
                    sSngLucro = sLucroLiq
                    sSngLucro = (sSngLucro / sLblCustoTT) * 100
                    txtHG.Text = FormatNumber(sSngLucro, 2)
            End Select
            ' A zero divisor can produce a non-numeric result, which is shown as 0,00 instead.
            If IsNumeric(txtHG.Text) = False Then txtHG.Text = "0,00"
        End Try
    End Sub
#End Region

#Region "Adicionar Produto No Grid"
    'DataTable dos ProdutosTemp
    ''' <summary>
    ''' Percore todos os produtos da OSa e passa de um datatable para outro datatable
    ''' que será repassado para o gridview da OS com todos os itens
    ''' </summary>
    ''' <param name="dtTMP">DataTable com os produtos que será adicionado no GridView de Pedidos de Vendas</param>
    ''' <remarks></remarks>
    Public Sub AdicionarProdutoNoGridOSA(ByVal dtTMP As DataTable)
        ' Each source row becomes a new row of dtProdutosDGVOSa. An error stops the copy but keeps
        ' the rows already added.
        Try
            'Loop no DtTMP
            For Each _Row As DataRow In dtTMP.Rows

                'Cria uma nova linha no dtProdutosDGVOSa
                rowNew = dtProdutosDGVOSa.NewRow()

                'Adiciona as informações da row do DtTMP para o dtProdutosDGVOSa
                rowNew("CProd") = _Row("CProd").ToString
                rowNew("Ref") = _Row("Ref").ToString
                rowNew("NProd") = _Row("NProd").ToString

                rowNew("vUn1") = FormatNumber(_Row("vUn1").ToString, 2)
                rowNew("UN") = _Row("UN").ToString
                rowNew("ctec") = _Row("ctec").ToString
                ' New rows start with both flags cleared.
                rowNew("FecharPOSa") = False
                rowNew("desab") = False

                rowNew("Doc") = _Row("Doc").ToString
                rowNew("Quant") = FormatNumber(_Row("Quant").ToString, 2)
                ' quantOSA starts equal to Quant, keeping a second copy of the source quantity.
                rowNew("quantOSA") = FormatNumber(_Row("Quant").ToString, 2)
                rowNew("vTot") = FormatNumber(_Row("vTot").ToString, 2)
                rowNew("atend") = FormatNumber(_Row("atend").ToString, 2)
                rowNew("aDesc") = FormatNumber(_Row("aDesc").ToString, 2)

                rowNew("Tipo") = _Row("Tipo").ToString.Trim
                rowNew("ID") = _Row("ID").ToString.Trim

                'Adiciona row no dtProdutosDGVOSa
                dtProdutosDGVOSa.Rows.Add(rowNew)
                ' Accepting after each add leaves every copied row in the Unchanged state.
                dtProdutosDGVOSa.AcceptChanges()
            Next
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
#End Region

#Region "AdicionarProdutoNoGrid"
    ''' <summary>
    ''' Adiciona uma nova linha vazia ou com o item selecionado 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AdicionarProdutoNoGrid2(Optional ByVal apenasaddLinhavazia As Boolean = True)
        ' With the default True, a blank row is appended and editing starts on it. With False, the
        ' row held in rowNew is filled from the first row of dtProduto, so rowNew must already
        ' refer to the target row.
        Try
            'Pego o próximo indice
            If apenasaddLinhavazia = True Then
                rowNew = dtProdutosDGV.NewRow
                dtProdutosDGV.Rows.Add(rowNew)
                dtProdutosDGV.AcceptChanges()
                dgvProdutos.DataSource = dtProdutosDGV
                dgvProdutos.Focus()
                ' Puts the cursor on column index coluna of the new last row so typing goes
                ' straight into it.
                dgvProdutos.CurrentCell = dgvProdutos(coluna, dgvProdutos.Rows.Count - 1)
                dgvProdutos.BeginEdit(False)
                VerificaDadosDataGridProdutosVenda()
                ' Totals are recomputed only when the adicioneiNovaLinha flag is set.
                If adicioneiNovaLinha Then
                    TotalizaItem()
                End If
                ' Leaving here means blank rows skip the margin calculation and the
                ' document-number step below.
                Exit Sub
            Else
                'Se o DT não possui itens sai
                If dtProduto.Rows.Count = 0 Then
                    ' There is nothing to copy when the product lookup returned no rows.
                    Exit Sub
                End If
                'Achei o produto
                'Preencho com as informações do DT 
                'Ajustes
                If (Val(dgvProdutos.Rows(dgvProdutos.CurrentCell.RowIndex).Cells("Cprod").Value.ToString) > 0) AndAlso (dgvProdutos.Rows(dgvProdutos.CurrentCell.RowIndex).Cells("Ref").Value.ToString <> "") Then
                    'A linha já constava com valor: mantém o conteúdo
                Else
                    ' Reached when the current grid row lacks a CProd above zero or a Ref. Every
                    ' column is then taken from dtProduto, and the numeric extras are zeroed.
                    rowNew("CProd") = ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                    rowNew("ID") = 0
                    rowNew("Ref") = dtProduto.Rows(0)("Ref").ToString.Trim
                    rowNew("NCM") = dtProduto.Rows(0)("NCM").ToString.Trim
                    rowNew("NProd") = dtProduto.Rows(0)("NProd").ToString
                    rowNew("UN") = dtProduto.Rows(0)("UN").ToString

                    ' Quantity comes from txtQuant and the unit price from the Venda column, or 0
                    ' when Venda is not numeric.
                    rowNew("qCOM") = FormatNumber(txtQuant, 2)
                    rowNew("vUnCom") = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("Venda").ToString), CDbl(dtProduto.Rows(0)("Venda").ToString), 0), 4)


                    Dim vprodtotal As Double
                    vprodtotal = 0.0

                    ' vProd = qCOM × vUnCom, so 3 × 12,5000 gives 37,50. The value is copied to
                    ' TProd for type M or to TServ otherwise. A failure here is ignored and leaves
                    ' those cells unset.
                    Try
                        vprodtotal = isNumero(rowNew("qCOM").ToString) * isNumero(rowNew("vUnCom").ToString)

                        rowNew("vProd") = FormatNumber(vprodtotal, 2)

                        If dtProduto.Rows(0)("Tipo").ToString.Trim() = "M" Then
                            rowNew("TProd") = FormatNumber(vprodtotal, 2)
                        Else
                            rowNew("TServ") = FormatNumber(vprodtotal, 2)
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

                    rowNew("ctec") = 0
                End If
            End If
            ' Recalculates the unit margin of the current row for the filled case.
            Margem_Lucro_Unitaria(Me.dgvProdutos, dgvProdutos.CurrentRow.Index)
            Wait.BLL.Wait.Close()
            ' On an order with no document number, NovoCodigoDoc runs once, guarded by
            ' jaExecuteiele, and only if dtCOI has rows.
            If txtDoc.Text.Trim = "" Then
                'Verifica documento----------------------------------------------------------------------
                If dtCOI.Rows.Count > 0 Then
                    If jaExecuteiele = False Then
                        NovoCodigoDoc()
                        jaExecuteiele = True
                    End If
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
#End Region

#Region "Apagar conteudo da linha"
    ''' <summary>
    ''' Restores row qLinha to an empty item: text cells blank, money cells 0,00 and quantity 1,00,
    ''' then clears troqueiProduto. Any error ends the reset silently, leaving the cells already
    ''' set.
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

            Dim vprodtotal As Double

            ' The catch writes the same defaults again, after first setting txtQuant to 1 if it is
            ' Nothing.
            Try
                dgvProdutos.Rows(qLinha).Cells("QCOM").Value = "1,00"
                dgvProdutos.Rows(qLinha).Cells("vDesc").Value = "0,00"
                dgvProdutos.Rows(qLinha).Cells("vOutro").Value = "0,00"
                dgvProdutos.Rows(qLinha).Cells("MI").Value = "0,00"
            Catch ex As Exception
                If txtQuant = Nothing Then txtQuant = 1
                dgvProdutos.Rows(qLinha).Cells("QCOM").Value = "1,00"
                dgvProdutos.Rows(qLinha).Cells("vDesc").Value = "0,00"
                dgvProdutos.Rows(qLinha).Cells("vOutro").Value = "0,00"
                dgvProdutos.Rows(qLinha).Cells("MI").Value = "0,00"
            End Try

            'TRATAR PERMISSÂO CELULA VALOR UNITÁRIO
            If CBool(permissaoUsuario.Rows(0)("Permis24")) Then
                ' Permis24 in the first row of permissaoUsuario decides whether the unit price
                ' cell stays editable.
                dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = False
            Else
                dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = True
            End If

            'TRATAR BUGS
            vprodtotal = 0.0
            ' Zeroes TProd or TServ according to the Tipo of the first row of dtProduto, not of
            ' the grid row. When dtProduto has no rows, the error is swallowed.
            Try
                vprodtotal = "0,00"
                If dtProduto.Rows(0)("Tipo").ToString.Trim() = "M" Then
                    dgvProdutos.Rows(qLinha).Cells("TProd").Value = FormatNumber(vprodtotal, 2)
                Else
                    dgvProdutos.Rows(qLinha).Cells("TServ").Value = FormatNumber(vprodtotal, 2)
                End If
            Catch ex As Exception
            End Try

            dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = "0,00"
            dgvProdutos.Rows(qLinha).Cells("LUCRO").Value = "0,00"
            dgvProdutos.Rows(qLinha).Cells("FEDERAIS").Value = "0,00"
            dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = "0,00"
            dgvProdutos.Rows(qLinha).Cells("LUCRO").Value = "0,00"
            dgvProdutos.Rows(qLinha).Cells("FEDERAIS").Value = "0,00"
            ' Tipo is blanked again after the totals cells are reset.
            dgvProdutos.Rows(qLinha).Cells("Tipo").Value = ""
            troqueiProduto = False
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
