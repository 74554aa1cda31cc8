' Keeps the installment grid dgParcelas consistent with the amount in txtTotal. Totaliza_Parcela
' spreads what is left after the rows up to an edited row over the rows after it, then refreshes
' the cash, term and difference fields. RelacaoParcela loads a payment plan, picked directly or
' through ChamaFormPesquisaParcela's search dialog, and sets txtNParc, txtJuros and valorAlias,
' which the other methods read. Acerta_Dias and Acerta_Data convert day offsets into due dates and
' back, both counted from mskDEmis. colorirDiasInuteis marks weekend due dates red after each
' change, and PFormataGridView only sets the grid's look.
Imports Cadastro.BLL
Imports VIew.Cadastros

Partial Public Class frmRecebimento
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Redistributes installment values after row intLinha is edited. Rows 0 to intLinha keep their
    ''' values, and every later row with a Documento gets an equal share of the remaining balance.
    ''' Depends on row 0 existing and on every visited cell holding a value, since each cell is read
    ''' with Value.ToString.
    ''' </summary>
    Public Sub Totaliza_Parcela(Optional ByVal intLinha As Integer = 0)
        Dim bSemRateio As Boolean = False
        Dim dSoma As Double = 0
        Dim dTotalParcelas As Double = 0
        Dim nQtdeParcelas As Integer = 0

        ' lblTApagar is refreshed before anything else, so the cash and term figures below always
        ' start from the current total.
        Me.lblTApagar.Text = Me.txtTotal.Text
        ' A blank Documento in the first row means the grid has not been generated yet, so nothing
        ' is totalled.
        If dgParcelas.Rows.Item(0).Cells("Documento").Value.ToString = "" Then Exit Sub

        Dim nDiferenca As Integer
        Dim nLinhaSoma As Integer
        ' Counts the leading rows whose value is positive and stops at the first zero or
        ' non-numeric one. nQtdeParcelas later limits the final total to those rows.
        For nLinhaSoma = 0 To dgParcelas.RowCount - 1
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgParcelas.Rows.Item(nLinhaSoma).Cells("Valor").Value.ToString) > 0 Then
                ' Rounds to two decimals at each step, so the running sum matches what the grid
                ' shows.
                dSoma = FormatNumber(dSoma + Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgParcelas.Rows.Item(nLinhaSoma).Cells("Valor").Value.ToString), 2)
                nQtdeParcelas += 1
            Else
                nLinhaSoma = 0
                Exit For
            End If
        Next

        nDiferenca = 0
        If dSoma > Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtTotal.Text.Trim) Then
            nDiferenca = dSoma - Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtTotal.Text.Trim)
        ElseIf dSoma < Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtTotal.Text.Trim) Then
            nDiferenca = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtTotal.Text.Trim) - dSoma
        End If

        Dim dAcumulado As Double
        Dim dLancado As Double
        Dim dRestantes As Double = 0
        If Not bSemRateio Then
            dLancado = 0
            dAcumulado = 0
            Dim dSaldo As Double
            Dim nLinha As Integer = 0
            Dim nProxima As Integer
            ' Afterwards nLinha holds intLinha + 1 because of how a VB For loop ends. The later
            ' loops start from that row, and the divisor uses it too.
            For nLinha = 0 To intLinha
                dLancado += Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgParcelas.Rows.Item(nLinha).Cells("Valor").Value.ToString)
                dAcumulado += dLancado
            Next

            For nProxima = nLinha To dgParcelas.RowCount - 1
                If dgParcelas.Rows.Item(nProxima).Cells("Documento").Value.ToString <> "" Then
                    dRestantes += Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgParcelas.Rows.Item(nProxima).Cells("Valor").Value.ToString)
                Else
                    Exit For
                End If
            Next

            ' The balance still to be spread is the total minus the amounts of the rows the user
            ' has fixed.
            dSaldo = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtTotal.Text.Trim) - dLancado

            For nProxima = nLinha To dgParcelas.RowCount - 1
                If dgParcelas.Rows.Item(nProxima).Cells("Documento").Value.ToString <> "" Then
                    ' Divides by txtNParc minus intLinha, because nLinha - 1 equals intLinha. For
                    ' example, dSaldo 200 with txtNParc 3 and intLinha 0 writes 66,67 into each
                    ' following row.
                    dgParcelas.Rows.Item(nProxima).Cells("Valor").Value = FormatNumber(dSaldo / (Val(Me.txtNParc.Text) - (nLinha - 1)), 2)
                    dLancado += Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgParcelas.Rows.Item(nProxima).Cells("Valor").Value.ToString)
                Else
                    Exit For
                End If
            Next

            ' Re-adds the grid after redistribution, over the same number of rows counted at the
            ' start.
            For nParc As Integer = 0 To nQtdeParcelas - 1
                dTotalParcelas = FormatNumber(dTotalParcelas + Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgParcelas.Rows.Item(nParc).Cells("Valor").Value.ToString), 2)
            Next

            ' The sign shows direction: a positive value means the installments exceed the total,
            ' and a negative one means part of the total is still unassigned.
            lblALancar.Text = FormatNumber(dTotalParcelas - Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtTotal.Text.Trim.ToString), 2)

            ' A first installment at zero days is due on the issue date, so it counts as the cash
            ' part and the rest counts as term.
            If Val(dgParcelas.Rows.Item(0).Cells("Dias").Value) = 0 Then
                Me.txtAVista.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgParcelas.Rows.Item(0).Cells("Valor").Value.ToString), 2)
                Me.txtAPrazo.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.lblTApagar.Text) - Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgParcelas.Rows.Item(0).Cells("Valor").Value.ToString), 2)
            Else
                ' A zero literal written with a comma decimal separator.
                Me.txtAVista.Text = "0,00"
                Me.txtAPrazo.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.lblTApagar.Text))
            End If

            ' The term part minus what the total leaves after the cash part.
            Me.txtAcres.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtAPrazo.Text) - (Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtTotal.Text.Trim) - Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtAVista.Text)), 2)
        Else
            ' Without redistribution the rows are only totalled, and lblALancar is forced to zero.
            For nParc As Integer = 0 To nQtdeParcelas - 1
                dTotalParcelas = FormatNumber(dTotalParcelas + Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgParcelas.Rows.Item(nParc).Cells("Valor").Value.ToString), 2)
            Next

            If Val(dgParcelas.Rows.Item(0).Cells("Dias").Value) = 0 Then
                Me.txtAVista.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgParcelas.Rows.Item(0).Cells("Valor").Value.ToString), 2)
                Me.txtAPrazo.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.lblTApagar.Text) - Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgParcelas.Rows.Item(0).Cells("Valor").Value.ToString), 2)
            Else
                Me.txtAVista.Text = "0,00"
                Me.txtAPrazo.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.lblTApagar.Text), 2)
            End If

            lblALancar.Text = FormatNumber(0, 2)
        End If
    End Sub

    ''' <summary>
    ''' Styles dgParcelas. Because AutoGenerateColumns is False, binding a source adds no columns,
    ''' so the named columns the other methods use must already exist on the grid.
    ''' </summary>
    Private Sub PFormataGridView()
        With dgParcelas
            .AutoGenerateColumns = False
            .ColumnHeadersHeight = 41
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 11.0!, FontStyle.Bold)
            End With
            With .RowTemplate
                ' Setting both Height and MinimumHeight to 41 keeps rows from being shrunk below
                ' the header height.
                .Height = 41
                .MinimumHeight = 41
            End With
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 11.0!, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            ' This second GridColor assignment overrides the Blue set earlier, so Silver is the
            ' colour shown.
            .GridColor = Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 11.0!, FontStyle.Bold)
            End With
        End With
    End Sub

