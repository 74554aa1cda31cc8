' Builds the installment schedule of a receipt in the dgParcelas grid from the total, installment
' count, day interval, interest rate and emission date typed on the form, then derives the
' surcharge, amount due and cash and term totals from that grid. Parcelar makes three passes over
' the same grid. The first adds one row per installment with value, day offset, due date, document
' and number. The second sums the rows, shows the difference from the original total and calls
' Totaliza_Parcela. The third moves each due day to the customer's preferred days. The later
' passes treat the first row with an empty Documento as the end of the schedule, so the first pass
' must fill Documento on every row it adds.
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Partial Public Class frmRecebimento
	Inherits Form


	''' <summary>
	''' Except when CheckBox3 is checked, each call discards the earlier rows and rebuilds them from
	''' the current inputs. Customer settings come only from the first row of oDtPessoa, and
	''' operation flags only from the first row of oDtCoi.
	''' </summary>
	Public Sub Parcelar()

#Region "Calculos classificado por tipos"

		' When CheckBox3 is checked, the current rows are left as they are and none of the totals
		' is touched.
		If CheckBox3.Checked = True Then
			Return
		End If


		dgParcelas.Rows.Clear()
		dgParcelas.Refresh()
		Dim intNumParcela As Integer
		Dim entrada As Single = 0
		Dim aentrada As Single = 0
		' Preferred days of the month for due dates come from the customer's Dia and Dia2 columns.
		' They stay 0 when missing, when not positive, or when oDtPessoa has no rows, and the date
		' pass at the end acts only when at least one of them is positive.
		If oDtPessoa.Rows.Count > 0 Then
			If Val(oDtPessoa.Rows(0)("Dia").ToString) > 0 Then
				entrada = Val(oDtPessoa.Rows(0)("Dia").ToString)
			End If
			If Val(oDtPessoa.Rows(0)("Dia2").ToString) > 0 Then
				aentrada = Val(oDtPessoa.Rows(0)("Dia2").ToString)
			End If
		End If
		If oDtCoi.Rows.Count > 0 Then
			' An operation flagged as term but not cash gets only the message and no rows, so the
			' grid stays empty because it was cleared above. Any other combination of flags builds
			' the schedule.
			If Not CBool(oDtCoi.Rows(0)("AVista")) AndAlso CBool(oDtCoi.Rows(0)("APrazo")) Then
				frmModalGlobal = New MetroMessageBox("Não é necessário informação de Parcelamentos para este tipo de Operação.", "Sua Operação Interna não está configurada para gerar financeiro de de espécie alguma.", 6, 0, "", "", False, False, "")
				frmModalGlobal.ShowDialog()
			Else
				' Valor keeps the original total for the whole method. Interest results go to
				' v_acrescida, and the final difference is measured against Valor.
				Dim vTotal As Double = isNumero(txtTotal.Text.Trim)
				lblTApagar.Text = vTotal
				Dim lfTaxa As Boolean = False
				Dim Valor As Double = vTotal
				Dim lValorAcerto As Double = 0
				Dim lValorTotal As Double = 0
				Dim taxa As String = "0"
				Dim v_acrescida As Double = 0
				Dim vParcela As Double = 0
				' intNParc drives the loop. Zero or a non-numeric entry takes the single-row
				' branch further down.
				Dim intNParc As Integer = Val(txtNParc.Text.Trim)
				Dim dias As Integer = 0
				Dim lfTaxaCompor As Boolean = False
				' Any positive rate turns interest on. If compound is not selected, the simple
				' option is forced on, giving the interest branch below an option to follow.
				If isNumero(txtJuros.Text.Trim) > 0 Then
					If Me.optComposto.Checked = False Then
						Me.optSimples.Checked = True
						lfTaxaCompor = True
					Else
						lfTaxaCompor = True
					End If
				End If
				'calcula os valores da parcela(s)
				Dim n, z As Integer
				With dgParcelas
					If intNParc > 0 Then
						z = intNParc
						n = 1
						While n <= z
							' Rows.Add returns the index of the new row, and every cell write for
							' this installment uses that index.
							intNumParcela = .Rows.Add
							If lfTaxaCompor = True Then
								If optSimples.Checked = True Then

									' Simple interest is computed once, on the first turn of the
									' loop. lfTaxa then stays True and later installments reuse
									' vParcela. Example: Valor 1000 at 10% gives v_acrescida 1100
									' and txtAcres 100, and with 3 installments each row gets
									' 366.67.
									If lfTaxa = False Then
										taxa = isNumero(txtJuros.Text.Trim)
										taxa = Val(taxa) / 100
										If taxa > 0 Then
											v_acrescida = FormatNumber(((Valor * isNumero(taxa)) + Valor), 2)
											lfTaxa = True
											If IsNumeric(v_acrescida) = True And IsNumeric(Valor) = True Then
												txtAcres.Text = FormatNumber(v_acrescida - Valor, 2)
												lblTApagar.Text = FormatNumber(v_acrescida, 2)
											End If
										End If
										vParcela = FormatNumber(v_acrescida / intNParc, 2)

									End If
									.Rows(intNumParcela).Cells("Valor").Value = vParcela
								Else
									' Compound interest raises 1 plus the rate to the number of
									' installments, so the same factor is recomputed on every
									' turn. For example, 2% over 3 installments gives 1.02^3 =
									' 1.061208.
									If optComposto.Checked = True Then
										taxa = isNumero(txtJuros.Text.Trim)
										taxa = FormatNumber(taxa, 2)
										taxa = Val(taxa) / 100 + 1
										If taxa > 0 Then
											taxa = taxa ^ intNParc
											' With chkPF checked, the whole total is compounded
											' once and split evenly. For example, 1000 at 2% over
											' 3 installments gives 1061.21, which is 353.74 on
											' every row.
											If chkPF.Checked = True Then '(Opção para recalcular a taxa qdo o Usuário passar o Vlr da Parcela)
												v_acrescida = FormatNumber(Valor * taxa, 2)
												vParcela = FormatNumber(v_acrescida / intNParc, 2)
												.Rows(intNumParcela).Cells("Valor").Value = vParcela
												If IsNumeric(v_acrescida) = True And IsNumeric(Valor) = True Then
													txtAcres.Text = FormatNumber(v_acrescida - Valor, 2)
													lblTApagar.Text = FormatNumber(v_acrescida, 2)
												End If
											Else
												' Without chkPF, the first installment is an even
												' share times the factor: 333.33 × 1.061208 =
												' 353.73. Each later row grows the previous vParcela
												' by CInt(taxa)/intNParc percent, where taxa is the
												' factor just recomputed.
												If lfTaxa = False Then
													v_acrescida = FormatNumber(Valor / intNParc, 2)
													lfTaxa = True
													vParcela = FormatNumber(v_acrescida * taxa, 2)
												Else
													taxa = FormatNumber(CInt(taxa) / intNParc, 2)
													vParcela = FormatNumber(vParcela * taxa / 100 + vParcela, 2)
												End If
												.Rows(intNumParcela).Cells("Valor").Value = vParcela
											End If
										End If

									Else
										' This branch is reached only if neither option is
										' checked, and it splits the total evenly with no
										' interest.
										v_acrescida = FormatNumber(Valor, 2)
										vParcela = FormatNumber(v_acrescida / intNParc, 2)
										.Rows(intNumParcela).Cells("Valor").Value = vParcela
									End If
								End If
							Else
								' Without interest, each row gets Valor / intNParc rounded to
								' cents. So 1000 in 3 rows gives 333.33 each and a sum of 999.99,
								' and the second pass reports that 0.01 gap.
								vParcela = FormatNumber(Valor / intNParc, 2)
								.Rows(intNumParcela).Cells("Valor").Value = vParcela
							End If


							If Val(txtNParc.Text) = 0 Then
								.Rows(intNumParcela).Cells("Dias").Value = txtDias.Text.Trim
							Else
								' Day offsets accumulate by txtDias per row, so with 30 the rows
								' get 30, 60 and 90. CInt raises an exception if txtDias is not
								' numeric.
								dias = Val(dias + CInt(txtDias.Text.Trim))
								.Rows(intNumParcela).Cells("Dias").Value = dias
							End If
							' The due date is the emission date plus the row's days, and it is
							' written only when mskDEmis holds a valid date.
							If IsDate(mskDEmis.Text.Trim) Then
								.Rows(intNumParcela).Cells("Vencimento").Value = FormatDateTime(DateAdd("d", Val(.Rows(intNumParcela).Cells("Dias").Value), mskDEmis.Text.Trim), DateFormat.ShortDate)
							End If
							' A row with zero or negative days is numbered from the Dias of row n,
							' giving n-1 or 0, while rows with positive days are numbered n. Every
							' row gets txtDoc as Documento, which the later passes rely on.
							If Val(.Rows(intNumParcela).Cells("Dias").Value) <= 0 Then
								If Val(.Rows(n).Cells("Dias").Value) > 0 Then
									.Rows(intNumParcela).Cells("Documento").Value = txtDoc.Text.Trim
									.Rows(intNumParcela).Cells("Parcela").Value = n - 1
								Else
									.Rows(intNumParcela).Cells("Documento").Value = txtDoc.Text.Trim
									.Rows(intNumParcela).Cells("Parcela").Value = 0
								End If
							Else
								.Rows(intNumParcela).Cells("Documento").Value = txtDoc.Text.Trim
								.Rows(intNumParcela).Cells("Parcela").Value = n
							End If
							n += 1
						End While

					Else
						' With no installment count, a single row numbered 1 carries the full
						' Valor and the txtDias offset. It is written at index intNumParcela,
						' which is still 0 here.
						.Rows(intNumParcela).Cells("Dias").Value = txtDias.Text.Trim
						.Rows(intNumParcela).Cells("Documento").Value = txtDoc.Text.Trim
						.Rows(intNumParcela).Cells("Parcela").Value = 1
						.Rows(intNumParcela).Cells("Valor").Value = Valor
						If IsDate(mskDEmis.Text.Trim) Then
							.Rows(1).Cells("Vencimento").Value = FormatDateTime(DateAdd("d", Val(.Rows(n).Cells("Dias").Value), mskDEmis.Text.Trim), DateFormat.ShortDate)
						End If
					End If
#End Region

#Region "Tratamento Simples e Composto e Parcela Fixa"

					'Trata a Taxa Composta
					If lfTaxaCompor = True AndAlso optComposto.Checked = True AndAlso chkPF.Checked = False Then
						' Totals pass for compound interest without fixed installments. Rows with
						' a Documento are summed into lValorTotal, and the first row without one
						' publishes the totals and ends the loop.
						For i As Integer = 0 To .RowCount - 1
							If .Rows(i).Cells("Documento").Value.ToString.Length > 0 Then
								If IsNumeric(v_acrescida) = True And IsNumeric(Valor) = True Then
									lValorTotal = FormatNumber(lValorTotal + isNumero(.Rows(i).Cells("Valor").Value.ToString), 2)
								End If
							Else
								' lValorAcerto is the sum of the rows minus the original total,
								' which is the interest plus any rounding. It is shown in
								' txtAcres, while lblTApagar gets the sum itself.
								lValorAcerto = FormatNumber(lValorTotal - Valor, 2)
								txtAcres.Text = FormatNumber(lValorAcerto, 2)
								lblTApagar.Text = FormatNumber(lValorTotal, 2)
								' When the first two characters of valorAlias read as 0, row 0
								' counts as the cash part and the rest as term. Otherwise row 0 is
								' cash only when its Dias is 0.
								If Val(ExtencaoSolar.Left(valorAlias.ToString, 2)) = 0 Then
									txtAVista.Text = FormatNumber(isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
									txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text) - isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
									Totaliza_Parcela(pRow)
								Else
									If Val(.Rows(0).Cells("Dias").Value) = 0 Then
										txtAVista.Text = FormatNumber(isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
										txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text) - isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
									Else
										txtAVista.Text = "0,00"
										txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text), 2)
									End If
									' txtAPrazo is overwritten with the whole amount due right
									' after the branch above, so on this path the term field ends
									' up equal to lblTApagar whatever that branch set.
									txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text), 2)
									Totaliza_Parcela(pRow)
								End If
								Exit For

							End If
						Next
					ElseIf lfTaxaCompor = True AndAlso optComposto.Checked = True AndAlso chkPF.Checked = True Then
						' With chkPF, the cash and term fields and Totaliza_Parcela are also
						' refreshed on every summed row, not only when the loop ends.
						For i As Integer = 0 To .RowCount - 1
							If .Rows(i).Cells("Documento").Value.ToString.Length > 0 Then
								If IsNumeric(v_acrescida) = True And IsNumeric(Valor) = True Then
									lValorTotal = FormatNumber(lValorTotal + isNumero(.Rows(i).Cells("Valor").Value.ToString), 2)
								End If
								If Val(.Rows(0).Cells("Dias").Value) = 0 Then
									txtAVista.Text = FormatNumber(isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
									txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text) - isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
								Else
									txtAVista.Text = "0,00"
									txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text), 2)
								End If
								txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text), 2)
								Totaliza_Parcela(pRow)
							Else

								lValorAcerto = FormatNumber(lValorTotal - Valor, 2)

								txtAcres.Text = FormatNumber(lValorAcerto, 2)
								lblTApagar.Text = FormatNumber(lValorTotal, 2)
								If Val(ExtencaoSolar.Left(valorAlias.ToString, 2)) = 0 Then
									txtAVista.Text = FormatNumber(isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
									txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text) - isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
									Totaliza_Parcela(pRow)
								Else
									If Val(.Rows(0).Cells("Dias").Value) = 0 Then
										txtAVista.Text = FormatNumber(isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
										txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text) - isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
									Else
										txtAVista.Text = "0,00"
										txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text), 2)
									End If
									txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text), 2)
									Totaliza_Parcela(pRow)
								End If
								Exit For
							End If
						Next
					ElseIf lfTaxaCompor = True AndAlso optSimples.Checked = True AndAlso chkPF.Checked = False Then
						'Trata da Taxa Simples 
						For i As Integer = 0 To .RowCount - 1
							' For simple interest without chkPF, the totals follow the compound
							' branch, adding row i's value for each documented row.
							If .Rows(i).Cells("Documento").Value.ToString.Length > 0 Then
								If IsNumeric(v_acrescida) = True And IsNumeric(Valor) = True Then
									lValorTotal = FormatNumber(lValorTotal + isNumero(.Rows(i).Cells("Valor").Value.ToString), 2)
								End If
							Else

								lValorAcerto = FormatNumber(lValorTotal - Valor, 2)

								txtAcres.Text = FormatNumber(lValorAcerto, 2)
								lblTApagar.Text = FormatNumber(lValorTotal, 2)

								If Val(ExtencaoSolar.Left(valorAlias.ToString, 2)) = 0 Then
									txtAVista.Text = FormatNumber(isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
									txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text) - isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
									Totaliza_Parcela(pRow)
								Else
									If Val(.Rows(0).Cells("Dias").Value) = 0 Then
										txtAVista.Text = FormatNumber(isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
										txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text) - isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
									Else
										txtAVista.Text = "0,00"
										txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text), 2)
									End If
									txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text), 2)
									Totaliza_Parcela(pRow)
								End If

								Exit For
							End If
						Next
					ElseIf lfTaxaCompor = True AndAlso optSimples.Checked = True AndAlso chkPF.Checked = True Then
						For i As Integer = 0 To .RowCount - 1
							If .Rows(i).Cells("Documento").Value.ToString.Length > 0 Then
								If IsNumeric(v_acrescida) = True And IsNumeric(Valor) = True Then
									' Here each documented row adds the value of row 0, so the sum
									' is row 0 times the number of documented rows. Under simple
									' interest the first pass makes all installments equal, so
									' this matches the per-row sum.
									lValorTotal = FormatNumber(lValorTotal + isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
								End If

								If Val(.Rows(0).Cells("Dias").Value) = 0 Then
									txtAVista.Text = FormatNumber(isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
									txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text) - isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
								Else
									txtAVista.Text = "0,00"
									txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text), 2)
								End If
								txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text), 2)
								Totaliza_Parcela(pRow)
							Else

								lValorAcerto = FormatNumber(lValorTotal - Valor, 2)

								txtAcres.Text = FormatNumber(lValorAcerto, 2)
								lblTApagar.Text = FormatNumber(lValorTotal, 2)

								If Val(ExtencaoSolar.Left(valorAlias.ToString, 2)) = 0 Then
									txtAVista.Text = FormatNumber(isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
									txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text) - isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
									Totaliza_Parcela(pRow)
								Else
									If Val(.Rows(0).Cells("Dias").Value) = 0 Then
										txtAVista.Text = FormatNumber(isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
										txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text) - isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
									Else
										txtAVista.Text = "0,00"
										txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text), 2)
									End If
									txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text), 2)
									Totaliza_Parcela(pRow)
								End If

								Exit For
							End If
						Next
					Else
						' The no-interest branch also sums row 0 per documented row. Example: 3
						' rows of 333.33 give lValorTotal 999.99, so at the end txtAcres shows
						' -0.01 and lblTApagar shows 999.99.
						For i As Integer = 0 To .RowCount - 1
							If .Rows(i).Cells("Documento").Value.ToString.Length > 0 Then
								If IsNumeric(v_acrescida) = True And IsNumeric(Valor) = True Then
									lValorTotal = FormatNumber(lValorTotal + isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
								End If
								If Val(.Rows(0).Cells("Dias").Value) = 0 Then
									txtAVista.Text = FormatNumber(isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
									txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text) - isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
								Else
									txtAVista.Text = "0,00"
									txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text), 2)
								End If
								txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text), 2)
								Totaliza_Parcela(pRow)

							Else
								lValorAcerto = FormatNumber(lValorTotal - Valor, 2)
								txtAcres.Text = FormatNumber(lValorAcerto, 2)
								lblTApagar.Text = FormatNumber(lValorTotal, 2)
								If Val(ExtencaoSolar.Left(valorAlias.ToString, 2)) = 0 Then
									txtAVista.Text = FormatNumber(isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
									txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text) - isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
									Totaliza_Parcela(pRow)
								Else
									If Val(.Rows(0).Cells("Dias").Value) = 0 Then
										txtAVista.Text = FormatNumber(isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
										txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text) - isNumero(.Rows(0).Cells("Valor").Value.ToString), 2)
									Else
										txtAVista.Text = "0,00"
										txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text), 2)
									End If
									txtAPrazo.Text = FormatNumber(isNumero(lblTApagar.Text), 2)
									Totaliza_Parcela(pRow)
								End If
								Exit For
							End If
						Next
					End If
#End Region

#Region "Trata da Data de Fornecimento"
					'Estamos olhando a primeira parcela que tem o dia preferencial caso ela esteja para
					'ser colocada no dia 2 de dezembro, e existir dia preferencial ela vai para dezembro 5
					'basta que o dia de fornecimento seja maior que o nro limite do intervalo da  Quinzena
					'por ex temos uma 1a entrada em novembro 15 mas ela vai para dezembro 5
					'A regra serve para qdo o dia for primeiro da quinzena logo o dia de fornec é 05 podendo
					'ir para 5 de dezembro.
					Dim ct As Double = 0
					' Date pass: only rows with a Documento are visited and counted, and the loop
					' stops at the first row without one.
					For i As Integer = 0 To .RowCount - 1
						If .Rows(i).Cells("Documento").Value.ToString.Length > 0 Then
							If Val(entrada) > 0 Or Val(aentrada) > 0 Then
								Dim prt1_str As String
								Dim prt2_str As String
								Dim prt3_str As String
								' The day is taken as the first two characters of the emission
								' date in short format. The month and year are everything from the
								' fourth character of the due date onward, which presumes a
								' day-first layout such as dd/MM/yyyy.
								prt1_str = FormatDateTime(CDate(mskDEmis.Text), DateFormat.ShortDate)
								prt2_str = ExtencaoSolar.Left(prt1_str, 2)
								prt3_str = Mid(.Rows(i).Cells("Vencimento").Value.ToString, 4, 15)
								' The new day comes from comparing the emission day with Dia and
								' Dia2. After Dia and up to Dia2 gives Dia2, before Dia gives Dia,
								' equal to either keeps that one, and after Dia2 keeps the
								' emission day only when Dia is 0. Example: with Dia 5 and Dia2
								' 20, an emission on the 12th gives day 20 with the due date's own
								' month and year.
								If prt2_str > entrada And prt2_str <= aentrada Then
									prt3_str = Format(aentrada, "00") & "/" & prt3_str
								ElseIf prt2_str < entrada Then
									prt3_str = Format(entrada, "00") & "/" & prt3_str
								ElseIf prt2_str = entrada Or prt2_str = aentrada Then
									If prt2_str = aentrada Then
										prt3_str = Format(aentrada, "00") & "/" & prt3_str
									Else
										prt3_str = Format(entrada, "00") & "/" & prt3_str
									End If
								ElseIf prt2_str > aentrada Then
									If entrada = 0 Then
										If CInt(prt2_str) > 0 Then
											prt3_str = Format(prt2_str, "00") & "/" & prt3_str
										Else
											prt3_str = Format(1, "00") & "/" & prt3_str
										End If
									End If
								End If

								' On every iteration, the rebuilt date goes into the row at
								' intNumParcela, which is the last row added by the first pass, or
								' row 0 on the single-row path.
								.Rows(intNumParcela).Cells("Vencimento").Value = prt3_str
							End If
							ct += 1
						Else
							Exit For
						End If
					Next
					' The count of documented rows is written back into txtNParc, so after the
					' call the installment field matches the grid.
					txtNParc.Text = ct
				End With
#End Region
			End If
		Else
			' With no rows in oDtCoi, no operation is linked, so only a message is shown and the
			' grid stays cleared.
			frmModalGlobal = New MetroMessageBox("Este processo não está consistente.", "O Sistema não detectou uma operação Interna vinculada ao processo.", 2, 0, "", "", False, False, "")
			frmModalGlobal.ShowDialog()
		End If

	End Sub
End Class
