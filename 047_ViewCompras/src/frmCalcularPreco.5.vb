' Recalculates sale prices for the product rows of gridNF and then, after a confirmation dialog,
' saves them through AtualizarPreco or AtualizarPreco_Saida. For each row, one
' AlterarPrecoDeVendaBo instance is loaded with costs, taxes and margins; a non-zero value typed
' in a form text box overrides the row's cell and is also written back into that cell. The row's
' CST code then clears ICMS and RT values that do not apply and decides how substitution tax (ST)
' is charged, before CALCULA_CMC and CALCULA_FEDERAIS produce the cost and the four prices written
' back to the grid. The loop shares form state with the rest of the class: parar can stop it
' between rows, and qRowSelecionada, unless it holds the sentinel 99999, limits the run to a
' single row. A failure anywhere in the loop shows an error box and skips the save step.
Imports Compras.BLL.ComprasBo
Imports Vendas.BLL.VendasBo
Imports Extencoes_Solar.Solar.Extencao
Imports View.Cadastros
Imports Solar.Core.SEMELHANCA
Imports Key.BLL.MensageiroBo
Imports System.Data.OleDb

Partial Public Class frmCalcularPreco
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works on the grid in place: cells are updated row by row while a progress bar tracks the
    ''' pass. The database is touched only at the end, when the dialog was not answered No and the
    ''' chosen update method reports success.
    ''' </summary>
    Public Sub CALCULA_PRECO_SYRILIO()
        ' Starts true so that only a loop that ends without throwing clears it and lets the
        ' confirmation and save steps run.
        Dim bErro As Boolean = True

        dtProdutoOperacao = New DataTable
        ' Filled from the grid before any cell is changed by the loop below.
        dtProdutoOperacao = gridNF.GetDataTableFromDataGridView

        Pb.Minimum = 0
        Pb.Value = 0
        Pb.Step = 1
        ' The bar counts every grid row; in single-row mode it advances only one step before being
        ' hidden.
        Pb.Maximum = gridNF.Rows.Count
        Pb.DisplayFormat = "{0}% Aguarde >>. Calculando valores para os produtos da Relação. !!!"
        Pb.Visible = True


        ' One business object serves every row, so any property assigned only under a condition
        ' below keeps the previous row's value when that condition is false.
        Dim precoBo As New Cadastro.BLL.AlterarPrecoDeVendaBo

        Try
            Dim jrItens As Integer = 0


            Dim isRowSelected As Boolean = False

            ' 99999 is the sentinel for no selected row; any other value puts the loop into
            ' single-row mode.
            If (Not qRowSelecionada = 99999) Then
                isRowSelected = True
                jrItens = qRowSelecionada
            End If

            With gridNF
                ' In single-row mode the counter is overwritten with qRowSelecionada inside the
                ' loop, so the start value 0 is not used there.
                For jrItens = 0 To .RowCount - 1
                    ' parar is checked before each row; the DoEvents call at the end of a pass is
                    ' what lets UI events set it.
                    If parar Then
                        Exit For
                    End If
                    If isRowSelected Then
                        jrItens = qRowSelecionada
                    End If
                    ' The first row with an empty product code is treated as the end of the list;
                    ' rows after it are not priced.
                    If .Rows(jrItens).Cells("CProd").Value.ToString() = "" Then
                        Exit For
                    End If

                    ' Rows with no factory cost are skipped and keep their current values.
                    If isNumero(.Rows(jrItens).Cells("fabrica").Value.ToString) = 0 Then
                        Continue For
                    End If
                    ' The default federal rate comes from the configuration row with CHAVE 202 in
                    ' dv; a positive txtAIF replaces it just below.
                    filtro = "CHAVE = 202"

                    dv.RowFilter = filtro

                    If (dv.Count > 0) Then
                        dblASimples = isNumero(dv.Item(0).Row("Dados").ToString())
                    End If

                    If isNumero(txtAIF.Text.Trim) > 0 Then
                        dblASimples = isNumero(txtAIF.Text)
                    End If
                    '------  30-12-2014
                    If .Rows(jrItens).Cells("CSTPIS").Value.ToString() = "04" Then
                        ' For CST PIS 04 the PIS and COFINS rates are taken out of the federal
                        ' rate; e.g. a rate of 10 with sAlicPISN + sAlicCOFINSN = 3.65 leaves
                        ' 6.35.
                        dblASimples = FormatNumber(dblASimples - (sAlicPISN + sAlicCOFINSN), 2)
                    End If

                    ' The RT bases start from the form-level values and are replaced by the row's
                    ' own ICMS bases when any of BCICMS_INT, BCICMS_EXT or ART is positive.
                    Dim bc5295DE As Double = Me.bc5295DE
                    Dim bc5295FE As Double = Me.bc5295FE
                    If (isNumero(.Rows(jrItens).Cells("BCICMS_INT").Value.ToString) > 0 OrElse
                        isNumero(.Rows(jrItens).Cells("BCICMS_EXT").Value.ToString) > 0) OrElse
                       isNumero(.Rows(jrItens).Cells("ART").Value.ToString) > 0 Then
                        bc5295DE = isNumero(.Rows(jrItens).Cells("BCICMS_INT").Value.ToString)
                        bc5295FE = isNumero(.Rows(jrItens).Cells("BCICMS_EXT").Value.ToString)
                        ' When the row has no ICMS base of its own, ART supplies both; e.g. INT 0,
                        ' EXT 0 and ART 12 give 12 for both bases.
                        If bc5295FE = 0 AndAlso bc5295DE = 0 Then
                            bc5295DE = isNumero(.Rows(jrItens).Cells("ART").Value.ToString)
                            bc5295FE = isNumero(.Rows(jrItens).Cells("ART").Value.ToString)
                        End If
                    End If

                    ' Insere RT via TextBox...
                    If isNumero(txtART.Text.Trim()) > 0 Then
                        ' A positive txtART overrides the row and sets both bases to the same
                        ' value.
                        bc5295DE = isNumero(txtART.Text.Trim())
                        bc5295FE = bc5295DE
                    End If

                    ' Alguns CST não tem RetenÇão do ICMS
                    Dim xCST = CInt(.Rows(jrItens).Cells("CST").Value.ToString())
                    ' Only CST 20 keeps the RT bases; every other code clears them here and in
                    ' precoBo before ART is written back.
                    If xCST <> 20 Then
                        precoBo.b5291DE = 0
                        precoBo.b5291FE = 0
                        bc5295DE = 0
                        bc5295FE = 0
                    End If
                    .Rows(jrItens).Cells("ART").Value = FormatNumber(bc5295DE, 2)


                    ' Bases reach precoBo only when positive; a zero base leaves whatever precoBo
                    ' already holds.
                    If bc5295FE > 0 Then
                        precoBo.b5291FE = bc5295FE
                    End If
                    If bc5295DE > 0 Then
                        precoBo.b5291DE = bc5295DE
                    End If


                    ' Federais is capped at dblASimples, the rate after the CSTPIS deduction.
                    ' Example: txtAIF 10 with a PIS/COFINS deduction of 3.65 gives Federais 6.35,
                    ' while the AIF cell shows 10.00.
                    If isNumero(txtAIF.Text.Trim()) > 0 Then
                        ' Federais (PIS/COFINS/SIMPLES)
                        If isNumero(txtAIF.Text.Trim()) <= dblASimples Then
                            precoBo.Federais = isNumero(txtAIF.Text.Trim())
                            ' AIF
                        Else
                            precoBo.Federais = dblASimples
                        End If
                        ' AIF
                        .Rows(jrItens).Cells("AIF").Value = FormatNumber(isNumero(txtAIF.Text.Trim()), 2)
                    Else
                        ' Federais (PIS/COFINS/SIMPLES)
                        If isNumero(.Rows(jrItens).Cells("AIF").Value.ToString()) > 0 Then
                            ' The same cap applies to a row-level AIF when nothing is typed; with
                            ' neither, the CHAVE 202 rate after deduction is used and shown.
                            If isNumero(.Rows(jrItens).Cells("AIF").Value.ToString()) <= dblASimples Then
                                precoBo.Federais = isNumero(.Rows(jrItens).Cells("AIF").Value.ToString())
                                ' AIF
                            Else
                                precoBo.Federais = dblASimples
                            End If
                            ' AIF
                            .Rows(jrItens).Cells("AIF").Value = FormatNumber(isNumero(.Rows(jrItens).Cells("AIF").Value.ToString()), 2)
                        Else
                            ' Federais (PIS/COFINS/SIMPLES)
                            precoBo.Federais = dblASimples
                            ' AIF
                            .Rows(jrItens).Cells("AIF").Value = FormatNumber(dblASimples, 2)
                        End If 'AIF
                    End If 'txtAIF
                    ' Fabrica
                    precoBo.Fabrica = isNumero(.Rows(jrItens).Cells("fabrica").Value.ToString())
                    '-------------------------------------
                    ' Se o campo estiver preenchido... Não vai pegar o valor deste campo na Tela, mas sim deste que está informado... 
                    If isNumero(txtADesc.Text.Trim()) > 0 Then ' Desconto
                        'ADescC
                        precoBo.Desconto = isNumero(txtADesc.Text.Trim())
                        .Rows(jrItens).Cells("ADescC").Value = isNumero(txtADesc.Text.Trim())
                    Else
                        ' Fabrica and Desconto are both set before Fabrica_Liquido runs on the
                        ' next lines.
                        precoBo.Desconto = isNumero(.Rows(jrItens).Cells("ADescC").Value.ToString)
                    End If


                    ' Tratar CMC
                    precoBo.Fabrica_Liquido()
                    ' VSTF
                    If optStReais.Checked Then
                        ' In reais mode ST is a fixed amount, taken from txtVtrib when positive,
                        ' otherwise from the row's AFx cell.
                        If isNumero(txtVtrib.Text.Trim()) > 0 Then
                            precoBo.VALOR_ST = isNumero(txtVtrib.Text.Trim())
                            .Rows(jrItens).Cells("AFx").Value = isNumero(txtVtrib.Text.Trim())
                        Else
                            precoBo.VALOR_ST = isNumero(.Rows(jrItens).Cells("AFx").Value.ToString)
                        End If
                    End If
                    ' Dentro ou fora do Estado ? Verificar
                    precoBo.FORAESTADO = False

                    ' Every row is priced as a sale inside the state; these two settings are not
                    ' taken from the row.
                    precoBo.Dentro_EouForaE = "DE"

                    If isNumero(txtART.Text.Trim()) > 0 Then
                        ' RT follows the usual override rule: txtART first, otherwise the row's
                        ' ART cell.
                        precoBo.RT = isNumero(txtART.Text.Trim())
                        .Rows(jrItens).Cells("ART").Value = isNumero(txtART.Text.Trim)
                    Else
                        precoBo.RT = isNumero(.Rows(jrItens).Cells("ART").Value.ToString)
                    End If
                    ' With both bases zero, for instance after a CST other than 20 cleared them,
                    ' RT is forced to 0 whatever was typed.
                    If bc5295DE <= 0 AndAlso bc5295FE <= 0 Then
                        precoBo.RT = 0
                        .Rows(jrItens).Cells("ART").Value = 0
                    End If
                    '----------------------------------------------
                    If isNumero(txtAICMSC.Text.Trim()) > 0 Then
                        ' AICMSC
                        precoBo.ICMSC = isNumero(txtAICMSC.Text.Trim())
                        ' Credit (ICMSC) and debit (ICMSD) ICMS rates follow the same
                        ' typed-over-cell rule, with the typed value copied into the grid.
                        .Rows(jrItens).Cells("AICMSC").Value = isNumero(txtAICMSC.Text.Trim())
                    Else
                        ' AICMSC
                        precoBo.ICMSC = isNumero(.Rows(jrItens).Cells("AICMSC").Value.ToString())
                    End If
                    '----------------------------------------------
                    If isNumero(txtAICMSD.Text.Trim()) > 0 Then
                        ' AICMSD
                        precoBo.ICMSD = isNumero(txtAICMSD.Text.Trim())
                        .Rows(jrItens).Cells("AICMSD").Value = isNumero(txtAICMSD.Text.Trim())
                    Else
                        ' AICMSD
                        precoBo.ICMSD = isNumero(.Rows(jrItens).Cells("AICMSD").Value.ToString())
                    End If
                    ' ST REAIS ZERA ICMs e RT
                    'ST em Reais calcula outros valores...
                    If (precoBo.VALOR_ST > 0) Then
                        ' A positive ST amount replaces ICMS and RT, so both rates and RT are
                        ' zeroed in precoBo and in the grid. In percentage mode VALOR_ST is set
                        ' further down, so here it still holds what precoBo kept from the previous
                        ' row.
                        precoBo.ICMSD = 0
                        precoBo.ICMSC = 0
                        precoBo.RT = 0
                        .Rows(jrItens).Cells("ART").Value = 0
                        .Rows(jrItens).Cells("AICMSD").Value = 0
                        .Rows(jrItens).Cells("AICMSC").Value = 0
                    End If
                    'Limpar
                    Dim dblFabrica As Double

                    dblFabrica = FormatNumber(precoBo.Fabrica, 2, , , )

                    If isNumero(txtAIPI.Text.Trim()) > 0 Then
                        ' AIPI
                        precoBo.IPI = isNumero(txtAIPI.Text.Trim())
                        ' IPI, freight, other costs and commission use the same override rule; IPI
                        ' and freight also enter the percentage ST base below.
                        .Rows(jrItens).Cells("AIPI").Value = isNumero(txtAIPI.Text.Trim())
                    Else
                        ' AIPI
                        precoBo.IPI = isNumero(.Rows(jrItens).Cells("AIPI").Value.ToString())
                    End If
                    ' R$ Frete Fora do campo

                    If isNumero(txtAFrete.Text.Trim()) > 0 Then
                        ' Frete
                        precoBo.Frete = isNumero(txtAFrete.Text.Trim())
                        .Rows(jrItens).Cells("AFrete").Value = isNumero(txtAFrete.Text.Trim())
                    Else
                        ' Frete
                        precoBo.Frete = isNumero(.Rows(jrItens).Cells("AFrete").Value.ToString)
                    End If
                    '----------------------------------------------
                    If isNumero(txtAOutros.Text.Trim()) > 0 Then
                        'AOutro
                        precoBo.Outro = isNumero(txtAOutros.Text.Trim())
                        .Rows(jrItens).Cells("AOutro").Value = isNumero(txtAOutros.Text.Trim())
                    Else
                        'AOutro
                        precoBo.Outro = isNumero(.Rows(jrItens).Cells("AOutro").Value.ToString())
                    End If

                    ' Rewrites the text box with its parsed numeric value.
                    txtAOutros.Text = isNumero(txtAOutros.Text.Trim())
                    If isNumero(txtACOmis.Text.Trim()) > 0 Then
                        ' AComis
                        precoBo.Comissao = isNumero(txtACOmis.Text.Trim())
                        .Rows(jrItens).Cells("AComis").Value = isNumero(txtACOmis.Text.Trim())
                    Else
                        ' AComis
                        precoBo.Comissao = isNumero(.Rows(jrItens).Cells("AComis").Value.ToString())
                    End If

                    ' Each margin pairs with a grid cell: MLPMi with AVMinimo, MLPRr with AVPromo,
                    ' MLPRz with AVenda and MLPVi with AVVista; typed values are copied to those
                    ' cells.
                    If isNumero(txtMM.Text.Trim()) > 0 Then
                        precoBo.MLPMi = isNumero(txtMM.Text.Trim())
                        .Rows(jrItens).Cells("AVMinimo").Value = isNumero(txtMM.Text.Trim())
                    Else
                        precoBo.MLPMi = isNumero(.Rows(jrItens).Cells("AVMinimo").Value.ToString())
                    End If

                    If isNumero(txtMPr.Text.Trim()) > 0 Then
                        precoBo.MLPRr = isNumero(txtMPr.Text.Trim())
                        .Rows(jrItens).Cells("AVPromo").Value = isNumero(txtMPr.Text.Trim())
                    Else
                        precoBo.MLPRr = isNumero(.Rows(jrItens).Cells("AVPromo").Value.ToString())
                    End If

                    If isNumero(txtMP.Text.Trim()) > 0 Then
                        precoBo.MLPRz = isNumero(txtMP.Text.Trim())
                        .Rows(jrItens).Cells("AVenda").Value = isNumero(txtMP.Text.Trim())
                    Else
                        precoBo.MLPRz = isNumero(.Rows(jrItens).Cells("AVenda").Value.ToString())
                    End If

                    If isNumero(txtMV.Text.Trim()) > 0 Then
                        precoBo.MLPVi = isNumero(txtMV.Text.Trim())
                        .Rows(jrItens).Cells("AVVista").Value = isNumero(txtMV.Text.Trim())
                    Else
                        precoBo.MLPVi = isNumero(.Rows(jrItens).Cells("AVVista").Value.ToString())
                    End If

                    ' MODO PRATICO ... TUDO EU SAIO PEGANDO NO GRIDVIEW

                    '------------------------------------------
                    ' Esta condição abaixo ... Está errada.... 
                    ' Ela está assim: Se o CHECKBOX estiver SEM check... 
                    ' zera... E depois... Realiza este bloco acima!
                    ' E se o esta CHECK.. (Passar Reduc do 52 para RT) também cai no mesmo bloco.

                    If chkRT.Checked Then
                        Select Case CInt(.Rows(jrItens).Cells("CST").Value.ToString())
                            Case 60, 400, 40
                                precoBo.b5291DE = 0
                                precoBo.b5291FE = 0
                                precoBo.ICMSC = 0
                                precoBo.ICMSD = 0
                                precoBo.RT = 0
                                bc5295FE = 0
                                bc5295DE = 0
                                .Rows(jrItens).Cells("AICMSC").Value = 0
                                .Rows(jrItens).Cells("AICMSD").Value = 0
                                .Rows(jrItens).Cells("ART").Value = 0
                        End Select
                    End If
                    ''-------------------
                    Select Case CInt(.Rows(jrItens).Cells("CST").Value.ToString())
                        ' Runs whether or not chkRT is checked: CST 60, 400 and 40 always lose
                        ' ICMS rates, RT and the RT bases, in precoBo and in the grid.
                        Case 60, 400, 40
                            precoBo.b5291DE = 0
                            precoBo.b5291FE = 0
                            precoBo.ICMSC = 0
                            precoBo.ICMSD = 0
                            precoBo.RT = 0
                            bc5295FE = 0
                            bc5295DE = 0
                            .Rows(jrItens).Cells("AICMSC").Value = 0
                            .Rows(jrItens).Cells("AICMSD").Value = 0
                            .Rows(jrItens).Cells("ART").Value = 0
                    End Select
                    '-----------------------------------
                    If Not optStReais.Checked Then
                        ' In percentage mode ST is a rate on factory cost plus IPI plus freight,
                        ' with txtVtrib taking priority over AFx. Example: 100 + 5 + 2 = 107 at a
                        ' rate of 10 gives 10.70.
                        If isNumero(txtVtrib.Text.Trim()) > 0 OrElse isNumero(.Rows(jrItens).Cells("AFx").Value.ToString) > 0 Then
                            Dim totalproduto As Double = precoBo.Fabrica + precoBo.IPI + precoBo.Frete
                            Dim VlrIcmsSt As Double = totalproduto * If(isNumero(txtVtrib.Text.Trim()) > 0, isNumero(txtVtrib.Text.Trim()), isNumero(.Rows(jrItens).Cells("AFx").Value.ToString)) / 100

                            ' When the row has its own AFx and the company's PrefixoNFe converts
                            ' to 1, ST applies whatever the CST; otherwise only CST 60, 500, 202
                            ' or 203 keep it. Either way the product code cell is painted gold,
                            ' and this method never clears that color.
                            If isNumero(.Rows(jrItens).Cells("AFx").Value.ToString) > 0 AndAlso CDbl(DadosEmpresaLogada.PrefixoNFe) = 1 Then
                                Me.gridNF.Rows(jrItens).Cells("CProd").Style.BackColor = Color.Gold
                                precoBo.VALOR_ST = VlrIcmsSt
                            Else
                                Select Case Val(.Rows(jrItens).Cells("CST").Value)
                                    Case 60, 500, 202, 203
                                        Me.gridNF.Rows(jrItens).Cells("CProd").Style.BackColor = Color.Gold
                                        precoBo.VALOR_ST = VlrIcmsSt
                                    Case Else
                                        ' Other CSTs drop ST and clear AFx so the grid matches the
                                        ' calculation.
                                        precoBo.VALOR_ST = 0
                                        .Rows(jrItens).Cells("AFx").Value = 0
                                End Select
                            End If
                        Else
                            ' With no rate in the text box or the row, ST is zero.
                            precoBo.VALOR_ST = 0
                            .Rows(jrItens).Cells("AFx").Value = 0
                        End If
                    End If

                    ' CALCULA_CMC runs before CALCULA_FEDERAIS, and the five result properties are
                    ' read only after both.
                    precoBo.CALCULA_CMC()
                    precoBo.CALCULA_FEDERAIS()
                    ' CMC
                    .Rows(jrItens).Cells("CMC").Value = FormatNumber(precoBo.VALOR_CMC, 2, , , )
                    .Rows(jrItens).Cells("Venda").Value = FormatNumber(precoBo.PRECO_PRAZO, 2, , , )
                    .Rows(jrItens).Cells("VMinimo").Value = FormatNumber(precoBo.PRECO_MINIMO, 2, , , )
                    .Rows(jrItens).Cells("VVista").Value = FormatNumber(precoBo.PRECO_VISTA, 2, , , )
                    .Rows(jrItens).Cells("VPromo").Value = FormatNumber(precoBo.PRECO_PROMOCAO, 2, , , )

                    '-------------------------------------------OK
                    Pb.PerformStep()
                    ' The bar wraps to 0 when full instead of going past its maximum.
                    If (Pb.Value = Pb.Maximum) Then
                        'Reinicia
                        Pb.Value = 0
                    End If
                    ' Lets the grid and bar repaint and lets pending clicks run, which is how
                    ' parar can become true during a run.
                    System.Windows.Forms.Application.DoEvents()
                    ' Single-row mode clears the sentinel so later runs cover all rows, then
                    ' triggers Button2 and leaves after this one row.
                    If isRowSelected = True Then
                        qRowSelecionada = 99999
                        isRowSelected = False
                        Button2.PerformClick()
                        Exit For
                    End If
                Next
            End With

            bErro = False
        Catch ex As Exception
            bErro = True
            ' Any exception in the loop ends up here, including CInt or CDbl failing on a
            ' non-numeric CST or PrefixoNFe, and only its message is shown.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBoxType.Erro, vbOKOnly, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs after success or failure: hides the bar and resets parar so the next run is not
            ' stopped on its first row.
            Pb.Value = 0
            Pb.Visible = False
            precoBo = Nothing
            GC.Collect()
            parar = False
        End Try
        '-------------------------------------------OK

        If bErro Then
            ' After an error no confirmation is shown and nothing is saved; grid cells already
            ' changed stay changed.
            Exit Sub
        End If

        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?",
                                                        "Deseja REALMENTE alterar os valores dos itens para opção escolhida ?" & Chr(13) & Chr(10) & "Lembrando que.: Caso esteja fazendo alterações do valor de um documento de SAÍDA, esta alteração não afetará o valor do produto no cadastro do produto na base de dados.",
                                                        Solar.Core.MetroMessageBoxType.Pergunta,
                                                        vbOKOnly,
                                                        "",
                                                        "",
                                                        False,
                                                        False,
                                                        "")
        frmModalGlobal.ShowDialog()

        ' Only a No result aborts; Yes and any other result continue to the save.
        Select Case frmModalGlobal.DialogResult
            Case DialogResult.Yes
            Case DialogResult.No
                Exit Sub
        End Select
        Dim bResult As Boolean = False

        ' Index 1 of cboFiltrar routes to the exit-document update, which the dialog text says
        ' does not change the product's stored price.
        If cboFiltrar.SelectedIndex = 1 Then
            bResult = AtualizarPreco_Saida()
        Else
            bResult = AtualizarPreco()
        End If


        ' The success box appears only when the chosen update returns True; a False result ends
        ' the method silently.
        If bResult Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Alteração do Preço de Venda do Produto !.",
                                                            "Atualização de Preço Concluída !!!",
                                                            Solar.Core.MetroMessageBoxType.Informacao,
                                                            vbOKOnly,
                                                            "",
                                                            "",
                                                            False,
                                                            False,
                                                            "")
            frmModalGlobal.ShowDialog()
        End If
    End Sub


End Class