#Region "Pesquisa Formas de Parcelamento"
    ''' <summary>
    ''' Opens the payment-plan search modally, then loads the chosen plan. The selection is read
    ''' from the shared _sIDFpg field of frmConsultaFormasDeParcelamento, not from the dialog
    ''' instance.
    ''' </summary>
    Public Sub ChamaFormPesquisaParcela()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormParcelamento = New frmConsultaFormasDeParcelamento
            oFormParcelamento.dtConfigGeral = dtConfigGeral
            oFormParcelamento.usuario = usuario
            oFormParcelamento.DadosEmpresaLogada = DadosEmpresaLogada
            ' The wait message is closed before ShowDialog so it does not stay over the modal
            ' search. The Finally block closes it again in case an exception occurred before this
            ' line.
            Wait.BLL.Wait.Close()
            oFormParcelamento.ShowDialog()
            ' Only a positive ID is loaded. Zero or a non-numeric value leaves the current plan
            ' untouched.
            If Val(VIew.Cadastros.frmConsultaFormasDeParcelamento._sIDFpg) > 0 Then
                RelacaoParcela(VIew.Cadastros.frmConsultaFormasDeParcelamento._sIDFpg)
            End If
            txtCParc.SelectAll()
            txtCParc.Focus()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads plan CParc through the business object and fills the plan fields. An empty result
    ''' clears the form through LimpaCampos instead.
    ''' </summary>
    Public Sub RelacaoParcela(Optional ByVal CParc As Integer = 0)
        Try
            _ObterFormaDeParcelamento = New ObterFormasDeParcelamentoBo()
            dtFormadeParcelamento = _ObterFormaDeParcelamento.ObterFormasDeParcelamento(CParc, "", "")
            ' A Nothing table is turned into ObterFormasDeParcelamentoExceptions so the catch
            ' below shows the support message rather than a generic error.
            If dtFormadeParcelamento Is Nothing Then
                Throw New ObterFormasDeParcelamentoExceptions()
            End If
            If dtFormadeParcelamento.Rows.Count > 0 Then
                ' The code field shows the ID passed through ZeroFill with width 5, then two
                ' spaces and the Dados description.
                txtCParc.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtFormadeParcelamento.Rows(0).Item("ID").ToString(), 5) & "  " & dtFormadeParcelamento.Rows(0).Item("Dados").ToString
                valorDias = dtFormadeParcelamento.Rows(0).Item("Valor").ToString
                valorAlias = dtFormadeParcelamento.Rows(0).Item("Alias").ToString
                ' Interest comes from the last four characters of the alias only when the user
                ' cannot type into txtJuros; otherwise it is reset to zero.
                If Me.txtJuros.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim Then
                    Me.txtJuros.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(valorAlias, 4), 2)
                Else
                    Me.txtJuros.Text = FormatNumber(0, 2)
                End If

                ' The first two characters of the alias give the number of installments, so an
                ' alias starting with "03" sets txtNParc to 3. Acerta_Data falls back to the same
                ' characters.
                Me.txtNParc.Text = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(valorAlias, 2))

            Else
                LimpaCampos()
            End If


        Catch ex As ObterFormasDeParcelamentoExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Formas de Parcelamento.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            'MetroMessageBox
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The business object is released and a collection is forced after every call, whether
            ' it succeeded or not.
            _ObterFormaDeParcelamento = Nothing
            GC.Collect()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Chains due dates forward from row linha, then recomputes each row's Dias as days from
    ''' mskDEmis. The cash and term fields are refreshed the same way Totaliza_Parcela does it.
    ''' </summary>
    Private Sub Acerta_Data(ByVal linha As Integer)
        Dim NParc As Integer = 0

        ' When txtNParc is empty or zero, the installment count is taken from the alias prefix
        ' instead.
        If Val(txtNParc.Text) > 0 Then
            NParc = Val(txtNParc.Text.Trim)
        Else
            NParc = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(valorAlias, 2))
        End If
        ' Each row is dated txtDias days after the row before it, which was just set in the
        ' previous pass, so the order matters. For example, linha at day 10 with txtDias 30 puts
        ' the next rows at days 40 and 70. A row whose predecessor holds no date is skipped.
        For loopIdx = linha + 1 To NParc - 1
            If IsDate(dgParcelas.Rows.Item(loopIdx - 1).Cells("Vencimento").Value) Then
                Me.dgParcelas.Rows.Item(loopIdx).Cells("Vencimento").Value = DateAdd("d", Val(txtDias.Text.Trim), Me.dgParcelas.Rows.Item(loopIdx - 1).Cells("Vencimento").Value)
                colorirDiasInuteis(loopIdx, Me.dgParcelas.Rows.Item(loopIdx).Cells("Vencimento").Value)
            End If
        Next
        ' Starts at row 1, so row 0's Dias is recomputed only when linha is 0.
        For loopIdx = 1 To NParc - 1
            If IsDate(Me.dgParcelas.Rows.Item(loopIdx).Cells("Vencimento").Value) Then Me.dgParcelas.Rows.Item(loopIdx).Cells("Dias").Value = DateDiff("d", mskDEmis.Text, Me.dgParcelas.Rows.Item(loopIdx).Cells("Vencimento").Value)
        Next

        If linha <= NParc Then
            If IsDate(Me.dgParcelas.Rows.Item(linha).Cells("Vencimento").Value) Then Me.dgParcelas.Rows.Item(linha).Cells("Dias").Value = DateDiff("d", mskDEmis.Text, Me.dgParcelas.Rows.Item(linha).Cells("Vencimento").Value)
        End If


        If Val(Me.dgParcelas.Rows.Item(0).Cells("Dias").Value) = 0 Then

            Me.txtAVista.Text = FormatNumber(Me.dgParcelas.Rows.Item(0).Cells("Valor").Value, 2)
            Me.txtAPrazo.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.lblTApagar.Text) - Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.dgParcelas.Rows.Item(0).Cells("Valor").Value.ToString), 2)
        Else
            Me.txtAVista.Text = "0,00"
            ' Non-numeric lblTApagar text is treated as zero before "Standard" formatting.
            Me.txtAPrazo.Text = Format(If(IsNumeric(lblTApagar.Text), Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.lblTApagar.Text), 0), "Standard")
        End If


        colorirDiasInuteis(linha, Me.dgParcelas.Rows.Item(linha).Cells("Vencimento").Value)
    End Sub

    ''' <summary>
    ''' Every call first resets the cell to black, so a date moved off a weekend loses its red
    ''' colour.
    ''' </summary>
    Public Sub colorirDiasInuteis(ByVal i, ByVal dia)
        'Reset padrão do gridview para o Cells.Style
        Me.dgParcelas.Rows.Item(i).Cells("Vencimento").Style.ForeColor = Drawing.Color.Black
        Try
            Dim DataPesq As String = FormatDateTime(dia, DateFormat.ShortDate) 'Data a ser pesquisada
            Dim sD_Sem As String = ""
            ' Weekday uses Sunday as the first day, so 1 is Sunday and 7 is Saturday.
            sD_Sem = Weekday(DataPesq) 'Passo a data para verificar qual o dia da semana
            Select Case sD_Sem
                Case 1, 7
                    'Cells.Style com cor especifica caso seja fim de semana
                    Me.dgParcelas.Rows.Item(i).Cells("Vencimento").Style.ForeColor = Drawing.Color.Red
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets row linha's due date from its Dias offset against mskDEmis. A row with zero or negative
    ''' days also becomes the cash row numbered 0.
    ''' </summary>
    Private Sub Acerta_Dias(ByVal linha As Integer)
        Dim Documento As Integer = 0
        With dgParcelas
            If Val(dgParcelas.Rows.Item(linha).Cells("Dias").Value.ToString) <= 0 Then
                .Rows.Item(linha).Cells("Documento").Value = txtDoc.Text.Trim
                .Rows.Item(linha).Cells("Parcela").Value = 0
                ' The test reads row linha, which was just given txtDoc. A blank txtDoc ends the
                ' loop at once; otherwise every row from index 1 gets its index as its Parcela
                ' number.
                For loopIdx = 0 To .RowCount - 1
                    If .Rows.Item(linha).Cells("Documento").Value.ToString.Trim <> "" Then
                        If loopIdx >= 1 Then
                            Dim sDoc As String = Trim(txtDoc.Text)
                            .Rows.Item(loopIdx).Cells("Parcela").Value = sDoc
                            .Rows.Item(loopIdx).Cells("Parcela").Value = loopIdx
                        End If
                    Else
                        Exit For
                    End If
                Next
            End If

            ' Dias is taken through Val, so a blank or non-numeric cell puts the due date on the
            ' issue date itself.
            .Rows.Item(linha).Cells("Vencimento").Value = DateAdd("d", Val(.Rows.Item(linha).Cells("Dias").Value), mskDEmis.Text.Trim)
            colorirDiasInuteis(linha, .Rows.Item(linha).Cells("Vencimento").Value)
        End With
    End Sub

End Class
