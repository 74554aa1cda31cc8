' Builds the installment schedule on the receipt form. Parcelar clears the dgParcelas grid and
' refills it with one row per installment, using the total, installment count, day interval,
' interest rate and emission date typed on the form. Each row gets a value, cumulative days, a due
' date, the document number and an installment number; the value is an even split, simple interest
' spread evenly, or compound interest with or without chkPF. A second pass, picked by the same
' interest options, sums the filled rows, writes the surcharge, grand total and cash/term split
' back to the form, and calls Totaliza_Parcela with pRow. A last pass counts the filled rows into
' txtNParc and, when the customer row in oDtPessoa has preferred due days, moves each due date to
' one of them; the later passes take the first row with an empty Documento as the end of the
' filled rows.
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmRecebimento
    Inherits System.Windows.Forms.Form

#Region "Gerar Parcelas"

    ''' <summary>
    ''' Reads txtTotal, txtNParc, txtDias, txtJuros, mskDEmis, txtDoc, optSimples, optComposto and
    ''' chkPF, and writes the grid plus txtAcres, lblTApagar, txtAVista, txtAPrazo and txtNParc;
    ''' because the rows are cleared first, each call discards any values typed into the grid since
    ''' the last run.
    ''' </summary>
    Sub Parcelar()

        dgParcelas.Rows.Clear()

        dgParcelas.Refresh()

        ' apdia and rpdia hold the customer's first and second preferred day of the month, with
        ' zero meaning none; the final pass changes due dates only when at least one of them is
        ' positive.
        Dim apdia As Single = 0
        Dim rpdia As Single = 0
        If oDtPessoa.Rows.Count > 0 Then

            ' A missing, zero, negative or non-numeric Dia leaves apdia at zero, and Dia2 is read
            ' the same way into rpdia; only the first row of oDtPessoa is looked at.
            If Val(oDtPessoa.Rows(0)("Dia").ToString) > 0 Then apdia = Val(oDtPessoa.Rows(0)("Dia").ToString)

            If Val(oDtPessoa.Rows(0)("Dia2").ToString) > 0 Then rpdia = Val(oDtPessoa.Rows(0)("Dia2").ToString)


        End If
        ' apagar keeps this base amount for the whole method and every surcharge is measured
        ' against it, while lblTApagar starts with the base and is later overwritten with the
        ' interest-inclusive total.
        Dim tapagar As Double = isNumero(Me.txtTotal.Text.Trim)
        lblTApagar.Text = tapagar
        ' bl records that the first-row work of the simple and non-PF compound formulas is done,
        ' so later rows reuse totparc (simple) or grow it from the previous row (compound).
        Dim bl As Boolean = False
        ' js is a String that carries the rate through several forms in turn: the typed
        ' percentage, the fraction, the factor 1 + rate and that factor raised to nparc.
        Dim js As String
        Dim apagar As Double = tapagar
        Dim acresc As Double = 0
        Dim totparc As Double = 0
        js = "0"
        acresc = 0
        totparc = 0
        ' Val reads only leading digits, so an empty or non-numeric count gives 0 and sends
        ' control to the single-row branch instead of the loop.
        Dim nparc As Integer = Val(txtNParc.Text.Trim)
        Dim contDias As Integer = 0
        Dim usaJuro As Boolean = False
        ' Any positive rate turns interest on; if Composto is not selected, Simples is checked
        ' here, so the option buttons show which formula the loop applies.
        If isNumero(txtJuros.Text.Trim) > 0 Then
            If optComposto.Checked = False Then
                optSimples.Checked = True
                usaJuro = True
            Else
                usaJuro = True
            End If
        End If

        Dim i As Integer = 0

        With Me.dgParcelas
            Dim lin As Integer
            If nparc > 0 Then

                ' Rows.Add returns the index of the row it created, and since the grid was just
                ' cleared, lin is i - 1 on each pass.
                For i = 1 To nparc
                    lin = .Rows.Add()
                    ' 15/05/2012
                    ' Passou a colocar parcela para todas as forma de calculos, ao invés de apenas para calculos compostos.
                    ' entre outros !!

                    If usaJuro = True Then
                        If optSimples.Checked = True Then 'Calcula Parcela = Valor x Juro 
                            ' Simple interest is applied once to the whole amount: with apagar
                            ' 1000, rate 10 and 4 installments, js becomes 0.1, acresc 1100,
                            ' txtAcres 100, lblTApagar 1100 and totparc 275.
                            If bl = False Then
                                js = isNumero(Me.txtJuros.Text.Trim)
                                js = Val(js) / 100
                                If CDbl(js) > 0 Then
                                    acresc = FormatNumber(((apagar * isNumero(js)) + apagar), 2)
                                    bl = True
                                    If IsNumeric(acresc) = True And IsNumeric(apagar) = True Then
                                        txtAcres.Text = FormatNumber((acresc - (apagar)), 2)
                                        Me.lblTApagar.Text = FormatNumber((acresc), 2)
                                    End If
                                End If
                                ' Calculated only on the first pass; later rows reuse this
                                ' totparc, so every row in simple mode shows the same value.
                                totparc = FormatNumber((acresc / nparc), 2)

                            End If
                            .Rows(lin).Cells("Valor").Value = totparc

                        ElseIf optComposto.Checked = True Then
                            ' The factor is rebuilt on every pass from the typed rate: a rate of 2
                            ' with 3 installments gives 1.02, then 1.02 ^ 3 = 1.061208.
                            js = isNumero(Me.txtJuros.Text.Trim)
                            js = FormatNumber(js, 2)
                            js = (Val(js) / 100) + 1
                            If CInt(js) > 0 Then
                                js = CDbl(js) ^ nparc
                                ' With chkPF checked, the compounded total is split evenly: 1000
                                ' at 2 over 3 installments gives acresc 1061.21 and 353.74 per
                                ' row, and txtAcres and lblTApagar are rewritten with the same
                                ' figures on every pass.
                                If Me.chkPF.Checked = True Then

                                    acresc = FormatNumber(((apagar * js)), 2)
                                    totparc = FormatNumber(((acresc / nparc)), 2)
                                    .Rows(lin).Cells("Valor").Value = totparc
                                    If IsNumeric(acresc) = True And IsNumeric(apagar) = True Then
                                        txtAcres.Text = FormatNumber((acresc - (apagar)), 2)
                                        Me.lblTApagar.Text = FormatNumber((acresc), 2)
                                    End If

                                Else
                                    ' Without chkPF, the first row is the even share multiplied by
                                    ' the full factor, and each later row grows the previous one
                                    ' by CInt(factor) / nparc percent: 1000 at 2 over 3 gives
                                    ' 333.33 * 1.061208 = 353.73, then 354.90, then 356.07.
                                    If bl = False Then
                                        acresc = FormatNumber((apagar / nparc), 2)
                                        bl = True
                                        totparc = FormatNumber((acresc * js), 2)
                                    Else
                                        ' js here is the factor already raised to nparc on this
                                        ' pass; CInt rounds it to a whole number before the
                                        ' division, so a factor of 1.061208 with 3 installments
                                        ' gives a step of 0.33 percent.
                                        js = FormatNumber((CInt(js) / nparc), 2)
                                        totparc = FormatNumber((totparc * js / 100) + totparc, 2)
                                    End If
                                    .Rows(lin).Cells("Valor").Value = totparc

                                End If

                            End If
                        Else
                            ' Even split of the base amount, rounded to cents, for the case where
                            ' interest is on and neither option is selected.
                            acresc = FormatNumber(apagar, 2)
                            totparc = FormatNumber((acresc / nparc), 2)
                            .Rows(lin).Cells("Valor").Value = totparc
                        End If
                    Else ' sem taxa de juro
                        ' Without interest, each row is the base divided by the count and rounded
                        ' to cents, so 1000 over 3 gives 333.33 per row.
                        totparc = FormatNumber((apagar / nparc), 2)
                        .Rows(lin).Cells("Valor").Value = totparc
                    End If

                    ' Days add up from row to row: with txtDias 30, the rows get 30, 60 and 90;
                    ' txtDias must hold a number, because CInt on empty or non-numeric text
                    ' throws.
                    If Val(txtNParc.Text) = 0 Then
                        .Rows(lin).Cells("Dias").Value = txtDias.Text.Trim
                    Else
                        contDias = Val(contDias + CInt(Me.txtDias.Text.Trim))
                        .Rows(lin).Cells("Dias").Value = contDias
                    End If
                    ' Due dates are filled only when mskDEmis holds a valid date; each one is the
                    ' emission date plus the row's days in short date format, and
                    ' colorirDiasInuteis receives the row index and that date.
                    If IsDate(mskDEmis.Text.Trim) Then ' Soh, calcula se tiver Data de Emissao
                        .Rows(lin).Cells("Vencimento").Value = FormatDateTime(DateAdd("d", Val(.Rows(lin).Cells("Dias").Value), mskDEmis.Text.Trim), DateFormat.ShortDate)
                        colorirDiasInuteis(lin, .Rows(lin).Cells("Vencimento").Value)
                    End If
                    ' A row due on day zero or earlier is numbered 0, unless the row at index i
                    ' (the one after it) already has positive days, in which case it gets i - 1;
                    ' rows with positive days are numbered from 1 by i.
                    If Val(.Rows(lin).Cells("Dias").Value) <= 0 Then

                        If Val(.Rows(i).Cells("Dias").Value) > 0 Then
                            .Rows(lin).Cells("Documento").Value = Me.txtDoc.Text.Trim
                            .Rows(lin).Cells("Parcela").Value = i - 1
                        Else
                            .Rows(lin).Cells("Documento").Value = Me.txtDoc.Text.Trim
                            .Rows(lin).Cells("Parcela").Value = 0
                        End If
                    Else
                        .Rows(lin).Cells("Documento").Value = Me.txtDoc.Text.Trim
                        .Rows(lin).Cells("Parcela").Value = i
                    End If
                Next

            Else
                ' A count of zero or less writes one row holding the whole base amount as
                ' installment 1, with the typed days and document; lin is still 0 at this point.
                .Rows(lin).Cells("Dias").Value = Me.txtDias.Text.Trim
                .Rows(lin).Cells("Documento").Value = Me.txtDoc.Text.Trim
                .Rows(lin).Cells("Parcela").Value = 1
                .Rows(lin).Cells("Valor").Value = apagar

                If IsDate(mskDEmis.Text.Trim) Then
                    .Rows(1).Cells("Vencimento").Value = FormatDateTime(DateAdd("d", Val(.Rows(i).Cells("Dias").Value), mskDEmis.Text.Trim), DateFormat.ShortDate)
                End If
            End If
        End With

        ' The summary pass below is picked by the same options as the loop; each variant walks the
        ' grid from row 0 and treats the first row with an empty Documento as the end of the
        ' filled rows.
        If usaJuro = True Then
            If optComposto.Checked = True Then
                If chkPF.Checked = False Then
                    ' Compound without chkPF: the rows hold different values, so totGer adds each
                    ' row's own Valor, and the form totals are written only when the end row is
                    ' reached.
                    Dim j As Integer = Me.dgParcelas.RowCount - 1
                    i = 0
                    Dim totGer As Double = 0
                    Dim acres As Double = 0
                    Do While i < j + 1

                        ' Reading Value.ToString needs every visited row to have a Documento
                        ' value, so the grid must come straight from the loop above.
                        If dgParcelas.Rows(i).Cells("Documento").Value.ToString.Length > 0 Then

                            If IsNumeric(acresc) = True And IsNumeric(apagar) = True Then
                                totGer = FormatNumber(totGer + (isNumero(Me.dgParcelas.Rows(i).Cells("Valor").Value.ToString)), 2)
                            End If
                        Else
                            ' With the example rows 353.73, 354.90 and 356.07, totGer is 1064.70,
                            ' txtAcres gets 64.70 and lblTApagar 1064.70, replacing the figures
                            ' written during the loop.
                            acres = FormatNumber((totGer - (apagar)), 2)
                            txtAcres.Text = FormatNumber(acres, 2)
                            Me.lblTApagar.Text = FormatNumber(totGer, 2)
                            ' When the first two characters of valorAlias read as zero, the first
                            ' row's value goes to txtAVista and the rest of the total to
                            ' txtAPrazo; otherwise that split is used only if the first row is due
                            ' on day zero, and txtAVista is 0,00 if not.
                            If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(valorAlias.ToString, 2)) = 0 Then
                                txtAVista.Text = FormatNumber(isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString), 2)
                                txtAPrazo.Text = FormatNumber((isNumero(Me.lblTApagar.Text) - (isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString))), 2)
                                Totaliza_Parcela(pRow)
                            Else
                                If Val(Me.dgParcelas.Rows(0).Cells("Dias").Value) = 0 Then
                                    txtAVista.Text = FormatNumber(isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString), 2)
                                    txtAPrazo.Text = FormatNumber((isNumero(Me.lblTApagar.Text) - (isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString))), 2)
                                Else
                                    txtAVista.Text = "0,00"
                                    txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)
                                End If
                                ' Whatever the branch above wrote, txtAPrazo ends here as the full
                                ' total, so on this path the first row's value is not subtracted
                                ' from it.
                                txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)
                                Totaliza_Parcela(pRow)
                            End If

                            ' Leaving at the end row stops the totals from being written again by
                            ' rows further down.
                            Exit Do
                        End If
                        i = i + 1
                    Loop
                Else
                    ' Compound with chkPF: the cash/term split and Totaliza_Parcela run for each
                    ' filled row while the sum is built, and again with the final totGer at the
                    ' end row.
                    Dim j As Integer = Me.dgParcelas.RowCount - 1
                    i = 0
                    Dim totGer As Double = 0
                    Dim acres As Double = 0
                    Do While i < j + 1

                        If dgParcelas.Rows(i).Cells("Documento").Value.ToString.Length > 0 Then

                            If IsNumeric(acresc) = True And IsNumeric(apagar) = True Then
                                totGer = FormatNumber(totGer + (isNumero(Me.dgParcelas.Rows(i).Cells("Valor").Value.ToString)), 2)
                            End If
                            If Val(Me.dgParcelas.Rows(0).Cells("Dias").Value) = 0 Then
                                txtAVista.Text = FormatNumber(isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString), 2)
                                txtAPrazo.Text = FormatNumber((isNumero(Me.lblTApagar.Text) - (isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString))), 2)
                            Else
                                txtAVista.Text = "0,00"
                                txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)
                            End If
                            txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)
                            Totaliza_Parcela(pRow)
                        Else
                            acres = FormatNumber((totGer - (apagar)), 2)
                            txtAcres.Text = FormatNumber(acres, 2)
                            Me.lblTApagar.Text = FormatNumber(totGer, 2)
                            ' Same valorAlias rule as in the other variants: a zero prefix always
                            ' splits off the first row's value, while any other prefix leaves
                            ' txtAPrazo at the full total.
                            If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(valorAlias.ToString, 2)) = 0 Then
                                txtAVista.Text = FormatNumber(isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString), 2)
                                txtAPrazo.Text = FormatNumber((isNumero(Me.lblTApagar.Text) - (isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString))), 2)
                                Totaliza_Parcela(pRow)
                            Else
                                If Val(Me.dgParcelas.Rows(0).Cells("Dias").Value) = 0 Then
                                    txtAVista.Text = FormatNumber(isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString), 2)
                                    txtAPrazo.Text = FormatNumber((isNumero(Me.lblTApagar.Text) - (isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString))), 2)
                                Else
                                    txtAVista.Text = "0,00"
                                    txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)
                                End If
                                txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)
                                Totaliza_Parcela(pRow)
                            End If
                            Exit Do
                        End If
                        i = i + 1
                    Loop

                End If

            ElseIf optSimples.Checked = True Then

                If chkPF.Checked = False Then
                    ' Simple interest without chkPF follows the compound non-PF pattern: 4 rows of
                    ' 275 give totGer 1100 and txtAcres 100 when the end row is reached.
                    Dim j2 As Integer = Me.dgParcelas.RowCount - 1
                    i = 0
                    Dim totGer As Double = 0
                    Dim acres As Double = 0
                    Do While i < j2 + 1

                        If dgParcelas.Rows(i).Cells("Documento").Value.ToString.Length > 0 Then

                            If IsNumeric(acresc) = True And IsNumeric(apagar) = True Then
                                totGer = FormatNumber(totGer + (isNumero(Me.dgParcelas.Rows(i).Cells("Valor").Value.ToString)), 2)
                            End If
                        Else
                            acres = FormatNumber((totGer - (apagar)), 2)
                            txtAcres.Text = FormatNumber(acres, 2)
                            Me.lblTApagar.Text = FormatNumber(totGer, 2)
                            If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(valorAlias.ToString, 2)) = 0 Then
                                txtAVista.Text = FormatNumber(isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString), 2)
                                txtAPrazo.Text = FormatNumber((isNumero(Me.lblTApagar.Text) - (isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString))), 2)
                                Totaliza_Parcela(pRow)
                            Else
                                If Val(Me.dgParcelas.Rows(0).Cells("Dias").Value) = 0 Then
                                    txtAVista.Text = FormatNumber(isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString), 2)
                                    txtAPrazo.Text = FormatNumber((isNumero(Me.lblTApagar.Text) - (isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString))), 2)
                                Else
                                    txtAVista.Text = "0,00"
                                    txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)
                                End If
                                txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)

                                Totaliza_Parcela(pRow)
                            End If

                            Exit Do
                        End If
                        i = i + 1
                    Loop
                Else
                    Dim j As Integer = Me.dgParcelas.RowCount - 1
                    i = 0
                    Dim totGer As Double = 0
                    Dim acres As Double = 0
                    Do While i < j + 1

                        If dgParcelas.Rows(i).Cells("Documento").Value.ToString.Length > 0 Then

                            If IsNumeric(acresc) = True And IsNumeric(apagar) = True Then
                                ' Adds row 0's Valor once per filled row; in simple mode every row
                                ' holds the same totparc, so the result is the column sum.
                                totGer = FormatNumber(totGer + (isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString)), 2)
                            End If
                            If Val(Me.dgParcelas.Rows(0).Cells("Dias").Value) = 0 Then
                                txtAVista.Text = FormatNumber(isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString), 2)
                                txtAPrazo.Text = FormatNumber((isNumero(Me.lblTApagar.Text) - (isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString))), 2)
                            Else
                                txtAVista.Text = "0,00"
                                txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)
                            End If
                            txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)
                            Totaliza_Parcela(pRow)
                        Else
                            acres = FormatNumber((totGer - (apagar)), 2)
                            txtAcres.Text = FormatNumber(acres, 2)
                            Me.lblTApagar.Text = FormatNumber(totGer, 2)
                            If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(valorAlias.ToString, 2)) = 0 Then
                                txtAVista.Text = FormatNumber(isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString), 2)
                                txtAPrazo.Text = FormatNumber((isNumero(Me.lblTApagar.Text) - (isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString))), 2)
                                Totaliza_Parcela(pRow)
                            Else
                                If Val(Me.dgParcelas.Rows(0).Cells("Dias").Value) = 0 Then
                                    txtAVista.Text = FormatNumber(isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString), 2)
                                    txtAPrazo.Text = FormatNumber((isNumero(Me.lblTApagar.Text) - (isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString))), 2)
                                Else
                                    txtAVista.Text = "0,00"
                                    txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)
                                End If
                                txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)
                                Totaliza_Parcela(pRow)
                            End If

                            Exit Do
                        End If
                        i = i + 1
                    Loop
                End If
            Else
                ' Interest on with neither option selected: the same per-row and end-row writes as
                ' the chkPF variants, with the equal even-split rows summed through row 0.
                Dim j As Integer = Me.dgParcelas.RowCount - 1
                i = 0
                Dim totGer As Double = 0
                Dim acres As Double = 0
                Do While i < j + 1

                    If dgParcelas.Rows(i).Cells("Documento").Value.ToString.Length > 0 Then

                        If IsNumeric(acresc) = True And IsNumeric(apagar) = True Then
                            totGer = FormatNumber(totGer + (isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString)), 2)
                        End If
                        If Val(Me.dgParcelas.Rows(0).Cells("Dias").Value) = 0 Then
                            txtAVista.Text = FormatNumber(isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString), 2)
                            txtAPrazo.Text = FormatNumber((isNumero(Me.lblTApagar.Text) - (isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString))), 2)
                        Else
                            txtAVista.Text = "0,00"
                            txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)
                        End If
                        txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)
                        Totaliza_Parcela(pRow)
                    Else
                        acres = FormatNumber((totGer - (apagar)), 2)
                        txtAcres.Text = FormatNumber(acres, 2)
                        Me.lblTApagar.Text = FormatNumber(totGer, 2)
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(valorAlias.ToString, 2)) = 0 Then
                            txtAVista.Text = FormatNumber(isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString), 2)
                            txtAPrazo.Text = FormatNumber((isNumero(Me.lblTApagar.Text) - (isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString))), 2)
                            Totaliza_Parcela(pRow)
                        Else
                            If Val(Me.dgParcelas.Rows(0).Cells("Dias").Value) = 0 Then
                                txtAVista.Text = FormatNumber(isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString), 2)
                                txtAPrazo.Text = FormatNumber((isNumero(Me.lblTApagar.Text) - (isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString))), 2)
                            Else
                                txtAVista.Text = "0,00"
                                txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)
                            End If
                            txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)
                            Totaliza_Parcela(pRow)
                        End If

                        Exit Do
                    End If
                    i = i + 1
                Loop

            End If
        Else
            ' No interest: totGer is row 0's value times the number of filled rows, so 3 rows of
            ' 333.33 give 999.99, and txtAcres gets -0.01 against a base of 1000.
            Dim j As Integer = Me.dgParcelas.RowCount - 1
            i = 0
            Dim totGer As Double = 0
            Dim acres As Double = 0
            Do While i < j + 1
                If dgParcelas.Rows(i).Cells("Documento").Value.ToString.Length > 0 Then

                    If IsNumeric(acresc) = True And IsNumeric(apagar) = True Then
                        totGer = FormatNumber(totGer + (isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString)), 2)
                    End If
                    If Val(Me.dgParcelas.Rows(0).Cells("Dias").Value) = 0 Then
                        txtAVista.Text = FormatNumber(isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString), 2)
                        txtAPrazo.Text = FormatNumber((isNumero(Me.lblTApagar.Text) - (isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString))), 2)
                    Else
                        txtAVista.Text = "0,00"
                        txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)
                    End If
                    txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)
                    ' Totaliza_Parcela receives pRow for each filled row here and once more after
                    ' the totals are written at the end row.
                    Totaliza_Parcela(pRow)
                Else
                    acres = FormatNumber((totGer - (apagar)), 2)
                    txtAcres.Text = FormatNumber(acres, 2)
                    Me.lblTApagar.Text = FormatNumber(totGer, 2)
                    If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(valorAlias.ToString, 2)) = 0 Then
                        txtAVista.Text = FormatNumber(isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString), 2)
                        txtAPrazo.Text = FormatNumber((isNumero(Me.lblTApagar.Text) - (isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString))), 2)
                        Totaliza_Parcela(pRow)
                    Else
                        If Val(Me.dgParcelas.Rows(0).Cells("Dias").Value) = 0 Then
                            txtAVista.Text = FormatNumber(isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString), 2)
                            txtAPrazo.Text = FormatNumber((isNumero(Me.lblTApagar.Text) - (isNumero(Me.dgParcelas.Rows(0).Cells("Valor").Value.ToString))), 2)
                        Else
                            txtAVista.Text = "0,00"
                            txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)
                        End If
                        txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)
                        Totaliza_Parcela(pRow)
                    End If

                    Exit Do
                End If
                i = i + 1
            Loop

        End If

        ' Final pass: counts the filled rows into pTot and, when preferred days exist, rewrites
        ' the day part of each due date.
        Dim pTot As Double = 0
        Dim j3 As Integer = Me.dgParcelas.RowCount - 1
        i = 0
        Do While i < j3 + 1
            If Me.dgParcelas.Rows(i).Cells("Documento").Value.ToString.Length > 0 Then
                ' Only rows with a Documento are touched here; mskDEmis must hold a date, because
                ' CDate throws if it does not.
                If Val(apdia) > 0 Or Val(rpdia) > 0 Then
                    Dim DEmiss As String = FormatDateTime(CDate(Me.mskDEmis.Text), DateFormat.ShortDate)
                    Dim RDia As String
                    Dim DVenc As String
                    ' RDia is the emission day and DVenc is the month/year tail of the row's due
                    ' date, which assumes a short date that starts with a two-digit day and a
                    ' separator, as in dd/MM/yyyy.
                    RDia = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(DEmiss, 2)
                    DVenc = Mid(Me.dgParcelas.Rows(i).Cells("Vencimento").Value.ToString, 4, 15)
                    ' Picking the day: with apdia 10 and rpdia 25, an emission on day 12 moves
                    ' each due date to day 25, day 5 moves it to day 10, and day 10 or 25 keeps
                    ' that same day; with apdia 0 and an emission after rpdia, the emission day
                    ' itself is used.
                    If CSng(RDia) > apdia And CSng(RDia) <= rpdia Then
                        DVenc = Format(rpdia, "00") & "/" & DVenc
                    ElseIf CSng(RDia) < apdia Then
                        DVenc = Format(apdia, "00") & "/" & DVenc
                    ElseIf CSng(RDia) = apdia Or CSng(RDia) = rpdia Then
                        If CSng(RDia) = rpdia Then
                            DVenc = Format(rpdia, "00") & "/" & DVenc
                        Else
                            DVenc = Format(apdia, "00") & "/" & DVenc
                        End If
                    ElseIf CSng(RDia) > rpdia Then
                        If apdia = 0 Then
                            If CInt(RDia) > 0 Then
                                DVenc = Format(RDia, "00") & "/" & DVenc
                            Else
                                DVenc = Format(1, "00") & "/" & DVenc
                            End If
                        End If
                    End If
                    ' Each row keeps its own month and year and takes the chosen day, so every
                    ' installment of one schedule falls on the same day of the month.
                    Me.dgParcelas.Rows(i).Cells("Vencimento").Value = DVenc
                End If
                pTot = pTot + 1
            Else
                Exit Do
            End If
            i = i + 1
        Loop
        ' txtNParc is rewritten with the number of rows that carry a Documento, as counted by this
        ' pass.
        Me.txtNParc.Text = pTot

    End Sub

#End Region

End Class
