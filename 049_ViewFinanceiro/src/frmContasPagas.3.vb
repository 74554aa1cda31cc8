' Loads paid payables for the form's grid and sums them. Relaciona reads the filter controls,
' calls ObterrelacaoContasPagas on a new ObterrelacaoContasPagasBo and copies each returned row
' into a fixed-schema table, adding the days between due date and payment date. It then filters
' that table by the situation combo, sorts it by movement date and binds it to dvDocumentos. A
' final pass over the grid rows adds up the totals, colours the sinal cell and works out the
' average delay. RelacionaDominio repeats the same filter reading and query but stops after the
' query. Both methods share the form fields dtRecebidas, the SomaColuna accumulators and
' _ObterRelacaoContasPagas, and both end by calling VerificaDadosDataGrid and CheckboxNoHeader,
' even after an error.
Imports System.Data
Imports Solar.Core
Imports Solar.Validacao.Validacao
Imports Financeiro.BLL
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Entidades
Imports Key.LOG
Imports Key.BLL
Imports Financeiro.Entidades
Imports Cadastro.Entidade
Imports Solar.Base

Partial Public Class frmContasPagas
    Inherits Form

    ''' <summary>
    ''' The optional id goes into the query as the record filter only on the branch where
    ''' putodeCliente is zero; the default 0 applies no filter.
    ''' </summary>
    Public Sub Relaciona(Optional id As Integer = 0)
        Try
            ' Discount and interest totals start at "0,00", so an empty or failed load still shows
            ' zeros.
            Me.txtDC.Text = "0,00"
            Me.txtTJ.Text = "0,00"
            dtRecebidas = Nothing
            dtRecebidas = New DataTable
            dvDocumentos.DataSource = Nothing
            ' These three nullable flags are never set in this method; they always reach the query
            ' as Nothing.
            Dim pagador As Boolean? = Nothing
            Dim recebedor As Boolean? = Nothing
            Dim Financeiro As Boolean? = Nothing
            ' The SomaColuna fields are form-level accumulators filled by the grid loop below.
            ' They are reset here so a second call does not add onto the previous totals.
            SomaColunaValor = 0.0
            SomaColunaRecebido = 0.0
            SomaColunaValorAtraso = 0.0
            SomaColunaValoremDia = 0.0
            SomaColunaValoAntecipado = 0.0
            Dim putoDiferenciado As String = String.Empty
            ' Only the eight listed codes are copied through. Any other combo text, including
            ' empty, leaves putoDiferenciado empty for the query.
            Select Case Me.cboTipo.Text
                Case "DIN"
                    putoDiferenciado = "DIN"
                Case "BCO"
                    putoDiferenciado = "BCO"
                Case "CHQ"
                    putoDiferenciado = "CHQ"
                Case "CCD"
                    putoDiferenciado = "CCD"
                Case "BOL"
                    putoDiferenciado = "BOL"
                Case "CAR"
                    putoDiferenciado = "CAR"
                Case "DUP"
                    putoDiferenciado = "DUP"
                Case "OUT"
                    putoDiferenciado = "OUT"
            End Select
            Dim exceto As String = ""
            exceto = Me.txtExceto.Text.Trim
            Dim strFiltrar As String = String.Empty
            ' The cboFiltrar index decides which single variable receives txtParametro. The others
            ' keep their empty or zero defaults, so only one filter applies at a time, and an
            ' index outside 0–8, such as -1, sends all defaults.
            If Me.cboFiltrar.SelectedIndex = 0 Then
                'DOC
                strFiltrar = Me.txtParametro.Text.Trim
            End If
            Dim NumFiltrar As Integer = 0
            If Me.cboFiltrar.SelectedIndex = 1 Then
                'ID
                NumFiltrar = Val(Me.txtParametro.Text.Trim)
            End If
            Dim cliforFiltrar As String = String.Empty
            If Me.cboFiltrar.SelectedIndex = 2 Then
                'cliFor
                cliforFiltrar = Me.txtParametro.Text.Trim
            End If
            Dim hspglFiltrar As String = String.Empty
            If Me.cboFiltrar.SelectedIndex = 3 Then
                'hspgl
                hspglFiltrar = Me.txtParametro.Text.Trim
            End If
            Dim centroCusto As Integer = 0
            If Me.cboFiltrar.SelectedIndex = 4 Then
                'CCONTO
                If Me.txtParametro.Text.Trim <> "" Then
                    ' Only the first five characters count as the cost centre, so "10203 - Admin"
                    ' becomes 10203. Val also stops at the first non-digit, so "12 - X" becomes
                    ' 12.
                    centroCusto = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(Me.txtParametro.Text.Trim, 5))
                Else
                    centroCusto = 0
                End If
            End If
            Dim banco As String = String.Empty
            If Me.cboFiltrar.SelectedIndex = 5 Then
                'banco
                banco = Me.txtParametro.Text.Trim
            End If
            Dim reduzidoIPI As String = String.Empty
            If Me.cboFiltrar.SelectedIndex = 6 Then
                'reduzido
                reduzidoIPI = Me.txtParametro.Text.Trim
            End If
            Dim valorFiltrar As Double = 0
            If Me.cboFiltrar.SelectedIndex = 7 Then
                'valor
                valorFiltrar = ExtencaoSolar.isNumero(Me.txtParametro.Text.Trim)
            End If
            Dim pagoFiltrar As Double = 0
            If Me.cboFiltrar.SelectedIndex = 8 Then
                'pago
                pagoFiltrar = ExtencaoSolar.isNumero(Me.txtParametro.Text.Trim)
            End If
            ' This names the date column that the dtInicio–dtFim range is applied to. An index
            ' outside 0–2 keeps DVenc.
            Dim campoFiltrarTipo As String = "DVenc"
            If Me.cboFiltrarTipo.SelectedIndex = 0 Then
                'vencimento
                campoFiltrarTipo = "DVenc"
            ElseIf Me.cboFiltrarTipo.SelectedIndex = 1 Then
                'movimento
                campoFiltrarTipo = "DMov"
            ElseIf Me.cboFiltrarTipo.SelectedIndex = 2 Then
                'emissao
                campoFiltrarTipo = "DEmis"
            End If
            dtRecebidas = Nothing
            dtRecebidas = New DataTable
            ' A new business object is made on each call; the Finally block drops the reference.
            _ObterRelacaoContasPagas = New ObterrelacaoContasPagasBo
            ' When putodeCliente is non-zero, the form's filters are ignored except banco. The
            ' date range is sent as Nothing, the date field is fixed to DVenc and id to 0.
            If putodeCliente = 0 Then
                dtRecebidas = _ObterRelacaoContasPagas.ObterrelacaoContasPagas(NumFiltrar, strFiltrar,
                                                                               reduzidoIPI, Me.dtInicio.Value, Me.dtFim.Value,
                                                                               centroCusto, "", putoDiferenciado, pagador, recebedor,
                                                                               Financeiro, pagoFiltrar, "S", "S", cliforFiltrar,
                                                                               hspglFiltrar, banco, valorFiltrar, campoFiltrarTipo, id,
                                                                               Nothing, 0, exceto, Nothing, Nothing,
                                                                               False, "", 0, "Dmov")
            Else
                dtRecebidas = _ObterRelacaoContasPagas.ObterrelacaoContasPagas(putodeCliente, "", "", Nothing, Nothing,
                                                                               0, "", "", pagador, recebedor,
                                                                               Financeiro, 0.0, "S", "S", "",
                                                                               "", banco, 0.0, "DVenc", 0,
                                                                               Nothing, 0, "", Nothing, Nothing,
                                                                               False, "", 0, "Dmov")
            End If
            ' The grid binds to this table, so its column names must match the grid columns read
            ' below (Doc, Valor, Pago, Juro, Desc, atraso, DVenc, DMov). The grid's own sinal
            ' column is not part of this table.
            Dim dtRecebidaNova As New DataTable
            dtRecebidaNova.Columns.Add("TDoc", GetType(String))
            dtRecebidaNova.Columns.Add("Doc", GetType(String))
            dtRecebidaNova.Columns.Add("Origem1", GetType(String))
            dtRecebidaNova.Columns.Add("DEmis", GetType(Date))
            dtRecebidaNova.Columns.Add("DMov", GetType(Date))
            dtRecebidaNova.Columns.Add("DVenc", GetType(Date))
            dtRecebidaNova.Columns.Add("atraso", GetType(String))
            dtRecebidaNova.Columns.Add("Valor", GetType(Double))
            dtRecebidaNova.Columns.Add("Pago", GetType(Double))
            dtRecebidaNova.Columns.Add("CCLifor", GetType(String))
            dtRecebidaNova.Columns.Add("CCOnta", GetType(String))
            dtRecebidaNova.Columns.Add("NCOnta", GetType(String))
            dtRecebidaNova.Columns.Add("NClifor", GetType(String))
            dtRecebidaNova.Columns.Add("Juro", GetType(Double))
            dtRecebidaNova.Columns.Add("Desc", GetType(Double))
            dtRecebidaNova.Columns.Add("IDesc", GetType(Double))
            dtRecebidaNova.Columns.Add("estornar", GetType(Boolean))
            dtRecebidaNova.Columns.Add("ID", GetType(Integer))
            dtRecebidaNova.Columns.Add("Obs1", GetType(String))
            dtRecebidaNova.Columns.Add("Obs2", GetType(String))
            dtRecebidaNova.Columns.Add("Bco", GetType(String))
            dtRecebidaNova.Columns.Add("CBco", GetType(String))
            dtRecebidaNova.Columns.Add("NBco", GetType(String))
            dtRecebidaNova.Columns.Add("CCor", GetType(String))
            Dim somaJuro As Double = 0
            Dim somaDesc As Double = 0
            ' Each returned row becomes one new row. An empty result leaves dtRecebidaNova with
            ' its columns and no rows.
            If dtRecebidas.Rows.Count > 0 Then
                For Each dr As DataRow In dtRecebidas.Rows
                    Dim drNova = dtRecebidaNova.NewRow
                    'nova coluna TIPO DOCUMENTO
                    drNova("TDoc") = dr("TDoc").ToString
                    drNova("Doc") = dr("Doc").ToString
                    drNova("Origem1") = dr("Origem1").ToString
                    drNova("Obs1") = dr("Obs1").ToString
                    drNova("Obs2") = dr("Obs2").ToString
                    Dim atraso As Integer = 0
                    Try
                        ' FormatDateTime with vbShortDate drops the time part before the text goes
                        ' into the Date column. If DEmis or DMov cannot be converted, the outer
                        ' Try skips the rest of this block, and atraso stays null for that row.
                        drNova("DEmis") = FormatDateTime(dr("DEmis").ToString, vbShortDate)
                        drNova("DMov") = FormatDateTime(dr("DMov").ToString, vbShortDate)
                        Try
                            ' When DVenc cannot be converted, for example when it is empty, the
                            ' emission date is used as the due date, so the delay is counted from
                            ' emission.
                            drNova("DVenc") = FormatDateTime(dr("DVenc").ToString, vbShortDate)
                        Catch ex As Exception
                            drNova("DVenc") = FormatDateTime(dr("DEmis").ToString, vbShortDate)
                        End Try
                        ' Delay is DMov minus DVenc in days. Due 10/03 and paid 15/03 gives 5
                        ' (late), paid 08/03 gives -2 (early), and paid the same day gives 0.
                        atraso = Val(DateDiff(DateInterval.Day, DateValue(drNova("DVenc").ToString), DateValue(dr("DMov").ToString)))
                        drNova("atraso") = atraso
                    Catch ex As Exception
                    End Try
                    ' FormatNumber rounds to two decimals, e.g. 1234.567 becomes 1.234,57 as text,
                    ' and the result is stored back into the Double column.
                    drNova("Valor") = FormatNumber(dr("Valor").ToString, 2)
                    drNova("Pago") = FormatNumber(dr("Pago").ToString, 2)
                    drNova("CCLifor") = dr("CCLifor").ToString
                    drNova("NClifor") = dr("NClifor").ToString
                    ' DataRow column lookup ignores case, so "NConta" reaches the NCOnta column,
                    ' and "iDesc" below reaches IDesc.
                    drNova("NConta") = dr("NConta").ToString
                    drNova("Juro") = FormatNumber(dr("Juro").ToString, 2)
                    drNova("CCOnta") = dr("CCOnta").ToString
                    drNova("Desc") = FormatNumber(dr("Desc").ToString, 2)
                    ' IDesc is filled from the same Desc source value as the Desc column.
                    drNova("iDesc") = FormatNumber(dr("Desc").ToString, 2)
                    ' Every row starts with estornar set to False.
                    drNova("estornar") = False
                    drNova("ID") = dr("ID").ToString
                    drNova("Bco") = dr("Bco").ToString
                    drNova("CBco") = dr("CBco").ToString
                    drNova("NBco") = dr("NBco").ToString
                    drNova("CCor") = dr("CCor").ToString
                    dtRecebidaNova.Rows.Add(drNova)
                    ' AcceptChanges after each add marks the rows as Unchanged in dtRecebidaNova.
                    dtRecebidaNova.AcceptChanges()
                Next
            End If
            dtRecebidas.Clear()
            dtRecebidas = New DataTable
            ' From here on, dtRecebidas refers to the reshaped table, not the query result.
            dtRecebidas = dtRecebidaNova
            Dim dv = New DataView(dtRecebidas)

            ' Each of the three situations keeps rows by the sign of atraso and turns the view
            ' into a new table. Rows with a null atraso match none of them. For any other text,
            ' all rows stay and the form field filtro keeps whatever value it had.
            Select Case Me.cboSutuacao.Text
                Case "Pagas com Atraso"
                    filtro = "atraso > 0"
                    'efetivado filtro para dataview
                    dv.RowFilter = filtro
                    dtRecebidas = dv.ToTable
                Case "Pagas em Dia"
                    filtro = "atraso =0"
                    'efetivado filtro para dataview
                    dv.RowFilter = filtro
                    dtRecebidas = dv.ToTable
                Case "Pagas Antecipado"
                    filtro = "atraso < 0"
                    'efetivado filtro para dataview
                    dv.RowFilter = filtro
                    dtRecebidas = dv.ToTable
            End Select

            Dim vIEW As New DataView(dtRecebidas)
            ' This sorts by movement date, oldest first; the column name in the sort expression is
            ' matched without regard to case.
            vIEW.Sort = "DMOv Asc"
            dtRecebidas = vIEW.ToTable
            ' The average label is reset to 0 days and only rewritten when rows exist.
            lblMa.Text = "Média de Atraso >>>. 0 Dias"
            If dtRecebidas.Rows.Count > 0 Then
                dvDocumentos.DataSource = dtRecebidas
                Me.txtTotal.Text = "0,00"
                Me.txtRecebido.Text = "0,00"
                txtVA.Text = "0,00"
                txtVC.Text = "0,00"
                txtVH.Text = "0,00"
                Dim somaDias As Integer = 0
                Dim numeroDias As Integer = 0
                ' The loop walks grid rows rather than the table because it also writes the
                ' rounded values back into cells and colours them. Rows with an empty Doc are
                ' skipped entirely: they add no totals, get no colour and are not counted in the
                ' average.
                For i As Integer = 0 To dvDocumentos.RowCount - 1
                    'marcar sinal
                    If dvDocumentos.Rows(i).Cells("Doc").Value.ToString <> "" Then
                        SomaColunaValor += CDbl(dvDocumentos.Rows(i).Cells("Valor").Value)
                        SomaColunaRecebido += CDbl(dvDocumentos.Rows(i).Cells("Pago").Value)
                        somaJuro += FormatNumber(CDbl(dvDocumentos.Rows(i).Cells("Juro").Value), 2)
                        somaDesc += FormatNumber(CDbl(dvDocumentos.Rows(i).Cells("Desc").Value), 2)
                        'SOMA PARA MEDIA DIAS ATRASO
                        somaDias = somaDias + Val(dvDocumentos.Rows(i).Cells("atraso").Value)
                        Dim diasAtraso As Integer = 0
                        diasAtraso = Val(DateDiff(DateInterval.Day, DateValue(dvDocumentos.Rows(i).Cells("DVenc").Value), DateValue(dvDocumentos.Rows(i).Cells("DMov").Value)))
                        ' Each counted row adds its Pago to exactly one bucket by the sign of its
                        ' delay. With amounts 100 late, 50 on time and 30 early, the three totals
                        ' are 100, 50 and 30.
                        If diasAtraso > 0 Then
                            'total de dias em atraso
                            SomaColunaValorAtraso += CDbl(dvDocumentos.Rows(i).Cells("Pago").Value)
                        End If
                        If diasAtraso = 0 Then
                            'total de dias em dia
                            SomaColunaValoremDia += CDbl(dvDocumentos.Rows(i).Cells("Pago").Value)
                        End If
                        If diasAtraso < 0 Then
                            SomaColunaValoAntecipado += CDbl(dvDocumentos.Rows(i).Cells("Pago").Value)
                        End If
                        Dim pagoDados As Double = 0
                        pagoDados = FormatNumber(CDbl(dvDocumentos.Rows(i).Cells("Pago").Value.ToString), 2)

                        Dim valorDados As Double = 0
                        valorDados = FormatNumber(CDbl(dvDocumentos.Rows(i).Cells("Valor").Value.ToString), 2)

                        ' The cells are given back values rounded to two decimals, so later reads
                        ' of Pago and Valor see the rounded figures.
                        dvDocumentos.Rows(i).Cells("Pago").Value = pagoDados
                        dvDocumentos.Rows(i).Cells("Valor").Value = valorDados
                        numeroDias = numeroDias + 1

                        Dim d1 As Date = dvDocumentos.Rows(i).Cells("DVenc").Value
                        Dim d2 As Date = dvDocumentos.Rows(i).Cells("DMov").Value
                        ' The sinal cell is red for late payments, green for on-time payments and
                        ' yellow for early ones.
                        If diasAtraso > 0 Then
                            dvDocumentos.Rows(i).Cells("sinal").Style.BackColor = Color.Red
                        ElseIf diasAtraso = 0 Then
                            dvDocumentos.Rows(i).Cells("sinal").Style.BackColor = Color.Green
                        ElseIf diasAtraso < 0 Then
                            dvDocumentos.Rows(i).Cells("sinal").Style.BackColor = Color.Yellow
                        Else
                            dvDocumentos.Rows(i).Cells("sinal").Style.BackColor = Color.Gray
                        End If
                    End If
                Next
                Dim diasAtraso1 As Double = 0
                ' The average is rounded to two decimals and covers only rows with a Doc. For
                ' delays of 5, 0 and -1, the result is 4 / 3, which is 1.33.
                diasAtraso1 = Math.Round(somaDias / numeroDias, 2)
                lblMa.Text = "Média de Atraso >>>. " & Val(diasAtraso1) & " Dias"
            End If
            ' The discount and interest totals are written outside the rows check, so an empty
            ' result shows 0,00.
            Me.txtDC.Text = FormatNumber(somaDesc, 2)
            Me.txtTJ.Text = FormatNumber(somaJuro, 2)
        Catch ex As Exception
            ' Any exception in the flow is shown in a modal message box. If it happens before
            ' binding, the grid keeps the Nothing DataSource set at the start.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Finally runs after both success and failure: the grid check and header checkbox
            ' setup always run, the business object reference is dropped and a collection is
            ' forced.
            VerificaDadosDataGrid()
            _ObterRelacaoContasPagas = Nothing
            GC.Collect()
            CheckboxNoHeader()
        End Try
    End Sub
    ''' <summary>
    ''' Same reset and filter reading as Relaciona, but it always uses the form filters with id 0
    ''' and has no putodeCliente branch. It ends after the query, leaving the query's table, not
    ''' reshaped, in dtRecebidas and the grid with DataSource Nothing.
    ''' </summary>
    Public Sub RelacionaDominio()
        Try
            Me.txtDC.Text = "0,00"
            Me.txtTJ.Text = "0,00"
            dtRecebidas = Nothing
            dtRecebidas = New DataTable
            ' The grid is unbound at the start; nothing in this method binds it again.
            dvDocumentos.DataSource = Nothing
            Dim pagador As Boolean? = Nothing
            Dim recebedor As Boolean? = Nothing
            Dim Financeiro As Boolean? = Nothing
            ' The accumulators are zeroed even though this method does not fill them afterwards.
            SomaColunaValor = 0.0
            SomaColunaRecebido = 0.0
            SomaColunaValorAtraso = 0.0
            SomaColunaValoremDia = 0.0
            SomaColunaValoAntecipado = 0.0
            Dim putoDiferenciado As String = String.Empty
            ' As in Relaciona, only the eight codes are passed through; any other text sends an
            ' empty string.
            Select Case Me.cboTipo.Text
                Case "DIN"
                    putoDiferenciado = "DIN"
                Case "BCO"
                    putoDiferenciado = "BCO"
                Case "CHQ"
                    putoDiferenciado = "CHQ"
                Case "CCD"
                    putoDiferenciado = "CCD"
                Case "BOL"
                    putoDiferenciado = "BOL"
                Case "CAR"
                    putoDiferenciado = "CAR"
                Case "DUP"
                    putoDiferenciado = "DUP"
                Case "OUT"
                    putoDiferenciado = "OUT"
            End Select
            Dim exceto As String = ""
            exceto = Me.txtExceto.Text.Trim
            Dim strFiltrar As String = String.Empty
            ' The cboFiltrar index again routes txtParametro into a single filter variable; the
            ' rest stay at their defaults.
            If Me.cboFiltrar.SelectedIndex = 0 Then
                'DOC
                strFiltrar = Me.txtParametro.Text.Trim
            End If
            Dim NumFiltrar As Integer = 0
            If Me.cboFiltrar.SelectedIndex = 1 Then
                'ID
                NumFiltrar = Val(Me.txtParametro.Text.Trim)
            End If
            Dim cliforFiltrar As String = String.Empty
            If Me.cboFiltrar.SelectedIndex = 2 Then
                'cliFor
                cliforFiltrar = Me.txtParametro.Text.Trim
            End If
            Dim hspglFiltrar As String = String.Empty
            If Me.cboFiltrar.SelectedIndex = 3 Then
                'hspgl
                hspglFiltrar = Me.txtParametro.Text.Trim
            End If
            Dim centroCusto As Integer = 0
            If Me.cboFiltrar.SelectedIndex = 4 Then
                'CCONTO
                If Me.txtParametro.Text.Trim <> "" Then
                    ' Only the first five characters are read as the cost centre number, so "10203
                    ' - Admin" gives 10203.
                    centroCusto = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(Me.txtParametro.Text.Trim, 5))
                Else
                    centroCusto = 0
                End If
            End If
            Dim banco As String = String.Empty
            If Me.cboFiltrar.SelectedIndex = 5 Then
                'banco
                banco = Me.txtParametro.Text.Trim
            End If
            Dim reduzidoIPI As String = String.Empty
            If Me.cboFiltrar.SelectedIndex = 6 Then
                'reduzido
                reduzidoIPI = Me.txtParametro.Text.Trim
            End If
            Dim valorFiltrar As Double = 0
            If Me.cboFiltrar.SelectedIndex = 7 Then
                'valor
                valorFiltrar = ExtencaoSolar.isNumero(Me.txtParametro.Text.Trim)
            End If
            Dim pagoFiltrar As Double = 0
            If Me.cboFiltrar.SelectedIndex = 8 Then
                'pago
                pagoFiltrar = ExtencaoSolar.isNumero(Me.txtParametro.Text.Trim)
            End If
            ' An index outside 0–2 leaves the range on DVenc.
            Dim campoFiltrarTipo As String = "DVenc"
            If Me.cboFiltrarTipo.SelectedIndex = 0 Then
                'vencimento
                campoFiltrarTipo = "DVenc"
            ElseIf Me.cboFiltrarTipo.SelectedIndex = 1 Then
                'movimento
                campoFiltrarTipo = "DMov"
            ElseIf Me.cboFiltrarTipo.SelectedIndex = 2 Then
                'emissao
                campoFiltrarTipo = "DEmis"
            End If
            dtRecebidas = Nothing
            dtRecebidas = New DataTable
            ' The Finally block below drops this reference again.
            _ObterRelacaoContasPagas = New ObterrelacaoContasPagasBo

            ' The argument order matches the first call in Relaciona except that id is fixed at 0.
            ' The returned table is stored as is, with no computed delay column.
            dtRecebidas = _ObterRelacaoContasPagas.ObterrelacaoContasPagas(NumFiltrar, strFiltrar,
                                                                               reduzidoIPI, Me.dtInicio.Value, Me.dtFim.Value,
                                                                               centroCusto, "", putoDiferenciado, pagador, recebedor,
                                                                               Financeiro, pagoFiltrar, "S", "S", cliforFiltrar,
                                                                               hspglFiltrar, banco, valorFiltrar, campoFiltrarTipo, 0,
                                                                               Nothing, 0, exceto, Nothing, Nothing,
                                                                               False, "", 0, "Dmov")

        Catch ex As Exception
            ' Errors are reported the same way as in Relaciona, in a modal message box showing the
            ' exception message.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' VerificaDadosDataGrid and CheckboxNoHeader run whether or not the query succeeded.
            VerificaDadosDataGrid()
            _ObterRelacaoContasPagas = Nothing
            GC.Collect()
            CheckboxNoHeader()
        End Try
    End Sub
End Class
