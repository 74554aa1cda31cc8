' Recomputes sale prices for the rows of gridNF and offers to save them. For each row, a positive
' value typed in a form text box overrides that row's own cell and is written back into it. The
' values go into one reused AlterarPrecoDeVendaBo, whose CALCULA_CMC and CALCULA_FEDERAIS results
' fill the CMC and price cells. Form fields shared with the rest of the class steer the run:
' qRowSelecionada (99999 means every row), parar (stop between rows), dv (settings view) and the
' bc5295DE/bc5295FE defaults. Only after the loop ends without an exception does it ask for
' confirmation and call AtualizarPreco_Saida or AtualizarPreco.
#Region "Imports..."

Imports Compras.BLL
Imports Cadastro.BLL
Imports Key.Entidades
Imports Key.BLL
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Loguin.BLL
Imports Loguin.Entidades
Imports View.Cadastros
Imports Solar.Core
Imports Vendas.BLL
Imports Key.LOG
Imports System.Drawing.Printing
Imports EmailUnidanfe.BLL
Imports Solar.Fiscal
Imports Solar.Fiscal.FISCAL
Imports PdfSharp.Pdf
Imports Key.EmpresaBLL
Imports Wait.BLL
#End Region

Partial Public Class frmCalcularPreco
    Inherits System.Windows.Forms.Form

