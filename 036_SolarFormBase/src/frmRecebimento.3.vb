' Handles part of the receiving screen: deleting a document's financial records and building and
' balancing the installment grid. ExcluirFinanceiro passes the document number in txtDoc to three
' BLL deletion objects, one per record kind, each behind its own confirmation, and logs every
' successful deletion. GerarParcelas fills dgParcelas from the total, the installment count and
' the day offsets. It then hands off to TotalizaParcela, which classifies each row as cash or
' credit, pushes any rounding remainder into row pRow and sets the summary labels and text boxes.
' Valores can instead spread what is left after row pRow across the later rows.
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Core
Imports System.Data.SqlClient
Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports Loguin.Entidades
Imports Financeiro.BLL

Partial Public Class frmRecebimento
    Inherits System.Windows.Forms.Form

#Region "Variaveis"

#End Region

#Region "Controles"

#End Region

#Region "Excluir Financeiro"

    ''' <summary>
    ''' Asks twice: first about the payables for txtDoc, then about paid entries and the cash record
    ''' together. The second question is shown whatever was answered to the first. Results go
    ''' through the shared retorno field, and the working BLL objects live in form fields that
    ''' Finally always resets.
    ''' </summary>
    Public Sub ExcluirFinanceiro()
        Try

            frmModalGlobal = New MetroMessageBox("Preste Atenção ?", "Deseja que o sistema EXCLUA o FINANCEIRO do Contas a Pagar para que o mesmo seja LANÇADO NOVAMENTE ?" & vbCrLf & "O correto seria contactar o financeiro antes de tomar esta decisão.", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            ' Any dialog result other than No counts as consent, so closing or cancelling the
            ' dialog also proceeds.
            If frmModalGlobal.DialogResult <> Windows.Forms.DialogResult.No Then

                ' A plain Exception matches none of the Catch clauses below, so it leaves the
                ' method once Finally has cleared the fields.
                If txtDoc.Text.Trim = "" Then
                    Throw New Exception("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
                End If

                _ExcluirAPagar = New ExcluirAPagarBo

                _Apagar = New Apagar

                _Apagar.Doc = txtDoc.Text.Trim

                _ExcluirAPagar._APagar = _Apagar

                retorno = _ExcluirAPagar.ExcluirAPagar

                If retorno Then

                    _log = New KeyLog

                    ' The log file suffix combines user code, user name and the short date passed
                    ' through PreparaStringNFe, so each user gets a separate log per day.
                    Dim ApendicePath As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

                    msgLog = "Excluiu Contas à Pagar da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                    _log.Log(_pathApp & "\LOG\", msgLog, ApendicePath)

                    _log = Nothing
                    GC.Collect()

                End If


            End If

            ' This block performs two deletions, paid entries and the cash record, under a single
            ' confirmation, keyed by the same trimmed document number.
            frmModalGlobal = New MetroMessageBox("Preste Atenção ?", "Deseja que o sistema EXCLUA o de Contas PAGAS caso EXISTA ?" & vbCrLf & "O correto seria contactar o financeiro antes de tomar esta decisão.", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            If frmModalGlobal.DialogResult <> Windows.Forms.DialogResult.No Then

                _ExcluirPagas = New Excluircx_PagasBo
                _CX_PAGAS = New cx_pagas

                _CX_PAGAS.Doc = txtDoc.Text.Trim


                _ExcluirPagas._CX_Pagas = _CX_PAGAS
                retorno = _ExcluirPagas.ExcluirCX_Pagas

                If retorno Then
                    _log = New KeyLog
                    Dim ApendicePath As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                    msgLog = "Excluiu Contas Pagas da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, ApendicePath)

                    _log = Nothing
                    GC.Collect()
                End If

                ' The cash deletion runs whether or not the paid-entries deletion reported
                ' success, because retorno is only checked to decide whether to log.
                _ExcluirCaixa = New ExcluirCX_CAIXABo
                _CX_CAIXA = New cx_caixa
                _CX_CAIXA.Doc = txtDoc.Text.Trim

                _ExcluirCaixa._CX_CAIXA = _CX_CAIXA

                retorno = _ExcluirCaixa.ExcluirCaixa(False)

                If retorno Then

                    _log = New KeyLog
                    Dim ApendicePath As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                    msgLog = "Excluiu CAIXA da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, ApendicePath)

                    _log = Nothing
                    GC.Collect()

                End If

            End If

        Catch exVApagar As ExcluirAreceberExceptions

            ' Each handler writes the message and stack trace to the fixed "Erros View.Compras"
            ' log suffix and then shows the message. Only the dialog title differs by exception
            ' type, and this type is reported as a payables error.
            _log = New KeyLog
            Dim AppendPathDataPogramada As String = "Erros View.Compras"
            msgLog = "Erro Origem ExcluirFinanceiro" & vbCrLf & exVApagar.Message & vbCrLf & exVApagar.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, AppendPathDataPogramada)

            _log = Nothing
            GC.Collect()

            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Contas à Pagar.", exVApagar.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch exVCXPagas As ExcluirCX_RecebidasExceptions

            _log = New KeyLog
            Dim AppendPathDataPogramada As String = "Erros View.Compras"
            msgLog = "Erro Origem ExcluirFinanceiro" & vbCrLf & exVCXPagas.Message & vbCrLf & exVCXPagas.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, AppendPathDataPogramada)

            _log = Nothing
            GC.Collect()

            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Contas Pagas.", exVCXPagas.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch exCXExc As ExcluirCX_CAIXAExceptions

            _log = New KeyLog
            Dim AppendPathDataPogramada As String = "Erros View.Compras"
            msgLog = "Erro Origem ExcluirFinanceiro" & vbCrLf & exCXExc.Message & vbCrLf & exCXExc.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, AppendPathDataPogramada)

            _log = Nothing
            GC.Collect()

            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Caixa/Venda.", exCXExc.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' Runs on every exit path, including the uncaught exception from the document check,
            ' so no BLL object survives into the next call.
            _Apagar = Nothing
            _CX_PAGAS = Nothing
            _CX_CAIXA = Nothing
            _ExcluirAPagar = Nothing
            _ExcluirPagas = Nothing
            _ExcluirCaixa = Nothing

            GC.Collect()
        End Try
    End Sub

