' Runs a quick sale-price calculation from a factory value, tax and expense percentages and four
' margin boxes, using one of two pricing objects: an AlterarPrecoVenda_SebraeBo in Calcula_SEBRAE
' or an AlterarPrecoDeVendaBo in Calcula_NORLEREL. Each method copies the input boxes into the
' object, runs its calculation calls in a fixed order, and writes the results back to the output
' boxes with two decimals. Both methods do nothing unless at least one margin box has text. Any
' exception is shown in a modal MetroMessageBox that is kept in frmModalGlobal.
Imports Solar.Core
Imports Cadastro.BLL
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao
Partial Public Class frmCalculoRapidoPreco
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inputs and outputs shared by both methods, read through isNumero: factory value, percentage
    ''' rates, margins (txtMP, txtMV, txtMM, txtMPr) and the computed price boxes.
    ''' </summary>
    Public WithEvents txtVFab As Solar.Core.SolarTextBox_
    Public WithEvents txtAICMSC As Solar.Core.SolarTextBox_
    Public WithEvents txtADesc As Solar.Core.SolarTextBox_
    Public WithEvents txtAFrete As Solar.Core.SolarTextBox_
    Public WithEvents txtAIPI As Solar.Core.SolarTextBox_
    Public WithEvents txtAOutros As Solar.Core.SolarTextBox_
    Public WithEvents txtAICMSD As Solar.Core.SolarTextBox_
    Public WithEvents txtVCVC As Solar.Core.SolarTextBox_
    Public WithEvents txtACOmis As Solar.Core.SolarTextBox_
    Public WithEvents txtValorPra As Solar.Core.SolarTextBox_
    Public WithEvents txtValorPro As Solar.Core.SolarTextBox_
    Public WithEvents txtValorMin As Solar.Core.SolarTextBox_
    Public WithEvents txtValorVis As Solar.Core.SolarTextBox_
    Public WithEvents txtMP As Solar.Core.SolarTextBox_
    Public WithEvents txtMV As Solar.Core.SolarTextBox_
    Public WithEvents txtMM As Solar.Core.SolarTextBox_
    Public WithEvents txtMPr As Solar.Core.SolarTextBox_
    Public WithEvents txtART As Solar.Core.SolarTextBox_
    Public WithEvents txtAIF As Solar.Core.SolarTextBox_
    Public WithEvents txtAGST As Solar.Core.SolarTextBox_

    ''' <summary>
    ''' Builds a fresh SEBRAE pricing object on each call and runs CALCULA_CMC_SEBRAE. If that call
    ''' returns False, the exception raised here sends control to the message box and leaves the
    ''' outputs unchanged.
    ''' </summary>
    Sub Calcula_SEBRAE()
        Try


            ' Exit Sub inside the Try still runs the Finally block, so oPrecoSebrae is cleared on
            ' this path too.
            If txtMV.Text.Trim = "" AndAlso txtMPr.Text.Trim = "" AndAlso txtMP.Text.Trim = "" AndAlso txtMM.Text.Trim = "" Then Exit Sub
            ' The federal rate comes from dblASimples, so whatever the user typed in txtAIF is
            ' replaced before it is read below.
            txtAIF.Text = dblASimples
            oPrecoSebrae = New AlterarPrecoVenda_SebraeBo
            oPrecoSebrae.ML_MINIMO = txtMM.Text.Trim.isNumero
            oPrecoSebrae.ML_PROMOCAO = txtMPr.Text.Trim.isNumero
            oPrecoSebrae.ML_PRAZO = txtMP.Text.Trim.isNumero
            oPrecoSebrae.ML_VISTA = txtMV.Text.Trim.isNumero


            oPrecoSebrae.FEDERAIS = txtAIF.Text.Trim.isNumero
            oPrecoSebrae.Fabrica = txtVFab.Text.Trim.isNumero

            oPrecoSebrae.DescontoEmPercentual = True
            oPrecoSebrae.Desconto = txtADesc.Text.Trim.isNumero

            ' txtVtrib's number is rounded to three decimals, and the formatted string is
            ' converted implicitly to the property's type.
            oPrecoSebrae.ICMSST = FormatNumber(txtVtrib.Text.Trim.isNumero(), 3)

            oPrecoSebrae.calcularICMSSTEmPercentual = False

            oPrecoSebrae.RT = txtART.Text.Trim.isNumero

            oPrecoSebrae.ICMSC = txtAICMSC.Text.Trim.isNumero
            oPrecoSebrae.ICMSD = txtAICMSD.Text.Trim.isNumero
            oPrecoSebrae.IPI = txtAIPI.Text.Trim.isNumero

            oPrecoSebrae.Frete = txtAFrete.Text.Trim.isNumero
            ' Shows the freight before the calculation runs; it is overwritten after
            ' CALCULA_CMC_SEBRAE succeeds.
            Text11.Text = FormatNumber(oPrecoSebrae.Frete, -1)
            oPrecoSebrae.OUTROS = txtAOutros.Text.Trim.isNumero
            oPrecoSebrae.COMISSAO = txtACOmis.Text.Trim.isNumero


            ' When an ST rate is present, the ICMSC, ICMSD and RT values assigned above are
            ' replaced with zero before the calculation.
            If txtVtrib.Text.Trim.isNumero() > 0 Then
                oPrecoSebrae.ICMSC = 0
                oPrecoSebrae.ICMSD = 0
                oPrecoSebrae.RT = 0
            End If

            ' Radio buttons are tested in this order and the first checked one wins. If none is
            ' checked, bytVerQualdosPrecos keeps whatever value the new object starts with.
            If Option10.Checked Then
                oPrecoSebrae.bytVerQualdosPrecos = AlterarPrecoVenda_SebraeBo.QualDosPrecos.Minimo
            ElseIf Option9.Checked Then
                oPrecoSebrae.bytVerQualdosPrecos = AlterarPrecoVenda_SebraeBo.QualDosPrecos.Prazo
            ElseIf Option7.Checked Then
                oPrecoSebrae.bytVerQualdosPrecos = AlterarPrecoVenda_SebraeBo.QualDosPrecos.Promocao
            ElseIf Option8.Checked Then
                oPrecoSebrae.bytVerQualdosPrecos = AlterarPrecoVenda_SebraeBo.QualDosPrecos.Vista

            End If


            retorno = oPrecoSebrae.CALCULA_CMC_SEBRAE()
            If Not retorno Then Throw New Exception
            Text8.Text = FormatNumber(oPrecoSebrae.FEDERAIS, 2) 'IF
            Text18.Text = FormatNumber(oPrecoSebrae.COMISSAO, 2) 'PG COMISSAO
            ' txtVtrib is rewritten with two decimals, so the next run reads this rounded value.
            txtVtrib.Text = FormatNumber(oPrecoSebrae.ICMSST, 2) 'ICMS ST
            Text16.Text = FormatNumber(oPrecoSebrae.ICMSC, 2)  'ICMSC
            Text14.Text = FormatNumber(oPrecoSebrae.ICMSD, 2) 'ICMSD
            Text13.Text = FormatNumber(oPrecoSebrae.IPI, 2) 'ipi
            Text11.Text = FormatNumber(oPrecoSebrae.Frete, 2) 'frete
            Text17.Text = FormatNumber(oPrecoSebrae.OUTROS, 2) 'outros

            Text18.Text = FormatNumber(oPrecoSebrae.COMISSAO, 2) 'COMISSAO PAGA

            Text10.Text = FormatNumber(oPrecoSebrae.Desconto, 2) 'DESCONTO
            txtVCVC.Text = FormatNumber(oPrecoSebrae.CMC, 2) 'CMC
            txtValorPra.Text = FormatNumber(oPrecoSebrae.VALOR_PRAZO, 2) 'PRECO PRAZO
            txtValorMin.Text = FormatNumber(oPrecoSebrae.VALOR_MINIMO, 2) 'PRECO minimo
            txtValorVis.Text = FormatNumber(oPrecoSebrae.VALOR_VISTA, 2) 'PRECO vista
            txtValorPro.Text = FormatNumber(oPrecoSebrae.VALOR_PROMOCAO, 2) 'PRECO promo
            txtPr.Text = FormatNumber(oPrecoSebrae.LUCRO_PRA, 2)  'lucro prazo
            txtVI.Text = FormatNumber(oPrecoSebrae.LUCRO_VIS, 2)  'lucro vista
            txtPro.Text = FormatNumber(oPrecoSebrae.LUCRO_PRO, 2)  'lucro promocao
            txtMI.Text = FormatNumber(oPrecoSebrae.LUCRO_MIN, 2)  'lucro minimo
        Catch ex As Exception
            frmModalGlobal = (New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, ""))
            frmModalGlobal.ShowDialog()

        Finally
            ' Runs on success, error and early exit alike.
            oPrecoSebrae = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Order matters: Fabrica and Desconto feed Fabrica_Liquido, the ST or ICMSD setup comes next,
    ''' then CALCULA_CMC and CALCULA_FEDERAIS, and OPCAO is set only before
    ''' CALCULA_RESULTADO_E_DEBITOS_SAIDA. Unlike Calcula_SEBRAE there is no Finally, so oPreco
    ''' keeps the last object.
    ''' </summary>
    Sub Calcula_NORLEREL()

        Try
            If txtMV.Text.Trim = "" AndAlso txtMPr.Text.Trim = "" AndAlso txtMP.Text.Trim = "" AndAlso txtMM.Text.Trim = "" Then Exit Sub

            oPreco = New AlterarPrecoDeVendaBo

            oPreco.souNorlerel = True

            ' A zero or non-numeric factory value leaves all outputs as they were.
            If txtVFab.Text.Trim.isNumero() = 0 Then Exit Sub

            oPreco.b5291FE = 0
            oPreco.b5291DE = 0


            oPreco.Federais = txtAIF.Text.Trim.isNumero

            oPreco.Fabrica = txtVFab.Text.Trim.isNumero
            oPreco.Desconto = txtADesc.Text.Trim.isNumero

            ' Called right after Fabrica and Desconto are assigned. Moving it would change the
            ' values it sees.
            oPreco.Fabrica_Liquido()

            oPreco.OPTANTE_SIMPLES = False
            oPreco.FORAESTADO = False
            oPreco.Antecipado_Garantido = 0

            oPreco.RT = txtART.Text.Trim.isNumero
            oPreco.ICMSC = 0

            Dim vdoubleTmp As Double
            vdoubleTmp = FormatNumber(oPreco.Fabrica, 2)
            oPreco.IPI = txtAIPI.Text.Trim.isNumero
            oPreco.Frete = txtAFrete.Text.Trim.isNumero
            Text11.Text = FormatNumber(oPreco.Frete, -1)
            oPreco.Outro = txtAOutros.Text.Trim.isNumero
            oPreco.Comissao = txtACOmis.Text.Trim.isNumero

            oPreco.MLPMi = txtMM.Text.Trim.isNumero
            oPreco.MLPRr = txtMPr.Text.Trim.isNumero
            oPreco.MLPRz = txtMP.Text.Trim.isNumero
            oPreco.MLPVi = txtMV.Text.Trim.isNumero

            If txtVtrib.Text.Trim.isNumero() > 0 Then
                ' Not(CST <> 60 AndAlso CST <> 500) means CST is 60 or 500. The ST branch is taken
                ' when there is no product row, or CST is 60, 500 or 900. For example, CST 10
                ' falls through, so ST is zeroed. Val of an empty CST gives 0, which also falls
                ' through.
                If dtProdutoTmp Is Nothing OrElse dtProdutoTmp.Rows.Count = 0 OrElse Not (Val(dtProdutoTmp.Rows(0).Item("CST").ToString()) <> 60 AndAlso Val(dtProdutoTmp.Rows(0).Item("CST").ToString()) <> 500) OrElse (Val(dtProdutoTmp.Rows(0).Item("CST").ToString()) = 900) Then

                    ' ST = (Fabrica + Frete + IPI) × rate / 100, rounded to three decimals. For
                    ' example, 100 + 5 + 10 at a 20% rate gives 23.000.
                    oPreco.VALOR_ST = FormatNumber((isNumero(oPreco.Fabrica) + oPreco.Frete + oPreco.IPI) * isNumero(CDbl(txtVtrib.Text.Trim) / 100), 3)
                    oPreco.ICMSD = 0
                    txtVtrib2.Text = FormatNumber(oPreco.VALOR_ST, 2)
                    oPreco.RT = 0
                    ' Skips the reset below, so ICMSD and RT stay zero in the ST case.
                    GoTo sair
                End If

            End If
            ' Without an applicable ST, the ST value is cleared, txtVtrib is reset to 0 and ICMSD
            ' is read from its box.
            oPreco.VALOR_ST = 0
            txtVtrib.Text = 0
            oPreco.ICMSD = txtAICMSD.Text.Trim.isNumero
sair:


            oPreco.CALCULA_CMC()
            oPreco.CALCULA_FEDERAIS()


            Text10.Text = FormatNumber(oPreco.Desconto, 2)
            Text9.Text = FormatNumber(oPreco.VALOR_RT_DO_CREDITO, 2)
            Text16.Text = FormatNumber(oPreco.VALOR_ICMSC, 2)  'ICMSC

            Text11.Text = FormatNumber(oPreco.Frete, 2) 'frete
            Text13.Text = FormatNumber(oPreco.IPI, 2) 'ipi
            Text17.Text = FormatNumber(oPreco.Outro, 2)
            Text12.Text = FormatNumber(oPreco.CARGA_MERIA_SIMPLIFICADA, 2)

            ' Text14 shows the guaranteed-advance value only when txtAGST is positive. Otherwise
            ' it is filled with the ICMS paid after the result calculation.
            If txtAGST.Text.isNumero > 0 Then Text14.Text = FormatNumber(oPreco.VALOR_ANTECIPADO_GARANTIDO, 2)

            txtVCVC.Text = FormatNumber(oPreco.VALOR_CMC, 2) 'CMC
            txtValorPra.Text = FormatNumber(oPreco.PRECO_PRAZO, 2) 'PRECO PRAZO
            txtValorMin.Text = FormatNumber(oPreco.PRECO_MINIMO, 2) 'PRECO minimo
            txtValorVis.Text = FormatNumber(oPreco.PRECO_VISTA, 2) 'PRECO vista
            txtValorPro.Text = FormatNumber(oPreco.PRECO_PROMOCAO, 2) 'PRECO promo

            ' Price codes are Option7→1, Option9→2, Option8→3 and Option10→4; they must be set
            ' before CALCULA_RESULTADO_E_DEBITOS_SAIDA.
            If Option10.Checked Then : oPreco.OPCAO = 4
            ElseIf Option9.Checked Then : oPreco.OPCAO = 2
            ElseIf Option7.Checked Then : oPreco.OPCAO = 1
            ElseIf Option8.Checked Then : oPreco.OPCAO = 3
            End If
            ' Produces the paid federal tax, commission, ICMS and the four profit values read
            ' below.
            oPreco.CALCULA_RESULTADO_E_DEBITOS_SAIDA()
            Text8.Text = FormatNumber(oPreco.VALOR_IF_RECOLHER, 2) 'PG IF 
            Text18.Text = FormatNumber(oPreco.VALOR_COMIS_PG, 2) 'PG COMISSAO
            If txtAGST.Text.isNumero() = 0 Then Text14.Text = FormatNumber(oPreco.VALOR_ICMS_PG, 2) 'PG ICMS

            txtPr.Text = FormatNumber(oPreco.LUCRO_PRA, 2) 'lucro prazo
            txtVI.Text = FormatNumber(oPreco.LUCRO_VIS, 2) 'lucro vista
            txtPro.Text = FormatNumber(oPreco.LUCRO_PRO, 2) 'lucro promocao
            txtMI.Text = FormatNumber(oPreco.LUCRO_MIN, 2) 'lucro minimo
        Catch ex As Exception
            ' Any failure in the steps above, including conversion errors, lands here, and outputs
            ' written before the failure keep their new values.
            frmModalGlobal = (New Solar.Core.MetroMessageBox("Problemas ao Tentar Calcular Preço de Venda.", ex.Message, 2, 0, "", "", False, False, ""))
            frmModalGlobal.ShowDialog()

        End Try

    End Sub

End Class
