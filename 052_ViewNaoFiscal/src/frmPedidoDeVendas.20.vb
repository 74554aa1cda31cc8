' When the troqueiProduto flag is set, fills grid row qLinha from the first row of dtProduto and
' normalizes that row's quantity and value cells. It then prices the line and fills cost, profit
' and federal-tax cells from the fields sLblCustoTT, sLucroLiq and sValorTT, read after calling
' Margem_Lucro_Unitaria. Finally it clears the flag. The outer Catch discards any error, so cells
' written before a failure stay as they are.
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form

    Public Sub AlteraProdutoLinha(ByVal qLinha As Integer)
        Try
            ' Only a pending product change does anything; otherwise the row is left untouched.
            If troqueiProduto Then

                dgvProdutos.Rows(qLinha).Cells("NProd").Value = dtProduto.Rows(0)("NProd").ToString
                dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = FormatNumber(0, 2)

                dgvProdutos.Rows(qLinha).Cells("NCM").Value = dtProduto.Rows(0)("NCM").ToString.Trim
                dgvProdutos.Rows(qLinha).Cells("CMC").Value = FormatNumber(isNumero(dtProduto.Rows(0)("CMC").ToString.Trim), 2)
                ' CProd and CProdX both receive the code padded to five characters by ZeroFill.
                dgvProdutos.Rows(qLinha).Cells("CProd").Value = ExtencaoSolar.ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                dgvProdutos.Rows(qLinha).Cells("CProdX").Value = ExtencaoSolar.ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                dgvProdutos.Rows(qLinha).Cells("Ref").Value = dtProduto.Rows(0)("Ref").ToString.Trim
                dgvProdutos.Rows(qLinha).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("Venda").ToString), CDbl(dtProduto.Rows(0)("Venda").ToString), 0), 9)
                dgvProdutos.Rows(qLinha).Cells("UN").Value = dtProduto.Rows(0)("UN").ToString
                dgvProdutos.Rows(qLinha).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString

                Try
                    ' A blank or non-numeric quantity makes CDbl throw, and the Catch below
                    ' applies the same default as a non-positive value.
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
                    ' A failure here (for example a Nothing cell value) falls back to txtQuant,
                    ' raising zero to 1, and resets discount, other and MI to zero.
                    If txtQuant = 0 Then txtQuant = 1
                    dgvProdutos.Rows(qLinha).Cells("QCOM").Value = FormatNumber(txtQuant, 6)
                    dgvProdutos.Rows(qLinha).Cells("vDesc").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(qLinha).Cells("vOutro").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(qLinha).Cells("MI").Value = FormatNumber(0, 2)
                End Try

                ' Unit price is editable only for users whose first permission row has Permis24
                ' set.
                If CBool(permissaoUsuario.Rows(0)("Permis24")) = True Then dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = False Else dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = True

                Dim sTotal As Double = 0D
                Try
                    ' For example, quantity 2 and unit price 10.5 give 21, shown with two decimals
                    ' in vProd and in TProd for type "M" or TServ otherwise. A parse error skips
                    ' all three cells silently.
                    sTotal = isNumero(dgvProdutos.Rows(qLinha).Cells("qCOM").Value.ToString) * isNumero(dgvProdutos.Rows(qLinha).Cells("vUnCom").Value.ToString)
                    dgvProdutos.Rows(qLinha).Cells("vProd").Value = FormatNumber(sTotal, 2)
                    If dtProduto.Rows(0)("Tipo").ToString.Trim = "M" Then
                        dgvProdutos.Rows(qLinha).Cells("TProd").Value = FormatNumber(sTotal, 2)
                    Else
                        dgvProdutos.Rows(qLinha).Cells("TServ").Value = FormatNumber(sTotal, 2)
                    End If
                Catch ex As Exception

                End Try


                dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(qLinha).Cells("LUCRO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(qLinha).Cells("FEDERAIS").Value = FormatNumber(0, 2)

                Call Margem_Lucro_Unitaria(dgvProdutos, qLinha)

                ' A non-numeric result string becomes 0.
                dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
                dgvProdutos.Rows(qLinha).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
                dgvProdutos.Rows(qLinha).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)

                dgvProdutos.Rows(qLinha).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString.Trim


                ' Clearing the flag means later calls for this row do nothing until the flag is
                ' set again.
                troqueiProduto = False
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
