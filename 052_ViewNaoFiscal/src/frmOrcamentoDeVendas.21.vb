' Copies the product held in the first row of dtProduto into one line of the dgvProdutos grid, but
' only while the troqueiProduto flag is set. It normalises the line's quantity, discount,
' other-charges and MI cells, and sets whether the unit price can be edited from the user's
' Permis24 permission. It then computes the line total and calls Margem_Lucro_Unitaria. Cost,
' profit and federal figures are taken afterwards from the shared fields sLblCustoTT, sLucroLiq
' and sValorTT.
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' qLinha must be a valid row index and dtProduto must hold at least one row; any exception is
    ''' swallowed by the outer Try, leaving the line partly filled and troqueiProduto still True.
    ''' </summary>
    Public Sub AlteraProdutoLinha(ByVal qLinha As Int32)
        Try
            If troqueiProduto Then
                dgvProdutos.Rows(qLinha).Cells("NProd").Value = dtProduto.Rows(0)("NProd").ToString
                dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(qLinha).Cells("NCM").Value = dtProduto.Rows(0)("NCM").ToString.Trim
                dgvProdutos.Rows(qLinha).Cells("CMC").Value = FormatNumber(isNumero(dtProduto.Rows(0)("CMC").ToString.Trim), 2)
                dgvProdutos.Rows(qLinha).Cells("CProd").Value = dtProduto.Rows(0)("CProd").ToString.Trim.ZeroFill(5)
                dgvProdutos.Rows(qLinha).Cells("CProdX").Value = dtProduto.Rows(0)("CProd").ToString.Trim.ZeroFill(5)
                dgvProdutos.Rows(qLinha).Cells("Ref").Value = dtProduto.Rows(0)("Ref").ToString.Trim
                ' The unit price keeps 10 decimals, and a non-numeric Venda becomes 0.
                dgvProdutos.Rows(qLinha).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("Venda").ToString), CDbl(dtProduto.Rows(0)("Venda").ToString), 0), 10)
                dgvProdutos.Rows(qLinha).Cells("UN").Value = dtProduto.Rows(0)("UN").ToString
                dgvProdutos.Rows(qLinha).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString
                Try
                    ' A quantity that is zero, negative or not convertible is forced to "1,00"
                    ' before being reformatted below.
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
                    ' If any of the four cells fails, for example when one holds Nothing, all four
                    ' are reset, including cells already reformatted. The quantity then comes from
                    ' txtQuant, with 0 replaced by 1.
                    If txtQuant = 0 Then txtQuant = 1
                    dgvProdutos.Rows(qLinha).Cells("QCOM").Value = FormatNumber(txtQuant, 6)
                    dgvProdutos.Rows(qLinha).Cells("vDesc").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(qLinha).Cells("vOutro").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(qLinha).Cells("MI").Value = FormatNumber(0, 2)
                End Try

                ' Only the first permission row is read.
                If CBool(permissaoUsuario.Rows(0)("Permis24")) Then
                    dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = False
                Else
                    dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = True
                End If
                Dim vProdD As Double = 0
                Try
                    ' For example, a qCOM of 2,000000 and a vUnCom of 10,5 give a vProd of 21,00.
                    vProdD = isNumero(dgvProdutos.Rows(qLinha).Cells("qCOM").Value.ToString) * isNumero(dgvProdutos.Rows(qLinha).Cells("vUnCom").Value.ToString)
                    dgvProdutos.Rows(qLinha).Cells("vProd").Value = FormatNumber(vProdD, 2)

                    ' Tipo "M" puts the total in TProd and any other type puts it in TServ; the
                    ' other column is not cleared.
                    If dtProduto.Rows(0)("Tipo").ToString.Trim = "M" Then
                        dgvProdutos.Rows(qLinha).Cells("TProd").Value = FormatNumber(vProdD, 2)
                    Else
                        dgvProdutos.Rows(qLinha).Cells("TServ").Value = FormatNumber(vProdD, 2)
                    End If
                Catch ex As Exception

                End Try


                ' These cells are zeroed so no earlier product's figures remain on the line while
                ' Margem_Lucro_Unitaria runs.
                dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(qLinha).Cells("LUCRO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(qLinha).Cells("FEDERAIS").Value = FormatNumber(0, 2)


                Margem_Lucro_Unitaria(dgvProdutos, qLinha)

                ' The shared fields are read only after Margem_Lucro_Unitaria returns, and a
                ' non-numeric value becomes 0.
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
