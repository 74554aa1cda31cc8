' Builds and totals the product lines of a requisition form's grid, dgvProdutos. ItemLinha takes a
' product key from a row, or from the search form, into dtProduto. AdicionarProdutoNoGrid2 first
' appends a blank row held in the shared field rowNew, and later fills that same row from
' dtProduto's first row. TotalizaItem normalises every filled row and writes the subtotal,
' discount, extra, product, service and margin boxes. ApagarConteudoLinhaFDP resets one row back
' to blank and zero values. Number text throughout uses a comma as the decimal separator, such as
' "0,00".
Imports View.Fiscal
Imports Key.EmpresaBLL
Imports View.Cadastros
Imports Key.BLL
Imports Key.Entidades
Imports Solar.Core
Imports Wait.BLL
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class FrmRequisicao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resolves the product for row iRow and returns True when a product was added or the row
    ''' already holds a key. acoluna is a column index, and lookups run only for columns 0 and 1.
    ''' Errors are shown in a modal box, and the result keeps whatever value it had at that point,
    ''' normally False.
    ''' </summary>
    Public Function ItemLinha(iRow As Integer, acoluna As Integer) As Boolean
        Dim resultado As Boolean = False
        Try
            Dim valor As String = ""
            ' A cell whose Value is Nothing throws on ToString, and the empty Catch swallows it.
            ' In that case valor stays "" and the method takes the lookup path.
            Try
                valor = dgvProdutos.Rows(iRow).Cells("CProd").Value.ToString.Trim
                If valor.Trim = "" Then
                    valor = dgvProdutos.Rows(iRow).Cells("Ref").Value.ToString.Trim
                End If
            Catch ex As Exception

            End Try

            ' With no code and no reference in the row, the method looks up by the Ref text. If
            ' that fails it opens the search form and jumps to the label below when the search
            ' form holds a selection.
            If valor = "" Then
                Try
                    If valor.Trim = "" Then
                        valor = dgvProdutos.Rows(iRow).Cells("Ref").Value.ToString.Trim
                    End If
                    DadosDoProduto(0, True, valor)
                    If oFormProduto IsNot Nothing Then
                        If oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                            GoTo SOMENTEADICIONEAPRODUTOSELECIONADONOGRID
                        End If
                    End If
                    ' After an add here, the check below returns True only because dtProduto still
                    ' holds the row that was found.
                    If dtProduto.Rows.Count > 0 Then
                        AdicionarProdutoNoGrid(False)
                    Else
                        If valor.Trim = "" Then
                            ChamaFormPesquisaProduto(True, True, "")
                            If oFormProduto IsNot Nothing Then
                                If oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                                    GoTo SOMENTEADICIONEAPRODUTOSELECIONADONOGRID
                                End If
                            End If
                        End If
                        If dtProduto.Rows.Count > 0 Then
                            AdicionarProdutoNoGrid(False)
                            resultado = True
                        Else
                            resultado = False
                        End If
                        Return resultado
                    End If
                    If dtProduto.Rows.Count > 0 Then
                        resultado = True
                    End If
                    Return resultado
                Catch ex As Exception
                End Try
                ' If the search form returns no selection and dtProduto is empty, the user is
                ' warned and the method returns False. Otherwise the method continues to add the
                ' product.
                ChamaFormPesquisaProduto(True, True, "")
                If oFormProduto IsNot Nothing AndAlso oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                Else
                    If dtProduto.Rows.Count = 0 Then
                        frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Para prosseguir você precisa OBRIGATÓRIAMENTE selecionar um produto.", 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        resultado = False
                        Return resultado
                    End If
                End If
