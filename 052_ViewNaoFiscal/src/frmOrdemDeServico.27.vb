' Fills the product grid of a service-order form from one of three sources: the list gathered by
' the product search form, the grouped items in dtProdutoA, or the single product already loaded
' into dtProduto. Each added row gets product data, a default or carried-over quantity, a
' price-times-quantity total and cost, profit and tax columns. The method relies on form-level
' state shared with its helpers: DadosDoProduto refreshes dtProduto for each code,
' Margem_Lucro_Unitaria works row by row, and flags such as VouusarAgrupados and jaExecuteiele
' persist between calls. Edit mode is handed to AdicionarProdutoNoGrid2, and once new rows are
' filled a document number is generated if none exists yet.
Imports Key.Entidades
Imports Key.BLL
Imports System.Data.SqlClient
Imports System.Windows.Forms.Application
Imports System.Drawing.Printing
Imports Loguin.BLL
Imports Key.LOG
Imports Cadastro.BLL
Imports RPT.Vendas.Generic
Imports View.Cadastros
Imports Key.EmpresaBLL
Imports View.Fiscal
Imports System.Net.Mail
Imports Extencoes_Solar.Solar.Extencao
Imports Financeiro.BLL
Imports Solar.Form.Base
Imports Wait.BLL
Imports GENERIC.BLL
Imports Vendas.BLL
Imports ChamaBoleto.BLL
Partial Public Class frmOrdemDeServico
    Inherits Form

    ''' <summary>
    ''' apenasaddLinhavazia asks only for an empty row to type into. aplicarmargemagora decides, in
    ''' the single-product path, whether the current row is overwritten and margins are computed
    ''' now, or a new row is appended without margins.
    ''' </summary>
    Public Sub AdicionarProdutoNoGrid(Optional apenasaddLinhavazia As Boolean = True, Optional aplicarmargemagora As Boolean = True)
        ' Nothing is added when both buttons' tags hold "nao", meaning the form is in neither new
        ' nor edit mode.
        If btnNovo.Tag Is "nao" AndAlso btnEditar.Tag Is "nao" Then Exit Sub
        ' In edit mode the work goes to AdicionarProdutoNoGrid2; only apenasaddLinhavazia is
        ' passed on, so aplicarmargemagora has no effect there.
        If btnEditar.Tag Is "sim" Then
            AdicionarProdutoNoGrid2(apenasaddLinhavazia)
            Exit Sub
        End If
        ' True only when the product search form is still open and its list holds at least one
        ' product code; that list then takes priority over grouped items and the single loaded
        ' product.
        Dim _TemProduto As Boolean = False
        If oFormProduto IsNot Nothing Then
            If oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                _TemProduto = True
            End If
        End If
        Dim i As Integer
        If Not _TemProduto Then
            ' The grouped-items question is asked at most once: the flag is set before the dialog
            ' opens, so later calls skip it whatever the answer.
            If queroVermaisInformacoescomoessa = False Then
                If dtProdutoA.Rows.Count > 0 Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Quer que o Sistema use os Itens Agrupados no grid de Venda e suas Respectivas quantidades de Agrupamento ?", 5, 0, "", "", False, False, "")
                    queroVermaisInformacoescomoessa = True
                    frmModalGlobal.ShowDialog()
                    ' Only a Yes answer turns grouped mode on; any other result leaves
                    ' VouusarAgrupados at its earlier value.
                    Select Case frmModalGlobal.DialogResult
                        Case DialogResult.Yes
                            VouusarAgrupados = True
                    End Select
                End If
            Else
                ' On later calls grouped mode is turned off again once the grouped table is gone
                ' or empty, so the grouped branch below never loops over a table with no rows.
                If dtProdutoA Is Nothing Then
                    VouusarAgrupados = False
                ElseIf dtProdutoA.Rows.Count = 0 Then
                    VouusarAgrupados = False
                End If
            End If
            ' This early exit returns before the wait window is closed and before a document
            ' number is generated at the end of the method.
            If apenasaddLinhavazia = True Then
                i = dgvProdutos.Rows().Add
                ' qLinhaestou records the row being edited for the grid's other handlers.
                qLinhaestou = i
                dgvProdutos.Focus()
                dgvProdutos.CurrentCell = dgvProdutos(coluna, i)
                dgvProdutos.BeginEdit(False)
                VerificaDadosDataGridProdutosVenda()
                If adicioneiNovaLinha = True Then TotalizaItem(False)
                Exit Sub
            End If
        End If
        If _TemProduto Then
            ' Each code in the search form's list becomes a new row; the codes are converted with
            ' ToString to an Integer before lookup.
            For Each p In oFormProduto.listaProdutosDoCaralho
                i = dgvProdutos.Rows().Add
                dgvProdutos.Rows(i).Cells("ID").Value = 0
                Dim c As Integer = p.ToString
                ' Loads the product into dtProduto; every cell below reads dtProduto.Rows(0), so
                ' it must run first for each code.
                DadosDoProduto(c, False, "")
                ' When AEspec compares equal to False, the description and unit cannot be edited
                ' on this row; otherwise the user may change them.
                If dtProduto.Rows(0)("AEspec").ToString = False Then
                    dgvProdutos.Rows(i).Cells("NProd").ReadOnly = True
                    dgvProdutos.Rows(i).Cells("UN").ReadOnly = True
                Else
                    dgvProdutos.Rows(i).Cells("NProd").ReadOnly = False
                    dgvProdutos.Rows(i).Cells("UN").ReadOnly = False
                End If
                dgvProdutos.Rows(i).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(i).Cells("NCM").Value = dtProduto.Rows(0)("NCM").ToString.Trim
                dgvProdutos.Rows(i).Cells("CMC").Value = FormatNumber(dtProduto.Rows(0)("CMC").ToString.Trim.isNumero, 2)
                dgvProdutos.Rows(i).Cells("CProd").Value = dtProduto.Rows(0)("CProd").ToString.Trim.ZeroFill(5)
                dgvProdutos.Rows(i).Cells("CProdX").Value = dtProduto.Rows(0)("CProd").ToString.Trim.ZeroFill(5)
                dgvProdutos.Rows(i).Cells("Ref").Value = dtProduto.Rows(0)("Ref").ToString.Trim
                dgvProdutos.Rows(i).Cells("NProd").Value = dtProduto.Rows(0)("NProd").ToString
                dgvProdutos.Rows(i).Cells("UN").Value = dtProduto.Rows(0)("UN").ToString
                ' Sale price falls back to 0 when Venda is not numeric, and is shown with 4
                ' decimals while money totals use 2.
                dgvProdutos.Rows(i).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("Venda").ToString), dtProduto.Rows(0)("Venda").ToString, 0), 4)
                dgvProdutos.Rows(i).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString
                ' A freshly added row has no value in these cells, so ToString throws and the
                ' catch sets the defaults; a row that already holds values just has them
                ' reformatted.
                Try
                    dgvProdutos.Rows(i).Cells("QCOM").Value = FormatNumber(dgvProdutos.Rows(i).Cells("QCOM").Value.ToString.isNumero, 6)
                    dgvProdutos.Rows(i).Cells("vDesc").Value = FormatNumber(dgvProdutos.Rows(i).Cells("vDesc").Value.ToString.isNumero, 2)
                    dgvProdutos.Rows(i).Cells("vOutro").Value = FormatNumber(dgvProdutos.Rows(i).Cells("vOutro").Value.ToString.isNumero, 2)
                    dgvProdutos.Rows(i).Cells("MI").Value = FormatNumber(dgvProdutos.Rows(i).Cells("MI").Value.ToString.isNumero, 2)
                Catch ex As Exception
                    ' Quantity defaults to 1 in this path; txtQuant is only raised from 0 to 1
                    ' here and is not used for the row.
                    If txtQuant = 0 Then txtQuant = 1
                    dgvProdutos.Rows(i).Cells("QCOM").Value = FormatNumber(1, 6)
                    dgvProdutos.Rows(i).Cells("vDesc").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(i).Cells("vOutro").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(i).Cells("MI").Value = FormatNumber(0, 2)
                End Try
                ' Permission Permis24 decides whether the user may change the unit price on this
                ' row.
                If CBool(permissaoUsuario.Rows(0).Item("Permis24")) Then dgvProdutos.Rows(i).Cells("vUnCom").ReadOnly = False Else dgvProdutos.Rows(i).Cells("vUnCom").ReadOnly = True
                Dim total As Double = 0
                Try
                    ' Total is quantity times unit price, e.g. quantity 2 and price 10.5 give
                    ' 21.00; Tipo "M" places it under TProd, any other type under TServ.
                    total = dgvProdutos.Rows(i).Cells("qCOM").Value.ToString.isNumero * dgvProdutos.Rows(i).Cells("vUnCom").Value.ToString.isNumero
                    dgvProdutos.Rows(i).Cells("vProd").Value = FormatNumber(total, 2)
                    If dtProduto.Rows(0)("Tipo").ToString.Trim = "M" Then
                        dgvProdutos.Rows(i).Cells("TProd").Value = FormatNumber(total, 2)
                    Else
                        dgvProdutos.Rows(i).Cells("TServ").Value = FormatNumber(total, 2)
                    End If
                Catch ex As Exception
                End Try
                dgvProdutos.Rows(i).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(i).Cells("LUCRO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(i).Cells("FEDERAIS").Value = FormatNumber(0, 2)
                ' Cost, profit and federal-tax columns take the form-level values sLblCustoTT,
                ' sLucroLiq and sValorTT, with 0 used when a value is not numeric; in this loop
                ' they are copied before Margem_Lucro_Unitaria runs for these rows.
                dgvProdutos.Rows(i).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), sLblCustoTT, 0), 2)
                dgvProdutos.Rows(i).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), sLucroLiq, 0), 2)
                dgvProdutos.Rows(i).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), sValorTT, 0), 2)
                dgvProdutos.Rows(i).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString.Trim
            Next
            dgvProdutos.Refresh()
            ' Rows with no product code are removed, except row i, which is the last row added by
            ' the loop above.
            For c = 0 To (dgvProdutos.RowCount - 1)
                If i = c Then Continue For
                If dgvProdutos.Rows(c).Cells("CProd").Value Is Nothing Then
                    dgvProdutos.Rows.RemoveAt(c)
                    dgvProdutos.Refresh()
                End If
            Next
            ' Margins are computed from the top row down, stopping at the first row whose product
            ' code is missing or not greater than zero.
            For i = 0 To dgvProdutos.RowCount - 1
                If dgvProdutos.Rows(i).Cells("CProd").Value IsNot Nothing AndAlso Val(dgvProdutos.Rows(i).Cells("CProd").Value.ToString) > 0 Then
                    Margem_Lucro_Unitaria(dgvProdutos, i)
                Else
                    Exit For
                End If
            Next
            ' Emptying the list and dropping the reference keeps the next call from adding the
            ' same products again; any error here is ignored.
            Try
                oFormProduto.listaProdutosDoCaralho.Clear()
                oFormProduto = Nothing
            Catch ex As Exception
            End Try
        Else
            ' Grouped mode copies every row of dtProdutoA into the grid, looking each one up by
            ' its CProd.
            If VouusarAgrupados Then
                For Each row As DataRow In dtProdutoA.Rows
                    i = dgvProdutos.Rows().Add
                    dgvProdutos.Rows(i).Cells("ID").Value = 0

                    Dim c As Integer = row("CProd").ToString
                    DadosDoProduto(c, False, "")
                    If dtProduto.Rows(0)("AEspec").ToString = False Then
                        dgvProdutos.Rows(i).Cells("NProd").ReadOnly = True
                        dgvProdutos.Rows(i).Cells("UN").ReadOnly = True
                    Else
                        dgvProdutos.Rows(i).Cells("NProd").ReadOnly = False
                        dgvProdutos.Rows(i).Cells("UN").ReadOnly = False
                    End If
                    dgvProdutos.Rows(i).Cells("CUSTO").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(i).Cells("NCM").Value = dtProduto.Rows(0)("NCM").ToString.Trim
                    dgvProdutos.Rows(i).Cells("CMC").Value = FormatNumber(dtProduto.Rows(0)("CMC").ToString.Trim.isNumero, 2)
                    dgvProdutos.Rows(i).Cells("CProd").Value = dtProduto.Rows(0)("CProd").ToString.Trim.ZeroFill(5)
                    dgvProdutos.Rows(i).Cells("CProdX").Value = dtProduto.Rows(0)("CProd").ToString.Trim.ZeroFill(5)
                    dgvProdutos.Rows(i).Cells("Ref").Value = dtProduto.Rows(0)("Ref").ToString.Trim
                    dgvProdutos.Rows(i).Cells("NProd").Value = dtProduto.Rows(0)("NProd").ToString
                    dgvProdutos.Rows(i).Cells("UN").Value = dtProduto.Rows(0)("UN").ToString
                    dgvProdutos.Rows(i).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("Venda").ToString), dtProduto.Rows(0)("Venda").ToString, 0), 4)
                    dgvProdutos.Rows(i).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString
                    Try
                        dgvProdutos.Rows(i).Cells("QCOM").Value = FormatNumber(dgvProdutos.Rows(i).Cells("QCOM").Value.ToString.isNumero, 6)
                        dgvProdutos.Rows(i).Cells("vDesc").Value = FormatNumber(dgvProdutos.Rows(i).Cells("vDesc").Value.ToString.isNumero, 2)
                        dgvProdutos.Rows(i).Cells("vOutro").Value = FormatNumber(dgvProdutos.Rows(i).Cells("vOutro").Value.ToString.isNumero, 2)
                        dgvProdutos.Rows(i).Cells("MI").Value = FormatNumber(dgvProdutos.Rows(i).Cells("MI").Value.ToString.isNumero, 2)
                    Catch ex As Exception
                        ' For a new row the quantity comes from the grouped row's Quant column, so
                        ' the grid keeps each item's grouped amount.
                        If txtQuant = 0 Then txtQuant = 1
                        dgvProdutos.Rows(i).Cells("QCOM").Value = FormatNumber(row.Item("Quant").ToString, 6)
                        dgvProdutos.Rows(i).Cells("vDesc").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(i).Cells("vOutro").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(i).Cells("MI").Value = FormatNumber(0, 2)
                    End Try
                    If CBool(permissaoUsuario.Rows(0).Item("Permis24")) Then dgvProdutos.Rows(i).Cells("vUnCom").ReadOnly = False Else dgvProdutos.Rows(i).Cells("vUnCom").ReadOnly = True
                    Dim total As Double = 0
                    Try
                        total = dgvProdutos.Rows(i).Cells("qCOM").Value.ToString.isNumero * dgvProdutos.Rows(i).Cells("vUnCom").Value.ToString.isNumero
                        dgvProdutos.Rows(i).Cells("vProd").Value = FormatNumber(total, 2)
                        If dtProduto.Rows(0)("Tipo").ToString.Trim = "M" Then
                            dgvProdutos.Rows(i).Cells("TProd").Value = FormatNumber(total, 2)
                        Else
                            dgvProdutos.Rows(i).Cells("TServ").Value = FormatNumber(total, 2)
                        End If
                    Catch ex As Exception
                    End Try
                    dgvProdutos.Rows(i).Cells("CUSTO").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(i).Cells("LUCRO").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(i).Cells("FEDERAIS").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(i).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), sLblCustoTT, 0), 2)
                    dgvProdutos.Rows(i).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), sLucroLiq, 0), 2)
                    dgvProdutos.Rows(i).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), sValorTT, 0), 2)
                    dgvProdutos.Rows(i).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString.Trim
                Next

                dgvProdutos.Refresh()
                ' Unlike the list path, this loop reads CProd without a Nothing check and stops at
                ' the first row whose code is not greater than zero.
                For i = 0 To dgvProdutos.RowCount - 1
                    If Val(dgvProdutos.Rows(i).Cells("CProd").Value.ToString) > 0 Then
                        Margem_Lucro_Unitaria(dgvProdutos, i)
                    Else
                        Exit For
                    End If
                Next
            Else
                ' Single-product path: dtProduto already holds the product. With
                ' aplicarmargemagora False a new row is appended; otherwise the row holding the
                ' current cell is filled in place.
                If aplicarmargemagora = False Then
                    i = dgvProdutos.Rows().Add
                Else
                    i = dgvProdutos.CurrentCell.RowIndex
                End If
                qLinhaestou = i
                dgvProdutos.Rows(i).Cells("ID").Value = 0
                If dtProduto.Rows(0)("AEspec").ToString = False Then
                    dgvProdutos.Rows(i).Cells("NProd").ReadOnly = True
                    dgvProdutos.Rows(i).Cells("UN").ReadOnly = True
                Else
                    dgvProdutos.Rows(i).Cells("NProd").ReadOnly = False
                    dgvProdutos.Rows(i).Cells("UN").ReadOnly = False
                End If
                dgvProdutos.Rows(i).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(i).Cells("NCM").Value = dtProduto.Rows(0)("NCM").ToString.Trim
                dgvProdutos.Rows(i).Cells("CMC").Value = FormatNumber(dtProduto.Rows(0)("CMC").ToString.Trim.isNumero, 2)
                dgvProdutos.Rows(i).Cells("CProd").Value = dtProduto.Rows(0)("CProd").ToString.Trim.ZeroFill(5)
                dgvProdutos.Rows(i).Cells("CProdX").Value = dtProduto.Rows(0)("CProd").ToString.Trim.ZeroFill(5)
                dgvProdutos.Rows(i).Cells("Ref").Value = dtProduto.Rows(0)("Ref").ToString.Trim
                dgvProdutos.Rows(i).Cells("NProd").Value = dtProduto.Rows(0)("NProd").ToString
                dgvProdutos.Rows(i).Cells("UN").Value = dtProduto.Rows(0)("UN").ToString
                dgvProdutos.Rows(i).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("Venda").ToString), dtProduto.Rows(0)("Venda").ToString, 0), 4)
                dgvProdutos.Rows(i).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString
                Try
                    dgvProdutos.Rows(i).Cells("QCOM").Value = FormatNumber(dgvProdutos.Rows(i).Cells("QCOM").Value.ToString.isNumero, 6)
                    dgvProdutos.Rows(i).Cells("vDesc").Value = FormatNumber(dgvProdutos.Rows(i).Cells("vDesc").Value.ToString.isNumero, 2)
                    dgvProdutos.Rows(i).Cells("vOutro").Value = FormatNumber(dgvProdutos.Rows(i).Cells("vOutro").Value.ToString.isNumero, 2)
                    dgvProdutos.Rows(i).Cells("MI").Value = FormatNumber(dgvProdutos.Rows(i).Cells("MI").Value.ToString.isNumero, 2)
                Catch ex As Exception
                    If txtQuant = 0 Then txtQuant = 1
                    ' A new row takes its quantity from txtQuant, which was raised to 1 if it was
                    ' 0.
                    dgvProdutos.Rows(i).Cells("QCOM").Value = FormatNumber(txtQuant, 6)
                    dgvProdutos.Rows(i).Cells("vDesc").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(i).Cells("vOutro").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(i).Cells("MI").Value = FormatNumber(0, 2)
                End Try
                ' ctec is set to 0 only in this single-product path.
                dgvProdutos.Rows(i).Cells("ctec").Value = CInt(0)
                If CBool(permissaoUsuario.Rows(0).Item("Permis24")) Then dgvProdutos.Rows(i).Cells("vUnCom").ReadOnly = False Else dgvProdutos.Rows(i).Cells("vUnCom").ReadOnly = True
                Dim total As Double = 0
                Try
                    total = dgvProdutos.Rows(i).Cells("qCOM").Value.ToString.isNumero * dgvProdutos.Rows(i).Cells("vUnCom").Value.ToString.isNumero
                    dgvProdutos.Rows(i).Cells("vProd").Value = FormatNumber(total, 2)
                    If dtProduto.Rows(0)("Tipo").ToString.Trim = "M" Then
                        dgvProdutos.Rows(i).Cells("TProd").Value = FormatNumber(total, 2)
                    Else
                        dgvProdutos.Rows(i).Cells("TServ").Value = FormatNumber(total, 2)
                    End If
                Catch ex As Exception
                End Try
                ' Cost, profit and tax columns start at zero and stay there unless margins are
                ' applied below.
                dgvProdutos.Rows(i).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(i).Cells("LUCRO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(i).Cells("FEDERAIS").Value = FormatNumber(0, 2)
                ' Here Margem_Lucro_Unitaria runs for this row before its results are copied, so
                ' the copied figures belong to this row.
                If aplicarmargemagora Then
                    Margem_Lucro_Unitaria(dgvProdutos, i)
                    dgvProdutos.Rows(i).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), sLblCustoTT, 0), 2)
                    dgvProdutos.Rows(i).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), sLucroLiq, 0), 2)
                    dgvProdutos.Rows(i).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), sValorTT, 0), 2)
                End If
                dgvProdutos.Rows(i).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString.Trim
            End If
        End If
        ' Closes the wait window for every path that reaches this point.
        Wait.BLL.Wait.Close()
        ' A document number is generated only once, when the document field is empty and dtCOI has
        ' rows; jaExecuteiele stops later calls from creating another one.
        If txtDoc.Text.Trim = "" Then
            If dtCOI.Rows.Count > 0 Then
                If Not jaExecuteiele Then
                    NovoCodigoDoc()
                    jaExecuteiele = True
                End If
            End If
        End If
    End Sub
End Class
