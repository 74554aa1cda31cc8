' Recalculates the accounts-payable settlement grid (dvDocumentos) and the form's total boxes,
' using the movement date, the interest rate in txtJuros and the interest mode in txtJR.Tag.
' RecalculaGrid zeroes the _otxt* accumulator fields, then walks the rows in order. For each row
' it normalises dates, computes days overdue, interest, the amount to pay and the payment form,
' and adds the row to per-method and overall totals. It ends by writing the accumulators back into
' the text boxes. Any failure is shown in a message box, and the wait label and Wait window are
' closed afterwards in every case.
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ExtencaoControles
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports System.Windows.Forms
Imports Financeiro.BLL
Imports Cadastro.BLL
Imports DirectX.Capture
Imports System.Drawing.Imaging
Imports Key.BLL
Imports View.Cadastros
Imports Extencoes_Solar.Solar.Formatar
Imports CrystalDecisions.Shared
Imports Keys = System.Windows.Forms.Keys
Imports Solar.Core


Partial Public Class frmBaixaAP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds every computed grid cell and summary box from the current row data. It must run
    ''' after rows, the rate, cboTipo or juroManual change, because the totals are only ever
    ''' recomputed from scratch here and never adjusted one row at a time.
    ''' </summary>
    Public Sub RecalculaGrid()
        lblAguarde.Text = "Aguarde... Preparando informações..."
        Try
            ' With an empty grid nothing is reset, so the boxes keep whatever values they held
            ' before.
            If dvDocumentos.Rows.Count > 0 Then
                ' The _otxt* fields are the running sums for this pass, and they are read back
                ' only at the end of the loop. They must start at zero, or an earlier call's
                ' totals would be added in twice.
                _otxtSD = 0
                _otxtCX = 0
                _otxtCF = 0
                _otxtCT = 0
                _otxtBOL = 0
                _otxtTR = 0
                _otxtCH = 0
                _otxtJR = 0
                _otxtDF = 0
                _otxtTT = 0
                _otxtCR = 0
                _otxtDE = 0

                ' The boxes are blanked before the loop so that, if a row throws partway through,
                ' no stale totals are left in view.
                txtSD.Text = "0,00"
                txtCX.Text = "0,00"
                txtCF.Text = "0,00"
                txtCT.Text = "0,00"
                txtBOL.Text = "0,00"
                txtTR.Text = "0,00"
                txtCH.Text = "0,00"
                ' txtJR is only cleared when its Tag holds the "m" marker. In "a" mode the box
                ' holds a typed interest amount that the loop below still has to read.
                If txtJR.Tag Is "m" Then
                    txtJR.Text = "0,00"
                End If
                txtDF.Text = "0,00"
                txtTT.Text = "0,00"
                txtCR.Text = "0,00"
                txtDE.Text = "0,00"

                ' The percentage rate is read once for all rows. isNumero turns the text into a
                ' number.
                Dim mTaxaJuro As Double = isNumero(txtJuros.Text.Trim)
                For I As Integer = 0 To dvDocumentos.RowCount - 1
                    ' A row whose ID converts to 0 ends the scan, so neither it nor any row after
                    ' it counts toward the totals.
                    If Val(dvDocumentos.Rows(I).Cells("ID").Value) = 0 Then
                        Exit For
                    End If
                    ' Rewrites the due and issue dates as short dates. CDate throws on an empty or
                    ' unparseable cell, and that is caught by the outer handler.
                    dvDocumentos.Rows(I).Cells("DVenc").Value = FormatDateTime(CDate(dvDocumentos.Rows(I).Cells("DVenc").Value), DateFormat.ShortDate)
                    dvDocumentos.Rows(I).Cells("DEmis").Value = FormatDateTime(CDate(dvDocumentos.Rows(I).Cells("DEmis").Value), DateFormat.ShortDate)
                    Dim mDataDeSelecionada As String = ""
                    Try
                        ' The "Desc" date column only counts when it is set and is not the
                        ' 01/01/1980 placeholder. Any conversion error here is ignored, which
                        ' leaves mDataDeSelecionada empty.
                        If Not String.IsNullOrEmpty(dvDocumentos.Rows(I).Cells("DDesc").Value.ToString) Then
                            If DateValue(dvDocumentos.Rows(I).Cells("DDesc").Value.ToString) <> DateValue("01/01/1980") Then
                                mDataDeSelecionada = dvDocumentos.Rows(I).Cells("DDesc").Value
                                dvDocumentos.Rows(I).Cells("DDesc").Value = FormatDateTime(CDate(dvDocumentos.Rows(I).Cells("DDesc").Value), DateFormat.ShortDate)
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                    ' Days overdue are measured up to the row's own date when one was captured,
                    ' and otherwise up to dtMov. For example, a due date of 10/03 and a reference
                    ' date of 15/03 give an Atraso of 5; a negative value means the row is not yet
                    ' due.
                    If mDataDeSelecionada.Trim = "" Then
                        dvDocumentos.Rows(I).Cells("Atraso").Value = DateDiff("d", DateValue(dvDocumentos.Rows(I).Cells("DVenc").Value), DateValue(dtMov))
                    Else
                        dvDocumentos.Rows(I).Cells("Atraso").Value = DateDiff("d", DateValue(dvDocumentos.Rows(I).Cells("DVenc").Value), DateValue(mDataDeSelecionada))
                    End If

                    ' A missing or null discount becomes "0,00", because later sums convert this
                    ' cell with CDbl.
                    Dim ValorDescontado As String
                    Try
                        ValorDescontado = dvDocumentos.Rows(I).Cells("Desc").Value.ToString
                        If String.IsNullOrEmpty(ValorDescontado) Then dvDocumentos.Rows(I).Cells("Desc").Value = "0,00"
                    Catch ex As Exception
                        dvDocumentos.Rows(I).Cells("Desc").Value = "0,00"
                    End Try
                    ' A null payment method makes ToString throw, so the row falls back to "Caixa"
                    ' both in the grid and for the totals.
                    Dim mComo As String = ""
                    Try
                        mComo = dvDocumentos.Rows(I).Cells("Como").Value.ToString()
                    Catch ex As Exception
                        dvDocumentos.Rows(I).Cells("Como").Value = "Caixa"
                        mComo = "Caixa"
                    End Try

                    ' The balance is added to the saldo total before any interest, so txtSD shows
                    ' the raw open balance of the rows processed.
                    Dim mSaldoOriginal As Double = CDbl(dvDocumentos.Rows(I).Cells("Saldo").Value.ToString)
                    Dim mValorOriginal As Double = CDbl(dvDocumentos.Rows(I).Cells("Valor").Value.ToString)
                    _otxtSD += mSaldoOriginal
                    Dim mValorJuro As Double = 0
                    Dim mValorJuroParcelado As Double = 0
                    ' In "a" mode a typed interest amount is spread evenly over Rows.Count. For
                    ' example, 30,00 across 3 rows gives 10,00 per row.
                    If txtJR.Tag Is "a" Then
                        mValorJuroParcelado = isNumero(txtJR.Text.Trim) / dvDocumentos.Rows.Count
                    End If
                    ' Rate-based interest applies only to overdue rows, only when not in "a" mode,
                    ' and only when the rate is positive.
                    If Val(dvDocumentos.Rows(I).Cells("Atraso").Value) > 0 Then
                        If txtJR.Tag IsNot "a" AndAlso mTaxaJuro > 0 Then
                            ' Index 0 is simple daily interest. With a saldo of 200, a rate of 1
                            ' and an Atraso of 5, mValorJuro is 2 per day, so 10 is added to the
                            ' interest total and 10,00 is written to Juro unless juroManual keeps
                            ' the user's value.
                            If cboTipo.SelectedIndex = 0 Then
                                mValorJuro = (mSaldoOriginal * mTaxaJuro / 100)
                                _otxtJR += (mValorJuro * Val(dvDocumentos.Rows(I).Cells("Atraso").Value.ToString))
                                mSaldoOriginal = mSaldoOriginal + mValorJuro
                                mSaldoOriginal = FormatNumber(mSaldoOriginal, 2)
                                If juroManual = False Then
                                    dvDocumentos.Rows(I).Cells("Juro").Value = FormatNumber((mValorJuro * Val(dvDocumentos.Rows(I).Cells("Atraso").Value.ToString)), 2)
                                End If
                            Else
                                ' Other cboTipo choices hand the capital, the days overdue and the
                                ' rate as a fraction (1% becomes 0,01) to Calcular, which returns
                                ' the amount with interest included.
                                Dim calc As New Calcular
                                calc.Capital = Convert.ToDouble(mSaldoOriginal)
                                calc.Tempo = Convert.ToDouble(dvDocumentos.Rows(I).Cells("Atraso").Value)
                                calc.Taxa = Convert.ToDouble(mTaxaJuro) / 100

                                ' The interest is the rounded amount minus the capital. It is
                                ' accumulated whole rather than multiplied by the days overdue,
                                ' because the amount already covers the full period.
                                Dim mMontante As Double = Math.Round(Calcular.CalculaMontante(calc), 2)
                                Dim mValorJuroTotal As Double = mMontante - calc.Capital
                                mMontante = String.Format("{0:C}", mMontante)
                                mValorJuroTotal = String.Format("{0:C}", mValorJuroTotal)

                                _otxtJR += mValorJuroTotal
                                mSaldoOriginal = mSaldoOriginal + mValorJuroTotal
                                mSaldoOriginal = FormatNumber(mSaldoOriginal, 2)
                                If juroManual = False Then
                                    dvDocumentos.Rows(I).Cells("Juro").Value = FormatNumber(mValorJuroTotal, 2)
                                End If
                            End If
                        Else
                            ' An overdue row with no rate, or one in "a" mode, gets its even share
                            ' of the typed interest or zero. This path overwrites Juro even when
                            ' juroManual is set.
                            If txtJR.Tag Is "a" Then
                                If isNumero(txtJR.Text.Trim) > 0 Then
                                    dvDocumentos.Rows(I).Cells("Juro").Value = FormatNumber(mValorJuroParcelado, 2)
                                Else
                                    dvDocumentos.Rows(I).Cells("Juro").Value = FormatNumber(0, 2)
                                End If
                            Else
                                dvDocumentos.Rows(I).Cells("Juro").Value = FormatNumber(0, 2)
                            End If
                        End If
                    Else
                        ' A row that is not yet due gets its share in "a" mode. In any other mode
                        ' its Juro is zeroed only if the user has not entered interest manually.
                        If txtJR.Tag Is "a" Then
                            If isNumero(txtJR.Text.Trim) > 0 Then
                                dvDocumentos.Rows(I).Cells("Juro").Value = FormatNumber(mValorJuroParcelado, 2)
                            Else
                                dvDocumentos.Rows(I).Cells("Juro").Value = FormatNumber(0, 2)
                            End If
                        Else
                            If juroManual = False Then
                                dvDocumentos.Rows(I).Cells("Juro").Value = FormatNumber(0, 2)
                            End If
                        End If
                    End If
                    ' Juro is parsed and formatted again to two decimals, whichever branch set it,
                    ' so the CDbl reads below can convert it.
                    dvDocumentos.Rows(I).Cells("Juro").Value = FormatNumber(isNumero(dvDocumentos.Rows(I).Cells("Juro").Value.ToString), 2)
                    ' When the amount-to-pay cell is empty or not numeric, the full balance is
                    ' used.
                    Dim ValorPagar As Double = 0
                    Try
                        ValorPagar = CDbl(dvDocumentos.Rows(I).Cells("Pagar").Value.ToString)
                    Catch ex As Exception
                        ValorPagar = CDbl(dvDocumentos.Rows(I).Cells("Saldo").Value.ToString)
                    End Try
                    Try
                        _otxtDE = _otxtDE + CDbl(dvDocumentos.Rows(I).Cells("Desc").Value.ToString)
                    Catch ex As Exception
                        _otxtDE = _otxtDE + 0
                    End Try

                    ' An amount to pay of zero also means paying the whole balance.
                    If ValorPagar = 0 Then
                        ValorPagar = CDbl(dvDocumentos.Rows(I).Cells("Saldo").Value.ToString)
                    End If
                    ' An overpayment goes to the difference total (txtDF). For example, paying 120
                    ' on a saldo of 100 adds 20.
                    If ValorPagar > CDbl(dvDocumentos.Rows(I).Cells("Saldo").Value.ToString) Then
                        _otxtDF += (ValorPagar - CDbl(dvDocumentos.Rows(I).Cells("Saldo").Value.ToString))
                    ElseIf ValorPagar < CDbl(dvDocumentos.Rows(I).Cells("Saldo").Value.ToString) Then
                        ' An underpayment marks the row "Parcial" and unlocks Pagar so the partial
                        ' amount can be edited.
                        dvDocumentos.Rows(I).Cells("DeForma").Value = "Parcial"
                        dvDocumentos.Rows(I).Cells("Pagar").ReadOnly = False
                    End If
                    ' The settled amount is written back so the grid always shows a two-decimal
                    ' value to pay.
                    dvDocumentos.Rows(I).Cells("Pagar").Value = FormatNumber(ValorPagar, 2)

                    ' Adds the row to the total for its payment method. "Parcial" adds only the
                    ' amount paid. "A Maior" adds saldo + juro - desc, because the excess is
                    ' already in txtDF. Any other form adds pagar + juro - desc, so saldo 100,
                    ' juro 2 and desc 1 give 101. A method not listed here adds to no method box
                    ' but still counts in the overall total.
                    Select Case mComo
                        Case "Boleto"
                            If dvDocumentos.Rows(I).Cells("DeForma").Value.ToString = "Parcial" Then
                                _otxtBOL += ValorPagar
                            ElseIf dvDocumentos.Rows(I).Cells("DeForma").Value.ToString = "A Maior" Then
                                _otxtBOL += (CDbl(dvDocumentos.Rows(I).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(I).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(I).Cells("dESC").Value.ToString))
                            Else
                                _otxtBOL += (ValorPagar + CDbl(dvDocumentos.Rows(I).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(I).Cells("dESC").Value.ToString))
                            End If
                        Case "Caixa"
                            If dvDocumentos.Rows(I).Cells("DeForma").Value.ToString = "Parcial" Then
                                _otxtCX += ValorPagar
                            ElseIf dvDocumentos.Rows(I).Cells("DeForma").Value.ToString = "A Maior" Then
                                _otxtCX += (CDbl(dvDocumentos.Rows(I).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(I).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(I).Cells("dESC").Value.ToString))
                            Else
                                _otxtCX += (ValorPagar + CDbl(dvDocumentos.Rows(I).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(I).Cells("dESC").Value.ToString))
                            End If
                        Case "Cofre"
                            If dvDocumentos.Rows(I).Cells("DeForma").Value.ToString = "Parcial" Then
                                _otxtCF += ValorPagar
                            ElseIf dvDocumentos.Rows(I).Cells("DeForma").Value.ToString = "A Maior" Then
                                _otxtCF += (CDbl(dvDocumentos.Rows(I).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(I).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(I).Cells("dESC").Value.ToString))
                            Else
                                _otxtCF += (ValorPagar + CDbl(dvDocumentos.Rows(I).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(I).Cells("dESC").Value.ToString))
                            End If
                        Case "Cheque"
                            If dvDocumentos.Rows(I).Cells("DeForma").Value.ToString = "Parcial" Then
                                _otxtCH += ValorPagar
                            ElseIf dvDocumentos.Rows(I).Cells("DeForma").Value.ToString = "A Maior" Then
                                _otxtCH += (CDbl(dvDocumentos.Rows(I).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(I).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(I).Cells("dESC").Value.ToString))
                            Else
                                _otxtCH += (ValorPagar + CDbl(dvDocumentos.Rows(I).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(I).Cells("dESC").Value.ToString))
                            End If
                        Case "Cartão"
                            If dvDocumentos.Rows(I).Cells("DeForma").Value.ToString = "Parcial" Then
                                _otxtCT += ValorPagar
                            ElseIf dvDocumentos.Rows(I).Cells("DeForma").Value.ToString = "A Maior" Then
                                _otxtCT += (CDbl(dvDocumentos.Rows(I).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(I).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(I).Cells("dESC").Value.ToString))
                            Else
                                _otxtCT += (ValorPagar + CDbl(dvDocumentos.Rows(I).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(I).Cells("dESC").Value.ToString))
                            End If
                        Case "PIX/Transferência"
                            If dvDocumentos.Rows(I).Cells("DeForma").Value.ToString = "Parcial" Then
                                _otxtTR += ValorPagar
                            ElseIf dvDocumentos.Rows(I).Cells("DeForma").Value.ToString = "A Maior" Then
                                _otxtTR += (CDbl(dvDocumentos.Rows(I).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(I).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(I).Cells("dESC").Value.ToString))
                            Else
                                _otxtTR += (ValorPagar + CDbl(dvDocumentos.Rows(I).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(I).Cells("dESC").Value.ToString))
                            End If
                        Case "Crédito"
                            If dvDocumentos.Rows(I).Cells("DeForma").Value.ToString = "Parcial" Then
                                _otxtCR += ValorPagar
                            ElseIf dvDocumentos.Rows(I).Cells("DeForma").Value.ToString = "A Maior" Then
                                _otxtCR += (CDbl(dvDocumentos.Rows(I).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(I).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(I).Cells("dESC").Value.ToString))
                            Else
                                _otxtCR += (ValorPagar + CDbl(dvDocumentos.Rows(I).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(I).Cells("dESC").Value.ToString))
                            End If
                    End Select

                    ' The overall total uses the same three-way rule as the per-method boxes, so
                    ' txtTT equals their sum for rows whose method is listed.
                    If dvDocumentos.Rows(I).Cells("DeForma").Value.ToString = "Parcial" Then
                        _otxtTT += ValorPagar
                    ElseIf dvDocumentos.Rows(I).Cells("DeForma").Value.ToString = "A Maior" Then
                        _otxtTT += (CDbl(dvDocumentos.Rows(I).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(I).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(I).Cells("dESC").Value.ToString))
                    Else
                        _otxtTT += (ValorPagar + CDbl(dvDocumentos.Rows(I).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(I).Cells("dESC").Value.ToString))
                    End If


                    ' The due-date colour is based on the system clock, not dtMov: red when
                    ' already past, green when due tomorrow, yellow when due today, and gray when
                    ' due later.
                    Dim mData As Date = dvDocumentos.Rows(I).Cells("DVenc").Value
                    If DateValue(mData) < DateValue(Now) Then
                        dvDocumentos.Rows(I).Cells("DVenc").Style.BackColor = Color.Red
                        dvDocumentos.Rows(I).Cells("sinal").Style.BackColor = Color.Red
                    ElseIf DateValue(mData) = DateValue(DateAdd("d", 1, Now)) Then
                        dvDocumentos.Rows(I).Cells("DVenc").Style.BackColor = Color.Green
                        dvDocumentos.Rows(I).Cells("sinal").Style.BackColor = Color.Green
                    ElseIf DateValue(mData) = DateValue(Now) Then
                        dvDocumentos.Rows(I).Cells("DVenc").Style.BackColor = Color.Yellow
                        dvDocumentos.Rows(I).Cells("sinal").Style.BackColor = Color.Yellow
                    Else
                        dvDocumentos.Rows(I).Cells("DVenc").Style.BackColor = Color.Gray
                        dvDocumentos.Rows(I).Cells("Sinal").Style.BackColor = Color.Gray
                    End If
                Next
                ' The accumulators are written out only after every counted row has been
                ' processed, so the boxes show one consistent pass.
                txtCX.Text = FormatNumber(_otxtCX, 2)
                txtCF.Text = FormatNumber(_otxtCF, 2)
                txtCT.Text = FormatNumber(_otxtCT, 2)
                txtBOL.Text = FormatNumber(_otxtBOL, 2)
                txtTR.Text = FormatNumber(_otxtTR, 2)
                txtCH.Text = FormatNumber(_otxtCH, 2)
                ' txtJR is rewritten from _otxtJR, which grows only in the rate-based branches
                ' above.
                txtJR.Text = FormatNumber(_otxtJR, 2)
                txtDF.Text = FormatNumber(_otxtDF, 2)
                txtTT.Text = FormatNumber(_otxtTT, 2)
                txtSD.Text = FormatNumber(_otxtSD, 2)
                txtCR.Text = FormatNumber(_otxtCR, 2)
                txtDE.Text = FormatNumber(_otxtDE, 2)
            End If
        Catch ex As Exception
            ' On error the wait indicator is removed before the modal message box so it does not
            ' stay in front of it. The message box shows the exception text.
            lblAguarde.Text = ""
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and on failure alike, so the label is cleared and the Wait window is
            ' closed whatever happened.
            lblAguarde.Text = ""
            Wait.BLL.Wait.Close()
        End Try

    End Sub
End Class
