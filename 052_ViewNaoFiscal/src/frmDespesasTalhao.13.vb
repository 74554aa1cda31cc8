' Part of a Windows Forms form that keeps a grid of material and service lines (dgvProdutos) bound
' to the DataTable dtProdutosDGV, and works out line values, running totals and a margin figure
' from it. TotalizaItem walks the grid, rewrites each row's numeric cells, recomputes the line
' value, adds up cost, profit and federal amounts in form-level fields, and then turns those sums
' into sSngLucro. AdicionarProdutoNoGrid2 is called in two steps. With its default it appends an
' empty row kept in the shared field rowNew. Called with False, it fills that same row from the
' first row of dtProduto. ApagarConteudoLinhaFDP resets a row to its empty defaults.
Partial Public Class frmDespesasTalhao
    Inherits System.Windows.Forms.Form

    Public Sub TotalizaItem(Optional ByVal forcarMargem As Boolean = False)

        Dim vTotal As Double = 0
        Dim vProduto As Double = 0
        Dim vDesc As Double = 0
        Dim vOutro As Double = 0

        ' These form-level sums are reset on every call, because each row adds to them and the
        ' Finally block computes the margin from their final values.
        sLblCustoTT = 0
        sLucroLiq = 0
        sValorTT = 0
        sSngLucro = 0

        Dim Total_Servicos As Double = 0
        Dim Total_materiais As Double = 0

        Dim i As Integer = 0

        Pb.Maximum = dgvProdutos.Rows.Count

        Pb.Value = 0
        Pb.Minimum = 0
        Pb.DisplayFormat = "{0}% " & "Aguarde !!! Totalizando Documento."
        Pb.Visible = True

        Try

            For i = 0 To dgvProdutos.RowCount - 1

                ' Totalling stops at the first row whose vProd is Nothing or blank, and no row
                ' after it is counted. linhaTotalizada ends as the index of the last row that was
                ' totalled.
                If dgvProdutos.Rows(i).Cells("vProd").Value Is Nothing Then
                    Exit For
                End If

                If dgvProdutos.Rows(i).Cells("vProd").Value.ToString.Trim = "" Then
                    Exit For
                End If
                linhaTotalizada = i

                ' Each numeric cell is read through isNumero and written back as text with a fixed
                ' number of decimals: 1 for vDesc, 2 for vOutro, 4 for vUnCom and 6 for qCOM. The
                ' CDbl calls that follow then parse this formatted text in the current culture.
                dgvProdutos.Rows(i).Cells("vDesc").Value = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("vDesc").Value.ToString), 1)
                dgvProdutos.Rows(i).Cells("vOutro").Value = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("vOutro").Value.ToString), 2)
                dgvProdutos.Rows(i).Cells("vUnCom").Value = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("vUnCom").Value.ToString), 4)
                dgvProdutos.Rows(i).Cells("qCOM").Value = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("qCOM").Value.ToString), 6)

                ' vDesc works as a multiplier here, so a row with vDesc 0 adds nothing. For
                ' example, qCOM 2, vUnCom 10,5 and vDesc 1 add 21 to vTotal and store "21,00" in
                ' vProd.
                vTotal += CDbl(dgvProdutos.Rows(i).Cells("qCOM").Value.ToString) * CDbl(dgvProdutos.Rows(i).Cells("vUnCom").Value) * CDbl(dgvProdutos.Rows(i).Cells("VDesc").Value)

                dgvProdutos.Rows(i).Cells("vProd").Value = FormatNumber(CDbl(dgvProdutos.Rows(i).Cells("qCOM").Value.ToString) * CDbl(dgvProdutos.Rows(i).Cells("vUnCom").Value) * CDbl(dgvProdutos.Rows(i).Cells("VDesc").Value), 2)

                ' Adding strings to Doubles relies on implicit conversion, so a cell that does not
                ' parse as a number throws and sends control to the Catch block.
                vDesc += dgvProdutos.Rows(i).Cells("vDesc").Value.ToString
                vOutro += dgvProdutos.Rows(i).Cells("vOutro").Value.ToString

                vProduto += dgvProdutos.Rows(i).Cells("vProd").Value.ToString

                dgvProdutos.Rows(i).Cells("vProd").Value = FormatNumber(CDbl(dgvProdutos.Rows(i).Cells("vProd").Value.ToString), 2)

                ' A Tipo of exactly "M" after trimming counts the row as material, and any other
                ' value counts it as a service.
                If dgvProdutos.Rows(i).Cells("Tipo").Value.ToString.Trim = "M" Then
                    Total_materiais += Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("vProd").Value.ToString)
                Else
                    Total_Servicos += Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("vProd").Value.ToString)
                End If


                ' With forcarMargem, each row's CUSTO, LUCRO and FEDERAIS are overwritten with the
                ' sums of the rows before it, taken before this row is added. The first row
                ' therefore receives 0,00 in all three.
                If forcarMargem = True Then
                    dgvProdutos.Rows(i).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT) = True, sLblCustoTT, 0), 2)
                    dgvProdutos.Rows(i).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq) = True, sLucroLiq, 0), 2)
                    dgvProdutos.Rows(i).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT) = True, sValorTT, 0), 2)
                End If

                ' Per-unit amounts are weighted by quantity. For example, CUSTO 5 with qCOM 3 adds
                ' 15 to sLblCustoTT.
                sLblCustoTT += dgvProdutos.Rows(i).Cells("CUSTO").Value.ToString * dgvProdutos.Rows(i).Cells("qCOM").Value.ToString
                sLucroLiq += dgvProdutos.Rows(i).Cells("LUCRO").Value.ToString * dgvProdutos.Rows(i).Cells("qCOM").Value.ToString
                sValorTT += dgvProdutos.Rows(i).Cells("FEDERAIS").Value.ToString * dgvProdutos.Rows(i).Cells("qCOM").Value.ToString

                ' Only a row whose quantity, line value and unit price are all positive enables a
                ' button. Which button depends on whether btnNovo's caption is "&Salvar". Rows
                ' that fail this check leave both buttons as they were.
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("qCOM").Value.ToString) <= 0 OrElse Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("vProd").Value.ToString) <= 0 OrElse Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("vUnCom").Value.ToString) <= 0 Then
                Else
                    If Me.btnNovo.Text = "&Salvar" Then
                        Me.btnNovo.Enabled = True
                    Else
                        Me.btnEditar.Enabled = True
                    End If
                End If

                If Pb.Value = Pb.Maximum Then Pb.Value = 0
                Pb.PerformStep()

                dgvProdutos.Rows(i).Cells("NProd").Value = dgvProdutos.Rows(i).Cells("NProd").Value.ToString.ToUpper

            Next

        Catch ex As Exception
            ' An exception ends the loop at the failing row. The Finally block still runs on the
            ' sums gathered up to that point.
            Pb.Value = 0
            Pb.Visible = False
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado !!!.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Pb.Value = 0
            Pb.Visible = False
            txtSubTotal.Text = FormatNumber(vTotal, 2)
            ' This second assignment replaces the first, so the subtotal shown is vProduto, the
            ' sum of the rounded vProd values.
            txtSubTotal.Text = FormatNumber(vProduto, 2)
            If tonoGrid = True Then
                If adicioneiNovaLinha = False Then
                End If
            End If
            ' formuladePreco picks the margin formula. 2 is profit over the product total. 1 is
            ' profit minus federal amounts, over cost. 3 is profit over cost. Any other value
            ' leaves sSngLucro at 0. For example, profit 30, federal 10 and cost 100 give 20 under
            ' formula 1. A zero divisor gives NaN or infinity as a Double instead of throwing.
            Select Case formuladePreco
                Case 2
                    sSngLucro = (sLucroLiq / vProduto) * 100
                Case 1
                    sSngLucro = sLucroLiq - sValorTT
                    sSngLucro = (sSngLucro / sLblCustoTT) * 100
                Case 3
                    sSngLucro = sLucroLiq
                    sSngLucro = (sSngLucro / sLblCustoTT) * 100
            End Select
        End Try
    End Sub
    ''' <summary>
    ''' With the default True, a blank row is appended. With False, the rowNew from an earlier True
    ''' call is filled, so that call must come first.
    ''' </summary>
    Public Sub AdicionarProdutoNoGrid2(Optional ByVal apenasaddLinhavazia As Boolean = True)

        Try

            If apenasaddLinhavazia Then

                rowNew = dtProdutosDGV.NewRow ' permite criar uma nova linha na estrutura da DataTable

                dtProdutosDGV.Rows.Add(rowNew)

                ' AcceptChanges marks the new row as unchanged in dtProdutosDGV's change tracking.
                dtProdutosDGV.AcceptChanges()

                dgvProdutos.DataSource = dtProdutosDGV

                dgvProdutos.Focus()

                ' The cursor moves to column coluna of the last grid row, and editing starts there
                ' so the user can type at once.
                dgvProdutos.CurrentCell = dgvProdutos(coluna, dgvProdutos.Rows.Count - 1)

                dgvProdutos.BeginEdit(False)


                VerificaDadosDataGridProdutosVenda()

                If adicioneiNovaLinha = True Then
                    TotalizaItem()
                End If

            Else
                ' Nothing is filled unless dtProduto holds a product, and only its first row is
                ' used.
                If dtProduto.Rows.Count = 0 Then Exit Sub
                ' The product code is zero-filled to five characters.
                rowNew.Item("CProd") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                rowNew.Item("ID") = 0

                rowNew.Item("Ref") = dtProduto.Rows(0)("Ref").ToString.Trim
                rowNew.Item("NCM") = dtProduto.Rows(0)("NCM").ToString.Trim
                rowNew.Item("NProd") = dtProduto.Rows(0)("NProd").ToString
                rowNew.Item("UN") = dtProduto.Rows(0)("UN").ToString
                rowNew.Item("qCOM") = FormatNumber(txtQuant, 2)
                rowNew.Item("vUnCom") = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("Venda").ToString) = True, CDbl(dtProduto.Rows(0)("Venda").ToString), 0), 4)

                Dim somaDebito As Double = 0

                Try

                    ' VDesc is read before this branch sets it to 0 further down, so the row's
                    ' current value is used. Any error here is swallowed, which leaves vProd,
                    ' TProd and TServ unset.
                    somaDebito = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(rowNew.Item("qCOM").ToString) * Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(rowNew.Item("vUnCom").ToString) * Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(rowNew.Item("VDesc").ToString)

                    rowNew.Item("vProd") = FormatNumber(somaDebito, 2)


                    ' The line value goes to TProd for material ("M") and to TServ for anything
                    ' else.
                    If dtProduto.Rows(0)("Tipo").ToString.Trim = "M" Then
                        rowNew.Item("TProd") = FormatNumber(somaDebito, 2)
                    Else
                        rowNew.Item("TServ") = FormatNumber(somaDebito, 2)
                    End If


                Catch exe As Exception

                End Try

                rowNew.Item("tipo") = dtProduto.Rows(0)("tipo").ToString
                rowNew.Item("CUSTO") = 0
                rowNew.Item("LUCRO") = 0
                rowNew.Item("FEDERAIS") = 0
                rowNew.Item("vDesc") = 0
                rowNew.Item("vOutro") = 0
                rowNew.Item("MI") = 0
                rowNew.Item("CMC") = 0
                rowNew.Item("ctec") = 0

                Wait.BLL.Wait.Close()


                ' A new document code is generated only when txtDoc is empty and dtCOI has rows.
                ' jaExecuteiele makes sure this happens at most once.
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

            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' The text defaults use a comma as the decimal separator, such as "0,00", to match how
    ''' FormatNumber writes values back into the grid.
    ''' </summary>
    Public Sub ApagarConteudoLinhaFDP(ByVal qLinha As Integer)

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

            ' If setting these cells throws, txtQuant is set to 1 when it is 0, and the same
            ' defaults are tried again outside this inner Try.
            Try
                dgvProdutos.Rows(qLinha).Cells("QCOM").Value = "1,00"
                dgvProdutos.Rows(qLinha).Cells("vDesc").Value = "0,0"
                dgvProdutos.Rows(qLinha).Cells("vOutro").Value = "0,00"
                dgvProdutos.Rows(qLinha).Cells("MI").Value = "0,00"
            Catch exFormat As Exception
                ' CONDIÇÂO ABAIXO POREM NÂO TENHO CERTEZA.
                'SE O USUARIO  NÂO INFORMAR A QUANTIDADE OU O USUARIO NÂO COLOCAR NENHUM CARACTER OU INFORMAR
                'UM CARACTER Q NÂO FOR NUMERAL
                If txtQuant = 0 Then
                    txtQuant = 1
                End If

                dgvProdutos.Rows(qLinha).Cells("QCOM").Value = "1,00"
                dgvProdutos.Rows(qLinha).Cells("vDesc").Value = "0,0"
                dgvProdutos.Rows(qLinha).Cells("vOutro").Value = "0,00"
                dgvProdutos.Rows(qLinha).Cells("MI").Value = "0,00"

            End Try

            ' The Permis24 flag on the first row of permissaoUsuario decides whether this row's
            ' unit price can be edited.
            If CBool(permissaoUsuario.Rows(0)("Permis24")) Then
                dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = False
            Else
                dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = True
            End If

            Dim somaDebito As Double = 0

            Try

                somaDebito = CDbl("0,00")

                ' Tipo is read from dtProduto, not from the row that was just blanked. If
                ' dtProduto is empty, the error is ignored and neither TProd nor TServ is reset.
                If dtProduto.Rows(0)("Tipo").ToString.Trim = "M" Then
                    dgvProdutos.Rows(qLinha).Cells("TProd").Value = FormatNumber(somaDebito, 2)
                Else
                    dgvProdutos.Rows(qLinha).Cells("TServ").Value = FormatNumber(somaDebito, 2)
                End If

            Catch exe As Exception

            End Try


            dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = "0,00"
            dgvProdutos.Rows(qLinha).Cells("LUCRO").Value = "0,00"
            dgvProdutos.Rows(qLinha).Cells("FEDERAIS").Value = "0,00"

            dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = "0,00"
            dgvProdutos.Rows(qLinha).Cells("LUCRO").Value = "0,00"

            dgvProdutos.Rows(qLinha).Cells("FEDERAIS").Value = "0,00"

            dgvProdutos.Rows(qLinha).Cells("Tipo").Value = ""
            ' troqueiProduto is cleared. Any error in this method is swallowed by the outer Catch
            ' without a message.
            troqueiProduto = False

        Catch ex As Exception
        End Try

    End Sub

End Class
