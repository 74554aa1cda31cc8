' Adds product rows to the requisition's item grid. The source of the rows depends on the form's
' state: a blank row for typing, the products picked in the product form's list, the grouped items
' in dtProdutoA, or the product already loaded into dtProduto for the current row. Edit mode is
' handed to AdicionarProdutoNoGrid2, and nothing happens unless the new or edit button is tagged
' for an active mode. Each filled row reads the first row of dtProduto and formats quantities,
' prices and totals; its read-only flags come from the product and from the user's permission row.
' Form-level flags (queroVermaisInformacoescomoessa, VouusarAgrupados, jaExecuteiele) carry state
' between calls, so the grouped-items question is asked once and NovoCodigoDoc runs once.
Imports System.ComponentModel
Imports System.Linq
Imports System.Data.Common
Imports Solar.Core
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.ComponentModel.Design
Imports CrystalDecisions.CrystalReports.Engine
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class FrmRequisicao
    Inherits System.Windows.Forms.Form



    'ADICIONAR PRODUTO NO GRID
    Sub AdicionarProdutoNoGrid(Optional apenasaddLinhavazia As Boolean = True)


        'quando em inclusao 
        If btnNovo.Tag Is "nao" AndAlso btnEditar.Tag Is "nao" Then
            ' Leaves when both btnNovo and btnEditar are tagged "nao", that is, when the form is
            ' neither adding nor editing.
            Exit Sub
        End If

        ' In edit mode the whole job goes to AdicionarProdutoNoGrid2 with the same flag. None of
        ' the steps below run for edits, including the wait close and document numbering at the
        ' end.
        If btnEditar.Tag Is "sim" Then
            'quando em edicao 
            AdicionarProdutoNoGrid2(apenasaddLinhavazia)
        Else


            ' True only when the product form still exists and its selection list holds at least
            ' one item. This path takes precedence over both the blank-row path and the grouped
            ' path.
            Dim fromProdutoLista As Boolean = False

            If oFormProduto IsNot Nothing Then
                If oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                    fromProdutoLista = True
                End If
            End If


            ' The grouped-items question is only considered when no product-list selection is
            ' pending.
            If fromProdutoLista = False Then
                ' queroVermaisInformacoescomoessa records that the user was already asked. It is
                ' set before ShowDialog, so the prompt appears at most once while the flag stays
                ' True.
                If queroVermaisInformacoescomoessa = False Then
                    If dtProdutoA.Rows.Count > 0 Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Quer que o Sistema use os Itens Agrupados no grid de Venda e suas Respectivas quantidades de Agrupamento ?", 5)
                        queroVermaisInformacoescomoessa = True
                        frmModalGlobal.ShowDialog()

                        ' Only Yes turns VouusarAgrupados on; any other answer leaves its earlier
                        ' value untouched.
                        If frmModalGlobal.DialogResult = DialogResult.Yes Then
                            VouusarAgrupados = True
                        Else
                            'faz nada 
                        End If

                    End If
                Else
                    ' Once the question has been asked, grouped mode is switched off whenever
                    ' dtProdutoA is Nothing or has no rows. This stops an earlier True from
                    ' driving the grouped loop over an empty table.
                    If dtProdutoA Is Nothing Then
                        VouusarAgrupados = False
                    Else
                        If dtProdutoA.Rows.Count = 0 Then
                            VouusarAgrupados = False
                        End If
                    End If
                End If
            End If

            Dim Contador As Integer
            ' Blank-row path: adds an empty row, puts the current cell in the column held by
            ' coluna and opens the editor so the user can type. It exits early, so the wait close
            ' and document-number steps at the end do not run on this path.
            If apenasaddLinhavazia = True AndAlso fromProdutoLista = False Then
                Contador = dgvProdutos.Rows.Add
                dgvProdutos.Focus()
                dgvProdutos.CurrentCell = dgvProdutos.Item(coluna, Contador)
                dgvProdutos.BeginEdit(False)
                VerificaDadosDataGridProdutosVenda()
                ' adicioneiNovaLinha is read right after VerificaDadosDataGridProdutosVenda, and
                ' item totals are recalculated only when it is True.
                If adicioneiNovaLinha = True Then
                    TotalizaItem()
                End If
                Exit Sub
            Else

                If fromProdutoLista = True Then
                    ' Adds one new row per selected product; each list item is turned into text
                    ' and then into an Integer to serve as the product id.
                    For Each item In oFormProduto.listaProdutosDoCaralho

                        Contador = dgvProdutos.Rows.Add
                        dgvProdutos.Rows(Contador).Cells("ID").Value = 0
                        Dim idproduto As Integer = item.ToString()
                        ' DadosDoProduto is called with that id, and every cell below reads
                        ' dtProduto.Rows(0), so that row must hold the chosen product afterwards.
                        DadosDoProduto(idproduto)

                        ' The AEspec column, read as a Boolean, decides whether description and
                        ' unit may be edited on this row: False locks both, and anything else
                        ' unlocks them.
                        If dtProduto.Rows(0).Item("AEspec").ToString = False Then
                            dgvProdutos.Rows(Contador).Cells("NProd").ReadOnly = True
                            dgvProdutos.Rows(Contador).Cells("UN").ReadOnly = True
                        Else
                            dgvProdutos.Rows(Contador).Cells("NProd").ReadOnly = False
                            dgvProdutos.Rows(Contador).Cells("UN").ReadOnly = False
                        End If

                        ' CUSTO is set to 0.00 here and overwritten again further down in the same
                        ' row.
                        dgvProdutos.Rows(Contador).Cells("CUSTO").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(Contador).Cells("NCM").Value = dtProduto.Rows(0).Item("NCM").ToString.Trim
                        ' CMC goes through isNumero before formatting to two decimals. CProd and
                        ' CProdX both receive the same ZeroFill result with width 5.
                        dgvProdutos.Rows(Contador).Cells("CMC").Value = FormatNumber(isNumero(dtProduto.Rows(0).Item("CMC").ToString.Trim), 2)
                        dgvProdutos.Rows(Contador).Cells("CProd").Value = ZeroFill(dtProduto.Rows(0).Item("CProd").ToString.Trim, 5)
                        dgvProdutos.Rows(Contador).Cells("CProdX").Value = ZeroFill(dtProduto.Rows(0).Item("CProd").ToString.Trim, 5)
                        dgvProdutos.Rows(Contador).Cells("Ref").Value = dtProduto.Rows(0).Item("Ref").ToString.Trim
                        dgvProdutos.Rows(Contador).Cells("NProd").Value = dtProduto.Rows(0).Item("NProd").ToString
                        dgvProdutos.Rows(Contador).Cells("UN").Value = dtProduto.Rows(0).Item("UN").ToString
                        ' The unit price comes from the Venda column with four decimals, falling
                        ' back to 0 when Venda is not numeric.
                        dgvProdutos.Rows(Contador).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0).Item("Venda").ToString), CDbl(dtProduto.Rows(0).Item("Venda").ToString), 0), 4)
                        dgvProdutos.Rows(Contador).Cells("Tipo").Value = dtProduto.Rows(0).Item("Tipo").ToString

                        ' On a freshly added row these cells hold Nothing, so Value.ToString
                        ' throws and the Catch supplies the defaults. The defaults are quantity 1
                        ' with six decimals, and discount, other charges and MI at 0.00.
                        Try
                            dgvProdutos.Rows(Contador).Cells("QCOM").Value = FormatNumber(isNumero(dgvProdutos.Rows(Contador).Cells("QCOM").Value.ToString), 6)
                            dgvProdutos.Rows(Contador).Cells("vDesc").Value = FormatNumber(isNumero(dgvProdutos.Rows(Contador).Cells("vDesc").Value.ToString), 2)
                            dgvProdutos.Rows(Contador).Cells("vOutro").Value = FormatNumber(isNumero(dgvProdutos.Rows(Contador).Cells("vOutro").Value.ToString), 2)
                            dgvProdutos.Rows(Contador).Cells("MI").Value = FormatNumber(isNumero(dgvProdutos.Rows(Contador).Cells("MI").Value.ToString), 2)
                        Catch ex As Exception
                            ' txtQuant is raised from 0 to 1 here, but this branch writes the
                            ' literal 1 to QCOM rather than txtQuant.
                            If txtQuant = 0 Then
                                txtQuant = 1
                            End If
                            dgvProdutos.Rows(Contador).Cells("QCOM").Value = FormatNumber(1, 6)
                            dgvProdutos.Rows(Contador).Cells("vDesc").Value = FormatNumber(0, 2)
                            dgvProdutos.Rows(Contador).Cells("vOutro").Value = FormatNumber(0, 2)
                            dgvProdutos.Rows(Contador).Cells("MI").Value = FormatNumber(0, 2)
                        End Try

                        ' The Permis24 column in the first row of permissaoUsuario controls
                        ' whether the user may overwrite the unit price on this row.
                        If permissaoUsuario.Rows(0)("Permis24") Then
                            dgvProdutos.Rows(Contador).Cells("vUnCom").ReadOnly = False
                        Else
                            dgvProdutos.Rows(Contador).Cells("vUnCom").ReadOnly = True
                        End If

                        Dim total As Double = 0

                        Try
                            ' The line total is quantity times unit price. For example, QCOM
                            ' 2.000000 and vUnCom 10.5000 give 21.00, which goes to vProd and then
                            ' to TProd when the trimmed Tipo is "M", otherwise to TServ. Any
                            ' failure leaves those cells as they were.
                            total = isNumero(dgvProdutos.Rows(Contador).Cells("qCOM").Value.ToString) * isNumero(dgvProdutos.Rows(Contador).Cells("vUnCom").Value.ToString)
                            dgvProdutos.Rows(Contador).Cells("vProd").Value = FormatNumber(total, 2)

                            If dtProduto.Rows(0).Item("Tipo").ToString.Trim = "M" Then
                                dgvProdutos.Rows(Contador).Cells("TProd").Value = FormatNumber(total, 2)
                            Else
                                dgvProdutos.Rows(Contador).Cells("TServ").Value = FormatNumber(total, 2)
                            End If

                        Catch ex As Exception

                        End Try

                        ' The three cost cells are reset to 0.00 and then filled from sLblCustoTT,
                        ' sLucroLiq and sValorTT, each falling back to 0 when not numeric. In this
                        ' loop Margem_Lucro_Unitaria is only called for the rows after the loop
                        ' ends.
                        dgvProdutos.Rows(Contador).Cells("CUSTO").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(Contador).Cells("LUCRO").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(Contador).Cells("FEDERAIS").Value = FormatNumber(0, 2)

                        dgvProdutos.Rows(Contador).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
                        dgvProdutos.Rows(Contador).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
                        dgvProdutos.Rows(Contador).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)

                        ' Tipo is written again, trimmed, replacing the untrimmed value set
                        ' earlier in the row.
                        dgvProdutos.Rows(Contador).Cells("Tipo").Value = dtProduto.Rows(0).Item("Tipo").ToString.Trim


                    Next
                    ' Repaints the grid once after all selected products have been added, not once
                    ' per row.
                    dgvProdutos.Refresh()


                    ' Removes rows whose CProd is still Nothing, such as a blank typing row,
                    ' except the row at Contador, the last one added. The loop's upper bound is
                    ' fixed at the row count taken when the loop starts.
                    For index As Integer = 0 To dgvProdutos.RowCount - 1
                        If Not Contador = index Then
                            If dgvProdutos.Rows(index).Cells("CProd").Value Is Nothing Then
                                dgvProdutos.Rows.RemoveAt(index)
                                dgvProdutos.Refresh()
                            End If
                        End If
                    Next


                    ' Runs Margem_Lucro_Unitaria on each row from the top and stops at the first
                    ' row whose CProd is Nothing or whose Val is not above 0. Val("00012") gives
                    ' 12, so zero-filled codes pass, but rows after a blank one are not reached.
                    For contador2 As Integer = 0 To dgvProdutos.RowCount - 1
                        If dgvProdutos.Rows(contador2).Cells("CProd").Value IsNot Nothing Then
                            If Val(dgvProdutos.Rows(contador2).Cells("CProd").Value.ToString) > 0 Then
                                Margem_Lucro_Unitaria(dgvProdutos, contador2)
                            Else
                                Exit For
                            End If
                        Else
                            Exit For
                        End If
                    Next


                    ' Emptying the list and dropping the form reference makes fromProdutoLista
                    ' False on the next call, so the same selection is not added twice. Errors
                    ' here are ignored.
                    Try
                        oFormProduto.listaProdutosDoCaralho.Clear()
                        oFormProduto = Nothing
                    Catch ex As Exception

                    End Try
                Else


                    ' Grouped path: each dtProdutoA row becomes a new grid row, with its CProd
                    ' column used as the product id for DadosDoProduto.
                    If VouusarAgrupados Then
                        For Each item As DataRow In dtProdutoA.Rows

                            Contador = dgvProdutos.Rows.Add
                            dgvProdutos.Rows(Contador).Cells("ID").Value = 0
                            Dim idproduto As Integer = item("CProd").ToString()
                            DadosDoProduto(idproduto)

                            ' The same AEspec rule as the list path locks or unlocks description
                            ' and unit per row.
                            If dtProduto.Rows(0).Item("AEspec").ToString = False Then
                                dgvProdutos.Rows(Contador).Cells("NProd").ReadOnly = True
                                dgvProdutos.Rows(Contador).Cells("UN").ReadOnly = True
                            Else
                                dgvProdutos.Rows(Contador).Cells("NProd").ReadOnly = False
                                dgvProdutos.Rows(Contador).Cells("UN").ReadOnly = False
                            End If

                            dgvProdutos.Rows(Contador).Cells("CUSTO").Value = FormatNumber(0, 2)
                            dgvProdutos.Rows(Contador).Cells("NCM").Value = dtProduto.Rows(0).Item("NCM").ToString.Trim
                            dgvProdutos.Rows(Contador).Cells("CMC").Value = FormatNumber(isNumero(dtProduto.Rows(0).Item("CMC").ToString.Trim), 2)
                            dgvProdutos.Rows(Contador).Cells("CProd").Value = ZeroFill(dtProduto.Rows(0).Item("CProd").ToString.Trim, 5)
                            dgvProdutos.Rows(Contador).Cells("CProdX").Value = ZeroFill(dtProduto.Rows(0).Item("CProd").ToString.Trim, 5)
                            dgvProdutos.Rows(Contador).Cells("Ref").Value = dtProduto.Rows(0).Item("Ref").ToString.Trim
                            dgvProdutos.Rows(Contador).Cells("NProd").Value = dtProduto.Rows(0).Item("NProd").ToString
                            dgvProdutos.Rows(Contador).Cells("UN").Value = dtProduto.Rows(0).Item("UN").ToString
                            dgvProdutos.Rows(Contador).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0).Item("Venda").ToString), CDbl(dtProduto.Rows(0).Item("Venda").ToString), 0), 4)
                            dgvProdutos.Rows(Contador).Cells("Tipo").Value = dtProduto.Rows(0).Item("Tipo").ToString

                            Try
                                dgvProdutos.Rows(Contador).Cells("QCOM").Value = FormatNumber(isNumero(dgvProdutos.Rows(Contador).Cells("QCOM").Value.ToString), 6)
                                dgvProdutos.Rows(Contador).Cells("vDesc").Value = FormatNumber(isNumero(dgvProdutos.Rows(Contador).Cells("vDesc").Value.ToString), 2)
                                dgvProdutos.Rows(Contador).Cells("vOutro").Value = FormatNumber(isNumero(dgvProdutos.Rows(Contador).Cells("vOutro").Value.ToString), 2)
                                dgvProdutos.Rows(Contador).Cells("MI").Value = FormatNumber(isNumero(dgvProdutos.Rows(Contador).Cells("MI").Value.ToString), 2)
                            Catch ex As Exception
                                If txtQuant = 0 Then
                                    txtQuant = 1
                                End If
                                ' Here the fallback quantity comes from the grouped row's Quant
                                ' column instead of 1, so a new row takes the grouped quantity.
                                dgvProdutos.Rows(Contador).Cells("QCOM").Value = FormatNumber(item("Quant").ToString, 6)
                                dgvProdutos.Rows(Contador).Cells("vDesc").Value = FormatNumber(0, 2)
                                dgvProdutos.Rows(Contador).Cells("vOutro").Value = FormatNumber(0, 2)
                                dgvProdutos.Rows(Contador).Cells("MI").Value = FormatNumber(0, 2)
                            End Try

                            ' The same Permis24 check as the list path decides whether the unit
                            ' price stays editable.
                            If permissaoUsuario.Rows(0)("Permis24") Then
                                dgvProdutos.Rows(Contador).Cells("vUnCom").ReadOnly = False
                            Else
                                dgvProdutos.Rows(Contador).Cells("vUnCom").ReadOnly = True
                            End If

                            Dim total As Double = 0

                            Try
                                ' This computes the same quantity times price total, routed to
                                ' TProd or TServ by Tipo.
                                total = isNumero(dgvProdutos.Rows(Contador).Cells("qCOM").Value.ToString) * isNumero(dgvProdutos.Rows(Contador).Cells("vUnCom").Value.ToString)
                                dgvProdutos.Rows(Contador).Cells("vProd").Value = FormatNumber(total, 2)

                                If dtProduto.Rows(0).Item("Tipo").ToString.Trim = "M" Then
                                    dgvProdutos.Rows(Contador).Cells("TProd").Value = FormatNumber(total, 2)
                                Else
                                    dgvProdutos.Rows(Contador).Cells("TServ").Value = FormatNumber(total, 2)
                                End If

                            Catch ex As Exception

                            End Try

                            dgvProdutos.Rows(Contador).Cells("CUSTO").Value = FormatNumber(0, 2)
                            dgvProdutos.Rows(Contador).Cells("LUCRO").Value = FormatNumber(0, 2)
                            dgvProdutos.Rows(Contador).Cells("FEDERAIS").Value = FormatNumber(0, 2)

                            dgvProdutos.Rows(Contador).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
                            dgvProdutos.Rows(Contador).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
                            dgvProdutos.Rows(Contador).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)

                            dgvProdutos.Rows(Contador).Cells("Tipo").Value = dtProduto.Rows(0).Item("Tipo").ToString.Trim


                        Next
                        dgvProdutos.Refresh()

                        ' Runs the same margin pass as the list path, stopping at the first row
                        ' without a positive CProd.
                        For contador2 As Integer = 0 To dgvProdutos.RowCount - 1
                            If dgvProdutos.Rows(contador2).Cells("CProd").Value IsNot Nothing Then
                                If Val(dgvProdutos.Rows(contador2).Cells("CProd").Value.ToString) > 0 Then
                                    Margem_Lucro_Unitaria(dgvProdutos, contador2)
                                Else
                                    Exit For
                                End If
                            Else
                                Exit For
                            End If
                        Next


                    Else

                        ' Current-row path: fills the row holding the current cell with the
                        ' product already in dtProduto, without calling DadosDoProduto. dtProduto
                        ' must therefore be loaded for this product before this method is called.
                        Contador = dgvProdutos.CurrentCell.RowIndex

                        dgvProdutos.Rows(Contador).Cells("ID").Value = 0
                        ' The AEspec rule applies to the existing row as well, so a row reused for
                        ' a different product gets its lock state reset.
                        If dtProduto.Rows(0).Item("AEspec").ToString = False Then
                            dgvProdutos.Rows(Contador).Cells("NProd").ReadOnly = True
                            dgvProdutos.Rows(Contador).Cells("UN").ReadOnly = True
                        Else
                            dgvProdutos.Rows(Contador).Cells("NProd").ReadOnly = False
                            dgvProdutos.Rows(Contador).Cells("UN").ReadOnly = False
                        End If

                        dgvProdutos.Rows(Contador).Cells("CUSTO").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(Contador).Cells("NCM").Value = dtProduto.Rows(0).Item("NCM").ToString.Trim
                        dgvProdutos.Rows(Contador).Cells("CMC").Value = FormatNumber(isNumero(dtProduto.Rows(0).Item("CMC").ToString.Trim), 2)
                        dgvProdutos.Rows(Contador).Cells("CProd").Value = ZeroFill(dtProduto.Rows(0).Item("CProd").ToString.Trim, 5)
                        dgvProdutos.Rows(Contador).Cells("CProdX").Value = ZeroFill(dtProduto.Rows(0).Item("CProd").ToString.Trim, 5)
                        dgvProdutos.Rows(Contador).Cells("Ref").Value = dtProduto.Rows(0).Item("Ref").ToString.Trim
                        dgvProdutos.Rows(Contador).Cells("NProd").Value = dtProduto.Rows(0).Item("NProd").ToString
                        dgvProdutos.Rows(Contador).Cells("UN").Value = dtProduto.Rows(0).Item("UN").ToString
                        dgvProdutos.Rows(Contador).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0).Item("Venda").ToString), CDbl(dtProduto.Rows(0).Item("Venda").ToString), 0), 4)
                        dgvProdutos.Rows(Contador).Cells("Tipo").Value = dtProduto.Rows(0).Item("Tipo").ToString

                        Try
                            dgvProdutos.Rows(Contador).Cells("QCOM").Value = FormatNumber(isNumero(dgvProdutos.Rows(Contador).Cells("QCOM").Value.ToString), 6)
                            dgvProdutos.Rows(Contador).Cells("vDesc").Value = FormatNumber(isNumero(dgvProdutos.Rows(Contador).Cells("vDesc").Value.ToString), 2)
                            dgvProdutos.Rows(Contador).Cells("vOutro").Value = FormatNumber(isNumero(dgvProdutos.Rows(Contador).Cells("vOutro").Value.ToString), 2)
                            dgvProdutos.Rows(Contador).Cells("MI").Value = FormatNumber(isNumero(dgvProdutos.Rows(Contador).Cells("MI").Value.ToString), 2)
                        Catch ex As Exception
                            If txtQuant = 0 Then
                                txtQuant = 1
                            End If
                            ' This path uses txtQuant as the fallback quantity, raised to 1 when
                            ' it was 0, so a quantity entered beforehand carries into the row.
                            dgvProdutos.Rows(Contador).Cells("QCOM").Value = FormatNumber(txtQuant, 6)
                            dgvProdutos.Rows(Contador).Cells("vDesc").Value = FormatNumber(0, 2)
                            dgvProdutos.Rows(Contador).Cells("vOutro").Value = FormatNumber(0, 2)
                            dgvProdutos.Rows(Contador).Cells("MI").Value = FormatNumber(0, 2)
                        End Try

                        If permissaoUsuario.Rows(0)("Permis24") Then
                            dgvProdutos.Rows(Contador).Cells("vUnCom").ReadOnly = False
                        Else
                            dgvProdutos.Rows(Contador).Cells("vUnCom").ReadOnly = True
                        End If

                        Dim total As Double = 0

                        Try
                            ' Computes the same quantity times price total as the other paths; a
                            ' value the user already typed in QCOM passes the Try and is kept.
                            total = isNumero(dgvProdutos.Rows(Contador).Cells("qCOM").Value.ToString) * isNumero(dgvProdutos.Rows(Contador).Cells("vUnCom").Value.ToString)
                            dgvProdutos.Rows(Contador).Cells("vProd").Value = FormatNumber(total, 2)

                            If dtProduto.Rows(0).Item("Tipo").ToString.Trim = "M" Then
                                dgvProdutos.Rows(Contador).Cells("TProd").Value = FormatNumber(total, 2)
                            Else
                                dgvProdutos.Rows(Contador).Cells("TServ").Value = FormatNumber(total, 2)
                            End If

                        Catch ex As Exception

                        End Try

                        dgvProdutos.Rows(Contador).Cells("CUSTO").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(Contador).Cells("LUCRO").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(Contador).Cells("FEDERAIS").Value = FormatNumber(0, 2)
                        ' Margem_Lucro_Unitaria runs between zeroing the three cost cells and
                        ' reading sLblCustoTT, sLucroLiq and sValorTT. The cells therefore take
                        ' whatever those fields hold after the call for this row.
                        Margem_Lucro_Unitaria(dgvProdutos, Contador)
                        dgvProdutos.Rows(Contador).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
                        dgvProdutos.Rows(Contador).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
                        dgvProdutos.Rows(Contador).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)

                        dgvProdutos.Rows(Contador).Cells("Tipo").Value = dtProduto.Rows(0).Item("Tipo").ToString.Trim

                    End If
                End If
            End If
            ' Reached by the list, grouped and current-row paths; the blank-row path returned
            ' earlier.
            Wait.BLL.Wait.Close()

            ' NovoCodigoDoc runs only when txtDoc is blank, dtCOI has rows and jaExecuteiele is
            ' still False. jaExecuteiele is then set, so later calls skip it while the flag stays
            ' True.
            If txtDoc.Text.Trim = "" Then
                If dtCOI.Rows.Count > 0 Then
                    If jaExecuteiele = False Then
                        NovoCodigoDoc()
                        jaExecuteiele = True
                    End If
                End If
            End If
        End If
    End Sub

End Class
