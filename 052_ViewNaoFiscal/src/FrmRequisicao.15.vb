' Refreshes one row of dgvProdutos from the first row of dtProduto, but only while troqueiProduto
' is set. It copies the product's identity, tax code and price, cleans up the quantity and
' adjustment columns, and works out the line total. It then runs Margem_Lucro_Unitaria on the row
' and copies in cost, profit and federal values from sLblCustoTT, sLucroLiq and sValorTT. Any
' exception is swallowed by the outer Catch, which leaves the row partly updated and
' troqueiProduto still True.
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class FrmRequisicao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' qLinha must be a valid row index and dtProduto must hold at least one row. Otherwise the
    ''' first access throws and the outer Catch ends the call silently.
    ''' </summary>
    Public Sub AlteraProdutoLinha(ByVal qLinha As Integer)
        Try
            If troqueiProduto = True Then
                dgvProdutos.Rows(qLinha).Cells("NProd").Value = dtProduto.Rows(0)("NProd").ToString
                dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(qLinha).Cells("NCM").Value = dtProduto.Rows(0)("NCM").ToString.Trim
                dgvProdutos.Rows(qLinha).Cells("CMC").Value = FormatNumber(isNumero(dtProduto.Rows(0)("CMC").ToString.Trim), 2)
                dgvProdutos.Rows(qLinha).Cells("CProd").Value = ExtencaoSolar.ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                dgvProdutos.Rows(qLinha).Cells("CProdX").Value = ExtencaoSolar.ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                dgvProdutos.Rows(qLinha).Cells("Ref").Value = dtProduto.Rows(0)("Ref").ToString.Trim

                ' A non-numeric Venda becomes 0, shown with four decimals.
                dgvProdutos.Rows(qLinha).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("Venda").ToString), CDbl(dtProduto.Rows(0)("Venda").ToString), 0), 4)
                dgvProdutos.Rows(qLinha).Cells("UN").Value = dtProduto.Rows(0)("UN").ToString
                dgvProdutos.Rows(qLinha).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString
                Try
                    ' A zero, negative or unconvertible quantity is reset to "1,00", written with
                    ' a comma decimal separator.
                    If CDbl(dgvProdutos.Rows(qLinha).Cells("QCOM").Value) <= 0 Then dgvProdutos.Rows(qLinha).Cells("QCOM").Value = "1,00"
                Catch ex As Exception
                    dgvProdutos.Rows(qLinha).Cells("QCOM").Value = "1,00"
                End Try
                Try
                    dgvProdutos.Rows(qLinha).Cells("QCOM").Value = FormatNumber(isNumero(dgvProdutos.Rows(qLinha).Cells("QCOM").Value.ToString), 6)
                    dgvProdutos.Rows(qLinha).Cells("vDesc").Value = FormatNumber(isNumero(dgvProdutos.Rows(qLinha).Cells("vDesc").Value.ToString), 2)
                    dgvProdutos.Rows(qLinha).Cells("vOutro").Value = FormatNumber(isNumero(dgvProdutos.Rows(qLinha).Cells("vOutro").Value.ToString), 2)
                    dgvProdutos.Rows(qLinha).Cells("MI").Value = FormatNumber(isNumero(dgvProdutos.Rows(qLinha).Cells("MI").Value.ToString), 2)
                Catch ex As Exception
                    ' This runs if any cell above is empty and ToString throws. Quantity then
                    ' falls back to txtQuant (1 when it is zero), and discount, other and MI are
                    ' set to zero.
                    If txtQuant = 0 Then txtQuant = 1
                    dgvProdutos.Rows(qLinha).Cells("QCOM").Value = FormatNumber(txtQuant, 6)
                    dgvProdutos.Rows(qLinha).Cells("vDesc").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(qLinha).Cells("vOutro").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(qLinha).Cells("MI").Value = FormatNumber(0, 2)
                End Try
                ' Permis24 in the user's permission row decides whether the unit price can be
                ' edited in the grid.
                If CBool(permissaoUsuario.Rows(0)("Permis24")) Then
                    dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = False
                Else
                    dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = True
                End If
                Dim vProd As Double = 0
                Try
                    ' For example, quantity 2 times unit price 12.5 gives 25.00. Tipo "M" puts
                    ' this in TProd, and any other Tipo puts it in TServ. On failure the total
                    ' cells stay unchanged.
                    vProd = isNumero(dgvProdutos.Rows(qLinha).Cells("qCOM").Value.ToString) * isNumero(dgvProdutos.Rows(qLinha).Cells("vUnCom").Value.ToString)
                    dgvProdutos.Rows(qLinha).Cells("vProd").Value = FormatNumber(vProd, 2)
                    If dtProduto.Rows(0)("Tipo").ToString.Trim = "M" Then
                        dgvProdutos.Rows(qLinha).Cells("TProd").Value = FormatNumber(vProd, 2)
                    Else
                        dgvProdutos.Rows(qLinha).Cells("TServ").Value = FormatNumber(vProd, 2)
                    End If
                Catch ex As Exception

                End Try

                ' These three columns are zeroed before Margem_Lucro_Unitaria runs on this row.
                ' Afterwards they are filled from the shared strings, and a non-numeric string
                ' becomes 0.
                dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(qLinha).Cells("LUCRO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(qLinha).Cells("FEDERAIS").Value = FormatNumber(0, 2)
                Margem_Lucro_Unitaria(dgvProdutos, qLinha)
                dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), sLblCustoTT, 0), 2)
                dgvProdutos.Rows(qLinha).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), sLucroLiq, 0), 2)
                dgvProdutos.Rows(qLinha).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), sValorTT, 0), 2)
                dgvProdutos.Rows(qLinha).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString.Trim
                ' Clearing the flag means later calls do nothing until another product swap sets
                ' it again.
                troqueiProduto = False
            End If

        Catch ex As Exception

        End Try

    End Sub

End Class
