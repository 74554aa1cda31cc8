' Lays out and recalculates the installment grid on the receipt form, and lets the form be moved
' by dragging its picture box, label or menu bar. GerarParcelas clears the grid and builds one row
' per installment. Each row gets its days from the comma list in valorDias, a due date counted
' from mskDEmis, and an equal share of txtTotal. It then calls TotalizaParcela, which labels each
' row as cash or term by its days, puts any gap between the rows and the total onto row pRow, and
' recurses until the gap is zero. Valores instead spreads what rows after pRow must carry.
Imports System
Imports System.Data
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Vendas.BLL.VendasBLL
Imports Solar.Core
Imports Cadastro.BLL.CadastrosBLL
Imports Key.BLL.KeyBLL
Imports Solar.Fiscal.BLL.FiscalBLL
Imports Key.EmpresaBLL.EmpresaUniBLL
Imports System.Drawing.Printing
Imports Financeiro.BLL.FinanceiroBLL

Partial Public Class frmRecebimento
    Inherits System.Windows.Forms.Form

#Region " POSICIONAMENTO DO FORM "

    Private Sub PictureBox1_MouseUp(ByVal pubSender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal pubSender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey

        End If
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner, so MouseMove keeps the grabbed
    ''' point under the cursor. For example, cursor at (500,300) and form at (400,250) give an
    ''' offset of (100,50).
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal pubSender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(ByVal pubSender As Object, ByVal e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal pubSender As Object, ByVal e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey

        End If
    End Sub

    ''' <summary>
    ''' Same drag logic as the picture box, using the same drag flag and offsets.
    ''' </summary>
    Private Sub NsLabel1_MouseDown(ByVal pubSender As Object, ByVal e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(ByVal pubSender As Object, ByVal e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal pubSender As Object, ByVal e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey

        End If
    End Sub

    ''' <summary>
    ''' Same drag logic again for the menu bar, so a drag can start on any of the three controls.
    ''' </summary>
    Private Sub SolarPanel1_MouseDown(ByVal pubSender As Object, ByVal e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
#End Region

#Region " FORMATO DATAGRID PARCELAS "
    ''' <summary>
    ''' Columns are not generated from a data source, so the other methods rely on the grid's own
    ''' columns by name: Documento, Dias, Parcela, Vencimento, Valor and Tipo.
    ''' </summary>
    Private Sub PFormataGridView()
        With dgParcelas
            .AutoGenerateColumns = False
            .ColumnHeadersHeight = 41
            'Formato Cabeçalho
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = System.Drawing.Color.SteelBlue
                .ForeColor = System.Drawing.Color.White
                .Font = New System.Drawing.Font("Segoe UI Semibold", 11.0!, System.Drawing.FontStyle.Bold)
            End With

            With .RowTemplate
                .Height = 41
                .MinimumHeight = 41
            End With

            .GridColor = System.Drawing.Color.Blue
            .DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 11.0!, System.Drawing.FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            ' This later assignment replaces the blue set above, so grid lines render silver.
            .GridColor = Color.Silver


            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New System.Drawing.Font("Segoe UI Semibold", 11.0!, System.Drawing.FontStyle.Bold)
            End With

        End With

    End Sub
#End Region

    ''' <summary>
    ''' TotalizaParcela calls this in its Finally block, so the empty-grid message is updated after
    ''' every recalculation, including one that threw.
    ''' </summary>
    Private Sub VerificaDadosDataGrid()
        'SE DATAGRID NÃO POPULADO COLOCO MENSAGEM O BUSQUE DADOS
        If dgParcelas.RowCount = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps rows 0 through pRow as entered and divides the rest of txtTotal evenly over the later
    ''' rows. It needs pRow to be a valid row index and non-Nothing Valor and Dias cells.
    ''' </summary>
    Private Sub Valores(Optional ByVal intLinha As Integer = 0)

        Dim intParcPaga, valos, valor_, dValorTotal, dValorAPagar, dValorComEntrada As Double
        Dim intParcAPagar, dValorParcela As Double
        Dim I, Linha As Integer

        I = 0
        Linha = 0
        intParcPaga = 0
        intParcAPagar = 0
        dValorParcela = 0
        valor_ = 0
        valos = 0
        dValorComEntrada = 0
        dValorAPagar = 0

        ' When this loop ends, Linha holds pRow + 1, the first row to be redistributed.
        For Linha = 0 To pRow
            dValorComEntrada += isNumero(dgParcelas.Rows(Linha).Cells("Valor").Value.ToString)
        Next

        For I = Linha To dgParcelas.RowCount - 1
            If dgParcelas.Rows(I).Cells("Dias").Value.ToString <> "" Then
                dValorAPagar += isNumero(dgParcelas.Rows(I).Cells("Valor").Value.ToString)
            Else
                Exit For
            End If
        Next

        ' For example, total 1000, pRow 0 with 200 in row 0, and 5 installments give Linha 1 and
        ' 800 / (5 - 1) = 200 per later row.
        dValorTotal = isNumero(txtTotal.Text) - dValorComEntrada

        ' Rewriting stops at the first row whose Dias is blank.
        For I = Linha To dgParcelas.RowCount - 1
            If dgParcelas.Rows(I).Cells("Dias").Value.ToString <> "" Then
                dgParcelas.Rows(I).Cells("Valor").Value = FormatNumber(dValorTotal / (Val(txtNParc.Text) - Linha), 2)
            Else
                Exit For
            End If
        Next

    End Sub

#Region " TOTALIZA PARCELA "

    ''' <summary>
    ''' Classifies each row, totals cash and term amounts, and forces the rows to sum to txtTotal
    ''' through recursion; any exception is swallowed, leaving the grid as it stood.
    ''' </summary>
    Sub TotalizaParcela()
        If CheckBox3.Checked = True Then Exit Sub

        Try
            Dim I, Dias As Integer
            Dim dparc, dtotAVista, dtotAPrazo As Double

            ' Runs at most twice: if row 0 has no Tipo, every row becomes Crediário, and the next
            ' pass finds it filled and exits. An empty grid throws here and goes to the Catch.
            While True
                I = 0
                If dgParcelas.Rows(0).Cells("Tipo").Value Is Nothing Then
                    dgParcelas.Rows(0).Cells("Tipo").Value = "Crediário"
                    For I = 0 To dgParcelas.RowCount - 1
                        dgParcelas.Rows(I).Cells("Tipo").Value = "Crediário"
                    Next
                Else
                    Exit While
                End If
            End While

            dparc = 0
            dtotAPrazo = 0
            dtotAVista = 0

            'Pela quantidadede de linhas no Grid dgParcelas
            For I = 0 To dgParcelas.RowCount - 1

                ' Val reads only leading digits, so a non-numeric Dias counts as 0 and the row is
                ' treated as cash.
                Dias = Val(dgParcelas.Rows(I).Cells("Dias").Value)

                ' Days decide the kind. Above zero is a term installment added to dtotAPrazo; zero
                ' or less becomes Dinheiro, adds to dtotAVista and sets temEntrada. A non-blank
                ' Tipo other than Dinheiro is kept when Dias is positive.
                If dgParcelas.Rows(I).Cells("Tipo").Value.ToString = "Dinheiro" Then
                    If Dias > 0 Then
                        dgParcelas.Rows(I).Cells("Tipo").Value = "Crediário"
                        dtotAPrazo += isNumero(dgParcelas.Rows(I).Cells("Valor").Value.ToString)
                    ElseIf Dias <= 0 Then
                        temEntrada = True
                        dgParcelas.Rows(I).Cells("Tipo").Value = "Dinheiro"
                        dtotAVista += isNumero(dgParcelas.Rows(I).Cells("Valor").Value.ToString)
                    End If
                Else
                    If dgParcelas.Rows(I).Cells("Tipo").Value.ToString = "" Then dgParcelas.Rows(I).Cells("Tipo").Value = "Crediário"
                    If Dias > 0 Then
                        If dgParcelas.Rows(I).Cells("Tipo").Value = "" Then dgParcelas.Rows(I).Cells("Tipo").Value = "Crediário"
                        dtotAPrazo += isNumero(dgParcelas.Rows(I).Cells("Valor").Value.ToString)
                    ElseIf Dias <= 0 Then
                        temEntrada = True
                        dgParcelas.Rows(I).Cells("Tipo").Value = "Dinheiro"
                        dtotAVista += isNumero(dgParcelas.Rows(I).Cells("Valor").Value.ToString)
                    End If
                End If

                'Totaliza parcela a pagar
                dparc += isNumero(dgParcelas.Rows(I).Cells("Valor").Value.ToString)

                'Formata moeda em campo de linha no datagrid
                dgParcelas.Rows(I).Cells("Valor").Value = FormatNumber(dgParcelas.Rows(I).Cells("Valor").Value, 2)

            Next I

            lblTApagar.Text = FormatNumber(dparc, 2)
            ' Gap between the sale total and the row sum; for example, a 100.00 total with rows of
            ' 33.33 × 3 leaves 0.01.
            lblALancar.Text = FormatNumber(isNumero(txtTotal.Text) - dparc, 2)

            ' A positive or negative gap is added to row pRow and the method recurses; the inner
            ' call then sees a zero gap and stops. In the example, row pRow grows by 0.01.
            If isNumero(lblALancar.Text) > 0 Then
                dgParcelas.Rows(pRow).Cells("Valor").Value = FormatNumber(isNumero(dgParcelas.Rows(pRow).Cells("Valor").Value.ToString) + isNumero(lblALancar.Text), 2)
                TotalizaParcela()
            ElseIf isNumero(lblALancar.Text) < 0 Then
                dgParcelas.Rows(pRow).Cells("Valor").Value = FormatNumber(isNumero(dgParcelas.Rows(pRow).Cells("Valor").Value.ToString) + isNumero(lblALancar.Text), 2)
                TotalizaParcela()
            End If

            ' Rows left at zero or below are removed and everything is recomputed by a recursive
            ' call.
            For I = 0 To dgParcelas.RowCount - 1
                If isNumero(dgParcelas.Rows(I).Cells("Valor").Value.ToString) <= 0 Then
                    dgParcelas.Rows.RemoveAt(I)
                    TotalizaParcela()
                End If
            Next

            txtAVista.Text = FormatNumber(dtotAVista, 2)
            txtAPrazo.Text = FormatNumber(dtotAPrazo, 2)

            'Valor do total
            txtTotal.Text = FormatNumber(isNumero(txtTotal.Text.Trim), 2)

        Catch ex As Exception
        Finally
            VerificaDadosDataGrid()
        End Try
    End Sub

#End Region

#Region " GERA PARCELAS "

    ''' <summary>
    ''' Rebuilds the grid: one row per installment in txtNParc, with days from valorDias and an even
    ''' split of txtTotal, then hands the rows to TotalizaParcela.
    ''' </summary>
    Sub GerarParcelas()
        Dim I As Integer
        Dim dDiasEspecificos As Integer

        Dim dEntra As Date

        dgParcelas.Rows.Clear()
        dgParcelas.Refresh()

        'Se o campo NParc não for diferente ou mair que 0
        If Val(txtNParc.Text) <= 0 Then
            ' A count of zero, below zero or non-numeric stops generation with a warning, leaving
            ' the grid empty.
            frmModalGlobal = New MetroMessageBox("Tem mesmo Certeza disso.?", "Sua sua inteção era a de calcular alguma coisa, por gentileza insira um valor válido no campo número de parcelas.." _
                                                 , MetroMessageBox.BoxStyle.AlertDanger, MetroMessageBox.BoxButtons.Default, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Dim nPDiaPrinci As Single
        Dim nPDiaSecund As Single

        Try
            ' Copies the person's Dia and Dia2 into nPDiaPrinci and nPDiaSecund only when
            ' positive; any error while reading them is ignored.
            If oDtPessoa.Rows.Count > 0 Then
                If Val(oDtPessoa.Rows(0)("Dia").ToString) > 0 Then
                    nPDiaPrinci = Val(oDtPessoa.Rows(0)("Dia").ToString)
                End If
                If Val(oDtPessoa.Rows(0)("Dia2").ToString) > 0 Then
                    nPDiaSecund = Val(oDtPessoa.Rows(0)("Dia2").ToString)
                End If
            End If

        Catch ex As Exception
        End Try

        'Se  o datatable dos dias das parcelas especificas da condicão de pagamento for maior que 0
        If oDtCoi.Rows.Count > 0 Then

            ' Generation needs rows in oDtCoi; installment days come from valorDias split on
            ' commas.
            Dim sDias() As String = Split(Me.valorDias, ",")

            Dim nQtdParcelas, I_Row As Integer
            nQtdParcelas = CInt(txtNParc.Text)

            Dim Row As Integer = 0
            Dim dEntrada, nVlrParcOriginal, nValSoma As Double

            nVlrParcOriginal = isNumero(txtTotal.Text.Trim)
            dEntrada = nVlrParcOriginal

            For I = 0 To nQtdParcelas - 1
                Dim a As Date
                Dim eRow As Integer

                eRow = dgParcelas.Rows.Add()

                dgParcelas.Rows(eRow).Cells("Documento").Value = txtDoc.Text.Trim

                Try
                    ' A position past the end of the list throws and falls back to txtDias times
                    ' the installment number. For example, the list "0,30", txtDias 30 and 4
                    ' installments give days 0, 30, 90 and 120.
                    dDiasEspecificos = Val(sDias(I))
                Catch ex As Exception
                    dDiasEspecificos = Val(txtDias.Text) * (I + 1)
                End Try

                dgParcelas.Rows(eRow).Cells("Dias").Value = dDiasEspecificos

                ' Zero days marks an entry payment numbered 0. When row 0 is an entry, later rows
                ' are numbered from 1 using I; otherwise I + 1 is used.
                If dDiasEspecificos = 0 Then
                    dgParcelas.Rows(eRow).Cells("Parcela").Value = 0
                    temEntrada = True
                Else
                    If Val(dgParcelas.Rows(0).Cells("Dias").Value) = 0 Then
                        dgParcelas.Rows(eRow).Cells("Parcela").Value = I
                    Else
                        dgParcelas.Rows(eRow).Cells("Parcela").Value = I + 1
                    End If
                End If

                ' The due date is the issue date plus the row's days; CDate parses mskDEmis using
                ' the current culture.
                a = DateAdd("d", Val(dgParcelas.Rows(eRow).Cells("Dias").Value), CDate(mskDEmis.Text))

                dgParcelas.Rows(eRow).Cells("Vencimento").Value = a
                ' Each value is the total divided by the count, rounded to two places; the running
                ' sum of the rounded values exposes the rounding leftover.
                dgParcelas.Rows(eRow).Cells("Valor").Value = FormatNumber(nVlrParcOriginal / nQtdParcelas, 2)

                nValSoma += isNumero(dgParcelas.Rows(eRow).Cells("Valor").Value.ToString)

            Next

            ' The leftover goes to the second row, so this needs at least two rows whenever one
            ' exists. For example, 100.00 over 3 gives 33.33 each and a sum of 99.99, so row 1
            ' becomes 33.34.
            If isNumero(txtTotal.Text.Trim) - nValSoma <> 0 Then
                dgParcelas.Rows(1).Cells("Valor").Value = FormatNumber(isNumero(dgParcelas.Rows(1).Cells("Valor").Value.ToString) + (isNumero(txtTotal.Text.Trim) - nValSoma), 2)
                nValSoma += (isNumero(txtTotal.Text.Trim) - nValSoma)
            End If

            ' After the correction, the amount left to place shows 0.00 and the amount to pay
            ' equals the total.
            lblALancar.Text = FormatNumber(isNumero(txtTotal.Text.Trim) - nValSoma, 2)
            lblTApagar.Text = FormatNumber(nValSoma, 2)
            nValSoma = 0

            dgParcelas.Refresh()

            TotalizaParcela()

            Exit Sub
        Else
            ' Without rows in oDtCoi, nothing is generated and the grid stays cleared.
            frmModalGlobal = New MetroMessageBox("Este processo não está consistente.", "O Sistema não detectou uma operação Interna vinculada ao processo.", MetroMessageBox.BoxStyle.Alert, MetroMessageBox.BoxButtons.Default, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End If

    End Sub

#End Region

End Class
