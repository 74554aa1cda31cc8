' Recomputes the cost and sale prices of the products listed in gridNF and then, once the user
' confirms, saves them. For each row, rates come either from the header text boxes or from the
' row's own cells; a positive header value wins and is also written back into the row, while zero
' leaves the row's value in place. The rates go into one reused AlterarPrecoVenda_SebraeBo
' instance, and CALCULA_CMC_SEBRAE fills in the CMC and the four prices that go back into the
' grid. Form-level state steers the run: qRowSelecionada (99999 means every row), parar to stop
' early, dv for the stored Simples rate, and Pb for progress.
Imports System.Data.SqlClient
Imports Solar
Imports Compras.BLL
Imports Cadastro.BLL
Imports Key.BLL
Imports System.Data.Sql
Imports Solar.Core
Imports Solar.Extencao.ExtencaoSolar
Imports Key.Entidades
Imports Key.LOG
Imports Solar.MSG
Imports Key.EmpresaBLL
Imports Compras
Imports Solar.Window


Partial Public Class frmCalcularPreco
    Inherits System.Windows.Forms.Form

#Region "Calculo SEBRAE"

    Public Sub CALCULA_PRECO_SEBRAE()
        Dim ReturnErro As Boolean = True
        dtProdutoOperacao = New DataTable
        ' Snapshot of the grid taken before any row is recalculated, so dtProdutoOperacao holds
        ' the values as they were before this pass.
        dtProdutoOperacao = GetDataTableFromDataGridView(gridNF)
        With Pb
            Pb.Minimum = 0
            Pb.Value = 0
            Pb.Step = 1
            ' Maximum is the total row count, but rows skipped by Continue For never step the bar,
            ' so it may not reach the end.
            Pb.Maximum = gridNF.Rows.Count
            Pb.DisplayFormat = "{0}% Aguarde >>. Calculando valores para os produtos da Relação. !!!"
            Pb.Visible = True
        End With
        ' A single instance serves every row, so any property not assigned for a row keeps the
        ' value left by the previous row.
        Dim oClasse As New AlterarPrecoVenda_SebraeBo
        Try
            Dim iLinha As Integer = 0
            Dim bVerIndividual As Boolean = False
            ' 99999 is the "no single row chosen" marker; any other value limits the pass to that
            ' one row index.
            If qRowSelecionada <> 99999 Then
                bVerIndividual = True
                iLinha = qRowSelecionada
            End If
            With gridNF
                For iLinha = 0 To .RowCount - 1
                    If parar Then Exit For
                    ' In single-row mode the loop counter is replaced by the chosen row on every
                    ' pass, and the Exit For further down ensures only one pass runs.
                    If bVerIndividual = True Then iLinha = qRowSelecionada
                    ' Processing stops at the first row with an empty product code, so rows below
                    ' it are not recalculated.
                    If .Rows(iLinha).Cells("CProd").Value.ToString = "" Then Exit For
                    ' Rows with a zero factory cost are skipped and none of their cells are
                    ' changed.
                    If isNumero(.Rows(iLinha).Cells("fabrica").Value.ToString) = 0 Then Continue For

                    ' The Simples rate is read again for every row from the entry with key 202, so
                    ' the PIS/COFINS deduction below starts from the stored rate whenever that
                    ' entry exists.
                    filtro = "CHAVE = " & 202 & ""
                    dv.RowFilter = filtro
                    If dv.Count > 0 Then dblASimples = isNumero(dv(0).Row("Dados").ToString)

                    ' Same pattern as the following blocks: a positive header value overrides the
                    ' row and is stored in the row's cell, otherwise the cell's own value is
                    ' passed on.
                    If isNumero(txtMM.Text.Trim) > 0 Then
                        oClasse.ML_MINIMO = isNumero(txtMM.Text.Trim)
                        .Rows(iLinha).Cells("AVMinimo").Value = isNumero(txtMM.Text.Trim)
                    Else
                        oClasse.ML_MINIMO = isNumero(.Rows(iLinha).Cells("AVMinimo").Value.ToString)
                    End If

                    If isNumero(txtMPr.Text.Trim) > 0 Then
                        oClasse.ML_PROMOCAO = isNumero(txtMPr.Text.Trim)
                        .Rows(iLinha).Cells("AVPromo").Value = isNumero(txtMPr.Text.Trim)
                    Else
                        oClasse.ML_PROMOCAO = isNumero(.Rows(iLinha).Cells("AVPromo").Value.ToString)
                    End If

                    If isNumero(txtMP.Text.Trim) > 0 Then
                        oClasse.ML_PRAZO = isNumero(txtMP.Text.Trim)
                        .Rows(iLinha).Cells("AVenda").Value = isNumero(txtMP.Text.Trim)
                    Else
                        oClasse.ML_PRAZO = isNumero(.Rows(iLinha).Cells("AVenda").Value.ToString)
                    End If

                    If isNumero(txtMV.Text.Trim) > 0 Then
                        oClasse.ML_VISTA = isNumero(txtMV.Text.Trim)
                        .Rows(iLinha).Cells("AVVista").Value = isNumero(txtMV.Text.Trim)
                    Else
                        oClasse.ML_VISTA = isNumero(.Rows(iLinha).Cells("AVVista").Value.ToString)
                    End If

                    'SimplesPersonalizado
                    If isNumero(txtAIF.Text.Trim) > 0 Then dblASimples = isNumero(txtAIF.Text)
                    ' Example for PIS CST "04": a Simples rate of 8.00 with sAlicPISN 0.65 and
                    ' sAlicCOFINSN 3.00 becomes 8.00 - 3.65 = 4.35, rounded to 2 decimals.
                    Dim sCSTPIS As String = gridNF.Rows(iLinha).Cells("CSTPIS").Value.ToString
                    Select Case sCSTPIS
                        Case "04"
                            dblASimples = FormatNumber(dblASimples - (sAlicPISN + sAlicCOFINSN), 2) 'TIRA O PIS /COFINS
                        Case Else

                    End Select


                    ' FEDERAIS is the smaller of the requested rate and dblASimples. With txtAIF =
                    ' 6 on a CST "04" row, dblASimples is 6 - 3.65 = 2.35, so FEDERAIS is 2.35
                    ' while the AIF cell still shows 6.00.
                    If isNumero(txtAIF.Text.Trim) > 0 Then
                        'CASO ESTEJA PREENCHIDO SOMENTE O SIMPLES CALCULAR EM PORCENTAO
                        If isNumero(txtAIF.Text.Trim) <= dblASimples Then
                            oClasse.FEDERAIS = isNumero(txtAIF.Text.Trim)
                        Else
                            oClasse.FEDERAIS = dblASimples
                        End If
                        .Rows(iLinha).Cells("AIF").Value = FormatNumber(isNumero(txtAIF.Text.Trim), 2)
                    Else
                        ' A row rate above the Simples rate is capped the same way. A zero row
                        ' rate falls back to dblASimples, which is then written into the cell.
                        If isNumero(.Rows(iLinha).Cells("AIF").Value.ToString) > 0 Then
                            'CASO ESTEJA PREENCHIDO SOMENTE O SIMPLES CALCULAR EM PORCENTAO
                            If isNumero(.Rows(iLinha).Cells("AIF").Value.ToString) <= dblASimples Then
                                oClasse.FEDERAIS = isNumero(.Rows(iLinha).Cells("AIF").Value.ToString)
                            Else
                                oClasse.FEDERAIS = dblASimples
                            End If
                            .Rows(iLinha).Cells("AIF").Value = FormatNumber(isNumero(.Rows(iLinha).Cells("AIF").Value.ToString), 2)
                        Else
                            'caso nao exista valor
                            oClasse.FEDERAIS = dblASimples
                            .Rows(iLinha).Cells("AIF").Value = FormatNumber(dblASimples, 2)
                        End If
                    End If

                    'FÁBRICA
                    oClasse.Fabrica = isNumero(.Rows(iLinha).Cells("fabrica").Value.ToString)


                    'DESCONTO EM PORCENTAGEM

                    oClasse.DescontoEmPercentual = True


                    'DESCONTO
                    If isNumero(txtADesc.Text.Trim) > 0 Then
                        oClasse.Desconto = isNumero(txtADesc.Text.Trim)
                        .Rows(iLinha).Cells("ADescC").Value = isNumero(txtADesc.Text.Trim)
                    Else
                        oClasse.Desconto = isNumero(.Rows(iLinha).Cells("ADescC").Value.ToString)
                    End If


                    ' 0 is passed to the business object as the price selector and is set again
                    ' before the calculation.
                    oClasse.bytVerQualdosPrecos = 0

                    'ICMS INTERNO EM SUBSTITUIÇÃO TRIBIUTÁRIA.
                    'Tributado ICMS
                    'CALCULA EM PERCENTUAL 
                    oClasse.calcularICMSSTEmPercentual = False

                    ' Value-based ST: a positive txtVtrib is applied as the row's ST amount, and
                    ' the row's CST and its existing AFx decide whether the row counts as
                    ' substituted.
                    If oClasse.calcularICMSSTEmPercentual = False Then
                        If isNumero(txtVtrib.Text.Trim) > 0 Then
                            Dim dblValorIcmsST As Double = isNumero(txtVtrib.Text.Trim)
                            Dim dblCST As Double
                            Dim bCSTSubstituido As Boolean
                            ' A row that already has an ST value counts as substituted only when
                            ' PrefixoNFe is 1. In that case dblCST stays 0, but the ElseIf below
                            ' is not reached because bCSTSubstituido is True.
                            If isNumero(.Rows(iLinha).Cells("AFx").Value.ToString) > 0 AndAlso DadosEmpresaLogada.PrefixoNFe = 1 Then
                                bCSTSubstituido = True
                            Else
                                ' Val turns "00" and an empty cell into 0, so both land in the
                                ' 20/0 branch that clears ST.
                                dblCST = Val(.Rows(iLinha).Cells("CST").Value)
                                bCSTSubstituido = dblCST = 60
                            End If
                            If bCSTSubstituido Then
                                ' Gold marks the product code of rows that were treated as
                                ' substituted.
                                gridNF.Rows(iLinha).Cells("CProd").Style.BackColor = Color.Gold
                                oClasse.ICMSST = dblValorIcmsST
                                'CASO NAO TENHA VALOR PARA ESTA VARIAVEL UTILIZAR O VALOR DA NOTA DA ORIGEM
                                .Rows(iLinha).Cells("AFx").Value = dblValorIcmsST
                            ElseIf dblCST = 20 OrElse dblCST = 0 Then
                                oClasse.ICMSST = 0
                                .Rows(iLinha).Cells("AFx").Value = 0
                            Else
                                oClasse.ICMSST = dblValorIcmsST
                                'CASO NAO TENHA VALOR PARA ESTA VARIAVEL UTILIZAR O VALOR DA NOTA DA ORIGEM
                                .Rows(iLinha).Cells("AFx").Value = dblValorIcmsST
                                ' Rows with other CSTs still get the ST value, but their code cell
                                ' is reset to white.
                                gridNF.Rows(iLinha).Cells("CProd").Style.BackColor = Color.White
                            End If

                        Else
                            ' With no positive header ST value, ST is cleared for every row in
                            ' this mode.
                            oClasse.ICMSST = 0
                            .Rows(iLinha).Cells("AFx").Value = 0
                        End If
                    Else
                        'CALCULA EM PORCENTAGEM
                        If isNumero(txtVtrib.Text.Trim) > 0 Then
                            Dim Ir2017 As Boolean
                            Dim cSTICMS2017 As Double
                            ' Percentage-based ST: the same prefix test applies, otherwise CSTs
                            ' 60, 500, 202 and 203 mark the row as substituted.
                            If isNumero(.Rows(iLinha).Cells("AFx").Value.ToString) > 0 AndAlso DadosEmpresaLogada.PrefixoNFe = 1 Then
                                Ir2017 = True
                            Else
                                cSTICMS2017 = Val(.Rows(iLinha).Cells("CST").Value)
                                '500 - ICMS cobrado anteriormente por substituição tributária (substituído) ou por antecipação  
                                'Itens isentos não alcançados pelo ICMS ST 
                                '202 - Tributadas pelo Simples Nacional com permissão de crédito e com cobrança do ICMS por 
                                'ST 
                                '203 - Isenção do ICMS nas faixas de receita bruta e cobrança do ICMS por ST 
                                '102 Tributada pelo Simples Nacional sem permissão de crédito 
                                Ir2017 = If(cSTICMS2017 = 60 OrElse cSTICMS2017 = 500 OrElse cSTICMS2017 = 202 OrElse cSTICMS2017 = 203, True, False)
                            End If


                            If Ir2017 Then
                                gridNF.Rows(iLinha).Cells("CProd").Style.BackColor = Color.Gold
                                oClasse.ICMSST = isNumero(txtVtrib.Text.Trim)
                                'CASO NAO TENHA VALOR PARA ESTA VARIAVEL UTILIZAR O VALOR DA NOTA DA ORIGEM
                                .Rows(iLinha).Cells("AFx").Value = isNumero(txtVtrib.Text.Trim)
                            Else
                                '20, 102, 900 e 90, estão sem cobrança, 00 está como Tributada
                                'qdo for 20, 102, 900 e 90 nao lançar o ICMS sobre o Simples.
                                'qdo 00 - Tributada integralmente lançar o ICMS sobre o Simples.
                                If cSTICMS2017 = 20 OrElse cSTICMS2017 = 00 OrElse cSTICMS2017 = 90 OrElse cSTICMS2017 = 900 OrElse cSTICMS2017 = 102 Then
                                    ' Only the listed CSTs clear ST here. Any other CST leaves the
                                    ' AFx cell as it was and keeps the ICMSST set for the previous
                                    ' row.
                                    oClasse.ICMSST = 0
                                    .Rows(iLinha).Cells("AFx").Value = 0
                                End If
                            End If

                        Else
                            oClasse.ICMSST = 0
                            .Rows(iLinha).Cells("AFx").Value = 0
                        End If

                    End If




                    ' The ICMS base starts from the form value bc5295DE. If the row has any base
                    ' or ART value, BCICMS_INT is used, falling back to ART when BCICMS_INT is 0.
                    ' A positive txtART overrides both.
                    Dim dbBaseICmsDifereliTem As Double = bc5295DE
                    If (isNumero(.Rows(iLinha).Cells("BCICMS_INT").Value.ToString) > 0 OrElse isNumero(.Rows(iLinha).Cells("BCICMS_EXT").Value.ToString) > 0) OrElse isNumero(.Rows(iLinha).Cells("ART").Value.ToString) > 0 Then
                        dbBaseICmsDifereliTem = isNumero(.Rows(iLinha).Cells("BCICMS_INT").Value.ToString)
                        If dbBaseICmsDifereliTem = 0 Then
                            dbBaseICmsDifereliTem = isNumero(.Rows(iLinha).Cells("ART").Value.ToString)
                        End If
                    End If
                    If isNumero(txtART.Text.Trim) > 0 Then
                        dbBaseICmsDifereliTem = isNumero(txtART.Text.Trim)
                    End If
                    ' Only CST 20 keeps this base; every other CST sets it to 0 before it is shown
                    ' in ART.
                    Select Case Val(.Rows(iLinha).Cells("CST").Value.ToString)
                        Case 20
                        Case Else
                            dbBaseICmsDifereliTem = 0
                    End Select
                    .Rows(iLinha).Cells("ART").Value = FormatNumber(dbBaseICmsDifereliTem, 2)

                    ' A positive txtART is put into RT and ART even on rows whose CST just zeroed
                    ' the base; the deferral check near the end zeroes RT again for those rows.
                    If isNumero(txtART.Text.Trim) > 0 Then
                        oClasse.RT = isNumero(txtART.Text.Trim)
                        .Rows(iLinha).Cells("ART").Value = isNumero(txtART.Text.Trim)
                    Else
                        oClasse.RT = isNumero(.Rows(iLinha).Cells("ART").Value.ToString)
                    End If



                    'ICMS INTERNO EM PORCENTAGEM
                    If isNumero(txtAICMSC.Text.Trim) > 0 Then
                        oClasse.ICMSC = isNumero(txtAICMSC.Text.Trim)
                        .Rows(iLinha).Cells("AICMSC").Value = isNumero(txtAICMSC.Text.Trim)
                    Else
                        oClasse.ICMSC = isNumero(.Rows(iLinha).Cells("AICMSC").Value.ToString)
                    End If


                    'ICMS DIFERIDO EM PORCENTAGEM
                    If isNumero(txtAICMSD.Text.Trim) > 0 Then
                        oClasse.ICMSD = isNumero(txtAICMSD.Text.Trim)
                        .Rows(iLinha).Cells("AICMSD").Value = isNumero(txtAICMSD.Text.Trim)
                    Else
                        oClasse.ICMSD = isNumero(.Rows(iLinha).Cells("AICMSD").Value.ToString)
                    End If


                    'IPI EM PORCENTAGEM
                    If isNumero(txtAIPI.Text.Trim) > 0 Then
                        oClasse.IPI = isNumero(txtAIPI.Text.Trim)
                        .Rows(iLinha).Cells("AIPI").Value = isNumero(txtAIPI.Text.Trim)
                    Else
                        oClasse.IPI = isNumero(.Rows(iLinha).Cells("AIPI").Value.ToString)
                    End If


                    'FRETE
                    If isNumero(txtAFrete.Text.Trim) > 0 Then
                        oClasse.Frete = isNumero(txtAFrete.Text.Trim)
                        .Rows(iLinha).Cells("AFrete").Value = isNumero(txtAFrete.Text.Trim)
                    Else
                        oClasse.Frete = isNumero(.Rows(iLinha).Cells("AFrete").Value.ToString)
                    End If

                    ' When txtAsTrib is positive, freight becomes txtAFrete plus txtAsTrib and
                    ' replaces the row's own freight. For example, 2 + 1.5 gives 3.5, and 0 + 1.5
                    ' gives 1.5 even if the row had a freight value.
                    If isNumero(txtAsTrib.Text.Trim) > 0 Then
                        oClasse.Frete = (isNumero(txtAFrete.Text.Trim) + isNumero(txtAsTrib.Text.Trim))
                        .Rows(iLinha).Cells("AFrete").Value = isNumero(txtAFrete.Text.Trim) + isNumero(txtAsTrib.Text.Trim)
                    End If

                    'OUTROS
                    If isNumero(txtAOutros.Text.Trim) > 0 Then
                        oClasse.OUTROS = isNumero(txtAOutros.Text.Trim)
                        .Rows(iLinha).Cells("AOutro").Value = isNumero(txtAOutros.Text.Trim)
                    Else
                        oClasse.OUTROS = isNumero(.Rows(iLinha).Cells("AOutro").Value.ToString)
                    End If

                    'COMISSÃO
                    If isNumero(txtACOmis.Text.Trim) > 0 Then
                        oClasse.COMISSAO = isNumero(txtACOmis.Text.Trim)
                        .Rows(iLinha).Cells("AComis").Value = isNumero(txtACOmis.Text.Trim)
                    Else
                        oClasse.COMISSAO = isNumero(.Rows(iLinha).Cells("AComis").Value.ToString)
                    End If

                    oClasse.bytVerQualdosPrecos = 0

                    'FX
                    If isNumero(txtVtrib.Text.Trim) = 0 Then
                        If isNumero(.Rows(iLinha).Cells("AFx").Value.ToString) > 0 Then
                            oClasse.ICMSC = 0
                            oClasse.ICMSD = 0
                            oClasse.RT = 0
                            dbBaseICmsDifereliTem = 0
                            .Rows(iLinha).Cells("AICMSC").Value = 0
                            .Rows(iLinha).Cells("AICMSD").Value = 0
                            .Rows(iLinha).Cells("ART").Value = 0
                        End If
                    Else
                        ' The inner CST test under Else runs only when txtVtrib is nonzero but not
                        ' positive, because any positive value takes the first branch.
                        If isNumero(txtVtrib.Text.Trim) > 0 Then
                            oClasse.ICMSC = 0
                            oClasse.ICMSD = 0
                            oClasse.RT = 0
                            dbBaseICmsDifereliTem = 0
                            .Rows(iLinha).Cells("AICMSC").Value = 0
                            .Rows(iLinha).Cells("AICMSD").Value = 0
                            .Rows(iLinha).Cells("ART").Value = 0
                        Else
                            Dim cstICMS As Double
                            cstICMS = Val(.Rows(iLinha).Cells("CST").Value.ToString)
                            If cstICMS = 60 OrElse cstICMS = 500 OrElse cstICMS = 202 OrElse cstICMS = 203 Then
                                oClasse.ICMSC = 0
                                oClasse.ICMSD = 0
                                oClasse.RT = 0
                                dbBaseICmsDifereliTem = 0
                                .Rows(iLinha).Cells("AICMSC").Value = 0
                                .Rows(iLinha).Cells("AICMSD").Value = 0
                                .Rows(iLinha).Cells("ART").Value = 0

                            End If

                        End If
                    End If

                    'DIFERIMENTO DE ICMS
                    If dbBaseICmsDifereliTem = 0 Then
                        oClasse.RT = 0
                        dbBaseICmsDifereliTem = 0
                        .Rows(iLinha).Cells("ART").Value = 0
                    End If

                    ' A False result becomes an exception with no message. The Catch below shows
                    ' it, ends the loop, and blocks saving, while rows already processed keep
                    ' their new values.
                    Dim bCalculou As Boolean = oClasse.CALCULA_CMC_SEBRAE
                    If Not bCalculou Then Throw New Exception()
                    ' ST is written back from the business object, so a value changed by the
                    ' calculation replaces what was put in AFx above.
                    .Rows(iLinha).Cells("AFx").Value = FormatNumber(oClasse.ICMSST, 2)
                    .Rows(iLinha).Cells("CMC").Value = FormatNumber(oClasse.CMC, 2)
                    .Rows(iLinha).Cells("Venda").Value = FormatNumber(oClasse.VALOR_PRAZO, 2)
                    .Rows(iLinha).Cells("VMinimo").Value = FormatNumber(oClasse.VALOR_MINIMO, 2)
                    .Rows(iLinha).Cells("VVista").Value = FormatNumber(oClasse.VALOR_VISTA, 2)
                    .Rows(iLinha).Cells("VPromo").Value = FormatNumber(oClasse.VALOR_PROMOCAO, 2)
                    ' Lets pending UI events run so the grid and bar repaint, and any change to
                    ' parar made by those events is seen at the top of the next pass.
                    Application.DoEvents()

                    Pb.PerformStep()
                    ' The bar returns to 0 when it fills rather than staying full.
                    If Pb.Value = Pb.Maximum Then
                        Pb.Value = 0
                    End If
                    ' After the chosen row, the marker is reset to 99999 so the next run covers
                    ' every row, Button2 is clicked, and the loop ends.
                    If bVerIndividual = True Then
                        qRowSelecionada = 99999
                        bVerIndividual = False
                        Button2.PerformClick()
                        Exit For
                    End If
                Next
            End With
            ' Reached when the loop ends normally, including a stop through parar or at an empty
            ' product code; only this path leads to the save prompt.
            ReturnErro = False
        Catch ex As Exception
            ReturnErro = True
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Pb.Value = 0
            Pb.Visible = False
            oClasse = Nothing
            GC.Collect()

            ' parar is cleared in Finally so a stop request does not carry over and end the next
            ' run at once.
            parar = False
        End Try

        If ReturnErro = False Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE alterar os valores dos itens para opção escolhida ?" & vbNewLine & "Lembrando que.: Caso esteja fazendo alterações do valor de um documento de SAÍDA, esta alteração não afetará o valor do produto no cadastro do produto na base de dados.", MetroMessageBox.MessageType.Perguntar, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' Only an explicit No cancels; any other dialog result goes on to saving.
            Select Case frmModalGlobal.DialogResult
                Case DialogResult.No
                    Exit Sub
            End Select

            Dim bReturn As Boolean = False
            ' Index 1 of cboFiltrar saves through the outgoing-document routine; every other index
            ' uses AtualizarPreco.
            If cboFiltrar.SelectedIndex = 1 Then
                bReturn = AtualizarPreco_Saida()
            Else
                bReturn = AtualizarPreco()
            End If

            ' The completion message appears only when the chosen save routine returns True.
            If bReturn Then
                frmModalGlobal = New MetroMessageBox("Alteração do Preço de Venda do Produto !.", "Atualização de Preço Concluída !!!", 0, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If

    End Sub
#End Region

End Class