#Region "Calcular Preco... Norlerel"
    ''' <summary>
    ''' Rows are handled strictly in grid order, and a row's cells are rewritten before the next row
    ''' is read, so the grid ends up holding both the rates used and the computed prices.
    ''' </summary>
    Sub CALCULA_PRECO_NORLEREL()

        ' Starts as True so that only a loop that ends without an exception clears it and allows
        ' the confirmation and save step.
        Dim erro As Boolean = True

        dtProdutoOperacao = New DataTable
        ' Snapshot of the grid taken before any cell is changed by the calculation below; the
        ' empty table created just above is replaced at once.
        dtProdutoOperacao = GetDataTableFromDataGridView(gridNF)

        Wait.BLL.Wait.Show("Aguarde!!!" & vbNewLine & "Calculando valores para os produtos da Relação.")

        With Pb
            .Minimum = 0
            .Value = 0
            .Step = 1
            .Maximum = dtProduto.Rows.Count
            .DisplayFormat = "{0}%" & " " & "Aguarde >>. Calculando valores para os produtos da Relação. !!!"
            .Visible = True
        End With

        'Calcular preços...
        Dim Prods As New AlterarPrecoDeVendaBo
        Try
            Dim Ilin As Integer = 0
            Dim bl99999 As Boolean = False
            If qRowSelecionada <> 99999 Then
                bl99999 = True
                Ilin = qRowSelecionada
            End If
            With gridNF
                For Ilin = 0 To .RowCount - 1

                    ' Checked once per row, so a stop takes effect only between rows; the Finally
                    ' block clears it for the next run.
                    If parar = True Then Exit For
                    If bl99999 = True Then Ilin = qRowSelecionada

                    ' The same Prods object serves every row, so these flags are reset each pass;
                    ' any property not assigned in a pass keeps the previous row's value.
                    Prods.souNorlerel = True
                    Prods.OPTANTE_SIMPLES = False
                    Prods.FORAESTADO = False
                    Prods.Antecipado_Garantido = 0.0

                    'se célula estiver vazia, a leitura para.
                    If .Rows(Ilin).Cells("CProd").Value.ToString = "" Then Exit For
                    'Verifica se existe a fábrica no grid da relação.
                    If isNumero(.Rows(Ilin).Cells("fabrica").Value.ToString) = 0 Then Continue For

                    ' The settings row with CHAVE 202 supplies the default federal rate; if no row
                    ' matches, dblASimples keeps whatever value it already had.
                    filtro = "CHAVE = 202"
                    dv.RowFilter = filtro
                    If dv.Count > 0 Then
                        dblASimples = isNumero(dv(0).Row("Dados").ToString)
                    End If

                    If isNumero(txtAIF.Text.Trim) > 0 Then dblASimples = isNumero(txtAIF.Text)

                    ' With PIS status "04" the PIS and COFINS rates are taken out of the federal
                    ' rate, e.g. 12 - (0.65 + 3) = 8.35.
                    If gridNF.Rows(Ilin).Cells("CSTPIS").Value.ToString = "04" Then
                        dblASimples = FormatNumber(CDbl(dblASimples - (sAlicPISN + sAlicCOFINSN)), 2)
                    End If

                    'Verifica quais impostos que serão recolhido para carga fiscal
                    Dim bc5295DE As Double = Me.bc5295DE, bc5295FE As Double = Me.bc5295FE

                    ' Row-level ICMS bases replace the form defaults only when at least one of the
                    ' three cells is positive; when both bases are zero but ART is positive, ART
                    ' is used for both.
                    If isNumero(.Rows(Ilin).Cells("BCICMS_INT").Value.ToString) > 0 OrElse
                    isNumero(.Rows(Ilin).Cells("BCICMS_EXT").Value.ToString) > 0 OrElse
                    isNumero(.Rows(Ilin).Cells("ART").Value.ToString) > 0 Then

                        bc5295DE = isNumero(.Rows(Ilin).Cells("BCICMS_INT").Value.ToString)
                        bc5295FE = isNumero(.Rows(Ilin).Cells("BCICMS_EXT").Value.ToString)

                        If bc5295FE = 0 AndAlso bc5295DE = 0 Then
                            bc5295DE = isNumero(.Rows(Ilin).Cells("ART").Value.ToString)
                            bc5295FE = isNumero(.Rows(Ilin).Cells("ART").Value.ToString)
                        End If

                    End If

                    ' A positive txtART wins over both the row cells and the defaults, for inside
                    ' and outside bases alike.
                    If isNumero(txtART.Text.Trim) > 0 Then
                        bc5295DE = isNumero(txtART.Text.Trim)
                        bc5295FE = bc5295DE
                    End If

                    ' The chosen base is stored in the ART cell first, and RT is read back from
                    ' that cell.
                    .Rows(Ilin).Cells("ART").Value = FormatNumber(bc5295DE, 2)

                    Prods.RT = .Rows(Ilin).Cells("ART").Value

                    If isNumero(txtAIF.Text.Trim) > 0 Then
                        If isNumero(txtAIF.Text.Trim) <= dblASimples Then
                            Prods.Federais = isNumero(txtAIF.Text.Trim)
                        Else
                            Prods.Federais = dblASimples
                        End If
                        .Rows(Ilin).Cells("AIF").Value = FormatNumber(isNumero(txtAIF.Text.Trim), 2)
                    Else

                        ' A blank or zero AIF cell falls back to dblASimples and is written back,
                        ' so every processed row leaves this block with a formatted AIF.
                        If isNumero(.Rows(Ilin).Cells("AIF").Value.ToString) > 0 Then
                            If isNumero(.Rows(Ilin).Cells("AIF").Value.ToString) <= dblASimples Then
                                Prods.Federais = isNumero(.Rows(Ilin).Cells("AIF").Value.ToString)
                            Else
                                Prods.Federais = dblASimples
                            End If
                            .Rows(Ilin).Cells("AIF").Value = FormatNumber(isNumero(.Rows(Ilin).Cells("AIF").Value.ToString), 2)
                        Else
                            Prods.Federais = dblASimples
                            .Rows(Ilin).Cells("AIF").Value = FormatNumber(dblASimples, 2)
                        End If


                    End If

                    Prods.Fabrica = isNumero(.Rows(Ilin).Cells("fabrica").Value.ToString)

                    If isNumero(txtADesc.Text.Trim) > 0 Then
                        Prods.Desconto = isNumero(txtADesc.Text.Trim)
                        .Rows(Ilin).Cells("ADescC").Value = isNumero(txtADesc.Text.Trim)
                    Else
                        Prods.Desconto = isNumero(.Rows(Ilin).Cells("ADescC").Value.ToString)
                    End If


                    ' Called only after Fabrica and Desconto are assigned for this row, so it
                    ' works on the current row's factory price and discount.
                    Prods.Fabrica_Liquido()

                    If optStReais.Checked = True Then 'Calcular ....

                        If isNumero(txtVtrib.Text.Trim) > 0.0 Then
                            Prods.VALOR_ST = isNumero(txtVtrib.Text.Trim)
                            .Rows(Ilin).Cells("AFx").Value = isNumero(txtVtrib.Text.Trim)
                        Else
                            Prods.VALOR_ST = isNumero(gridNF.Rows(Ilin).Cells("AFx").Value.ToString)
                        End If
                    Else 'em %
                        If isNumero(gridNF.Rows(Ilin).Cells("AFx").Value.ToString) > 0 Then
                            Prods.VALOR_ST = isNumero(gridNF.Rows(Ilin).Cells("AFx").Value.ToString)
                        End If
                    End If

                    If isNumero(txtAGST.Text.Trim) > 0 Then
                        Prods.CARGA_MERIA_SIMPLIFICADA = isNumero(txtAGST.Text.Trim)
                        .Rows(Ilin).Cells("AST").Value = isNumero(txtAGST.Text.Trim)
                    Else
                        Prods.CARGA_MERIA_SIMPLIFICADA = isNumero(.Rows(Ilin).Cells("AST").Value.ToString)
                    End If

                    If isNumero(txtART.Text.Trim) > 0 Then
                        Prods.RT = isNumero(txtART.Text.Trim)
                        .Rows(Ilin).Cells("ART").Value = isNumero(txtART.Text.Trim)
                    Else
                        Prods.RT = isNumero(.Rows(Ilin).Cells("ART").Value.ToString)
                    End If

                    ' With no ICMS base on either side there is nothing to apply RT to, so it is
                    ' cleared in both the object and the grid.
                    If bc5295DE <= 0.0 AndAlso bc5295FE <= 0.0 Then
                        Prods.RT = 0.0
                        .Rows(Ilin).Cells("ART").Value = 0 'ZERA AQUI
                    End If

                    Prods.ICMSC = 0.0

                    If isNumero(txtAICMSD.Text.Trim) > 0 Then
                        Prods.ICMSD = isNumero(txtAICMSD.Text.Trim)
                        .Rows(Ilin).Cells("AICMSD").Value = isNumero(txtAICMSD.Text.Trim)

                    Else
                        Prods.ICMSD = isNumero(.Rows(Ilin).Cells("AICMSD").Value.ToString)
                    End If

                    ' Any positive ST amount excludes ICMS and RT for the row, in the object and
                    ' in the three grid cells.
                    If Prods.VALOR_ST > 0 Then
                        Prods.ICMSD = 0D : Prods.ICMSC = 0D : Prods.RT = 0D
                        .Rows(Ilin).Cells("ART").Value = 0
                        .Rows(Ilin).Cells("AICMSD").Value = 0
                        .Rows(Ilin).Cells("AICMSC").Value = 0
                    End If

                    If isNumero(txtAIPI.Text.Trim) > 0 Then
                        Prods.IPI = isNumero(txtAIPI.Text.Trim)
                        .Rows(Ilin).Cells("AIPI").Value = isNumero(txtAIPI.Text.Trim)
                    Else
                        Prods.IPI = isNumero(.Rows(Ilin).Cells("AIPI").Value.ToString)
                    End If

                    If isNumero(txtAFrete.Text.Trim) > 0 Then
                        Prods.Frete = isNumero(txtAFrete.Text.Trim)
                        .Rows(Ilin).Cells("AFrete").Value = isNumero(txtAFrete.Text.Trim)
                    Else
                        Prods.Frete = isNumero(.Rows(Ilin).Cells("AFrete").Value.ToString)
                    End If

                    ' The extra value is added to txtAFrete, not to the row's freight, e.g.
                    ' txtAFrete blank and txtAsTrib 5 sets Frete to 5 and replaces the row's
                    ' AFrete.
                    If isNumero(txtAsTrib.Text.Trim) > 0 Then
                        Prods.Frete = isNumero(txtAFrete.Text.Trim) + isNumero(txtAsTrib.Text.Trim)
                        .Rows(Ilin).Cells("AFrete").Value = (isNumero(txtAFrete.Text.Trim) + isNumero(txtAsTrib.Text.Trim))
                    End If


                    If isNumero(txtAOutros.Text.Trim) > 0 Then
                        Prods.Outro = isNumero(txtAOutros.Text.Trim)
                        .Rows(Ilin).Cells("AOutro").Value = isNumero(txtAOutros.Text.Trim)
                    Else
                        Prods.Outro = isNumero(.Rows(Ilin).Cells("AOutro").Value.ToString)
                    End If

                    If isNumero(txtAGST.Text.Trim) > 0 Then
                        Prods.Antecipado_Garantido = isNumero(txtAGST.Text.Trim)
                        .Rows(Ilin).Cells("AST").Value = isNumero(txtAGST.Text.Trim)
                    Else
                        Prods.Antecipado_Garantido = isNumero(.Rows(Ilin).Cells("AST").Value.ToString)
                    End If

                    If isNumero(txtACOmis.Text.Trim) > 0 Then
                        Prods.Comissao = isNumero(txtACOmis.Text.Trim)
                        .Rows(Ilin).Cells("AComis").Value = isNumero(txtACOmis.Text.Trim)
                    Else
                        Prods.Comissao = isNumero(.Rows(Ilin).Cells("AComis").Value.ToString)
                    End If


                    If isNumero(txtMM.Text.Trim) > 0 Then
                        Prods.MLPMi = isNumero(txtMM.Text.Trim)
                        .Rows(Ilin).Cells("AVMinimo").Value = isNumero(txtMM.Text.Trim)
                    Else
                        Prods.MLPMi = isNumero(.Rows(Ilin).Cells("AVMinimo").Value.ToString)
                    End If


                    If isNumero(txtMPr.Text.Trim) > 0 Then
                        Prods.MLPRr = isNumero(txtMPr.Text.Trim)
                        .Rows(Ilin).Cells("AVPromo").Value = isNumero(txtMPr.Text.Trim)
                    Else
                        Prods.MLPRr = isNumero(.Rows(Ilin).Cells("AVPromo").Value.ToString)
                    End If

                    If isNumero(txtMP.Text.Trim) > 0 Then
                        Prods.MLPRz = isNumero(txtMP.Text.Trim)
                        .Rows(Ilin).Cells("AVenda").Value = isNumero(txtMP.Text.Trim)

                    Else
                        Prods.MLPRz = isNumero(.Rows(Ilin).Cells("AVenda").Value.ToString)
                    End If

                    If isNumero(txtMV.Text.Trim) > 0 Then
                        Prods.MLPVi = isNumero(txtMV.Text.Trim)
                        .Rows(Ilin).Cells("AVVista").Value = isNumero(txtMV.Text.Trim)
                    Else
                        Prods.MLPVi = isNumero(.Rows(Ilin).Cells("AVVista").Value.ToString)
                    End If

                    ' With txtVtrib zero, a positive row AFx clears ICMS and RT. A positive
                    ' txtVtrib always clears them. The CST 60/500 check runs only when txtVtrib is
                    ' neither zero nor positive.
                    If isNumero(txtVtrib.Text.Trim) = 0.0 Then
                        If isNumero(.Rows(Ilin).Cells("AFx").Value.ToString) > 0.0 Then
                            Prods.ICMSC = 0.0 : Prods.ICMSD = 0.0
                            Prods.b5291DE = 0.0 : Prods.b5291FE = 0.0
                            Prods.RT = 0.0 : bc5295DE = 0.0
                            .Rows(Ilin).Cells("AICMSC").Value = 0
                            .Rows(Ilin).Cells("AICMSD").Value = 0
                            .Rows(Ilin).Cells("ART").Value = 0
                        End If
                    Else
                        If isNumero(txtVtrib.Text.Trim) > 0 Then
                            Prods.ICMSC = 0.0 : Prods.ICMSD = 0.0
                            Prods.b5291DE = 0.0 : Prods.b5291FE = 0.0
                            Prods.RT = 0.0 : bc5295DE = 0.0
                            .Rows(Ilin).Cells("AICMSC").Value = 0
                            .Rows(Ilin).Cells("AICMSD").Value = 0
                            .Rows(Ilin).Cells("ART").Value = 0
                        Else
                            Dim xxCst1 As Double = Val(.Rows(Ilin).Cells("CST").Value.ToString)
                            If xxCst1 = 60 OrElse xxCst1 = 500 Then
                                Prods.ICMSC = 0.0 : Prods.ICMSD = 0.0
                                Prods.b5291DE = 0.0 : Prods.b5291FE = 0.0
                                Prods.RT = 0.0 : bc5295DE = 0.0
                                .Rows(Ilin).Cells("AICMSC").Value = 0
                                .Rows(Ilin).Cells("AICMSD").Value = 0
                                .Rows(Ilin).Cells("ART").Value = 0
                            End If
                        End If
                    End If
                    'TRATAR ART
                    Select Case CInt(.Rows(Ilin).Cells("CST").Value.ToString)
                        ' Only CST 20 keeps the ART rate; every other CST clears it. A CST cell
                        ' that CInt cannot convert throws and ends the whole run through the
                        ' Catch.
                        Case Is = 20
                        Case Else : bc5295DE = 0.0 : .Rows(Ilin).Cells("ART").Value = 0 : Prods.RT = 0.0
                    End Select


                    ' In percent mode the ST amount is rebuilt here from txtVtrib, or set to zero
                    ' when txtVtrib is not positive, so ST reaches the calculation as an amount.
                    If optStReais.Checked = False Then  'Em Porcentagem

                        If isNumero(txtVtrib.Text.Trim) > 0.0 Then
                            ' The percentage applies to the Fabrica, IPI and Frete values that
                            ' Prods holds at this point, e.g. (100 + 10 + 5) * 20 / 100 = 23.
                            Dim vbse As Double = Prods.Fabrica + Prods.IPI + Prods.Frete
                            Dim vTRaux As Double = 0
                            vTRaux = isNumero(txtVtrib.Text.Trim)
                            vTRaux = vbse * vTRaux / 100

                            ' A row that already has AFx, when the company's PrefixoNFe is 1,
                            ' always takes the percentage. Otherwise only CST 60, 500, 202 and 203
                            ' do, and every other CST jumps to zerar.
                            If isNumero(.Rows(Ilin).Cells("AFx").Value.ToString) > 0.0 AndAlso DadosEmpresaLogada.PrefixoNFe = 1.0 Then

                            Else
                                Dim iCST As Double = Val(.Rows(Ilin).Cells("CST").Value)

                                If iCST <> 60 AndAlso iCST <> 500 AndAlso iCST <> 202 AndAlso iCST <> 203 Then
                                    GoTo zerar
                                End If

                            End If

                            ' Gold marks the rows that received a percentage-based ST amount.
                            gridNF.Rows(Ilin).Cells("CProd").Style.BackColor = Color.Gold

                            Prods.VALOR_ST = vTRaux
                            .Rows(Ilin).Cells("AFx").Value = vTRaux
                            GoTo fim
