' Recalculates and clears the rows of the purchase order item grid, dgvProdutos, and keeps the
' document totals and margin boxes in step with it. TotalizaItem walks the grid, normalises each
' row's numeric cells and writes the net line values back before filling the subtotal, discount,
' other, product, service and margin fields. AdicionarProdutoNoGrid2 works in two calls that share
' the form field rowNew: a call with True appends and binds an empty row, and a later call with
' False fills that same row from the first row of dtProduto. ApagarConteudoLinhaFDP resets one row
' to blank or zero values.
Imports Vendas.BLL
Imports Solar.Core
Imports Key.BLL
Imports Key.LOG
Imports Loguin.Entidades
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro.BLL
Imports ChamaBoleto.BLL
Imports VIew.Cadastros
Imports RPT.Vendas.Generic
Imports View.Financeiro
Imports StringDeConecao
Imports Financeiro.BLL
Imports Loguin.BLL
Imports Solar.Form.Base
Imports View.Fiscal
Imports EmailUnidanfe.BLL
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports Wait.BLL
Imports GENERIC.BLL
Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows are totalled from the top down, and the loop stops at the first row whose vProd is
    ''' empty. Only rows above that row count towards the totals. The form fields sLblCustoTT,
    ''' sLucroLiq and sValorTT are rebuilt from zero on every call, so the margin always reflects
    ''' the current grid.
    ''' </summary>
    Public Sub TotalizaItem()

        btnNovo.Enabled = True
        btnEditar.Enabled = True

        txtHG.Text = FormatNumber(0, 2)

        Dim vpTotalizaItem As Double = 0
        Dim vTotalDescontoItem As Double = 0
        Dim vTotalOutrosItem As Double = 0
        Dim vTotalProd As Double = 0
        Dim vTotalTProduto As Double = 0
        Dim vTotalTServico As Double = 0
        sLblCustoTT = 0
        sLucroLiq = 0
        sValorTT = 0
        sSngLucro = 0
        Dim x As Integer = 0
        Pb.Maximum = dgvProdutos.Rows.Count
        Pb.Value = 0
        Pb.Minimum = 0
        ' The progress bar counts steps up to the grid row count, and DisplayFormat shows that
        ' count as a percentage.
        Pb.DisplayFormat = "{0}% Aguarde !!! Totalizando Documento."
        Pb.Visible = True
        Try
            For x = 0 To dgvProdutos.RowCount - 1
                If dgvProdutos.Rows(x).Cells("vProd").Value Is Nothing Then Exit For
                If dgvProdutos.Rows(x).Cells("vProd").Value.ToString.Trim = "" Then Exit For
                ' linhaTotalizada keeps the index of the last row reached, so after a failure it
                ' points at the row that raised the error.
                linhaTotalizada = x
                ' A discount typed with a trailing "%" is converted by Percent against the gross
                ' value qCOM times vUnCom. The cell is then overwritten with the resulting amount,
                ' and the typed rate is kept in percentualDescontoAplicar. Any other discount is
                ' treated as an amount.
                If ExtencaoSolar.Right(dgvProdutos.Rows(x).Cells("vDesc").Value.ToString.Trim, 1) = "%" Then
                    Dim percentual As Double = Percent(dgvProdutos.Rows(x).Cells("vDesc").Value.ToString, isNumero(dgvProdutos.Rows(x).Cells("qCOM").Value.ToString) * isNumero(dgvProdutos.Rows(x).Cells("vUnCom").Value.ToString))
                    percentualDescontoAplicar = isNumero(dgvProdutos.Rows(x).Cells("vDesc").Value.ToString.Replace("%", ""))
                    dgvProdutos.Rows(x).Cells("vDesc").Value = FormatNumber(percentual, 2)
                Else
                    dgvProdutos.Rows(x).Cells("vDesc").Value = FormatNumber(isNumero(dgvProdutos.Rows(x).Cells("vDesc").Value.ToString), 2)
                End If
                dgvProdutos.Rows(x).Cells("vOutro").Value = FormatNumber(isNumero(dgvProdutos.Rows(x).Cells("vOutro").Value.ToString), 2)
                dgvProdutos.Rows(x).Cells("vUnCom").Value = FormatNumber(isNumero(dgvProdutos.Rows(x).Cells("vUnCom").Value.ToString), 9)
                dgvProdutos.Rows(x).Cells("qCOM").Value = FormatNumber(isNumero(dgvProdutos.Rows(x).Cells("qCOM").Value.ToString), 6)
                ' vProd is always rebuilt from qCOM times vUnCom before the discount is
                ' subtracted. Running the method again therefore never subtracts a discount twice.
                ' For example, qCOM 2, vUnCom 10.5, vDesc 1 and vOutro 0.5 add 21 to the subtotal
                ' and 20.5 to the net total, and the cell ends as 20.50.
                vpTotalizaItem += CDbl(dgvProdutos.Rows(x).Cells("qCOM").Value.ToString) * CDbl(dgvProdutos.Rows(x).Cells("vUnCom").Value)
                dgvProdutos.Rows(x).Cells("vProd").Value = FormatNumber(CDbl(dgvProdutos.Rows(x).Cells("qCOM").Value.ToString) * CDbl(dgvProdutos.Rows(x).Cells("vUnCom").Value), 2)
                vTotalDescontoItem += CDbl(dgvProdutos.Rows(x).Cells("vDesc").Value.ToString)
                vTotalOutrosItem += CDbl(dgvProdutos.Rows(x).Cells("vOutro").Value.ToString)
                vTotalProd += (CDbl(dgvProdutos.Rows(x).Cells("vProd").Value.ToString) - CDbl(dgvProdutos.Rows(x).Cells("vDesc").Value.ToString)) + CDbl(dgvProdutos.Rows(x).Cells("vOutro").Value.ToString)
                dgvProdutos.Rows(x).Cells("vProd").Value = FormatNumber(CDbl(dgvProdutos.Rows(x).Cells("vProd").Value.ToString) - CDbl(dgvProdutos.Rows(x).Cells("vDesc").Value.ToString) + CDbl(dgvProdutos.Rows(x).Cells("vOutro").Value.ToString), 2)

                ' The net line value goes to the product total when Tipo is "M" and to the service
                ' total otherwise, including a blank Tipo.
                If dgvProdutos.Rows(x).Cells("Tipo").Value.ToString.Trim = "M" Then
                    vTotalTProduto += isNumero(dgvProdutos.Rows(x).Cells("vProd").Value.ToString)
                Else
                    vTotalTServico += isNumero(dgvProdutos.Rows(x).Cells("vProd").Value.ToString)
                End If

                ' Cost, profit and the FEDERAIS value are per-unit cells, so each is multiplied by
                ' the quantity before it is summed.
                sLblCustoTT += CDbl(dgvProdutos.Rows(x).Cells("CUSTO").Value.ToString) * CDbl(dgvProdutos.Rows(x).Cells("qCOM").Value.ToString)
                sLucroLiq += CDbl(dgvProdutos.Rows(x).Cells("LUCRO").Value.ToString) * CDbl(dgvProdutos.Rows(x).Cells("qCOM").Value.ToString)
                sValorTT += CDbl(dgvProdutos.Rows(x).Cells("FEDERAIS").Value.ToString) * CDbl(dgvProdutos.Rows(x).Cells("qCOM").Value.ToString)
                ' The bar is wrapped back to zero before stepping so that PerformStep never goes
                ' past Maximum.
                If Pb.Value = Pb.Maximum Then Pb.Value = 0
                Pb.PerformStep()

            Next
        Catch ex As Exception
            Pb.Value = 0
            Pb.Visible = False
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Finally runs after an error too, so the boxes receive the partial totals gathered up
            ' to the failing row.
            Pb.Value = 0
            Pb.Visible = False
            txtSubTotal.Text = FormatNumber(vpTotalizaItem, 2)
            txtVTotal.Text = FormatNumber(vTotalProd, 2)
            txtvDescT.Text = FormatNumber(vTotalDescontoItem, 2)
            txtvOutroT.Text = FormatNumber(vTotalOutrosItem, 2)
            txtVTotP.Text = FormatNumber(vTotalTProduto, 2)
            txtVTotS.Text = FormatNumber(vTotalTServico, 2)

            ' formuladePreco picks the margin formula. With 2 the margin is profit over net total,
            ' so profit 30 on 150 gives 20. With 1 it is profit minus FEDERAIS over cost, so (30 -
            ' 5) / 100 gives 25. With 3 it is profit over cost. With any other value txtHG stays
            ' at zero.
            Select Case formuladePreco

                Case 2
                    sSngLucro = (sLucroLiq / vTotalProd) * 100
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


            ' A division by a zero total can leave a non-numeric text, and this line replaces it
            ' with a zero.
            If Not IsNumeric(txtHG.Text) Then txtHG.Text = "0,00"

        End Try

    End Sub

    ''' <summary>
    ''' This must first be called with True so that rowNew exists. Only then can a call with False
    ''' fill rowNew with the product loaded into dtProduto.
    ''' </summary>
    Public Sub AdicionarProdutoNoGrid2(Optional apenasaddLinhavazia As Boolean = True)
        Try

            If apenasaddLinhavazia Then
                rowNew = dtProdutosDGV.NewRow
                dtProdutosDGV.Rows.Add(rowNew)
                dtProdutosDGV.AcceptChanges()
                dgvProdutos.DataSource = dtProdutosDGV
                dgvProdutos.Focus()
                ' Editing resumes at the column index held in coluna on the new last row.
                dgvProdutos.CurrentCell = dgvProdutos(coluna, dgvProdutos.Rows.Count() - 1)
                dgvProdutos.BeginEdit(False)
                VerificaDadosDataGridProdutosVenda()
                ' adicioneiNovaLinha is read after VerificaDadosDataGridProdutosVenda runs, and it
                ' decides whether the grid is totalled again.
                If adicioneiNovaLinha Then
                    TotalizaItem()
                End If

            Else

                ' When no product is loaded the pending row stays blank.
                If Me.dtProduto.Rows.Count = 0 Then Exit Sub
                rowNew("CProd") = ZeroFill(Me.dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                rowNew("ID") = 0
                rowNew("Ref") = Me.dtProduto.Rows(0)("Ref").ToString.Trim
                rowNew("NCM") = Me.dtProduto.Rows(0)("NCM").ToString.Trim
                rowNew("NProd") = Me.dtProduto.Rows(0)("NProd").ToString
                rowNew("UN") = Me.dtProduto.Rows(0)("UN").ToString
                rowNew("qCOM") = FormatNumber(txtQuant, 2)
                ' A non-numeric sale price becomes 0 and does not raise an error.
                rowNew("vUnCom") = FormatNumber(If(IsNumeric(Me.dtProduto.Rows(0)("Venda").ToString), CDbl(Me.dtProduto.Rows(0)("Venda").ToString), 0), 9)
                Dim total As Double = 0
                ' If this calculation fails, the error is ignored, and vProd, TProd and TServ stay
                ' unset while the rest of the row is still filled.
                Try
                    total = isNumero(rowNew("qCOM").ToString) * isNumero(rowNew("vUnCom").ToString)
                    rowNew("vProd") = FormatNumber(total, 2)
                    If Me.dtProduto.Rows(0)("Tipo").ToString.Trim = "M" Then
                        rowNew("TProd") = FormatNumber(total, 2)
                    Else
                        rowNew("TServ") = FormatNumber(total, 2)
                    End If
                Catch ex As Exception


                End Try

                rowNew("tipo") = Me.dtProduto.Rows(0)("tipo").ToString
                rowNew("CUSTO") = 0
                rowNew("LUCRO") = 0
                rowNew("FEDERAIS") = 0
                rowNew("vDesc") = 0
                rowNew("vOutro") = 0
                rowNew("MI") = 0
                rowNew("CMC") = 0
                ' The unit margin is computed for the grid's current row, which is the one focused
                ' by the earlier call with True.
                Margem_Lucro_Unitaria(dgvProdutos, dgvProdutos.CurrentRow.Index)
                Wait.BLL.Wait.Close()
                ' A new document code is generated only when txtDoc is empty and dtCOI has rows.
                ' jaExecuteiele limits this to once until the flag is reset elsewhere.
                If txtDoc.Text.Trim = "" Then
                    If dtCOI.Rows.Count > 0 Then
                        If Not jaExecuteiele Then
                            NovoCodigoDoc()
                            jaExecuteiele = True
                        End If
                    End If
                End If

            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' The row's cells are reset to blank text or zero amounts with a comma decimal separator, and
    ''' the quantity is set to 1. The outer Catch is empty, so an error such as an invalid qLinha
    ''' stops the remaining resets without any message.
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

            Try
                dgvProdutos.Rows(qLinha).Cells("QCOM").Value = "1,00"
                dgvProdutos.Rows(qLinha).Cells("vDesc").Value = "0,00"
                dgvProdutos.Rows(qLinha).Cells("vOutro").Value = "0,00"
                dgvProdutos.Rows(qLinha).Cells("MI").Value = "0,00"

            Catch ex As Exception
                ' When these cells cannot be set, txtQuant is first raised from 0 to 1, and then
                ' the same assignments are tried again.
                If txtQuant = 0 Then txtQuant = 1
                dgvProdutos.Rows(qLinha).Cells("QCOM").Value = "1,00"
                dgvProdutos.Rows(qLinha).Cells("vDesc").Value = "0,00"
                dgvProdutos.Rows(qLinha).Cells("vOutro").Value = "0,00"
                dgvProdutos.Rows(qLinha).Cells("MI").Value = "0,00"

            End Try

            ' Permis24 in the first row of permissaoUsuario decides whether the user may edit the
            ' unit price on this row.
            If permissaoUsuario.Rows(0)("Permis24") Then
                dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = False
            Else
                dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = True
            End If

            Dim total As Double = 0
            Try
                total = CDbl("0,00")
                ' The choice between TProd and TServ comes from the first row of dtProduto,
                ' because this row's Tipo has just been cleared. If dtProduto is empty, the error
                ' is ignored and neither cell is changed.
                If dtProduto.Rows(0)("Tipo").ToString.Trim = "M" Then
                    dgvProdutos.Rows(qLinha).Cells("TProd").Value = FormatNumber(total, 2)
                Else
                    dgvProdutos.Rows(qLinha).Cells("TServ").Value = FormatNumber(total, 2)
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
            ' The flag is cleared so that the emptied row is not handled as a product swap.
            troqueiProduto = False

        Catch ex As Exception

        End Try

    End Sub

End Class