' Jump target for the GoTo statements above, which leave the Try block once the search form holds
' selected products.
SOMENTEADICIONEAPRODUTOSELECIONADONOGRID:
                AdicionarProdutoNoGrid(False)
                resultado = True
            Else
                ' A key made only of digits is looked up as a numeric code, for example "00042"
                ' becomes 42. Any other text is passed as a reference string.
                If acoluna = 0 OrElse acoluna = 1 Then
                    If dtProduto.Rows.Count = 0 Then
                        If IsNumeric(valor) Then
                            DadosDoProduto(CInt(valor), True, "")
                        Else
                            DadosDoProduto(0, True, valor)
                        End If
                        If Not (dtProduto Is Nothing OrElse dtProduto.Rows.Count = 0) Then
                            If dtProduto.Rows.Count > 0 Then
                                AdicionarProdutoNoGrid(False)
                            Else
                                Return False
                            End If
                        Else
                            Return False
                        End If
                    End If
                    If dtProduto.Rows.Count = 0 Then
                        resultado = False
                        Return resultado
                    End If
                End If
                ' A non-empty key also returns True in columns other than 0 and 1, even when
                ' dtProduto has no rows.
                If dtProduto.Rows.Count > 0 Then
                    resultado = True
                End If
                If valor.Trim <> "" Then
                    resultado = True
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return resultado
    End Function

    ''' <summary>
    ''' Walks the grid rows in order and rewrites each numeric cell as formatted text before
    ''' summing. Because of this, the cells always hold normalised values after a call.
    ''' </summary>
    Public Sub TotalizaItem()

        btnNovo.Enabled = True
        btnEditar.Enabled = True
        btnParcelamento.Enabled = True

        txtHG.Text = FormatNumber(0, 2)
        Dim somaItem As Double = 0
        Dim somavalorttComDEsconto As Double = 0
        Dim somavDesc As Double = 0
        Dim somavOutro As Double = 0

        ' These form-level accumulators are reset here and then read by the margin formula in the
        ' Finally block.
        sLblCustoTT = 0
        sLucroLiq = 0
        sValorTT = 0
        sSngLucro = 0
        Dim sServico As Double = 0
        Dim sProduto As Double = 0

        Dim i As Integer = 0

        ' One progress step is taken per grid row, and the value wraps back to 0 if it reaches the
        ' maximum.
        Pb.Maximum = dgvProdutos.Rows.Count
        Pb.Value = 0
        Pb.Minimum = 0
        Pb.DisplayFormat = "{0}% " & "Aguarde !!! Totalizando Documento."
        Pb.Visible = True

        Try
            For i = 0 To dgvProdutos.RowCount - 1

                ' The loop stops at the first row with an empty vProd, so a trailing blank row is
                ' never totalled. linhaTotalizada keeps the index of the last row that was
                ' totalled.
                If dgvProdutos.Rows(i).Cells("vProd").Value Is Nothing Then Exit For
                If dgvProdutos.Rows(i).Cells("vProd").Value.ToString.Trim = "" Then Exit For
                linhaTotalizada = i

                'apenas para criar o desconto campos numerico nao 
                If ExtencaoSolar.Right(dgvProdutos.Rows(i).Cells("vDesc").Value.ToString.Trim, 1) = "%" Then
                    ' A discount typed with a trailing "%" is converted by the Percent extension
                    ' applied to the row's gross amount, qCOM times vUnCom. The typed percentage
                    ' is kept in percentualDescontoAplicar, and the cell is overwritten with the
                    ' amount.
                    Dim valorcomdeconto As Double = dgvProdutos.Rows(i).Cells("vDesc").Value.ToString.Percent((ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("qCOM").Value.ToString) * ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("vUnCom").Value.ToString)))
                    percentualDescontoAplicar = ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("vDesc").Value.ToString.Replace("%", ""))
                    dgvProdutos.Rows(i).Cells("vDesc").Value = FormatNumber(valorcomdeconto, 2)
                Else
                    dgvProdutos.Rows(i).Cells("vDesc").Value = FormatNumber(ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("vDesc").Value.ToString), 2)
                End If

                dgvProdutos.Rows(i).Cells("vOutro").Value = FormatNumber(ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("vOutro").Value.ToString), 2)
                dgvProdutos.Rows(i).Cells("vUnCom").Value = FormatNumber(ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("vUnCom").Value.ToString), 4)
                dgvProdutos.Rows(i).Cells("qCOM").Value = FormatNumber(ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("qCOM").Value.ToString), 6)

                ' vProd is first rebuilt as the gross amount, then replaced by the net amount
                ' below. Example: qCOM 2 times vUnCom 12,5000 gives 25,00; less vDesc 1,00 plus
                ' vOutro 0,50 gives 24,50.
                somaItem += CDbl(dgvProdutos.Rows(i).Cells("qCOM").Value.ToString) * CDbl(dgvProdutos.Rows(i).Cells("vUnCom").Value)
                dgvProdutos.Rows(i).Cells("vProd").Value = FormatNumber(CDbl(dgvProdutos.Rows(i).Cells("qCOM").Value.ToString) * CDbl(dgvProdutos.Rows(i).Cells("vUnCom").Value), 2)

                somavDesc += CDbl(dgvProdutos.Rows(i).Cells("vDesc").Value.ToString)
                somavOutro += CDbl(dgvProdutos.Rows(i).Cells("vOutro").Value.ToString)
                ' The cell values are strings here, and the arithmetic relies on implicit
                ' conversion from string to number.
                somavalorttComDEsconto += dgvProdutos.Rows(i).Cells("vProd").Value.ToString - dgvProdutos.Rows(i).Cells("vDesc").Value.ToString + dgvProdutos.Rows(i).Cells("vOutro").Value.ToString
                dgvProdutos.Rows(i).Cells("vProd").Value = FormatNumber(dgvProdutos.Rows(i).Cells("vProd").Value.ToString - dgvProdutos.Rows(i).Cells("vDesc").Value.ToString + dgvProdutos.Rows(i).Cells("vOutro").Value.ToString, 2)

                'totalizador de serviço
                If dgvProdutos.Rows(i).Cells("Tipo").Value.ToString.Trim = "M" Then
                    sProduto += ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("vProd").Value.ToString)
                Else
                    sServico += ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("vProd").Value.ToString)

                End If
                ' Cost, profit and the federal amount are per-unit cell values multiplied by
                ' quantity.
                sLblCustoTT += dgvProdutos.Rows(i).Cells("CUSTO").Value.ToString * dgvProdutos.Rows(i).Cells("qCOM").Value.ToString
                sLucroLiq += dgvProdutos.Rows(i).Cells("LUCRO").Value.ToString * dgvProdutos.Rows(i).Cells("qCOM").Value.ToString
                sValorTT += dgvProdutos.Rows(i).Cells("FEDERAIS").Value.ToString * dgvProdutos.Rows(i).Cells("qCOM").Value.ToString
                If Pb.Value = Pb.Maximum Then Pb.Value = 0
                Pb.PerformStep()
            Next i
        Catch ex As Exception
            Pb.Value = 0
            Pb.Visible = False
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Pb.Value = 0
            Pb.Visible = False
            txtSubTotal.Text = FormatNumber(somaItem, 2)
            txtVTotal.Text = FormatNumber(somavalorttComDEsconto, 2)
            txtvDescT.Text = FormatNumber(somavDesc, 2)
            txtvOutroT.Text = FormatNumber(somavOutro, 2)
            txtVTotP.Text = FormatNumber(sProduto, 2)
            txtVTotS.Text = FormatNumber(sServico, 2)

            ' formuladePreco chooses the margin. Case 2 is profit over the net total, for example
            ' 30 over 150 times 100 gives 20,00. Case 1 subtracts the federal amount before
            ' dividing by cost. Case 3 divides profit by cost.
            Select Case formuladePreco
                Case 2
                    sSngLucro = sLucroLiq / somavalorttComDEsconto * 100
                    txtHG.Text = FormatNumber(sSngLucro, 2)
                Case 1
                    sSngLucro = sLucroLiq - sValorTT
                    sSngLucro = sSngLucro / sLblCustoTT * 100
                    txtHG.Text = FormatNumber(sSngLucro, 2)
                Case 3
                    sSngLucro = sLucroLiq
                    sSngLucro = sSngLucro / sLblCustoTT * 100
                    txtHG.Text = FormatNumber(sSngLucro, 2)
            End Select

            ' A zero divisor gives a Double result that formats as non-numeric text. In that case
            ' the box falls back to "0,00".
            If IsNumeric(txtHG.Text) = False Then txtHG.Text = "0,00"
        End Try
    End Sub

    ''' <summary>
    ''' Call with True first to create rowNew as a blank row and put the cursor on it in column
    ''' coluna. A later call with False fills that same row from dtProduto.
    ''' </summary>
    Public Sub AdicionarProdutoNoGrid2(Optional apenasaddLinhavazia As Boolean = True)
        Try
            If apenasaddLinhavazia Then
                rowNew = dtProdutosDGV.NewRow
                dtProdutosDGV.Rows.Add(rowNew)
                dtProdutosDGV.AcceptChanges()
                dgvProdutos.DataSource = dtProdutosDGV
                dgvProdutos.Focus()
                dgvProdutos.CurrentCell = dgvProdutos(coluna, dgvProdutos.Rows.Count - 1)
                dgvProdutos.BeginEdit(False)
                VerificaDadosDataGridProdutosVenda()
                ' The grid is retotalled only when adicioneiNovaLinha is set, presumably by
                ' VerificaDadosDataGridProdutosVenda.
                If adicioneiNovaLinha = True Then
                    TotalizaItem()
                End If
                Return
            Else
                ' With no product loaded, the row is left untouched.
                If dtProduto.Rows.Count = 0 Then Return
                rowNew("CProd") = ExtencaoSolar.ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                rowNew("ID") = 0
                rowNew("Ref") = dtProduto.Rows(0)("Ref").ToString.Trim
                rowNew("NCM") = dtProduto.Rows(0)("NCM").ToString.Trim
                rowNew("NProd") = dtProduto.Rows(0)("NProd").ToString
                rowNew("UN") = dtProduto.Rows(0)("UN").ToString
                ' The quantity comes from the numeric field txtQuant. The unit price falls back to
                ' 0 when Venda is not numeric.
                rowNew("qCOM") = FormatNumber(txtQuant, 2)
                rowNew("vUnCom") = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("Venda").ToString), CDbl(dtProduto.Rows(0)("Venda").ToString), 0), 4)
                rowNew("tipo") = dtProduto.Rows(0)("tipo").ToString
                Dim vtotal As Double = 0
                Try
                    vtotal = ExtencaoSolar.isNumero(rowNew("qCOM").ToString) * ExtencaoSolar.isNumero(rowNew("vUnCom").ToString)
                    rowNew("vProd") = FormatNumber(vtotal, 2)
                    ' The line total goes into TProd for Tipo "M" and into TServ otherwise.
                    ' Failures in this calculation are ignored, which leaves those cells unset.
                    If dtProduto.Rows(0)("Tipo").ToString.Trim = "M" Then
                        rowNew("TProd") = FormatNumber(vtotal, 2)
                    Else
                        rowNew("TServ") = FormatNumber(vtotal, 2)
                    End If
                Catch ex As Exception
                End Try
                rowNew("CUSTO") = 0
                rowNew("LUCRO") = 0
                rowNew("FEDERAIS") = 0
                rowNew("vDesc") = 0
                rowNew("vOutro") = 0
                rowNew("MI") = 0
                rowNew("CMC") = 0
                ' This uses the grid's current row, which the True call placed on the last row.
                Margem_Lucro_Unitaria(dgvProdutos, dgvProdutos.CurrentRow.Index)
                Wait.BLL.Wait.Close()
                ' A new document code is generated only once, and only when the document number is
                ' still empty and dtCOI has rows.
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
    ''' Returns row qLinha to an empty product state with quantity "1,00" and all money cells at
    ''' "0,00". Any exception is ignored.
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
                ' On failure, txtQuant is raised from 0 to 1 and the same assignments are tried
                ' once more without a guard.
                If txtQuant = 0 Then txtQuant = 1
                dgvProdutos.Rows(qLinha).Cells("QCOM").Value = "1,00"
                dgvProdutos.Rows(qLinha).Cells("vDesc").Value = "0,00"
                dgvProdutos.Rows(qLinha).Cells("vOutro").Value = "0,00"
                dgvProdutos.Rows(qLinha).Cells("MI").Value = "0,00"
            End Try
            'verifica se o usuario pode alterar o valor unitario
            If permissaoUsuario.Rows(0)("Permis24") Then
                dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = False
            Else
                dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = True
            End If

            Dim vtotal As Double = 0
            Try
                vtotal = CDbl("0,00")
                ' The zero total is written to TProd or TServ based on the Tipo of dtProduto's
                ' first row. If dtProduto is empty, the step is skipped through the empty Catch.
                If dtProduto.Rows(0)("Tipo").ToString.Trim = "M" Then
                    dgvProdutos.Rows(qLinha).Cells("TProd").Value = FormatNumber(vtotal, 2)
                Else
                    dgvProdutos.Rows(qLinha).Cells("TServ").Value = FormatNumber(vtotal, 2)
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
            ' Clears the product-change flag once the row has been reset.
            troqueiProduto = False
        Catch ex As Exception

        End Try
    End Sub

End Class
