' Runs as a background worker's DoWork handler that fills four dashboard charts on the menu form,
' one after another, from data-layer queries. Chart1 gets a column series for each document class
' with day, month and year totals. Chart2 and Chart3 get a three-slice pie of overdue, due-today
' and upcoming amounts, from the receivables and payables queries. Chart4 gets two month-by-month
' line series for receipts and payments. The result tables are kept in form-level fields. Any
' exception stops the remaining steps, so charts after the failing one stay as they were cleared.
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization.Charting
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Entidades
Imports Key.Log
Imports Loguin.Entidades
Imports Solar.Core
Imports System.Drawing

Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    Private Sub BackAvisos_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackAvisos.DoWork

        Try

            ' The business object is created again on each run, and its result replaces the table
            ' in dtGrafico.
            _ObterGraficoClassCOI_Linhas_Ano_Mes_Dia = New Vendas.BLL.ObterGraficoClassCOI_Linhas_Ano_Mes_DiaBo
            dtGrafico = _ObterGraficoClassCOI_Linhas_Ano_Mes_Dia.ObterGraficoClassCOI_Linhas_Ano_Mes_Dia(Nothing)
            ' Gridlines are turned off and the series are cleared first, so a repeated run
            ' rebuilds Chart1 and does not add to the previous series.
            Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Chart1.ChartAreas(0).AxisY.MajorGrid.Enabled = False
            Chart1.Series.Clear()

            ' This flag latches. It turns True at the first row whose second column is positive
            ' and never resets. Rows read before that row add no series, and every row from then
            ' on adds one.
            Dim existeGrafico As Boolean = False
            If dtGrafico.Rows.Count > 0 Then
                For Each dr As DataRow In dtGrafico.Rows
                    If CInt(dr(1)) > 0 Then
                        existeGrafico = True
                    End If
                    If existeGrafico Then
                        Dim nomeClass As String = String.Empty
                        Dim classe As String = dr("Class").ToString.Trim
                        ' Series are keyed by display name, so each class and tipo combination
                        ' must map to a distinct name. The second pass looks each series up by the
                        ' same name.
                        Select Case classe
                            Case "OS"
                                nomeClass = "ORDEM DE SERVIÇO"
                                Chart1.Series.Add(nomeClass)
                            ' For NF, tipo "E" selects the internal-returns series and any other
                            ' tipo selects the sales series.
                            Case "NF"
                                If dr("tipo").ToString.Trim = "E" Then
                                    nomeClass = "NF-e DEVOL. INTERNAS"
                                Else
                                    nomeClass = "NF-e/NFC-e VENDAS"
                                End If
                                Chart1.Series.Add(nomeClass)
                            ' A PEDIDO row whose tipo is not "S" creates no series here, and the
                            ' second pass also skips it.
                            Case "PEDIDO"
                                If dr("tipo").ToString.Trim = "S" Then
                                    nomeClass = "PEDIDOS DE VENDA"
                                    Chart1.Series.Add(nomeClass)
                                End If
                            Case "PROPOSTA"
                                nomeClass = "ORÇAMENTOS / PROPOSTAS"
                                Chart1.Series.Add(nomeClass)
                            ' An unrecognised class is skipped, so it gets neither a series nor
                            ' points.
                            Case Else
                                Continue For
                        End Select
                    End If
                Next
            End If

            ' The second pass walks every row again. It relies on the first pass having created a
            ' series under each name it looks up.
            If existeGrafico Then
                For Each dr As DataRow In dtGrafico.Rows
                    Dim nomeClass As String = String.Empty
                    Dim classe As String = dr("Class").ToString.Trim
                    Select Case classe
                        Case "OS"
                            nomeClass = "ORDEM DE SERVIÇO"
                            ' Each series gets exactly three points in a fixed order: DIA, MÊS,
                            ' ANO. Totals are read as text and converted with CInt, so text that
                            ' is not numeric raises an exception and ends the handler in the
                            ' Catch. For example, TOTAL_DIA "4", TOTAL_MES "37" and TOTAL_ANO
                            ' "410" give bars of 4, 37 and 410, with their values shown as labels.
                            Chart1.Series(nomeClass).Points.AddXY("DIA", CInt(dr("TOTAL_DIA").ToString))
                            Chart1.Series(nomeClass).Points.AddXY("MÊS", CInt(dr("TOTAL_MES").ToString))
                            Chart1.Series(nomeClass).Points.AddXY("ANO", CInt(dr("TOTAL_ANO").ToString))
                            Chart1.Series(nomeClass).IsValueShownAsLabel = True
                        Case "NF"
                            If dr("tipo").ToString.Trim = "E" Then
                                nomeClass = "NF-e DEVOL. INTERNAS"
                                Chart1.Series(nomeClass).Points.AddXY("DIA", CInt(dr("TOTAL_DIA").ToString))
                                Chart1.Series(nomeClass).Points.AddXY("MÊS", CInt(dr("TOTAL_MES").ToString))
                                Chart1.Series(nomeClass).Points.AddXY("ANO", CInt(dr("TOTAL_ANO").ToString))
                                Chart1.Series(nomeClass).IsValueShownAsLabel = True
                            Else
                                nomeClass = "NF-e/NFC-e VENDAS"
                                Chart1.Series(nomeClass).Points.AddXY("DIA", CInt(dr("TOTAL_DIA").ToString))
                                Chart1.Series(nomeClass).Points.AddXY("MÊS", CInt(dr("TOTAL_MES").ToString))
                                Chart1.Series(nomeClass).Points.AddXY("ANO", CInt(dr("TOTAL_ANO").ToString))
                                Chart1.Series(nomeClass).IsValueShownAsLabel = True
                            End If
                        Case "PEDIDO"
                            If dr("tipo").ToString.Trim = "S" Then
                                nomeClass = "PEDIDOS DE VENDA"
                                Chart1.Series(nomeClass).Points.AddXY("DIA", CInt(dr("TOTAL_DIA").ToString))
                                Chart1.Series(nomeClass).Points.AddXY("MÊS", CInt(dr("TOTAL_MES").ToString))
                                Chart1.Series(nomeClass).Points.AddXY("ANO", CInt(dr("TOTAL_ANO").ToString))
                                Chart1.Series(nomeClass).IsValueShownAsLabel = True
                            End If
                        Case "PROPOSTA"
                            nomeClass = "ORÇAMENTOS / PROPOSTAS"
                            Chart1.Series(nomeClass).Points.AddXY("DIA", CInt(dr("TOTAL_DIA").ToString))
                            Chart1.Series(nomeClass).Points.AddXY("MÊS", CInt(dr("TOTAL_MES").ToString))
                            Chart1.Series(nomeClass).Points.AddXY("ANO", CInt(dr("TOTAL_ANO").ToString))
                            Chart1.Series(nomeClass).IsValueShownAsLabel = True
                    End Select
                Next

            End If

            ' Receivables summary. Only row 0 is read. By the legend texts, columns 1, 2 and 3
            ' hold the overdue, due-today and upcoming amounts.
            _ObterAreceberVencido_VenceHoje_Avencer = New Financeiro.BLL.ObterAreceberVencido_VenceHoje_AvencerBo
            dtGraficoFAR = _ObterAreceberVencido_VenceHoje_Avencer.ObterAreceberVencido_VenceHoje_Avencer(Nothing)

            Chart2.Series.Clear()

            If dtGraficoFAR.Rows.Count > 0 Then


                ' A single pie series named GraficoPizza is created, with bold, light-coloured
                ' slice labels.
                Chart2.Series.Add("GraficoPizza")
                Chart2.Series("GraficoPizza").Font = New Drawing.Font(Chart3.Font, System.Drawing.FontStyle.Bold)
                Chart2.Series("GraficoPizza").ChartType = SeriesChartType.Pie
                Chart2.Series("GraficoPizza").LabelForeColor = Color.WhiteSmoke

                ' A non-numeric cell, such as DBNull, is overwritten with 0 in the table itself.
                ' This lets the later Val and greater-than comparisons run without conversion
                ' errors.
                If IsNumeric(dtGraficoFAR.Rows(0).Item(1)) = False Then
                    dtGraficoFAR.Rows(0).Item(1) = 0
                End If
                If IsNumeric(dtGraficoFAR.Rows(0).Item(2)) = False Then
                    dtGraficoFAR.Rows(0).Item(2) = 0
                End If

                If IsNumeric(dtGraficoFAR.Rows(0).Item(3)) = False Then
                    dtGraficoFAR.Rows(0).Item(3) = 0
                End If


                ' If all three amounts are zero, the series is left with no points, so the pie is
                ' empty.
                If Val(dtGraficoFAR.Rows(0).Item(1)) <> 0 OrElse Val(dtGraficoFAR.Rows(0).Item(2)) <> 0 OrElse Val(dtGraficoFAR.Rows(0).Item(3)) <> 0 Then

                    ' A value of zero or less is replaced by a zero point, so indices 0, 1 and 2
                    ' always exist for the legend and colour assignments below. For example, 150,
                    ' -20 and 30 produce the points 150, 0 and 30.
                    If dtGraficoFAR.Rows(0).Item(1) > 0 Then
                        Chart2.Series("GraficoPizza").Points.Add(dtGraficoFAR.Rows(0).Item(1))
                    Else
                        Chart2.Series("GraficoPizza").Points.Add({0})
                    End If

                    If dtGraficoFAR.Rows(0).Item(2) > 0 Then
                        Chart2.Series("GraficoPizza").Points.Add(dtGraficoFAR.Rows(0).Item(2))
                    Else
                        Chart2.Series("GraficoPizza").Points.Add({0})
                    End If

                    If dtGraficoFAR.Rows(0).Item(3) > 0 Then
                        Chart2.Series("GraficoPizza").Points.Add(dtGraficoFAR.Rows(0).Item(3))
                    Else
                        Chart2.Series("GraficoPizza").Points.Add({0})
                    End If


                    ' The legend names follow point order: index 0 is overdue, 1 is due today and
                    ' 2 is upcoming.
                    Chart2.Series("GraficoPizza").Points(0).LegendText = "Total Vencido"
                    Chart2.Series("GraficoPizza").Points(1).LegendText = "Vencendo Hoje"
                    Chart2.Series("GraficoPizza").Points(2).LegendText = "A Vencer"


                    ' Tooltips, labels and label tooltips are set only for positive amounts. With
                    ' 150, 0 and 30, slices 0 and 2 show their values and slice 1 keeps its
                    ' defaults.
                    If dtGraficoFAR.Rows(0).Item(1) > 0 Then
                        Chart2.Series("GraficoPizza").Points(0).LegendToolTip = If(dtGraficoFAR.Rows(0).Item(1) > 0, dtGraficoFAR.Rows(0).Item(1), "")
                    End If
                    If dtGraficoFAR.Rows(0).Item(2) > 0 Then
                        Chart2.Series("GraficoPizza").Points(1).LegendToolTip = If(dtGraficoFAR.Rows(0).Item(2) > 0, dtGraficoFAR.Rows(0).Item(2), "")
                    End If
                    If dtGraficoFAR.Rows(0).Item(3) > 0 Then
                        Chart2.Series("GraficoPizza").Points(2).LegendToolTip = If(dtGraficoFAR.Rows(0).Item(3) > 0, dtGraficoFAR.Rows(0).Item(3), "")
                    End If

                    If dtGraficoFAR.Rows(0).Item(1) > 0 Then
                        Chart2.Series("GraficoPizza").Points(0).Label = If(dtGraficoFAR.Rows(0).Item(1) > 0, dtGraficoFAR.Rows(0).Item(1), "")
                    End If
                    If dtGraficoFAR.Rows(0).Item(2) > 0 Then
                        Chart2.Series("GraficoPizza").Points(1).Label = If(dtGraficoFAR.Rows(0).Item(2) > 0, dtGraficoFAR.Rows(0).Item(2), "")
                    End If
                    If dtGraficoFAR.Rows(0).Item(3) > 0 Then
                        Chart2.Series("GraficoPizza").Points(2).Label = If(dtGraficoFAR.Rows(0).Item(3) > 0, dtGraficoFAR.Rows(0).Item(3), "")
                    End If
                    If dtGraficoFAR.Rows(0).Item(1) > 0 Then
                        Chart2.Series("GraficoPizza").Points(0).LabelToolTip = If(dtGraficoFAR.Rows(0).Item(1) > 0, dtGraficoFAR.Rows(0).Item(1), "")
                    End If
                    If dtGraficoFAR.Rows(0).Item(2) > 0 Then
                        Chart2.Series("GraficoPizza").Points(1).LabelToolTip = If(dtGraficoFAR.Rows(0).Item(2) > 0, dtGraficoFAR.Rows(0).Item(2), "")
                    End If
                    If dtGraficoFAR.Rows(0).Item(3) > 0 Then
                        Chart2.Series("GraficoPizza").Points(2).LabelToolTip = If(dtGraficoFAR.Rows(0).Item(3) > 0, dtGraficoFAR.Rows(0).Item(3), "")
                    End If
                    ' The colours are fixed per index, so the slice meanings must stay in the same
                    ' order as the columns.
                    Chart2.Series("GraficoPizza").Points(0).Color = Color.Brown
                    Chart2.Series("GraficoPizza").Points(1).Color = Color.Goldenrod
                    Chart2.Series("GraficoPizza").Points(2).Color = Color.Green
                End If

            End If

            ' Payables summary, handled like the receivables pie but drawn on Chart3.
            _ObterAPagarVencido_VenceHoje_Avencer = New Financeiro.BLL.ObterAPagarVencido_VenceHoje_AvencerBo
            dtGraficoFAP = _ObterAPagarVencido_VenceHoje_Avencer.ObterPagarVencido_VenceHoje_Avencer(Nothing)



            Chart3.Series.Clear()
            If dtGraficoFAP.Rows.Count > 0 Then

                Chart3.Series.Add("GraficoPizza")
                Chart3.Series("GraficoPizza").Font = New Drawing.Font(Chart3.Font, System.Drawing.FontStyle.Bold)
                Chart3.Series("GraficoPizza").ChartType = SeriesChartType.Pie
                Chart3.Series("GraficoPizza").LabelForeColor = Color.WhiteSmoke

                ' As in Chart2, non-numeric cells in row 0 are zeroed in place before any
                ' comparison.
                If IsNumeric(dtGraficoFAP.Rows(0).Item(1)) = False Then
                    dtGraficoFAP.Rows(0).Item(1) = 0
                End If
                If IsNumeric(dtGraficoFAP.Rows(0).Item(2)) = False Then
                    dtGraficoFAP.Rows(0).Item(2) = 0
                End If
                If IsNumeric(dtGraficoFAP.Rows(0).Item(3)) = False Then
                    dtGraficoFAP.Rows(0).Item(3) = 0
                End If

                ' Here the three points are added before the all-zero check. When every amount is
                ' zero, the pie still holds three zero points, and only the legends, labels and
                ' colours are skipped.
                If dtGraficoFAP.Rows(0).Item(1) > 0 Then
                    Chart3.Series("GraficoPizza").Points.Add(dtGraficoFAP.Rows(0).Item(1))
                Else
                    Chart3.Series("GraficoPizza").Points.Add({0})
                End If

                If dtGraficoFAP.Rows(0).Item(2) > 0 Then
                    Chart3.Series("GraficoPizza").Points.Add(dtGraficoFAP.Rows(0).Item(2))
                Else
                    Chart3.Series("GraficoPizza").Points.Add({0})
                End If

                If dtGraficoFAP.Rows(0).Item(3) > 0 Then
                    Chart3.Series("GraficoPizza").Points.Add(dtGraficoFAP.Rows(0).Item(3))
                Else
                    Chart3.Series("GraficoPizza").Points.Add({0})
                End If

                ' Val is used for this test, while the point-level tests compare the cell objects
                ' directly. Both work because non-numeric cells were already set to 0.
                If Val(dtGraficoFAP.Rows(0).Item(1)) <> 0 OrElse Val(dtGraficoFAP.Rows(0).Item(2)) <> 0 OrElse Val(dtGraficoFAP.Rows(0).Item(3)) <> 0 Then
                    Chart3.Series("GraficoPizza").Points(0).LegendText = "Total Vencido"
                    Chart3.Series("GraficoPizza").Points(1).LegendText = "Vencendo Hoje"
                    Chart3.Series("GraficoPizza").Points(2).LegendText = "A Vencer"
                    If dtGraficoFAP.Rows(0).Item(1) > 0 Then
                        Chart3.Series("GraficoPizza").Points(0).LegendToolTip = If(dtGraficoFAP.Rows(0).Item(1) > 0, dtGraficoFAP.Rows(0).Item(1), "")
                    End If
                    If dtGraficoFAP.Rows(0).Item(2) > 0 Then
                        Chart3.Series("GraficoPizza").Points(1).LegendToolTip = If(dtGraficoFAP.Rows(0).Item(2) > 0, dtGraficoFAP.Rows(0).Item(2), "")
                    End If
                    If dtGraficoFAP.Rows(0).Item(3) > 0 Then
                        Chart3.Series("GraficoPizza").Points(2).LegendToolTip = If(dtGraficoFAP.Rows(0).Item(3) > 0, dtGraficoFAP.Rows(0).Item(3), "")
                    End If

                    If dtGraficoFAP.Rows(0).Item(1) > 0 Then
                        Chart3.Series("GraficoPizza").Points(0).Label = If(dtGraficoFAP.Rows(0).Item(1) > 0, dtGraficoFAP.Rows(0).Item(1), "")
                    End If
                    If dtGraficoFAP.Rows(0).Item(2) > 0 Then
                        Chart3.Series("GraficoPizza").Points(1).Label = If(dtGraficoFAP.Rows(0).Item(2) > 0, dtGraficoFAP.Rows(0).Item(2), "")
                    End If
                    If dtGraficoFAP.Rows(0).Item(3) > 0 Then
                        Chart3.Series("GraficoPizza").Points(2).Label = If(dtGraficoFAP.Rows(0).Item(3) > 0, dtGraficoFAP.Rows(0).Item(3), "")
                    End If

                    If dtGraficoFAP.Rows(0).Item(1) > 0 Then
                        Chart3.Series("GraficoPizza").Points(0).LabelToolTip = If(dtGraficoFAP.Rows(0).Item(1) > 0, dtGraficoFAP.Rows(0).Item(1), "")
                    End If
                    If dtGraficoFAP.Rows(0).Item(2) > 0 Then
                        Chart3.Series("GraficoPizza").Points(1).LabelToolTip = If(dtGraficoFAP.Rows(0).Item(2) > 0, dtGraficoFAP.Rows(0).Item(2), "")
                    End If
                    If dtGraficoFAP.Rows(0).Item(3) > 0 Then
                        Chart3.Series("GraficoPizza").Points(2).LabelToolTip = If(dtGraficoFAP.Rows(0).Item(3) > 0, dtGraficoFAP.Rows(0).Item(3), "")
                    End If

                    ' The colours by index match Chart2, so overdue, due-today and upcoming look
                    ' the same on both pies.
                    Chart3.Series("GraficoPizza").Points(0).Color = Color.Brown
                    Chart3.Series("GraficoPizza").Points(1).Color = Color.Goldenrod
                    Chart3.Series("GraficoPizza").Points(2).Color = Color.Green
                End If

            End If

            ' Chart4 is cleared before its query runs. If the query throws, the chart is left
            ' empty rather than showing stale lines.
            Chart4.Series.Clear()
            _ObterGraficoAPagasRecebidasMesAMes = New Financeiro.BLL.ObterGraficoPagasRecebidasMesAMesBo
            dtGraficoPRMM = _ObterGraficoAPagasRecebidasMesAMes.ObterGraficoAPagasRecebidasMesAMes(Nothing)

            If dtGraficoPRMM.Rows.Count > 0 Then

                ' Series are added in this order so that index 0 is Recebimentos and index 1 is
                ' Pagamentos. The loop below addresses them by index.
                Chart4.Series.Add("Recebimentos")
                Chart4.Series("Recebimentos").Font = New Drawing.Font(Chart4.Font, System.Drawing.FontStyle.Bold)
                Chart4.Series("Recebimentos").BorderWidth = 3
                Chart4.Series("Recebimentos").ChartType = SeriesChartType.Line
                Chart4.Series("Recebimentos").LabelForeColor = Color.Blue
                Chart4.Series.Add("Pagamentos")
                Chart4.Series("Pagamentos").Font = New Drawing.Font(Chart4.Font, System.Drawing.FontStyle.Bold)
                Chart4.Series("Pagamentos").BorderWidth = 3
                Chart4.Series("Pagamentos").ChartType = SeriesChartType.Line
                Chart4.Series("Pagamentos").LabelForeColor = Color.Green
                ' Cursor selection and a zoomable X axis let the user drag across a range of
                ' months to zoom in.
                Chart4.ChartAreas(0).CursorX.IsUserEnabled = True
                Chart4.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                Chart4.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                Chart4.ChartAreas(0).AxisX.MajorGrid.Enabled = False
                Chart4.ChartAreas(0).AxisY.MajorGrid.Enabled = False
                ' The running totals are Integers, so each month's value is rounded with CInt
                ' before it is added. For example, SOMA_REC values of 100.6 and 200.4 add 101 and
                ' 200, so somaRec becomes 301.
                Dim somaRec As Integer = 0
                Dim somaPag As Integer = 0
                For Each dr As DataRow In dtGraficoPRMM.Rows
                    ' The MES value is padded by ZeroFill(2) and then converted by MesLiteral. The
                    ' resulting text becomes the X label shared by both series, so the months line
                    ' up.
                    Dim meaLiteral As String = dr("MES").ToString.ZeroFill(2).MesLiteral
                    ' Each row adds one point to each series, so both series always have the same
                    ' number of points, in row order.
                    Chart4.Series(0).Points.AddXY(meaLiteral, dr("SOMA_REC"))
                    Chart4.Series(0).IsValueShownAsLabel = True
                    Chart4.Series(1).Points.AddXY(meaLiteral, dr("SOMA_PAG"))
                    Chart4.Series(1).IsValueShownAsLabel = True
                    somaRec += CInt(dr("SOMA_REC"))
                    somaPag += CInt(dr("SOMA_PAG"))
                Next
                ' The summed totals are shown in the series tooltips and in the legend text, for
                ' example "Recebimentos : 301".
                Chart4.Series("Recebimentos").LabelToolTip = somaRec
                Chart4.Series("Pagamentos").LabelToolTip = somaPag

                Chart4.Series("Recebimentos").LegendText = "Recebimentos : " & somaRec
                Chart4.Series("Pagamentos").LegendText = "Pagamentos : " & somaPag

                ' Points(0) always exists here, because this block runs only when the query
                ' returned at least one row.
                Chart4.Series("Recebimentos").Points(0).LabelToolTip = somaRec
                Chart4.Series("Pagamentos").Points(0).LabelToolTip = somaPag

                Chart4.Series("Recebimentos").Points(0).LegendToolTip = somaRec
                Chart4.Series("Pagamentos").Points(0).LegendToolTip = somaPag
            End If

        Catch ex As Exception

        End Try

    End Sub

End Class
