' Recalculates the accounts-receivable settlement grid and the summary boxes around it. One pass
' over the rows of dvDocumentos works out each row's days overdue, interest, amount to receive and
' partial or surplus status, and adds each row's value into one of the _otxt* form fields by the
' row's payment method. Once the pass ends, those fields are formatted into the matching text
' boxes. The fields are zeroed at the start of each run, so a call rebuilds the totals rather than
' adding to earlier ones. Errors are shown in a message box, and the wait indicator is closed on
' every exit.
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Cadastro.BLL.BLL
Imports Key.Entidades
Imports Key.BLL.BLL
Imports View.Cadastros.BLL
Imports Solar
Imports Loguin.BLL.BLL
Imports Solar.Form.Base
Imports View.Cadastros
Imports Key.LOG.BLL
Imports Wait.BLL


Partial Public Class frmBaixaAR
    Inherits System.Windows.Forms.Form

    Public Sub RecalculaGrid()

        ' The label is cleared again in the Finally block, so it is visible only while the pass
        ' runs.
        lblAguarde.Text = "Aguarde... Preparando informações..."

        Try
            ' With an empty grid nothing is reset, so the summary boxes keep whatever values they
            ' showed before the call.
            If dvDocumentos.Rows.Count > 0 Then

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

                txtSD.Text = "0,00"
                txtCX.Text = "0,00"
                txtCF.Text = "0,00"
                txtCT.Text = "0,00"
                txtBOL.Text = "0,00"
                txtTR.Text = "0,00"
                txtCH.Text = "0,00"
                If txtJR.Tag Is "m" Then txtJR.Text = "0,00"
                txtDF.Text = "0,00"
                txtTT.Text = "0,00"
                txtCR.Text = "0,00"
                txtDE.Text = "0,00"


                ' novoVal is the interest rate in percent from txtJuros. It drives the per-row
                ' interest below only when it is above zero and txtJR is not in "a" mode.
                Dim novoVal As Double = isNumero(txtJuros.Text.Trim)
                Dim Contador As Integer
                For Contador = 0 To dvDocumentos.RowCount - 1
                    ' Val of the ID cell equal to Nothing means a numeric zero, so the first row
                    ' with an empty or zero ID ends the pass. Rows after it, such as a trailing
                    ' new-entry row, are not totalled.
                    If Val(dvDocumentos.Rows(Contador).Cells("ID").Value) = Nothing Then Exit For
                    'Atualizando as datas
                    dvDocumentos.Rows(Contador).Cells("DVenc").Value = FormatDateTime(CDate(dvDocumentos.Rows(Contador).Cells("DVenc").Value), DateFormat.ShortDate)
                    ' Both date cells are rewritten as short-date text so later DateValue and
                    ' CDate calls read a consistent format.
                    dvDocumentos.Rows(Contador).Cells("DEmis").Value = FormatDateTime(CDate(dvDocumentos.Rows(Contador).Cells("DEmis").Value), DateFormat.ShortDate)

                    'se tem desconto então a data atrazp tem que ser calculad desde a data de desconto
                    Dim sData As String = ""
                    ' A discount date equal to 01/01/1980 counts as no discount date. In that case
                    ' sData stays empty and the delay is measured to today.
                    If String.IsNullOrEmpty(dvDocumentos.Rows(Contador).Cells("DDesc").Value.ToString) = False Then
                        If DateValue(dvDocumentos.Rows(Contador).Cells("DDesc").Value.ToString) <> DateValue("01/01/1980") Then
                            sData = dvDocumentos.Rows(Contador).Cells("DDesc").Value
                            dvDocumentos.Rows(Contador).Cells("DDesc").Value = FormatDateTime(CDate(dvDocumentos.Rows(Contador).Cells("DDesc").Value), DateFormat.ShortDate)
                        End If

                    End If

                    ' Atraso is the number of days from the due date to today, or to the discount
                    ' date when one is set. A due date five days ago gives 5, and a future due
                    ' date gives a negative value that later gets no interest.
                    If sData.Trim = "" Then
                        dvDocumentos.Rows(Contador).Cells("Atraso").Value = DateDiff("d", DateValue(dvDocumentos.Rows(Contador).Cells("DVenc").Value), DateValue(DateTime.Now))
                    Else
                        dvDocumentos.Rows(Contador).Cells("Atraso").Value = DateDiff("d", DateValue(dvDocumentos.Rows(Contador).Cells("DVenc").Value), DateValue(sData))
                    End If

                    Dim Desc As String
                    Try
                        ' A null Desc cell throws on ToString, and an empty one is caught by the
                        ' check. Either way the cell becomes "0,00", so the later arithmetic on
                        ' dESC has a number to read.
                        Desc = dvDocumentos.Rows(Contador).Cells("Desc").Value.ToString
                        If String.IsNullOrEmpty(Desc) Then dvDocumentos.Rows(Contador).Cells("Desc").Value = "0,00"
                    Catch ex As Exception
                        dvDocumentos.Rows(Contador).Cells("Desc").Value = "0,00"
                    End Try

                    Dim Como As String = ""
                    Try
                        ' A row without a payment method defaults to "Caixa", both in the cell and
                        ' in the local value used by the Select Case below.
                        Como = dvDocumentos.Rows(Contador).Cells("Como").Value.ToString
                    Catch ex As Exception
                        dvDocumentos.Rows(Contador).Cells("Como").Value = "Caixa"
                        Como = "Caixa"
                    End Try


                    ' Saldo and Valor are converted implicitly from cell text. Every processed
                    ' row's outstanding balance goes into the txtSD total, whether or not interest
                    ' applies.
                    Dim Saldo As Double = dvDocumentos.Rows(Contador).Cells("Saldo").Value.ToString
                    Dim Valor As Double = dvDocumentos.Rows(Contador).Cells("Valor").Value.ToString
                    _otxtSD += Saldo

                    Dim JurosVal As Double = 0
                    Dim JurosTot As Double = 0

                    If txtJR.Tag Is "a" Then
                        ' In "a" mode the typed total interest is split evenly by the grid's full
                        ' row count. For example, 30,00 over 3 rows gives 10,00 per row.
                        JurosTot = isNumero(txtJR.Text.Trim) / dvDocumentos.Rows.Count
                    End If

                    ' When this form flag is True, interest is forced to zero on every row and
                    ' nothing is added to the interest total.
                    If mexinosatanasdaporradovalordodiabodococumentodalrera Then

                        dvDocumentos.Rows(Contador).Cells("Juro").Value = FormatNumber(0, 2)
                        _otxtJR += 0
                        JurosTot = 0

                    Else
                        'se for valor de parcela por documento
                        If Val(dvDocumentos.Rows(Contador).Cells("Atraso").Value) > 0 Then

                            If txtJR.Tag IsNot "a" AndAlso novoVal > 0 Then

                                ' Index 0 of cboTipo selects simple daily interest, and any other
                                ' index selects the compound calculation through Calcular.
                                If cboTipo.SelectedIndex = 0 Then

                                    ' Simple interest is rate times balance per day, multiplied by
                                    ' Atraso for the cell and the total. For example, Saldo 100,
                                    ' rate 2 and Atraso 5 give JurosVal 2, a Juro cell of 10,00
                                    ' and 10 added to _otxtJR.
                                    JurosVal = Saldo * novoVal / 100
                                    _otxtJR += JurosVal * Val(dvDocumentos.Rows(Contador).Cells("Atraso").Value.ToString)
                                    Saldo += JurosVal
                                    Saldo = FormatNumber(Saldo, 2).ToString
                                    ' When juroManual is True the computed interest still goes
                                    ' into the totals, but the Juro cell keeps the value the user
                                    ' typed.
                                    If juroManual = False Then
                                        dvDocumentos.Rows(Contador).Cells("Juro").Value = FormatNumber(JurosVal * Val(dvDocumentos.Rows(Contador).Cells("Atraso").Value.ToString), 2)
                                    End If
                                Else
                                    ' Capital is the balance, Tempo is the days overdue and Taxa
                                    ' is the rate as a fraction. The interest is the rounded
                                    ' amount from CalculaMontante minus the capital.
                                    Dim calculo As New Calcular
                                    calculo.Capital = Convert.ToDouble(Saldo)

                                    calculo.Tempo = Convert.ToDouble(dvDocumentos.Rows(Contador).Cells("Atraso").Value)
                                    calculo.Taxa = Convert.ToDouble(novoVal) / 100

                                    Dim MontanteComposto As Double = Math.Round(Calcular.CalculaMontante(calculo), 2)
                                    Dim Juros As Double = MontanteComposto - calculo.Capital

                                    ' Formatting as currency and assigning back to a Double
                                    ' round-trips the values through culture-formatted text before
                                    ' they are added to the totals.
                                    MontanteComposto = String.Format("{0:C}", MontanteComposto)
                                    Juros = String.Format("{0:C}", Juros)
                                    _otxtJR += Juros
                                    Saldo += Juros
                                    Saldo = FormatNumber(Saldo, 2).ToString
                                    If juroManual = False Then
                                        dvDocumentos.Rows(Contador).Cells("Juro").Value = FormatNumber(Juros, 2)
                                    End If

                                End If

                            Else


                                ' Overdue rows that get no per-row rate, either because txtJR is
                                ' in "a" mode or because the rate is zero, receive the evenly
                                ' split share in "a" mode and zero otherwise.
                                If txtJR.Tag Is "a" Then

                                    If isNumero(txtJR.Text.Trim) > 0 Then
                                        dvDocumentos.Rows(Contador).Cells("Juro").Value = FormatNumber(JurosTot, 2)
                                    Else
                                        dvDocumentos.Rows(Contador).Cells("Juro").Value = FormatNumber(0, 2)
                                    End If
                                Else
                                    dvDocumentos.Rows(Contador).Cells("Juro").Value = FormatNumber(0, 2)

                                End If

                            End If
                        Else
                            ' Rows that are not overdue also take the split share in "a" mode. In
                            ' the other modes they are zeroed unless juroManual keeps the typed
                            ' value.
                            If txtJR.Tag Is "a" Then

                                If isNumero(txtJR.Text.Trim) > 0 Then
                                    dvDocumentos.Rows(Contador).Cells("Juro").Value = FormatNumber(JurosTot, 2)
                                Else
                                    dvDocumentos.Rows(Contador).Cells("Juro").Value = FormatNumber(0, 2)
                                End If
                            Else
                                If juroManual = False Then
                                    dvDocumentos.Rows(Contador).Cells("Juro").Value = FormatNumber(0, 2)

                                End If
                            End If

                        End If
                    End If


                    ' Every Juro cell, including one left as typed by the user, is normalised to
                    ' two-decimal text here. The payment totals below read it as a number.
                    dvDocumentos.Rows(Contador).Cells("Juro").Value = FormatNumber(isNumero(dvDocumentos.Rows(Contador).Cells("Juro").Value.ToString), 2)

                    Dim liquido As Double = 0

                    ' liquido is the amount to receive. If reading the Receber cell fails, for
                    ' example because its value is null, the outstanding balance is used instead.
                    Try
                        liquido = dvDocumentos.Rows(Contador).Cells("Receber").Value.ToString
                    Catch ex As Exception
                        liquido = dvDocumentos.Rows(Contador).Cells("Saldo").Value.ToString
                    End Try
                    Try
                        _otxtDE += dvDocumentos.Rows(Contador).Cells("Desc").Value.ToString
                    Catch ex As Exception
                        _otxtDE += 0
                    End Try


                    ' A zero Receber also falls back to the full balance. A larger amount adds the
                    ' surplus to _otxtDF, for example Receber 120 on Saldo 100 adds 20. A smaller
                    ' amount marks the row "Parcial" and unlocks Receber for editing.
                    If liquido = 0 Then liquido = dvDocumentos.Rows(Contador).Cells("Saldo").Value.ToString
                    If liquido > dvDocumentos.Rows(Contador).Cells("Saldo").Value.ToString Then
                        _otxtDF += liquido - dvDocumentos.Rows(Contador).Cells("Saldo").Value.ToString
                    ElseIf liquido < dvDocumentos.Rows(Contador).Cells("Saldo").Value.ToString Then
                        dvDocumentos.Rows(Contador).Cells("DeForma").Value = "Parcial"
                        dvDocumentos.Rows(Contador).Cells("Receber").ReadOnly = False
                    End If

                    dvDocumentos.Rows(Contador).Cells("Receber").Value = FormatNumber(liquido, 2)
                    ' Each payment-method branch applies the same three rules. "Parcial" adds only
                    ' liquido, "A Maior" adds Saldo plus Juro minus discount, and any other status
                    ' adds liquido plus Juro minus discount. For example, Saldo 100 with empty
                    ' Receber, Juro 10 and Desc 5 adds 105.
                    Select Case Como
                        Case "Boleto"

                            If dvDocumentos.Rows(Contador).Cells("DeForma").Value.ToString = "Parcial" Then
                                _otxtBOL += liquido
                            ElseIf dvDocumentos.Rows(Contador).Cells("DeForma").Value.ToString = "A Maior" Then
                                _otxtBOL += (CDbl(dvDocumentos.Rows(Contador).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(Contador).Cells("Juro").Value.ToString)) - CDbl(dvDocumentos.Rows(Contador).Cells("dESC").Value.ToString)
                            Else
                                _otxtBOL += (liquido + dvDocumentos.Rows(Contador).Cells("Juro").Value.ToString) - dvDocumentos.Rows(Contador).Cells("dESC").Value.ToString

                            End If

                        Case "Caixa"

                            If dvDocumentos.Rows(Contador).Cells("DeForma").Value.ToString = "Parcial" Then
                                _otxtCX += liquido
                            ElseIf dvDocumentos.Rows(Contador).Cells("DeForma").Value.ToString = "A Maior" Then
                                _otxtCX += (CDbl(dvDocumentos.Rows(Contador).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(Contador).Cells("Juro").Value.ToString)) - CDbl(dvDocumentos.Rows(Contador).Cells("dESC").Value.ToString)
                            Else
                                _otxtCX += (liquido + dvDocumentos.Rows(Contador).Cells("Juro").Value.ToString) - dvDocumentos.Rows(Contador).Cells("dESC").Value.ToString

                            End If

                        Case "Cofre"

                            If dvDocumentos.Rows(Contador).Cells("DeForma").Value.ToString = "Parcial" Then
                                _otxtCF += liquido
                            ElseIf dvDocumentos.Rows(Contador).Cells("DeForma").Value.ToString = "A Maior" Then
                                _otxtCF += (CDbl(dvDocumentos.Rows(Contador).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(Contador).Cells("Juro").Value.ToString)) - CDbl(dvDocumentos.Rows(Contador).Cells("dESC").Value.ToString)
                            Else
                                _otxtCF += (liquido + dvDocumentos.Rows(Contador).Cells("Juro").Value.ToString) - dvDocumentos.Rows(Contador).Cells("dESC").Value.ToString

                            End If

                        Case "Cheque"

                            If dvDocumentos.Rows(Contador).Cells("DeForma").Value.ToString = "Parcial" Then
                                _otxtCH += liquido
                            ElseIf dvDocumentos.Rows(Contador).Cells("DeForma").Value.ToString = "A Maior" Then
                                _otxtCH += (CDbl(dvDocumentos.Rows(Contador).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(Contador).Cells("Juro").Value.ToString)) - CDbl(dvDocumentos.Rows(Contador).Cells("dESC").Value.ToString)
                            Else
                                _otxtCH += (liquido + dvDocumentos.Rows(Contador).Cells("Juro").Value.ToString) - dvDocumentos.Rows(Contador).Cells("dESC").Value.ToString

                            End If

                        Case "Cartão"

                            If dvDocumentos.Rows(Contador).Cells("DeForma").Value.ToString = "Parcial" Then
                                _otxtCT += liquido
                            ElseIf dvDocumentos.Rows(Contador).Cells("DeForma").Value.ToString = "A Maior" Then
                                _otxtCT += (CDbl(dvDocumentos.Rows(Contador).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(Contador).Cells("Juro").Value.ToString)) - CDbl(dvDocumentos.Rows(Contador).Cells("dESC").Value.ToString)
                            Else
                                _otxtCT += (liquido + dvDocumentos.Rows(Contador).Cells("Juro").Value.ToString) - dvDocumentos.Rows(Contador).Cells("dESC").Value.ToString

                            End If

                        ' The Case labels must match the Como cell text exactly, accents and slash
                        ' included. A method not listed here adds to no method total but still
                        ' counts in _otxtTT.
                        Case "PIX/Transferência"

                            If dvDocumentos.Rows(Contador).Cells("DeForma").Value.ToString = "Parcial" Then
                                _otxtTR += liquido
                            ElseIf dvDocumentos.Rows(Contador).Cells("DeForma").Value.ToString = "A Maior" Then
                                _otxtTR += (CDbl(dvDocumentos.Rows(Contador).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(Contador).Cells("Juro").Value.ToString)) - CDbl(dvDocumentos.Rows(Contador).Cells("dESC").Value.ToString)
                            Else
                                _otxtTR += (liquido + dvDocumentos.Rows(Contador).Cells("Juro").Value.ToString) - dvDocumentos.Rows(Contador).Cells("dESC").Value.ToString

                            End If

                        Case "Crédito"

                            If dvDocumentos.Rows(Contador).Cells("DeForma").Value.ToString = "Parcial" Then
                                _otxtCR += liquido
                            ElseIf dvDocumentos.Rows(Contador).Cells("DeForma").Value.ToString = "A Maior" Then
                                _otxtCR += (CDbl(dvDocumentos.Rows(Contador).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(Contador).Cells("Juro").Value.ToString)) - CDbl(dvDocumentos.Rows(Contador).Cells("dESC").Value.ToString)
                            Else
                                _otxtCR += (liquido + dvDocumentos.Rows(Contador).Cells("Juro").Value.ToString) - dvDocumentos.Rows(Contador).Cells("dESC").Value.ToString

                            End If

                    End Select


                    ' The grand total uses the same three rules as the method totals, so txtTT
                    ' equals the sum of the method boxes plus any rows with an unlisted method.
                    If dvDocumentos.Rows(Contador).Cells("DeForma").Value.ToString = "Parcial" Then
                        _otxtTT += liquido
                    ElseIf dvDocumentos.Rows(Contador).Cells("DeForma").Value.ToString = "A Maior" Then
                        _otxtTT += (CDbl(dvDocumentos.Rows(Contador).Cells("Saldo").Value.ToString) + CDbl(dvDocumentos.Rows(Contador).Cells("Juro").Value.ToString)) - CDbl(dvDocumentos.Rows(Contador).Cells("dESC").Value.ToString)
                    Else
                        _otxtTT += (liquido + dvDocumentos.Rows(Contador).Cells("Juro").Value.ToString) - dvDocumentos.Rows(Contador).Cells("dESC").Value.ToString

                    End If

                    'linhas que pintam as datas

                    Dim x As Date = CDate((dvDocumentos.Rows(Contador).Cells("DVenc").Value))

                    ' The past-due test runs first, so red takes precedence. A due date of
                    ' tomorrow is green, today is yellow and any later date is gray.
                    If DateValue(x) < DateValue(Now) Then
                        dvDocumentos.Rows(Contador).Cells("DVenc").Style.BackColor = Color.Red
                        dvDocumentos.Rows(Contador).Cells("sinal").Style.BackColor = Color.Red
                    ElseIf DateValue(x) = DateValue(DateAdd("d", 1, Now)) Then
                        dvDocumentos.Rows(Contador).Cells("DVenc").Style.BackColor = Color.Green
                        dvDocumentos.Rows(Contador).Cells("sinal").Style.BackColor = Color.Green
                    ElseIf DateValue(x) = DateValue(Now) Then
                        dvDocumentos.Rows(Contador).Cells("DVenc").Style.BackColor = Color.Yellow
                        dvDocumentos.Rows(Contador).Cells("sinal").Style.BackColor = Color.Yellow
                    Else
                        dvDocumentos.Rows(Contador).Cells("DVenc").Style.BackColor = Color.Gray
                        dvDocumentos.Rows(Contador).Cells("Sinal").Style.BackColor = Color.Gray
                    End If

                Next

                ' The totals are written only after the whole pass, so the boxes never show a
                ' half-built sum. txtJR receives _otxtJR, which grows only in the per-row rate
                ' branches.
                txtCX.Text = FormatNumber(_otxtCX, 2)
                txtCF.Text = FormatNumber(_otxtCF, 2)
                txtCT.Text = FormatNumber(_otxtCT, 2)
                txtBOL.Text = FormatNumber(_otxtBOL, 2)
                txtTR.Text = FormatNumber(_otxtTR, 2)
                txtCH.Text = FormatNumber(_otxtCH, 2)
                txtJR.Text = FormatNumber(_otxtJR, 2)
                txtDF.Text = FormatNumber(_otxtDF, 2)
                txtTT.Text = FormatNumber(_otxtTT, 2)
                txtSD.Text = FormatNumber(_otxtSD, 2)
                txtCR.Text = FormatNumber(_otxtCR, 2)
                txtDE.Text = FormatNumber(_otxtDE, 2)

            End If

        Catch ex As Exception

            lblAguarde.Text = ""
            Wait.BLL.Wait.Close()
            ' The error text is shown in a modal message box. The label and wait indicator are
            ' closed first so they do not stay visible behind the dialog.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' The Finally block runs on both success and error, so the wait indicator is always
            ' closed when the method ends.
            lblAguarde.Text = ""
            Wait.BLL.Wait.Close()
        End Try

    End Sub

End Class
