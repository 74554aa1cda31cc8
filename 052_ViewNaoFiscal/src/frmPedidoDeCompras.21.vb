' Fills the purchase order's product grid dgvProdutos in one of four ways: a blank row for typing,
' a batch of products picked in oFormProduto, the grouped items held in dtProdutoA, or the product
' already loaded into dtProduto on the current row. The tags on btnNovo and btnEditar choose the
' mode, and edit mode hands the whole job to AdicionarProdutoNoGrid2. Each filled row reads row 0
' of dtProduto, which DadosDoProduto reloads before each batch or grouped item. It then sets
' defaults for quantity, discount, other and MI, computes vProd as quantity times unit price, and
' copies cost, profit and federal values from form-level fields. Paths that fill rows end by
' closing the wait window and creating the document number once, when none exists yet.
Imports Vendas.BLL
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports NFe.View
Imports Solar.Core
Imports System.Data.SqlClient
Imports RPT.Vendas.Generic.Gerador

Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' With apenasaddLinhavazia True (the default) and no batch pending, only an empty row is added
    ''' for typing and the method returns early. With False, the current row is filled from
    ''' dtProduto, or rows are added from dtProdutoA when grouped items are chosen. A pending batch
    ''' from oFormProduto is added whatever the flag.
    ''' </summary>
    Public Sub AdicionarProdutoNoGrid(Optional apenasaddLinhavazia As Boolean = True)

        ' The grid changes only while the form is in new or edit mode, shown by the "nao"/"sim"
        ' tags; with both tags "nao" nothing is added.
        If Me.btnNovo.Tag Is "nao" Then
            If Me.btnEditar.Tag Is "nao" Then
                Exit Sub
            End If
        End If

        ' Edit mode is handled wholly by AdicionarProdutoNoGrid2, so changes below do not reach
        ' orders being edited.
        If Me.btnEditar.Tag Is "sim" Then
            AdicionarProdutoNoGrid2(apenasaddLinhavazia)
        Else

            ' The batch flag is set only while oFormProduto is still referenced and its list has
            ' entries; a batch takes precedence over the blank-row and single-product paths.
            Dim chamos3produtoos As Boolean = False

            'se tem varios produtos a serem incluidos
            If oFormProduto IsNot Nothing Then
                If oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                    chamos3produtoos = True
                End If
            End If

            Dim linha As Integer

            If chamos3produtoos = False Then
                ' The grouped-items question is asked at most once, because
                ' queroVermaisInformacoescomoessa is set before the dialog opens. A Yes turns
                ' VouusarAgrupados on, and any other answer leaves it unchanged.
                If queroVermaisInformacoescomoessa = False Then
                    If dtProdutoA.Rows.Count > 0 Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Quer que o Sistema use os Itens Agrupados no grid de Venda e suas Respectivas quantidades de Agrupamento ?", eTipoMensagem.Pergunta, eTipoBotao.LeftAndRight)
                        queroVermaisInformacoescomoessa = True
                        frmModalGlobal.ShowDialog()

                        Select Case frmModalGlobal.DialogResult
                            Case Windows.Forms.DialogResult.Yes
                                VouusarAgrupados = True
                            Case Else

                        End Select
                    End If
                Else

                    'So se for produto auxiliar, pois mesmo que usuario lata para usar o conjunto, 
                    'se no grid aux não tiver nada, não faz sentido
                    If dtProdutoA Is Nothing Then
                        ' On later calls, grouped mode is turned off when there are no grouped
                        ' items to use, even after an earlier Yes.
                        VouusarAgrupados = False
                    Else
                        ' A table that exists but has zero rows counts as no grouped items.
                        If dtProdutoA.Rows.Count = 0 Then
                            VouusarAgrupados = False
                        End If

                    End If

                End If


                ' The blank-row path adds a row, focuses the `coluna` column of it and opens the
                ' editor. Totals are recomputed only when adicioneiNovaLinha is set. Exit Sub
                ' skips the wait-window close and the document numbering at the end.
                If apenasaddLinhavazia Then
                    linha = Me.dgvProdutos.Rows.Add()
                    Me.dgvProdutos.Focus()
                    Me.dgvProdutos.CurrentCell = dgvProdutos(coluna, linha)
                    dgvProdutos.BeginEdit(False)
                    VerificaDadosDataGridProdutosVenda()

                    If adicioneiNovaLinha Then
                        TotalizaItem()
                    End If
                    Exit Sub
                End If
            End If

            If chamos3produtoos Then
                ' Each list entry is a product code; every one gets its own new row with ID 0.
                For Each item As String In oFormProduto.listaProdutosDoCaralho
                    linha = Me.dgvProdutos.Rows.Add()
                    dgvProdutos.Rows(linha).Cells("ID").Value = 0
                    'Coloca A Margem Inicial
                    Dim CProdx As Integer = item.ToString()
                    ' DadosDoProduto replaces dtProduto with this product's data, and the lines
                    ' below read only its row 0.
                    Call DadosDoProduto(CProdx, False)
                    ' When AEspec is false, description and unit are locked; otherwise the user
                    ' may edit them on this row.
                    If dtProduto.Rows(0)("AEspec").ToString() = False Then
                        dgvProdutos.Rows(linha).Cells("NProd").ReadOnly = True
                        dgvProdutos.Rows(linha).Cells("UN").ReadOnly = True
                    Else
                        dgvProdutos.Rows(linha).Cells("NProd").ReadOnly = False
                        dgvProdutos.Rows(linha).Cells("UN").ReadOnly = False
                    End If
                    ' CUSTO is zeroed here and set again after the price calculation.
                    dgvProdutos.Rows(linha).Cells("CUSTO").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(linha).Cells("NCM").Value = dtProduto.Rows(0)("NCM").ToString.Trim
                    dgvProdutos.Rows(linha).Cells("CMC").Value = FormatNumber(isNumero(dtProduto.Rows(0)("CMC").ToString.Trim), 2)
                    ' CProd and CProdX receive the same formatted code.
                    dgvProdutos.Rows(linha).Cells("CProd").Value = ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                    dgvProdutos.Rows(linha).Cells("CProdX").Value = ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                    dgvProdutos.Rows(linha).Cells("Ref").Value = dtProduto.Rows(0)("Ref").ToString.Trim
                    dgvProdutos.Rows(linha).Cells("NProd").Value = dtProduto.Rows(0)("NProd").ToString
                    dgvProdutos.Rows(linha).Cells("UN").Value = dtProduto.Rows(0)("UN").ToString
                    ' Unit price comes from the Venda column with 9 decimals; a non-numeric value
                    ' becomes 0.
                    dgvProdutos.Rows(linha).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("Venda").ToString()), CDbl(dtProduto.Rows(0)("Venda").ToString), 0), 9)
                    dgvProdutos.Rows(linha).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString
                    Try
                        ' A newly added row's cells hold Nothing, so ToString throws and the Catch
                        ' supplies the defaults. Cells that already hold values are only
                        ' reformatted.
                        dgvProdutos.Rows(linha).Cells("QCOM").Value = FormatNumber(isNumero(dgvProdutos.Rows(linha).Cells("QCOM").Value.ToString), 6)
                        dgvProdutos.Rows(linha).Cells("vDesc").Value = FormatNumber(isNumero(dgvProdutos.Rows(linha).Cells("vDesc").Value.ToString), 2)
                        dgvProdutos.Rows(linha).Cells("vOutro").Value = FormatNumber(isNumero(dgvProdutos.Rows(linha).Cells("vOutro").Value.ToString), 2)
                        dgvProdutos.Rows(linha).Cells("MI").Value = FormatNumber(isNumero(dgvProdutos.Rows(linha).Cells("MI").Value.ToString), 2)
                    Catch ex As Exception
                        ' txtQuant is raised to at least 1, though in this batch path the quantity
                        ' written is always 1.
                        If txtQuant = 0 Then
                            txtQuant = 1
                        End If
                        dgvProdutos.Rows(linha).Cells("QCOM").Value = FormatNumber(1, 6)
                        dgvProdutos.Rows(linha).Cells("vDesc").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(linha).Cells("vOutro").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(linha).Cells("MI").Value = FormatNumber(0, 2)
                    End Try
                    ' The Permis24 flag in the user's first permission row decides whether the
                    ' unit price can be edited on this row.
                    If permissaoUsuario.Rows(0)("Permis24") Then
                        dgvProdutos.Rows(linha).Cells("vUnCom").ReadOnly = False
                    Else
                        dgvProdutos.Rows(linha).Cells("vUnCom").ReadOnly = True
                    End If
                    Dim vProd As Double = 0
                    Try

                        ' Example: qCOM 2 and vUnCom 15.5 give vProd 31.00. That goes to TProd
                        ' when Tipo is "M" and to TServ for any other Tipo. Any error leaves these
                        ' cells unchanged.
                        vProd = isNumero(dgvProdutos.Rows(linha).Cells("qCOM").Value.ToString) * isNumero(dgvProdutos.Rows(linha).Cells("vUnCom").Value.ToString)
                        dgvProdutos.Rows(linha).Cells("vProd").Value = FormatNumber(vProd, 2)
                        If (dtProduto.Rows(0)("Tipo").ToString.Trim = "M") Then
                            dgvProdutos.Rows(linha).Cells("TProd").Value = FormatNumber(vProd, 2)
                        Else
                            dgvProdutos.Rows(linha).Cells("TServ").Value = FormatNumber(vProd, 2)
                        End If


                    Catch ex As Exception

                    End Try
                    dgvProdutos.Rows(linha).Cells("CUSTO").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(linha).Cells("LUCRO").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(linha).Cells("FEDERAIS").Value = FormatNumber(0, 2)
                    ' Cost, profit and federal take the current sLblCustoTT, sLucroLiq and
                    ' sValorTT when numeric, and 0 otherwise. The three zero writes above are
                    ' replaced here.
                    dgvProdutos.Rows(linha).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), sLblCustoTT, 0), 2)
                    dgvProdutos.Rows(linha).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), sLucroLiq, 0), 2)
                    dgvProdutos.Rows(linha).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), sValorTT, 0), 2)
                    dgvProdutos.Rows(linha).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString.Trim
                Next
                dgvProdutos.Refresh()

                'acaba com a linha em branco deixada pela inicialização 
                'do grid fora e dentro da nota
                For opa As Integer = 0 To dgvProdutos.RowCount - 1
                    ' Rows without a product code, other than the row added last, are removed to
                    ' drop the empty row left when the grid was set up.
                    If opa <> linha Then
                        If dgvProdutos.Rows(opa).Cells("CProd").Value Is Nothing Then
                            dgvProdutos.Rows.RemoveAt(opa)
                            dgvProdutos.Refresh()
                        End If
                    End If
                Next

                ' The unit profit margin is computed for each row from the top, stopping at the
                ' first row whose code is missing or not above 0.
                For i = 0 To dgvProdutos.RowCount - 1
                    If Not dgvProdutos.Rows(i).Cells("CProd").Value Is Nothing Then
                        If Val(dgvProdutos.Rows(i).Cells("CProd").Value.ToString) > 0 Then
                            Margem_Lucro_Unitaria(Me.dgvProdutos, i)
                        Else
                            Exit For
                        End If
                    Else
                        Exit For
                    End If
                Next
                Try
                    ' The list is cleared and the form reference released so the next call does
                    ' not add the same batch again; errors here are ignored.
                    oFormProduto.listaProdutosDoCaralho.Clear()
                    oFormProduto = Nothing
                Catch ex As Exception

                End Try


            Else
                ' The grouped path adds one row per dtProdutoA row, loading each product by the
                ' CProd of that grouped row.
                If VouusarAgrupados Then 'se quer setar no grid os itens dos conjuntos cadastrados e suas qtds agrupadas
                    For Each item As DataRow In dtProdutoA.Rows
                        linha = Me.dgvProdutos.Rows.Add()
                        dgvProdutos.Rows(linha).Cells("ID").Value = 0
                        'Coloca A Margem Inicial
                        Dim CProdx As Integer = item("CProd").ToString()
                        Call DadosDoProduto(CProdx, False)
                        If dtProduto.Rows(0)("AEspec").ToString() = False Then
                            dgvProdutos.Rows(linha).Cells("NProd").ReadOnly = True
                            dgvProdutos.Rows(linha).Cells("UN").ReadOnly = True
                        Else
                            dgvProdutos.Rows(linha).Cells("NProd").ReadOnly = False
                            dgvProdutos.Rows(linha).Cells("UN").ReadOnly = False
                        End If
                        dgvProdutos.Rows(linha).Cells("CUSTO").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(linha).Cells("NCM").Value = dtProduto.Rows(0)("NCM").ToString.Trim
                        dgvProdutos.Rows(linha).Cells("CMC").Value = FormatNumber(isNumero(dtProduto.Rows(0)("CMC").ToString.Trim), 2)
                        dgvProdutos.Rows(linha).Cells("CProd").Value = ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                        dgvProdutos.Rows(linha).Cells("CProdX").Value = ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                        dgvProdutos.Rows(linha).Cells("Ref").Value = dtProduto.Rows(0)("Ref").ToString.Trim
                        dgvProdutos.Rows(linha).Cells("NProd").Value = dtProduto.Rows(0)("NProd").ToString
                        dgvProdutos.Rows(linha).Cells("UN").Value = dtProduto.Rows(0)("UN").ToString
                        dgvProdutos.Rows(linha).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("Venda").ToString()), CDbl(dtProduto.Rows(0)("Venda").ToString), 0), 9)
                        dgvProdutos.Rows(linha).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString
                        Try
                            ' As in the batch path, an empty new row makes this throw, and the
                            ' Catch fills the defaults.
                            dgvProdutos.Rows(linha).Cells("QCOM").Value = FormatNumber(isNumero(dgvProdutos.Rows(linha).Cells("QCOM").Value.ToString), 6)
                            dgvProdutos.Rows(linha).Cells("vDesc").Value = FormatNumber(isNumero(dgvProdutos.Rows(linha).Cells("vDesc").Value.ToString), 2)
                            dgvProdutos.Rows(linha).Cells("vOutro").Value = FormatNumber(isNumero(dgvProdutos.Rows(linha).Cells("vOutro").Value.ToString), 2)
                            dgvProdutos.Rows(linha).Cells("MI").Value = FormatNumber(isNumero(dgvProdutos.Rows(linha).Cells("MI").Value.ToString), 2)
                        Catch ex As Exception
                            If txtQuant = 0 Then
                                txtQuant = 1
                            End If
                            ' Here the quantity default is the grouped row's Quant, e.g. 3 becomes
                            ' 3 with six decimals, instead of the fixed 1 of the batch path.
                            dgvProdutos.Rows(linha).Cells("QCOM").Value = FormatNumber(item("Quant").ToString, 6)
                            dgvProdutos.Rows(linha).Cells("vDesc").Value = FormatNumber(0, 2)
                            dgvProdutos.Rows(linha).Cells("vOutro").Value = FormatNumber(0, 2)
                            dgvProdutos.Rows(linha).Cells("MI").Value = FormatNumber(0, 2)
                        End Try
                        If permissaoUsuario.Rows(0)("Permis24") Then
                            dgvProdutos.Rows(linha).Cells("vUnCom").ReadOnly = False
                        Else
                            dgvProdutos.Rows(linha).Cells("vUnCom").ReadOnly = True
                        End If
                        Dim vProd As Double = 0
                        Try
                            vProd = isNumero(dgvProdutos.Rows(linha).Cells("qCOM").Value.ToString) * isNumero(dgvProdutos.Rows(linha).Cells("vUnCom").Value.ToString)
                            dgvProdutos.Rows(linha).Cells("vProd").Value = FormatNumber(vProd, 2)
                            ' Tipo "M" puts the line value in TProd; any other Tipo puts it in
                            ' TServ.
                            If (dtProduto.Rows(0)("Tipo").ToString.Trim = "M") Then
                                dgvProdutos.Rows(linha).Cells("TProd").Value = FormatNumber(vProd, 2)
                            Else
                                dgvProdutos.Rows(linha).Cells("TServ").Value = FormatNumber(vProd, 2)
                            End If


                        Catch ex As Exception

                        End Try
                        dgvProdutos.Rows(linha).Cells("CUSTO").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(linha).Cells("LUCRO").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(linha).Cells("FEDERAIS").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(linha).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), sLblCustoTT, 0), 2)
                        dgvProdutos.Rows(linha).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), sLucroLiq, 0), 2)
                        dgvProdutos.Rows(linha).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), sValorTT, 0), 2)
                        dgvProdutos.Rows(linha).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString.Trim
                    Next
                    dgvProdutos.Refresh()
                    ' Margins are computed from the first row down until a row's code is not above
                    ' 0.
                    For i = 0 To dgvProdutos.RowCount - 1
                        If Val(dgvProdutos.Rows(i).Cells("CProd").Value.ToString) > 0 Then
                            Margem_Lucro_Unitaria(Me.dgvProdutos, i)
                        Else
                            Exit For
                        End If
                    Next
                Else
                    ' The single-product path fills the row that holds the current cell. It uses
                    ' dtProduto as already loaded, since DadosDoProduto is not called here.
                    linha = dgvProdutos.CurrentCell.RowIndex
                    dgvProdutos.Rows(linha).Cells("ID").Value = 0
                    ' The same AEspec rule as in the loops decides whether description and unit
                    ' are editable.
                    If dtProduto.Rows(0)("AEspec").ToString() = False Then
                        dgvProdutos.Rows(linha).Cells("NProd").ReadOnly = True
                        dgvProdutos.Rows(linha).Cells("UN").ReadOnly = True
                    Else
                        dgvProdutos.Rows(linha).Cells("NProd").ReadOnly = False
                        dgvProdutos.Rows(linha).Cells("UN").ReadOnly = False
                    End If
                    dgvProdutos.Rows(linha).Cells("CUSTO").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(linha).Cells("NCM").Value = dtProduto.Rows(0)("NCM").ToString.Trim
                    dgvProdutos.Rows(linha).Cells("CMC").Value = FormatNumber(isNumero(dtProduto.Rows(0)("CMC").ToString.Trim), 2)
                    dgvProdutos.Rows(linha).Cells("CProd").Value = ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                    dgvProdutos.Rows(linha).Cells("CProdX").Value = ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                    dgvProdutos.Rows(linha).Cells("Ref").Value = dtProduto.Rows(0)("Ref").ToString.Trim
                    dgvProdutos.Rows(linha).Cells("NProd").Value = dtProduto.Rows(0)("NProd").ToString
                    dgvProdutos.Rows(linha).Cells("UN").Value = dtProduto.Rows(0)("UN").ToString
                    dgvProdutos.Rows(linha).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("Venda").ToString()), CDbl(dtProduto.Rows(0)("Venda").ToString), 0), 9)
                    dgvProdutos.Rows(linha).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString
                    Try
                        ' Existing quantity, discount, other and MI values on the current row are
                        ' kept and reformatted; a missing value makes this throw and the Catch
                        ' applies defaults.
                        dgvProdutos.Rows(linha).Cells("QCOM").Value = FormatNumber(isNumero(dgvProdutos.Rows(linha).Cells("QCOM").Value.ToString), 6)
                        dgvProdutos.Rows(linha).Cells("vDesc").Value = FormatNumber(isNumero(dgvProdutos.Rows(linha).Cells("vDesc").Value.ToString), 2)
                        dgvProdutos.Rows(linha).Cells("vOutro").Value = FormatNumber(isNumero(dgvProdutos.Rows(linha).Cells("vOutro").Value.ToString), 2)
                        dgvProdutos.Rows(linha).Cells("MI").Value = FormatNumber(isNumero(dgvProdutos.Rows(linha).Cells("MI").Value.ToString), 2)
                    Catch ex As Exception
                        If txtQuant = 0 Then
                            txtQuant = 1
                        End If
                        ' The default quantity here is txtQuant, raised to 1 above when it was 0.
                        dgvProdutos.Rows(linha).Cells("QCOM").Value = FormatNumber(txtQuant, 6)
                        dgvProdutos.Rows(linha).Cells("vDesc").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(linha).Cells("vOutro").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(linha).Cells("MI").Value = FormatNumber(0, 2)
                    End Try
                    ' The unit price is unlocked only when Permis24 is set for the user.
                    If permissaoUsuario.Rows(0)("Permis24") Then
                        dgvProdutos.Rows(linha).Cells("vUnCom").ReadOnly = False
                    Else
                        dgvProdutos.Rows(linha).Cells("vUnCom").ReadOnly = True
                    End If
                    Dim vProd As Double = 0
                    Try

                        ' Same line value as in the loops: quantity times unit price, rounded to 2
                        ' decimals for display.
                        vProd = isNumero(dgvProdutos.Rows(linha).Cells("qCOM").Value.ToString) * isNumero(dgvProdutos.Rows(linha).Cells("vUnCom").Value.ToString)
                        dgvProdutos.Rows(linha).Cells("vProd").Value = FormatNumber(vProd, 2)
                        If (dtProduto.Rows(0)("Tipo").ToString.Trim = "M") Then
                            dgvProdutos.Rows(linha).Cells("TProd").Value = FormatNumber(vProd, 2)
                        Else
                            dgvProdutos.Rows(linha).Cells("TServ").Value = FormatNumber(vProd, 2)
                        End If


                    Catch ex As Exception

                    End Try
                    dgvProdutos.Rows(linha).Cells("CUSTO").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(linha).Cells("LUCRO").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(linha).Cells("FEDERAIS").Value = FormatNumber(0, 2)
                    ' The current form-level cost, profit and federal values are copied onto this
                    ' single row.
                    dgvProdutos.Rows(linha).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), sLblCustoTT, 0), 2)
                    dgvProdutos.Rows(linha).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), sLucroLiq, 0), 2)
                    dgvProdutos.Rows(linha).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), sValorTT, 0), 2)
                    dgvProdutos.Rows(linha).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString.Trim
                End If

            End If

            ' The batch, grouped and single-product paths all reach this close; the blank-row path
            ' returns before it.
            Wait.BLL.Wait.Close()
            ' NovoCodigoDoc runs once per form instance while jaExecuteiele is False, and only
            ' when txtDoc is blank and dtCOI has rows.
            If txtDoc.Text.Trim = "" Then
                If dtCOI.Rows.Count > 0 Then
                    If jaExecuteiele = False Then
                        Call NovoCodigoDoc()
                        jaExecuteiele = True
                    End If
                End If
            End If

        End If

    End Sub
End Class
