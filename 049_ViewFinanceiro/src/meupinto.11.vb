' Edits one receivable installment from the form fields and logs the change, and drives the
' dvDocumentos grid: it styles the grid, recomputes each row's due-status icon, delay days,
' interest and corrected value, fills the footer totals, swaps the info icon on hover and paints
' zero-padded row numbers. AlrerarContas carries text box values into an AReceber entity and hands
' it to AlterarAReceberBo. VerificaDadosDataGrid reads the DMov, DVenc, DDesc, IGPM, Saldo, Valor
' and Atraso cells and writes Situacao, sinal, Juro and Corrigido. It also uses the form-level
' calcMedia and the SomaColuna* strings. Because PFormataGridView turns off column
' auto-generation, every column referenced by name must already exist on the grid.
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports System.Data.SqlClient
Imports Key.Entidades
Imports Key.BLL
Imports System.Windows.Forms.DataVisualization.Charting
Imports Financeiro.BLL
Imports System.Drawing.Printing
Imports View.Cadastros
Imports Solar.Core
Imports Key.LOG
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports RPT.Financeiro.Pagas_1
Imports RPT.Financeiro.Apagar_1
Imports RPT.Financeiro.Areceber_1
Imports RPT.Financeiro.Recebidas_1

Partial Public Class meupinto
    Inherits System.Windows.Forms.Form


