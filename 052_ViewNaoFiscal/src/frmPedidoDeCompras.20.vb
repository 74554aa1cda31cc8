' Fills one row of the product grid from the first row of dtProduto, but only while troqueiProduto
' is set, then clears that flag. It copies the product's fields into the row and normalizes
' quantity, discount, other and MI to fixed decimals. It then computes the row total from quantity
' and unit price, runs Margem_Lucro_Unitaria on the row, and copies sLblCustoTT, sLucroLiq and
' sValorTT into the cost, profit and federal columns.
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Vendas.BLL
Imports View.Fiscal
Imports Loguin.Entidades

Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form

    Public Sub AlteraProdutoLinha(qLinha As Int32)
        Try
            ' Any exception reaches the empty outer Catch, so the row stays partly updated and
            ' troqueiProduto stays True.
            If troqueiProduto Then
                dgvProdutos.Rows(qLinha).Cells("NProd").Value = dtProduto.Rows(0)("NProd").ToString
                dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(qLinha).Cells("NCM").Value = dtProduto.Rows(0)("NCM").ToString.Trim
                dgvProdutos.Rows(qLinha).Cells("CMC").Value = FormatNumber(isNumero(dtProduto.Rows(0)("CMC").ToString.Trim), 2)
                dgvProdutos.Rows(qLinha).Cells("CProd").Value = ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                dgvProdutos.Rows(qLinha).Cells("CProdX").Value = ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                dgvProdutos.Rows(qLinha).Cells("Ref").Value = dtProduto.Rows(0)("Ref").ToString.Trim
                ' A non-numeric sale price becomes 0, shown with nine decimals.
                dgvProdutos.Rows(qLinha).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("Venda").ToString), CDbl(dtProduto.Rows(0)("Venda").ToString), 0), 9)
                dgvProdutos.Rows(qLinha).Cells("UN").Value = dtProduto.Rows(0)("UN").ToString
                dgvProdutos.Rows(qLinha).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString
                Try
                    ' An empty or non-numeric quantity makes CDbl throw, and the Catch sets the
                    ' same default of one as a zero or negative quantity does.
                    If CDbl(dgvProdutos.Rows(qLinha).Cells("QCOM").Value) <= 0 Then
                        dgvProdutos.Rows(qLinha).Cells("QCOM").Value = "1,00"
                    End If
                Catch ex As Exception
                    dgvProdutos.Rows(qLinha).Cells("QCOM").Value = "1,00"
                End Try
                Try
                    dgvProdutos.Rows(qLinha).Cells("QCOM").Value = FormatNumber(isNumero(dgvProdutos.Rows(qLinha).Cells("QCOM").Value.ToString), 6)
                    dgvProdutos.Rows(qLinha).Cells("vDesc").Value = FormatNumber(isNumero(dgvProdutos.Rows(qLinha).Cells("vDesc").Value.ToString), 2)
                    dgvProdutos.Rows(qLinha).Cells("vOutro").Value = FormatNumber(isNumero(dgvProdutos.Rows(qLinha).Cells("vOutro").Value.ToString), 2)
                    dgvProdutos.Rows(qLinha).Cells("MI").Value = FormatNumber(isNumero(dgvProdutos.Rows(qLinha).Cells("MI").Value.ToString), 2)
                Catch ex As Exception
                    ' Reached when one of these four cells has no value, so Value.ToString throws.
                    ' Every one of the four is then reset, including any already reformatted
                    ' above.
                    If txtQuant = 0 Then
                        txtQuant = 1
                    End If
                    dgvProdutos.Rows(qLinha).Cells("QCOM").Value = FormatNumber(txtQuant, 6)
                    dgvProdutos.Rows(qLinha).Cells("vDesc").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(qLinha).Cells("vOutro").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(qLinha).Cells("MI").Value = FormatNumber(0, 2)
                End Try
                'Permissões de modificação de preço unitário de venda======
                If CBool(permissaoUsuario.Rows(0)("Permis24")) Then
                    dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = False
                Else
                    dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = True
                End If
                'Permissões de modificação de preço unitário de venda======
                Dim valor As Double = 0
                Try
                    ' For example, a quantity of 3 and a unit price of 2.5 give 7.50 in vProd.
                    valor = isNumero(dgvProdutos.Rows(qLinha).Cells("qCOM").Value.ToString) * isNumero(dgvProdutos.Rows(qLinha).Cells("vUnCom").Value.ToString)
                    dgvProdutos.Rows(qLinha).Cells("vProd").Value = FormatNumber(valor, 2)
                    ' Type "M" puts the total in TProd. Any other type puts it in TServ.
                    If dtProduto.Rows(0)("Tipo").ToString.Trim = "M" Then
                        dgvProdutos.Rows(qLinha).Cells("TProd").Value = FormatNumber(valor, 2)
                    Else
                        dgvProdutos.Rows(qLinha).Cells("TServ").Value = FormatNumber(valor, 2)
                    End If
                Catch ex As Exception : End Try

                ' These cells are zeroed before the call so they hold 0 if the values read
                ' afterwards are not numeric.
                dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(qLinha).Cells("LUCRO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(qLinha).Cells("FEDERAIS").Value = FormatNumber(0, 2)
                Margem_Lucro_Unitaria(dgvProdutos, qLinha)
                ' Each value read after Margem_Lucro_Unitaria falls back to 0 when IsNumeric
                ' rejects it.
                dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), sLblCustoTT, 0), 2)
                dgvProdutos.Rows(qLinha).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), sLucroLiq, 0), 2)
                dgvProdutos.Rows(qLinha).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), sValorTT, 0), 2)
                dgvProdutos.Rows(qLinha).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString.Trim
                ' Clearing the flag makes later calls do nothing until the flag is set again.
                troqueiProduto = False
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