#End Region

#Region "Métodos de Calculo"

    ''' <summary>
    ''' Shows lblMensagem only when the grid has no rows. TotalizaParcela calls this from its
    ''' Finally block, so the label stays correct even after a silent failure.
    ''' </summary>
    Private Sub VerificaDadosDataGrid()
        If dgParcelas.RowCount = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the rows up to pRow as entered and spreads whatever is left of txtTotal over the rows
    ''' after it. It stops at the first row whose Dias cell is blank.
    ''' </summary>
    Private Sub Valores(Optional intLinha As Integer = 0)

        Dim jcont As Integer = 0
        Dim jaux As Integer = 0
        Dim daux As Integer = 0
        Dim totVista As Double = 0
        Dim totPrazo As Double = 0
        Dim tot As Double = 0
        Dim ttot As Double = 0
        Dim ttota As Double = 0
        Dim telem As Double = 0

        ' pRow is inclusive here, so jcont ends at pRow + 1 and becomes the first row to be
        ' recalculated.
        For jcont = 0 To pRow

            ttot += isNumero(dgParcelas.Rows.Item(jcont).Cells("Valor").Value.ToString)

        Next

        For jaux = jcont To dgParcelas.RowCount - 1

            If dgParcelas.Rows.Item(jaux).Cells("Dias").Value.ToString <> "" Then
                ttota += isNumero(dgParcelas.Rows.Item(jaux).Cells("Valor").Value.ToString)

            Else
                Exit For
            End If

        Next

        ' telem is the amount still owed after the fixed rows. For example, total 300 with row 0
        ' fixed at 120 leaves 180.
        telem = isNumero(txtTotal.Text) - ttot

        For jaux = jcont To dgParcelas.RowCount - 1

            If dgParcelas.Rows.Item(jaux).Cells("Dias").Value.ToString <> "" Then
                ' The divisor counts installments from txtNParc minus the fixed rows, not the grid
                ' rows. With 3 installments and jcont = 1, each remaining row gets 180 / 2 =
                ' 90.00.
                dgParcelas.Rows.Item(jaux).Cells("Valor").Value = FormatNumber(telem / (Val(txtNParc.Text) - jcont), 2)

            Else
                Exit For
            End If

        Next

    End Sub

    ''' <summary>
    ''' Classifies each row as "Dinheiro" or "Crediário" by its Dias value and sums the cash and
    ''' term totals. It then forces the rows to add up to txtTotal by adjusting row pRow and calling
    ''' itself again.
    ''' </summary>
    Public Sub TotalizaParcela()

        ' While CheckBox3 is checked, the grid is left untouched.
        If CheckBox3.Checked Then
            Exit Sub
        End If

        Try

            Dim Jaux As Integer = 0
            Dim dTotal As Double = 0
            Dim dTotalPrazo As Double = 0
            Dim dTotalVista As Double = 0

            ' If the first row has no Tipo, every row gets "Crediário". The next pass then finds
            ' row 0 filled and leaves the loop, so it runs at most twice.
            While (True)

                Jaux = 0

                ' On an empty grid, Rows.Item(0) throws. The empty Catch swallows that, and only
                ' VerificaDadosDataGrid runs.
                If dgParcelas.Rows.Item(0).Cells("Tipo").Value Is Nothing Then
                    dgParcelas.Rows.Item(0).Cells("Tipo").Value = "Crediário"

                    For Jaux = 0 To dgParcelas.RowCount - 1
                        dgParcelas.Rows.Item(Jaux).Cells("Tipo").Value = "Crediário"
                    Next

                Else
                    Exit While
                End If
            End While

            dTotal = 0
            dTotalPrazo = 0
            dTotalVista = 0
            Dim numDias As Integer

            For Jaux = 0 To dgParcelas.RowCount - 1
                numDias = Val(dgParcelas.Rows.Item(Jaux).Cells("Dias").Value)

                ' A cash row with a future due date is turned into credit. A cash row due today or
                ' earlier stays cash and marks temEntrada.
                If dgParcelas.Rows.Item(Jaux).Cells("Tipo").Value.ToString = "Dinheiro" Then

                    If numDias > 0 Then
                        dgParcelas.Rows.Item(Jaux).Cells("Tipo").Value = "Crediário"
                        dTotalPrazo += isNumero(dgParcelas.Rows.Item(Jaux).Cells("Valor").Value.ToString)

                    ElseIf numDias <= 0 Then
                        temEntrada = True
                        dgParcelas.Rows.Item(Jaux).Cells("Tipo").Value = "Dinheiro"
                        dTotalVista += isNumero(dgParcelas.Rows.Item(Jaux).Cells("Valor").Value.ToString)
                    End If

                Else

                    If dgParcelas.Rows.Item(Jaux).Cells("Tipo").Value.ToString = "" Then
                        dgParcelas.Rows.Item(Jaux).Cells("Tipo").Value = "Crediário"
                    End If


                    If numDias > 0 Then

                        If dgParcelas.Rows.Item(Jaux).Cells("Tipo").Value = "" Then
                            dgParcelas.Rows.Item(Jaux).Cells("Tipo").Value = "Crediário"
                        End If

                        dTotalPrazo += isNumero(dgParcelas.Rows.Item(Jaux).Cells("Valor").Value.ToString)

                    ElseIf numDias <= 0 Then

                        ' Rows due today or overdue that are not already cash make the user
                        ' choose. A No result turns the row into "Dinheiro"; any other answer
                        ' keeps it "Crediário", so the question comes back on every later
                        ' recursive pass.
                        temEntrada = True

                        Dim _Resp As DialogResult

                        frmModalGlobal = New MetroMessageBox("Preste ATENÇÃO !!!", "Deseja que este lançamento seja tratado como a VISTA ?" & vbCrLf & "Estou te perguntando isso porque esta conta está VENCIDA ou VENCE HOJE.", 5, 1, "A Vista", "Crediário", False, False, "")
                        frmModalGlobal.ShowDialog()
                        _Resp = frmModalGlobal.DialogResult
                        If _Resp = Windows.Forms.DialogResult.No Then
                            dgParcelas.Rows.Item(Jaux).Cells("Tipo").Value = "Dinheiro"

                        Else
                            dgParcelas.Rows.Item(Jaux).Cells("Tipo").Value = "Crediário"

                        End If
                        ' The amount counts toward the cash total whatever the user answered.
                        dTotalVista += isNumero(dgParcelas.Rows.Item(Jaux).Cells("Valor").Value.ToString)

                    End If

                End If

                dTotal += isNumero(dgParcelas.Rows.Item(Jaux).Cells("Valor").Value.ToString)
                dgParcelas.Rows.Item(Jaux).Cells("Valor").Value = FormatNumber(dgParcelas.Rows.Item(Jaux).Cells("Valor").Value, 2)
            Next

            lblTApagar.Text = FormatNumber(dTotal, 2)

            ' lblALancar is the part of txtTotal not yet covered by the rows. It is positive when
            ' the rows fall short and negative when they exceed the total.
            lblALancar.Text = FormatNumber(isNumero(txtTotal.Text) - dTotal, 2)


            ' The difference is folded into row pRow and the totals are recomputed. For example, a
            ' total of 100.00 over three rows of 33.33 leaves 0.01, so row pRow becomes 33.34 and
            ' the next pass finds 0.00.
            If isNumero(lblALancar.Text) > 0 Then

                dgParcelas.Rows.Item(pRow).Cells("Valor").Value = FormatNumber(isNumero(dgParcelas.Rows.Item(pRow).Cells("Valor").Value.ToString) + isNumero(lblALancar.Text), 2)
                TotalizaParcela()

            ElseIf isNumero(lblALancar.Text) < 0 Then

                dgParcelas.Rows.Item(pRow).Cells("Valor").Value = FormatNumber(isNumero(dgParcelas.Rows.Item(pRow).Cells("Valor").Value.ToString) + isNumero(lblALancar.Text), 2)
                TotalizaParcela()

            End If

            ' Rows left at zero or below are dropped, and the grid is totalled again without them.
            For Jaux = 0 To dgParcelas.RowCount - 1

                If isNumero(dgParcelas.Rows.Item(Jaux).Cells("Valor").Value.ToString) <= 0 Then
                    dgParcelas.Rows.RemoveAt(Jaux)
                    TotalizaParcela()
                End If
            Next

            ' These are the totals from this call's own pass, written after any recursive call has
            ' returned.
            txtAVista.Text = FormatNumber(dTotalVista, 2)
            txtAPrazo.Text = FormatNumber(dTotalPrazo, 2)
            txtTotal.Text = FormatNumber(isNumero(txtTotal.Text.Trim), 2)

        Catch ex As Exception

        Finally

            VerificaDadosDataGrid()

        End Try

    End Sub

    ''' <summary>
    ''' Returns Weekday's number counted from Sunday, converted to text. A Monday date, for example,
    ''' returns "2".
    ''' </summary>
    Public Function DiasSemanaGrid(datax As Object) As String

        Dim DiaSemana As String = ""
        Dim DiaSemanaNum As String = ""

        DiaSemana = Weekday(datax, FirstDayOfWeek.Sunday)

        Try

            Select Case DiaSemana
                Case 0
                    DiaSemanaNum = "Dom"
                Case 1
                    DiaSemanaNum = "Seg"
                Case 2
                    DiaSemanaNum = "Ter"
                Case 3
                    DiaSemanaNum = "Qua"
                Case 4
                    DiaSemanaNum = "Qui"
                Case 5
                    DiaSemanaNum = "Sex"
                Case 6
                    DiaSemanaNum = "Sab"
                Case Else
                    DiaSemanaNum = "Fod"
            End Select

        Catch ex As Exception

        End Try


        Return DiaSemana
    End Function

    ''' <summary>
    ''' Rebuilds dgParcelas from scratch. It produces NParc rows dated from mskDEmis, each with an
    ''' equal share of txtTotal, puts the rounding difference into the second row and finishes with
    ''' TotalizaParcela.
    ''' </summary>
    Public Sub GerarParcelas()

        Dim cont As Integer
        Dim jaux As Integer
        Dim NParc As Integer
        Dim xTotal As Double
        Dim xAux As Double
        Dim xAux2 As Double
        Dim intAux As Integer

        Dim dVencimento As DateTime


        Try
            ' The grid is cleared before validation, so an invalid installment count leaves it
            ' empty.
            dgParcelas.Rows.Clear()
            dgParcelas.Refresh()
        Catch ex As Exception
        End Try

        If Val(txtNParc.Text) <= 0 Then
            frmModalGlobal = New MetroMessageBox("Tem mesmo Certeza disso.?", "Sua sua inteção era a de calcular alguma coisa, por gentileza insira um valor válido no campo número de parcelas..", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Dim dia1 As Single = 0
        Dim dia2 As Single = 0

        ' The customer's "Dia" and "Dia2" are taken only when positive; otherwise they stay 0.
        If oDtPessoa.Rows.Count > 0 Then

            If Val(oDtPessoa.Rows(0)("Dia").ToString) > 0 Then
                dia1 = Val(oDtPessoa.Rows(0)("Dia").ToString)
            End If

            If Val(oDtPessoa.Rows(0)("Dia2").ToString) > 0 Then
                dia2 = Val(oDtPessoa.Rows(0)("Dia2").ToString)
            End If

        End If

        ' valorDias holds comma-separated day offsets, one per installment in order.
        Dim vArray() As String = Split(valorDias, ",")
        NParc = txtNParc.Text

        cont = 0
        intAux = 0
        xTotal = isNumero(txtTotal.Text.Trim)
        xAux = xTotal
        xAux2 = 0

        If oDocumento.Trim <> "" Then
            txtDoc.Text = oDocumento
        End If

        For cont = 0 To (NParc - 1)

            ' Incluindo uma linha no grid.
            jaux = dgParcelas.Rows.Add
            dgParcelas.Rows.Item(jaux).Cells("Documento").Value = txtDoc.Text.Trim

            ' When valorDias has fewer entries than installments, indexing throws and the offset
            ' becomes txtDias times the installment number. For example, "0,30" with four
            ' installments and txtDias 30 gives 0, 30, 90 and 120.
            Try
                intAux = Val(vArray(cont))
            Catch ex As Exception
                intAux = Val(txtDias.Text) * (cont + 1)
            End Try

            dgParcelas.Rows.Item(jaux).Cells("Dias").Value = intAux

            ' A zero-day row is the down payment, numbered 0. When the first row is a down
            ' payment, the later rows are numbered from 1 by cont; otherwise they are numbered
            ' cont + 1.
            If intAux = 0 Then
                dgParcelas.Rows.Item(jaux).Cells("Parcela").Value = 0
                temEntrada = True

            Else

                If Val(dgParcelas.Rows.Item(0).Cells("Dias").Value) = 0 Then
                    dgParcelas.Rows.Item(jaux).Cells("Parcela").Value = cont
                Else
                    dgParcelas.Rows.Item(jaux).Cells("Parcela").Value = cont + 1
                End If

            End If


            ' Due date is the emission date in mskDEmis plus the row's day offset.
            dVencimento = DateAdd("d", Val(dgParcelas.Rows.Item(jaux).Cells("Dias").Value), CDate(mskDEmis.Text))


            dgParcelas.Rows.Item(jaux).Cells("Vencimento").Value = dVencimento
            ' Because the grid was cleared above, jaux equals cont, so both indexes point to the
            ' same row.
            colorirDiasInuteis(jaux, dgParcelas.Rows(cont).Cells("Vencimento").Value)

            ' Every row gets the total divided by the installment count, rounded to two decimals.
            ' The running sum xAux2 collects the rounding loss.
            dgParcelas.Rows.Item(jaux).Cells("Valor").Value = FormatNumber(xTotal / NParc, 2)

            xAux2 += isNumero(dgParcelas.Rows.Item(jaux).Cells("Valor").Value.ToString)

        Next

        ' The rounding difference goes into the second row. For example, 100.00 over three
        ' installments gives 33.33, 33.33 and 33.33, so row 1 becomes 33.34 and xAux2 reaches
        ' 100.00.
        If (isNumero(txtTotal.Text.Trim) - xAux2) <> 0 Then
            dgParcelas.Rows.Item(1).Cells("Valor").Value = FormatNumber(isNumero(dgParcelas.Rows.Item(1).Cells("Valor").Value.ToString) + (isNumero(txtTotal.Text.Trim) - xAux2), 2)
            xAux2 += isNumero(txtTotal.Text.Trim) - xAux2
        End If

        lblALancar.Text = FormatNumber(isNumero(txtTotal.Text.Trim) - xAux2, 2)

        lblTApagar.Text = FormatNumber(xAux2, 2)

        xAux2 = 0
        dgParcelas.Refresh()
        ' Classifies and re-balances the new rows, which may ask about zero-day rows and remove
        ' rows with no value.
        TotalizaParcela()

    End Sub


#End Region

End Class