#Region "BO DO Financeiro"
    ''' <summary>
    ''' Returns the business object's result. retorno is reset first, so any exception leaves it
    ''' False. A False result shows an error box, and success writes a log entry.
    ''' </summary>
    Function AlrerarContas() As Boolean
        retorno = False
        Try
            _AlterarAReceber = New AlterarAReceberBo

            _Areceber = New AReceber()

            ' The client and account boxes are expected as a 5-digit code, one separator character
            ' and then the name. For example, "00012-ACME" gives CCliFor 12 and NCliFor "ACME". A
            ' non-numeric prefix makes CInt throw, which the Catch turns into an error box and a
            ' False result.
            _Areceber.CCliFor = CInt(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
            _Areceber.NCliFor = Mid(txtCClifor.Text.Trim, 7, 100)
            _Areceber.CConta = CInt(ExtencaoSolar.Left(txtCConta.Text.Trim, 5))
            ' An empty cost-center combo falls back to cost center 1.
            If cboCCusto.Text.Trim = "" Then
                _Areceber.CCusto = 1
            Else
                _Areceber.CCusto = CInt(ExtencaoSolar.Left(cboCCusto.Text.Trim, 5))
            End If

            ' lblID must hold the integer ID of the installment being changed, or CInt throws.
            _Areceber.ID = CInt(lblID.Text)
            _Areceber.Doc = txtDocumento.Text.Trim
            _Areceber.CVend = usuario.CCLifor
            _Areceber.DVenc = FormatDateTime(dtVenc.Value, DateFormat.ShortDate)
            ' Valor and Saldo are both taken from the same text, so after an edit the balance
            ' equals the full value.
            _Areceber.Valor = FormatNumber(isNumero(txtValor.Text.Trim), 2)
            _Areceber.Desab = False

            _Areceber.Saldo = FormatNumber(isNumero(txtValor.Text.Trim), 2)

            _Areceber.Obs1 = txtObs.Text.Trim

            ' Only non-BOL types overwrite origin and NF with the document number and blank CCob
            ' and Bco. For BOL these stay as the new AReceber instance has them.
            If cboTipo2.Text.Trim <> "BOL" Then
                _Areceber.Origem1 = txtDocumento.Text.Trim
                _Areceber.CCob = ""
                _Areceber.Obs1 = txtObs.Text.Trim
                _Areceber.Bco = ""
                _Areceber.NF = txtDocumento.Text.Trim
            End If
            _Areceber.Origem2 = anovaOrigem2doDoc
            _Areceber.TDoc = cboTipo2.Text.Trim

            ' The entity must be attached before AlterarAReceber is called, since the business
            ' object reads it from this field.
            _AlterarAReceber._AReceber = _Areceber

            retorno = _AlterarAReceber.AlterarAReceber()
            If retorno = False Then
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos Alterar a parcela no Contas À Receber :  " & txtDocumento.Text.Trim.ToString & " para esta operação.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            Else
                Dim chave As String
                _log = New KeyLog()
                ' The log key joins user code, user name and today's short date, so one user's
                ' changes on the same day share a key. The message is pipe-separated: document,
                ' user, Windows user name, timestamp.
                chave = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Alterou Contas a Receber pela Operação Documento : " & txtDocumento.Text.Trim.ToString & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, chave)
                _log = Nothing

            End If
        Catch ex As Exception

            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and failure alike, releasing the business object and forcing a
            ' collection.
            _AlterarAReceber = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function
#End Region


    ''' <summary>
    ''' Sets header, row and alternating colors, fonts and row heights. GridColor is assigned twice
    ''' and the later Silver is the one that stays.
    ''' </summary>
    Private Sub PFormataGridView()
        With Me.dvDocumentos
            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            With .RowTemplate
                .Height = 35
                .MinimumHeight = 33
            End With

            .GridColor = Color.Blue

            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 11, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption

            .GridColor = Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

        End With
    End Sub

    ''' <summary>
    ''' txtJuros must hold a number, because CDbl here is outside any Try. The loop stops at the
    ''' first row whose ID cell is empty.
    ''' </summary>
    Private Sub VerificaDadosDataGrid()
        Dim val_juros As Double = CDbl(txtJuros.Text.Trim)
        lblMa.Visible = True
        lblMa.ForeColor = Color.Red
        lblMa.Text = "Aguarde..."
        lblMa.Refresh()
        Dim i As Integer

        For i = 0 To dvDocumentos.Rows.Count - 1
            If dvDocumentos.Rows(i).Cells("ID").Value.ToString = "" Then Exit For

            ' dmov starts as DMov and is replaced by DVenc when that cell converts to a date. If
            ' DVenc cannot be read, DMov is written into it, so later DVenc reads have a value.
            Dim dmov As Date = dvDocumentos.Rows(i).Cells("DMov").Value
            Try
                dmov = dvDocumentos.Rows(i).Cells("DVenc").Value
            Catch ex As Exception
                dvDocumentos.Rows(i).Cells("DVenc").Value = dmov
            End Try

            ' A discount date on or before 01/01/1980, or one that cannot be parsed, is cleared to
            ' DBNull, so such rows count as having no discount.
            Try
                If DateValue(CDate(dvDocumentos.Rows(i).Cells("DDesc").Value.ToString)) > DateValue(CDate("01/01/1980")) Then
                Else
                    dvDocumentos.Rows(i).Cells("DDesc").Value = DBNull.Value
                End If
            Catch ex As Exception
                dvDocumentos.Rows(i).Cells("DDesc").Value = DBNull.Value
            End Try

            ' The IGPM flag is accepted either as a Boolean cell value or as the text "IGPM". Any
            ' conversion error leaves it False.
            Dim is_igpm As Boolean = False
            Try

                If Not String.IsNullOrEmpty(dvDocumentos.Rows(i).Cells("IGPM").Value.ToString) Then
                    is_igpm = dvDocumentos.Rows(i).Cells("IGPM").Value
                End If
                If is_igpm = False Then
                    If dvDocumentos.Rows(i).Cells("IGPM").Value.ToString.Trim = "IGPM" Then
                        is_igpm = True
                    End If
                End If
            Catch ex As Exception

            End Try

            ' Past due is checked first (red, HighPriority), then due tomorrow (green), then due
            ' today (yellow). Later dates only get a gray sign cell.
            If DateValue(dmov) < DateValue(Now()) Then

                dvDocumentos.Rows(i).Cells("Situacao").Value = My.Resources.HighPriority
                dvDocumentos.Rows(i).Cells("sinal").Style.BackColor = Color.Red
            ElseIf DateValue(dmov) = DateValue(DateAdd("d", 1, Now())) Then
                dvDocumentos.Rows(i).Cells("Situacao").Value = My.Resources.LowPriority___Copia
                dvDocumentos.Rows(i).Cells("sinal").Style.BackColor = Color.Green

            ElseIf DateValue(dmov) = DateValue(Now) Then
                dvDocumentos.Rows(i).Cells("Situacao").Value = My.Resources.MediumPriority
                dvDocumentos.Rows(i).Cells("sinal").Style.BackColor = Color.Yellow
            Else
                dvDocumentos.Rows(i).Cells("sinal").Style.BackColor = Color.Gray
            End If

            ' Rows flagged for IGPM get a goldenrod Doc cell with an explanatory tooltip.
            If is_igpm = True Then
                dvDocumentos.Rows(i).Cells("Doc").Style.BackColor = Color.DarkGoldenrod
                dvDocumentos.Rows(i).Cells("Doc").ToolTipText = "Para esta conta está sendo calculado índice de IGPM"
            End If

            ' Saldo must be numeric text, or CDbl throws out of the method.
            Dim val_saldo As Double = CDbl(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString)
            Dim dbase As String = ""
            ' A real discount date becomes dbase, and the cell is rewritten as a short date.
            If Not String.IsNullOrEmpty(dvDocumentos.Rows(i).Cells("DDesc").Value.ToString) Then
                If DateValue(dvDocumentos.Rows(i).Cells("DDesc").Value.ToString) <> DateValue("01/01/1980") Then
                    dbase = dvDocumentos.Rows(i).Cells("DDesc").Value
                    dvDocumentos.Rows(i).Cells("DDesc").Value = FormatDateTime(CDate(dvDocumentos.Rows(i).Cells("DDesc").Value), DateFormat.ShortDate)
                End If

            End If


            ' Delay is counted from DVenc to dtBase. When a discount date exists and dtBase is
            ' today, it is counted to the discount date instead. Example: DVenc on the 10th and
            ' dtBase the 15th give 5. With a discount date on the 12th and dtBase today, it gives
            ' 2. Dates not yet due give zero or negative values.
            Dim dia_atraso As Integer = 0
            If dbase.Trim = "" Then
                dia_atraso = DateDiff("d", DateValue(dvDocumentos.Rows(i).Cells("DVenc").Value.ToString), DateValue(FormatDateTime(dtBase.Value, DateFormat.ShortDate)))
            Else
                If DateValue(dtBase.Value) = DateValue(Date.Now) Then
                    dia_atraso = DateDiff("d", DateValue(dvDocumentos.Rows(i).Cells("DVenc").Value.ToString), DateValue(dbase))
                Else
                    dia_atraso = DateDiff("d", DateValue(dvDocumentos.Rows(i).Cells("DVenc").Value.ToString), DateValue(FormatDateTime(dtBase.Value, DateFormat.ShortDate)))
                End If

            End If

            Dim val_juro_perc As Double = 0
            Dim val_juro_real As Double = 0
            Dim vac As Double = 0
            vac = CDbl(dvDocumentos.Rows(i).Cells("Valor").Value.ToString)
            If vac > val_saldo Then
                val_juro_real = FormatNumber(vac - val_saldo, 2)
            Else
                val_juro_real = FormatNumber(val_saldo - vac, 2)
            End If

            Dim montante As Double = 0

            ' Interest applies only when the delay is positive and the rate is above zero.
            ' SolarComboBox_1 index 0 selects simple interest, and any other index selects
            ' compound.
            If dia_atraso > 0 Then

                If val_juros > 0 Then


                    If SolarComboBox_1.SelectedIndex = 0 Then
                        '
                        'Juros Simples
                        '
                        val_juro_perc = (val_saldo * val_juros) / 100
                        ' Simple interest: per-day amount = balance × rate / 100, and montante =
                        ' balance + per-day × days. Example: balance 200, rate 1, 5 days gives 2
                        ' per day and a montante of 210.
                        montante = val_saldo + (val_juro_perc * dia_atraso)
                        montante = FormatNumber(montante, 2)

                    Else
                        '
                        'Juros Composto
                        Dim calc_composto As New Calcular
                        Dim v_juros As Double
                        ' Calcular gets the balance as capital, the row's Atraso cell as time, and
                        ' the rate as a fraction (1 becomes 0.01).
                        With calc_composto
                            .Capital = Convert.ToDouble(val_saldo)
                            .Tempo = Convert.ToDouble(dvDocumentos.Rows(i).Cells("Atraso").Value)
                            .Taxa = (Convert.ToDouble(val_juros)) / 100
                        End With

                        montante = Math.Round(Calcular.CalculaMontante(calc_composto), 2)
                        v_juros = (montante - (calc_composto.Capital))
                        montante = String.Format("{0:C}", montante)
                        v_juros = String.Format("{0:C}", v_juros)
                        montante = val_saldo + v_juros
                        montante = FormatNumber(val_saldo, 2)
                        val_juro_perc = v_juros

                    End If
                End If
            Else

                ' With no delay, the per-day amount is zero, so Juro ends up 0.00.
                val_juro_perc = FormatNumber(0, 2)
            End If


            ' Juro is per-day amount × delay days, e.g. 2 × 5 = 10.00.
            dvDocumentos.Rows(i).Cells("Juro").Value = FormatNumber(val_juro_perc * dia_atraso, 2)

            'Coloca o valor anterior + as moras


            Try
                ' Corrigido receives either the plain balance or montante, depending on the test
                ' on the Juro cell text. If it throws, Juro is set to 0.
                If Not +IsNumeric(dvDocumentos.Rows(i).Cells("Juro").Value.ToString) > 0 Then
                    dvDocumentos.Rows(i).Cells("Corrigido").Value = FormatNumber(val_saldo, 2)

                Else
                    dvDocumentos.Rows(i).Cells("Corrigido").Value = FormatNumber(montante, 2)

                End If
            Catch ex As Exception
                dvDocumentos.Rows(i).Cells("Juro").Value = 0
            End Try

            If Not +IsNumeric(dvDocumentos.Rows(i).Cells("Juro").Value.ToString) > 0 Then
                dvDocumentos.Rows(i).Cells("Corrigido").Value = FormatNumber(val_saldo, 2)

            Else
                dvDocumentos.Rows(i).Cells("Corrigido").Value = FormatNumber(montante, 2)

            End If

            ' Sums each visited row's Atraso cell for the average delay.
            calcMedia += CInt(dvDocumentos.Rows(i).Cells("atraso").Value)

        Next

        ' After the loop, i is Rows.Count when every row was visited, or the index of the first
        ' empty-ID row when the loop exited early. The sum is divided by that count.
        calcMedia /= i
        calcMedia = FormatNumber(calcMedia, 2)

        ' With no rows, the empty message is shown and the result label hidden.
        If dvDocumentos.RowCount = 0 Then
            Me.lblMensagem.Visible = True
            Me.lblResult.Visible = False
            Me.lblResult.Text = "Registros Encontrados : 0"
        Else
            Me.lblMensagem.Visible = False
            Me.lblResult.Visible = True
            Me.lblResult.Text = "Registros Encontrados : " & dvDocumentos.RowCount
        End If
        ' The footer boxes are reset first. Each SomaColuna* string then fills its box, or 0.00
        ' when it is blank.
        txtBaixar.Text = "0,00"
        txtVA.Text = "0,00"
        txtVC.Text = "0,00"
        txtVH.Text = "0,00"
        If SomaColunaValor.Trim = "" Then
            txtTotal.Text = FormatNumber(0, 2)
        Else
            txtTotal.Text = FormatNumber(SomaColunaValor, 2)

        End If


        If SomaColunaSaldo.Trim = "" Then
            txtSaldo.Text = FormatNumber(0, 2)
        Else
            txtSaldo.Text = FormatNumber(SomaColunaSaldo, 2)

        End If

        If SomaColunaValorVencemHoje.Trim = "" Then
            txtVH.Text = FormatNumber(0, 2)
        Else
            txtVH.Text = FormatNumber(SomaColunaValorVencemHoje, 2)

        End If

        If SomaColunaValorVencido.Trim = "" Then
            txtVC.Text = FormatNumber(0, 2)
        Else
            txtVC.Text = FormatNumber(SomaColunaValorVencido, 2)

        End If

        If SomaColunaValorVenceAmanha.Trim = "" Then
            txtVA.Text = FormatNumber(0, 2)
        Else
            txtVA.Text = FormatNumber(SomaColunaValorVenceAmanha, 2)

        End If

        ' If calcMedia cannot be converted by CInt, the label falls back to 0 days.
        Try
            lblMa.Text = "Média de Atraso >>>. " & CInt(calcMedia) & " Dias"
        Catch ex As Exception

            lblMa.Text = "Média de Atraso >>>. 0 Dias"
        End Try

        lblMa.Refresh()


    End Sub

    ''' <summary>
    ''' When the pointer leaves the cell at column index 7, the icon is restored: green when DDesc
    ''' is a date after 01/01/1980, blue otherwise. This undoes the red icon set on mouse enter.
    ''' </summary>
    Private Sub dvDocumentos_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dvDocumentos.CellMouseLeave
        If e.RowIndex >= 0 AndAlso Not dvDocumentos.Rows(e.RowIndex).IsNewRow Then

            If e.ColumnIndex < 0 Then Exit Sub
            If e.ColumnIndex = 7 Then
                Dim tem_desconto As Boolean = False

                If IsDate(dvDocumentos.Rows(e.RowIndex).Cells("DDesc").Value) Then
                    If DateValue(dvDocumentos.Rows(e.RowIndex).Cells("DDesc").Value) > CDate("01/01/1980") Then
                        tem_desconto = True
                    End If
                End If


                If tem_desconto = True Then
                    dvDocumentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.infoverde16
                Else
                    dvDocumentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.infoazul162
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Shows the red info icon while the pointer is over the cell at column index 7. The leave
    ''' handler restores it.
    ''' </summary>
    Private Sub gridLocal_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dvDocumentos.CellMouseEnter
        If e.RowIndex >= 0 AndAlso Not dvDocumentos.Rows(e.RowIndex).IsNewRow Then

            If e.ColumnIndex < 0 Then Exit Sub
            If e.ColumnIndex = 7 Then
                Dim tem_desconto As Boolean = False

                dvDocumentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.infovermelho162
            End If

        End If
    End Sub

    ''' <summary>
    ''' Draws the 1-based row number left-padded with zeros to the digit count of RowCount, so row 5
    ''' of 120 shows "005". It is vertically centered, 15 pixels from the row's left edge.
    ''' </summary>
    Private Sub dvDocumentos_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dvDocumentos.RowPostPaint
        Try
            Dim strRowNumber = (e.RowIndex + 1).ToString
            While strRowNumber.Length < dvDocumentos.RowCount.ToString.Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim size = e.Graphics.MeasureString(strRowNumber, Me.Font)
            ' The row header only ever widens, to text width plus 20, so long numbers are never
            ' clipped.
            If dvDocumentos.RowHeadersWidth < CInt(size.Width + 20) Then
                dvDocumentos.RowHeadersWidth = CInt(size.Width + 20)
            End If
            Dim brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Me.Font, brush, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub


End Class