zerar:
                            Prods.VALOR_ST = 0.0
                            .Rows(Ilin).Cells("AFx").Value = 0
fim:
                        Else
                            Prods.VALOR_ST = 0.0
                            .Rows(Ilin).Cells("AFx").Value = 0
                        End If
                    End If

                    ' CMC is computed before the federal step, and the five result properties are
                    ' read only after both calls, rounded to two places.
                    Prods.CALCULA_CMC()
                    Prods.CALCULA_FEDERAIS()

                    .Rows(Ilin).Cells("CMC").Value = FormatNumber(Prods.VALOR_CMC, 2)
                    .Rows(Ilin).Cells("Venda").Value = FormatNumber(Prods.PRECO_PRAZO, 2)
                    .Rows(Ilin).Cells("VMinimo").Value = FormatNumber(Prods.PRECO_MINIMO, 2)
                    .Rows(Ilin).Cells("VVista").Value = FormatNumber(Prods.PRECO_VISTA, 2)
                    .Rows(Ilin).Cells("VPromo").Value = FormatNumber(Prods.PRECO_PROMOCAO, 2)
                    ' Pending UI events are processed between rows so the form repaints and the
                    ' progress bar advances during long runs.
                    Application.DoEvents()
                    Pb.PerformStep()
                    If Pb.Value = Pb.Maximum Then Pb.Value = 0


                    ' In single-row mode the sentinel is restored before Button2 is clicked, so
                    ' whatever that click triggers sees "all rows" again.
                    If bl99999 = True Then
                        qRowSelecionada = 99999
                        bl99999 = False
                        Button2.PerformClick()
                        Exit For
                    End If

                Next

            End With

            ' Also reached when the loop exits early on an empty product code or on parar, so a
            ' partial run still leads to the save prompt.
            erro = False

        Catch ex As Exception
            erro = True
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, CType(2, MessageBoxButtons), CType(0, MessageBoxType))
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and on error, so the bar is hidden and the stop flag cleared
            ' whatever happened.
            Pb.Value = 0 : Pb.Visible = False : Prods = Nothing
            GC.Collect() : Me.parar = False
        End Try

        If erro = False Then
            ' Only a No result abandons the save; any other dialog result goes on to update.
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE alterar os valores dos itens para opção escolhida ?" & vbNewLine &
                                            "Lembrando que.: Caso esteja fazendo alterações do valor de um documento de SAÍDA, esta alteração não afetará o valor do produto no cadastro do produto na base de dados.",
                                                CType(5, MessageBoxButtons), CType(0, MessageBoxType))
            frmModalGlobal.ShowDialog()
            Dim xr1 As DialogResult = frmModalGlobal.DialogResult
            If xr1 = DialogResult.No Then Exit Sub

            Dim blAtualiza As Boolean = False

            ' An exception from either update routine is swallowed, leaving blAtualiza False, so
            ' no success message appears.
            Try
                Wait.BLL.Wait.Show("Aguarde... Atualizando valores.")
                ' Index 1 of the filter combo selects the exit-document update path; any other
                ' index uses AtualizarPreco.
                If cboFiltrar.SelectedIndex = 1 Then
                    blAtualiza = AtualizarPreco_Saida()
                Else
                    blAtualiza = AtualizarPreco()
                End If
            Catch ex As Exception
            Finally
                Wait.BLL.Wait.Close()
            End Try

            ' The completion message is shown only when the chosen update routine returned True.
            If blAtualiza = True Then
                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Alteração do Preço de Venda do Produto !.", "Atualização de Preço Concluída !!!", CType(0, MessageBoxButtons), CType(0, MessageBoxType))
                frmModalGlobal.ShowDialog()

            End If
        End If

    End Sub
#End Region

End Class
