' Handles interaction on a sales form: hover image swaps, key filtering for the discount and
' extra-value boxes, spreading a typed discount over the product grid, editing quantities and unit
' prices, and deleting items. Grid edits write back into the row cells and then call recalculaGrid
' to refresh the totals. Two one-shot timers handle focus: a handler enables Timer1 or Timer2 so
' focus moves only after the current event and any modal dialog have finished, and each tick
' disables its own timer. qRowSelecionada and dtProduto are set on a cell click and read later by
' the discount and cell-edit handlers. dtConfigGeral is reloaded after configuration keys are
' rewritten.
Imports Solar.Core
Imports Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports Key.Entidades
Imports Extencoes_Solar
Imports Key.BLL
Imports Cadastro.BLL
Imports View.Financeiro

Partial Public Class frmPontodeVendasNaoFiscal

    ''' <summary>
    ''' Runs once per enable because it disables itself first. It then sends focus to the first
    ''' empty step: no person and no COI goes to the person box, a person without a COI goes to the
    ''' COI box, and any case with a COI goes to the product box.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False
        If dtPessoa.Rows.Count > 0 AndAlso dtCoi.Rows.Count > 0 Then
            txtNProd.Focus()
        ElseIf dtPessoa.Rows.Count > 0 AndAlso dtCoi.Rows.Count = 0 Then
            txtCCoi.Focus()
        ElseIf dtPessoa.Rows.Count = 0 AndAlso dtCoi.Rows.Count > 0 Then
            txtNProd.Focus()
            ' With no person rows but a COI present, the person box gets a fixed placeholder text
            ' instead of focus.
            txtCClifor.Text = "CONSUMIDOR NÃO IDENTIFICADO"
        ElseIf dtPessoa.Rows.Count = 0 AndAlso dtCoi.Rows.Count = 0 Then
            txtCClifor.Focus()
        End If
        Me.TopMost = False
    End Sub

    ''' <summary>
    ''' Opens frmFecharCaixas modally after copying the connection, user, permission, company and
    ''' configuration data it reads. deHoje and codigoCaixa are also set before ShowDialog.
    ''' </summary>
    Private Sub Label17_Click(sender As Object, e As EventArgs) Handles Label17.Click
        Dim sublinhar As New frmFecharCaixas

        frmFecharCaixas.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        sublinhar.dtConfigGeral = dtConfigGeral

        sublinhar._pathApp = _pathApp
        sublinhar.executavelUninfe = executavelUninfe

        sublinhar.permissaoUsuario = permissaoUsuario
        sublinhar.usuario = usuario
        sublinhar.DadosEmpresaLogada = DadosEmpresaLogada

        sublinhar.LinhaConexao = LinhaConexao

        sublinhar.ShowInTaskbar = True
        sublinhar.deHoje = True
        sublinhar.codigoCaixa = codigoCaixa

        sublinhar.ShowDialog()

        ' Re-enabled only after the modal dialog closes, so the focus logic in Timer2_Tick runs
        ' against this form again.
        Timer2.Enabled = True
    End Sub

    Private Sub txtVOutro_Enter(sender As Object, e As EventArgs) Handles txtVOutro.Enter
        txtVOutro.SelectAll()
    End Sub

    ''' <summary>
    ''' Each hover/leave pair below swaps a button between a highlighted image and a resting image.
    ''' There is no other logic.
    ''' </summary>
    Private Sub btnCancelarItem_MouseLeave(sender As Object, e As EventArgs) Handles btnCancelarItem.MouseLeave
        btnCancelarItem.Image = My.Resources.lixeira64Preto
    End Sub

    Private Sub btnCancelarItem_MouseHover(sender As Object, e As EventArgs) Handles btnCancelarItem.MouseHover
        btnCancelarItem.Image = My.Resources.lixeira64Vermelho
    End Sub

    Private Sub SolarUIButton1_MouseHover(sender As Object, e As EventArgs) Handles SolarUIButton1.MouseHover
        SolarUIButton1.Image = My.Resources.cancelarNFCe64Vermelho
    End Sub

    Private Sub SolarUIButton1_MouseLeave(sender As Object, e As EventArgs) Handles SolarUIButton1.MouseLeave
        SolarUIButton1.Image = My.Resources.cancelarNFCe64Preto
    End Sub

    Private Sub btnReceber_MouseHover(sender As Object, e As EventArgs) Handles btnReceber.MouseHover
        btnReceber.Image = My.Resources.cifrao64Vermelho
    End Sub

    Private Sub btnReceber_MouseLeave(sender As Object, e As EventArgs) Handles btnReceber.MouseLeave
        btnReceber.Image = My.Resources.cifrao64Verde
    End Sub

    Private Sub btnLimpar_MouseHover(sender As Object, e As EventArgs) Handles btnLimpar.MouseHover
        btnLimpar.Image = My.Resources.Desistir64Vermelho
    End Sub

    Private Sub btnLimpar_MouseLeave(sender As Object, e As EventArgs) Handles btnLimpar.MouseLeave
        btnLimpar.Image = My.Resources.Desistir64Preto
    End Sub

    Private Sub btnPesquisar_MouseLeave(sender As Object, e As EventArgs) Handles btnPesquisar.MouseLeave
        btnPesquisar.Image = My.Resources.pesquisar64Preto
    End Sub

    Private Sub btnPesquisar_MouseHover(sender As Object, e As EventArgs) Handles btnPesquisar.MouseHover
        btnPesquisar.Image = My.Resources.pesquisar64Vermelho
    End Sub

    Private Sub txtVDesc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtVDesc.KeyPress

        ' Lets through digits, control keys such as Backspace, and the characters %, comma and
        ' dot. A trailing % marks the entry as a percentage for the KeyDown and Leave handlers.
        If (Not Char.IsDigit(e.KeyChar)) AndAlso (Not Char.IsControl(e.KeyChar)) AndAlso (e.KeyChar <> "%") AndAlso (e.KeyChar <> ",") AndAlso (e.KeyChar <> ".") Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtVDesc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVDesc.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' A trailing % entry is passed with the numeric subtotal to ExtencaoSolar.Percent, and
            ' the result replaces the text. The text is then reformatted to two decimals in either
            ' case.
            If ExtencaoSolar.Right(txtVDesc.Text.Trim, 1) = "%" Then
                txtVDesc.Text = FormatNumber(ExtencaoSolar.Percent(txtVDesc.Text.Trim, ExtencaoSolar.isNumero(txtSubTotal.Text.Trim)), 2)
            End If
            txtVDesc.Text = FormatNumber(ExtencaoSolar.isNumero(txtVDesc.Text.Trim), 2)

            ' Timer1 moves focus back to the product box after this key event finishes.
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Applies the typed discount to the grid only when it has rows and no search is running
    ''' (blPesquisando). An empty box changes nothing.
    ''' </summary>
    Private Sub txtVDesc_Leave(sender As Object, e As EventArgs) Handles txtVDesc.Leave
        If dgvProdutos.RowCount > 0 AndAlso blPesquisando = False Then
            If txtVDesc.Text <> "" Then
                ' A qRowSelecionada of 99999 spreads the discount over all rows. Any other value
                ' applies it to that single row.
                If qRowSelecionada = 99999 Then
                    ' A zero subtotal skips the spread, which avoids dividing by zero.
                    If ExtencaoSolar.isNumero(txtSubTotal.Text.Trim) > 0 Then
                        Dim Percentual As Double = 0
                        ' The discount becomes a percentage of the subtotal. For example, a
                        ' subtotal of 200 and a discount of 20 give 10, so a row with vProd 50
                        ' gets vDesc 5,00.
                        Percentual = (ExtencaoSolar.isNumero(txtVDesc.Text) / ExtencaoSolar.isNumero(txtSubTotal.Text)) * 100


                        Dim vDesconto As Double = 0
                        For x As Integer = 0 To dgvProdutos.RowCount - 1
                            vDesconto = ((ExtencaoSolar.isNumero(dgvProdutos.Rows(x).Cells("vProd").Value.ToString) * Percentual) / 100)

                            dgvProdutos.Rows(x).Cells("vDEsc").Value = FormatNumber(vDesconto, 2)
                        Next
                    End If
                Else
                    Dim vDesconto As Double = 0
                    ' A % entry on a single row is first turned into an amount of the subtotal,
                    ' and that whole amount goes into the selected row's vDesc.
                    If ExtencaoSolar.Right(txtVDesc.Text.Trim, 1) = "%" Then
                        txtVDesc.Text = FormatNumber(ExtencaoSolar.Percent(txtVDesc.Text.Trim, ExtencaoSolar.isNumero(txtSubTotal.Text.Trim)), 2)
                        dgvProdutos.Rows(qRowSelecionada).Cells("vDesc").Value = FormatNumber(txtVDesc.Text, 2)
                    Else
                        Dim Percentual As Double = 0

                        ' Otherwise the selected row receives only its proportional share. With
                        ' subtotal 200, discount 20 and row vProd 50, the row gets 5,00, not 20.
                        Percentual = (ExtencaoSolar.isNumero(txtVDesc.Text) / ExtencaoSolar.isNumero(txtSubTotal.Text)) * 100

                        vDesconto = (ExtencaoSolar.isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vProd").Value.ToString) * Percentual) / 100

                        dgvProdutos.Rows(qRowSelecionada).Cells("vDesc").Value = FormatNumber(vDesconto, 2)
                    End If

                End If

                ' recalculaGrid runs after either branch so the totals reflect the new vDesc
                ' cells.
                recalculaGrid()
            End If
        End If
    End Sub

    Private Sub txtVDesc_Enter(sender As Object, e As EventArgs) Handles txtVDesc.Enter
        txtVDesc.SelectAll()
    End Sub

    ''' <summary>
    ''' On Enter, a value ending in % does not become an extra amount. After confirmation, it is
    ''' stored as configuration keys 427 and 303 and the box is reset.
    ''' </summary>
    Private Sub txtVOutro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVOutro.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Microsoft.VisualBasic.Right(txtVOutro.Text.Trim, 1) = "%" Then
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", _
                                                  "Quer que os valores das chaves de configuração 303 e 427 sejam definidos pelo valor que digitou neste campo :(" + txtVOutro.Text.Trim + ") ?" + vbNewLine + _
                                                  "Lembre-se de que esta alteração afetará o VALOR de VENDA UNITÁRIO do PRODUTO em operações em que o COI (Operação Interna) esteja préviamente configurado para gerar venda a Prazo, e também é Obrigatóriamente necessário que esta operação seja feita para um CLIENTE cadastrado para que o processo tenha êxito .", _
                                                  MessageType.Question, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Dim Result As System.Windows.Forms.DialogResult = frmModalGlobal.DialogResult
                'Sim=6 Nao=7
                If Result = System.Windows.Forms.DialogResult.No Then
                    Me.Select()
                    Exit Sub
                End If

                Dim SalvarDados As New AlterarValorKey_SysBo
                ' Key 427 is written with "0" before key 303. A failed write throws, and no Try in
                ' this handler catches it.
                Dim Ok As Boolean = SalvarDados.AlterarValorKey_Sys("0", "427")
                If Ok = False Then
                    Throw New System.Exception("Não conseguimos altear o valor da chave de configuração.")
                End If
                ' usarJuros and porcentagemJuros keep the form's state in line with the keys just
                ' written, so later code does not have to reread them.
                Me.usarJuros = 1

                Dim ObterDados2 As New ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                ' dtConfigGeral is reloaded after each key write so it holds the stored values.
                dtConfigGeral = ObterDados2.ObterDadosChave("", "")
                ObterDados2 = Nothing
                System.GC.Collect()

                txtVOutro.Text = txtVOutro.Text.Trim.Replace("%", "")

                ' The % sign is removed first, so for example "2%" stores the numeric value 2 in
                ' key 303.
                Ok = SalvarDados.AlterarValorKey_Sys(isNumero(txtVOutro.Text.Trim), "303")
                If Ok = False Then
                    Throw New System.Exception("Não conseguimos altear o valor da chave de configuração.")
                End If
                Me.porcentagemJuros = isNumero(txtVOutro.Text.Trim)

                Dim ObterDados As New ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                dtConfigGeral = ObterDados.ObterDadosChave("", "")
                ObterDados = Nothing
                SalvarDados = Nothing
                System.GC.Collect()
                ' The box is reset to zero because the entered value was a rate saved in
                ' configuration, not an extra amount for this sale.
                txtVOutro.Text = "0,00"
                frmModalGlobal = New MetroMessageBox("Ainda falta uma coisa.", _
                                                     "É melhor você iniciar esta venda novamente para que ela trate os produtos com acréscimo quando colocados na relação", _
                                                    MessageType.Info, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                e.Handled = True
            End If
            If ExtencaoSolar.Right(txtVOutro.Text.Trim, 1) = "%" Then
                txtVOutro.Text = FormatNumber(ExtencaoSolar.Percent(txtVOutro.Text.Trim, isNumero(txtSubTotal.Text.Trim)), 2)

            End If

            ' Normalizes the box to two decimals and then returns focus to the product box through
            ' Timer1.
            txtVOutro.Text = FormatNumber(isNumero(txtVOutro.Text.Trim), 2)
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub txtVOutro_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtVOutro.KeyPress
        ' Uses the same filter as the discount box: digits, control keys, %, comma and dot.
        If (Not Char.IsDigit(e.KeyChar)) AndAlso (Not Char.IsControl(e.KeyChar)) AndAlso (e.KeyChar <> "%") AndAlso (e.KeyChar <> ",") AndAlso (e.KeyChar <> ".") Then
            e.Handled = True
        End If
    End Sub

    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click
        ' Padrao runs before CarregaConfiguracoes. Padrao is also the reset used when the grid
        ' total reaches zero after a deletion.
        Padrao()
        CarregaConfiguracoes()
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to Button1 and minimizes the form. The next handler
    ''' is wired to Button2 and closes it.
    ''' </summary>
    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.WindowState = Windows.Forms.FormWindowState.Minimized
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Toggles the product search mode stored in Tag. "b" switches to "d", with the hashtag image
    ''' and autocomplete on. Any other Tag value, including Nothing on first use, switches to "b",
    ''' with the barcode image and autocomplete off.
    ''' </summary>
    Private Sub picBusca_Click(sender As Object, e As EventArgs) Handles picBusca.Click
        If picBusca.Tag Is "b" Then
            picBusca.Tag = "d"
            picBusca.Image = My.Resources.hashtag
            txtNProd.Focus()
            txtBuscaProdutos.LigarAutoComplete = True
        Else
            picBusca.Tag = "b"
            picBusca.Image = My.Resources.barcode
            txtNProd.Focus()
            txtBuscaProdutos.LigarAutoComplete = False
        End If
    End Sub

    ''' <summary>
    ''' One-shot refocus used by many handlers here. It disables itself, puts focus in the product
    ''' box and clears TopMost.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        txtNProd.Focus()
        Me.TopMost = False
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        ' Shows the wait window and closes it straight away.
        Wait.BLL.Wait.Show("Por favor Aguarde !!!")
        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' The tooltip is built from the current Tag at hover time, so it always describes the mode
    ''' that picBusca_Click last set.
    ''' </summary>
    Private Sub picBusca_MouseHover(sender As Object, e As EventArgs) Handles picBusca.MouseHover
        Dim Mensagem As String
        If picBusca.Tag Is "b" Then
            Mensagem = "O Sistema usará como filtro o código de barras (referência) do produto" + vbNewLine
        Else
            Mensagem = "O Sistema usará como filtro a descrição (nome) do produto" + vbNewLine
        End If

        Mensagem = Mensagem + "Recurso controlado pela chave 62 de configurações." + vbNewLine
        Mensagem = Mensagem + "---------------------------------------------------" + vbNewLine

        ToolTip1.SetToolTip(picBusca, Mensagem)
    End Sub

    ''' <summary>
    ''' Ignores header clicks and the new-row placeholder. For a real row, it records the row in
    ''' qRowSelecionada and loads that product's data into dtProduto.
    ''' </summary>
    Private Sub dgvProdutos_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellClick

        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            qRowSelecionada = e.RowIndex
            Try

                ' The CProd cell text is converted to Integer here and passed through Val, so a
                ' non-numeric code throws and goes to the Catch below.
                Dim Produto As Integer = dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value.ToString

                Dim ObterQntdeVendidaPorProduto As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
                dtProduto = ObterQntdeVendidaPorProduto.ObterRelacaoProdutos(LinhaConexao, "", Val(Produto), "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                ObterQntdeVendidaPorProduto = Nothing
                System.GC.Collect()
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                                                 ex.Message, MessageType.Error_Critical, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                System.GC.Collect()
            End Try
            ' Runs even after a failed load. In that case dtProduto still holds whatever it held
            ' before.
            If dtProduto.Rows.Count > 0 Then
                lblNProd.Text = dtProduto.Rows(0)("Nprod").ToString
                lblFisico.Text = FormatNumber(ExtencaoSolar.isNumero(dtProduto.Rows(0)("Fisico").ToString), 2)
                lblFiscal.Text = FormatNumber(ExtencaoSolar.isNumero(dtProduto.Rows(0)("Fiscal").ToString), 2)
            Else
                lblNProd.Text = "Informe o nome ou o código do produto."
            End If

            ' Column 10 is the delete-icon column, the same one whose image the CellMouseEnter and
            ' CellMouseLeave handlers swap.
            If e.ColumnIndex = 10 Then
                If dgvProdutos.CurrentRow.IsNewRow = False Then
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", _
                                                         "Deseja REALMENTE Excluir este Produto ?", _
                                                         MessageType.Question, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Dim Result As System.Windows.Forms.DialogResult = frmModalGlobal.DialogResult
                    'Sim=6 Nao=7
                    If Result = System.Windows.Forms.DialogResult.No Then
                        Me.Select()
                        Exit Sub
                    End If

                    ' The row is removed only after confirmation. The totals are then
                    ' recalculated, and the form is reset through Padrao if the total drops to
                    ' zero or below.
                    dgvProdutos.Rows.RemoveAt(dgvProdutos.CurrentRow.Index)

                    '   Refresh that datagridview.
                    dgvProdutos.Refresh()
                    recalculaGrid()
                    If ExtencaoSolar.isNumero(txtVTotal.Text.Trim) <= 0 Then Padrao()

                    Timer1.Enabled = True
                Else
                    frmModalGlobal = New MetroMessageBox("Não vamos prosseguir.",
                                                         "Só é possível excluir um item de um documento NOVO que contenha produtos.",
                                                         MessageType.Info, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Timer1.Enabled = True
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Restores the black trash icon when the pointer leaves a delete cell.
    ''' </summary>
    Private Sub ddgvProdutos_CellMouseLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseLeave
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 10 Then
                dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the red trash icon while the pointer is over a delete cell in a real row.
    ''' </summary>
    Private Sub dgvProdutos_CellMouseEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseEnter
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 10 Then
                dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to column 1 of the next row. On the last row the selection stays put.
    ''' </summary>
    Private Sub dgvProdutos_PreviewKeyDown(sender As Object, e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles dgvProdutos.PreviewKeyDown
        Dim rowIndex As Integer
        If e.KeyData = Keys.Enter Then
            rowIndex = dgvProdutos.CurrentCell.RowIndex
            If rowIndex + 1 < dgvProdutos.RowCount Then
                dgvProdutos.CurrentCell = dgvProdutos(1, rowIndex + 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' After any cell edit, this normalizes the row and recomputes vProd. The outer Finally makes
    ''' sure recalculaGrid runs even when an error is reported.
    ''' </summary>
    Private Sub dgvProdutos_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellEndEdit
        Try
            Try
                ' qCOM is kept with 4 decimals and vUnCom with 10, so the unit price loses no
                ' precision before the multiplication below.
                dgvProdutos.Rows(e.RowIndex).Cells("qCOM").Value = FormatNumber(isNumero(dgvProdutos.Rows(e.RowIndex).Cells("qCOM").Value.ToString), 4)
                dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value = FormatNumber(isNumero(dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value.ToString), 10)

                ' vProd is vUnCom times qCOM, minus vDesc, plus vOutro, rounded to 2 decimals. For
                ' example, 2,5 × 3 − 1 + 0,5 gives 7,00.
                dgvProdutos.Rows(e.RowIndex).Cells("vProd").Value = FormatNumber((isNumero(dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value.ToString) * isNumero(dgvProdutos.Rows(e.RowIndex).Cells("qCOM").Value.ToString)) _
                                                                  - isNumero(dgvProdutos.Rows(e.RowIndex).Cells("vDesc").Value.ToString) _
                                                                  + isNumero(dgvProdutos.Rows(e.RowIndex).Cells("vOutro").Value.ToString), 2)


                ' Only columns 4 and 5 update vUnTrib and qTrib, and only when dtProduto has a
                ' row. Here dtProduto is the product loaded by the last cell click.
                If dtProduto.Rows.Count > 0 Then
                    If e.ColumnIndex = 5 OrElse e.ColumnIndex = 4 Then
                        If e.ColumnIndex = 5 Then
                            ' Permis03 decides whether a changed unit price may be saved as the
                            ' product's new Venda. Without it, the price only copies into the tax
                            ' fields.
                            If permissaoUsuario.Rows(0)("Permis03") Then
                                If isNumero(dtProduto.Rows(0)("Venda").ToString) <> isNumero(dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value.ToString) Then

                                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", _
                                                                         "Deseja que o valor digitado nesta linha se torne o novo valor deste Produto ?", _
                                                                         MessageType.Question, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()
                                    Dim Result As System.Windows.Forms.DialogResult = frmModalGlobal.DialogResult
                                    'Sim=6 Nao=7
                                    If Result = System.Windows.Forms.DialogResult.No Then

                                        ' On No, the typed price applies only to this line. Exit
                                        ' Try leaves the inner Try, so the outer Finally calls
                                        ' recalculaGrid a second time and Timer1 is enabled again
                                        ' after it.
                                        dgvProdutos.Rows(e.RowIndex).Cells("vUnTrib").Value = isNumero(dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value.ToString)
                                        dgvProdutos.Rows(e.RowIndex).Cells("qTrib").Value = CDbl(isNumero(dgvProdutos.Rows(e.RowIndex).Cells("qCOM").Value.ToString))
                                        Me.Select()
                                        recalculaGrid()
                                        Timer1.Enabled = True
                                        Exit Try
                                    End If

                                    ' Saves only CProd and Venda through AlterarProdutoBo. If
                                    ' AlterarProduto returns False, no message is shown and
                                    ' vUnTrib and qTrib are left unchanged.
                                    _AlterarProduto = New AlterarProdutoBo
                                    _produto = New PRODUTO
                                    Try
                                        Dim Produto As Integer = Val(dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value.ToString)

                                        _produto.CProd = Produto
                                        _produto.Venda = isNumero(dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value.ToString)
                                        _AlterarProduto._PRODUTO = _produto

                                        Dim Ok As Boolean = _AlterarProduto.AlterarProduto
                                        If Ok Then
                                            frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.",
                                                                 "Produto alterado com Sucesso !!!", MessageType.Success, 0, "", "", False, False, "")
                                            frmModalGlobal.ShowDialog()

                                            Dim ObterQntdeVendidaPorProduto As New Cadastro.BLL.ObterRelacaoProdutos_2Bo

                                            ' dtProduto is reloaded after a successful save, so
                                            ' the next price comparison uses the stored Venda.
                                            dtProduto = ObterQntdeVendidaPorProduto.ObterRelacaoProdutos(LinhaConexao, "", Val(Produto), "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                                            ObterQntdeVendidaPorProduto = Nothing
                                            System.GC.Collect()

                                            dgvProdutos.Rows(e.RowIndex).Cells("qTrib").Value = CDbl(isNumero(dgvProdutos.Rows(e.RowIndex).Cells("qCOM").Value.ToString))
                                            dgvProdutos.Rows(e.RowIndex).Cells("vUnTrib").Value = _produto.Venda
                                        End If
                                    Catch ex As Exception
                                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                                                         ex.Message, MessageType.Error_Critical, 0, "", "", False, False, "")
                                        frmModalGlobal.ShowDialog()
                                    Finally
                                        _AlterarProduto = Nothing
                                        _produto = Nothing
                                        System.GC.Collect()
                                    End Try


                                Else
                                    ' When the price matches the stored Venda, the tax unit value
                                    ' and tax quantity are copied from vUnCom and qCOM.
                                    dgvProdutos.Rows(e.RowIndex).Cells("vUnTrib").Value = isNumero(dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value.ToString)
                                    dgvProdutos.Rows(e.RowIndex).Cells("qTrib").Value = CDbl(isNumero(dgvProdutos.Rows(e.RowIndex).Cells("qCOM").Value.ToString))
                                End If

                            Else
                                dgvProdutos.Rows(e.RowIndex).Cells("vUnTrib").Value = isNumero(dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value.ToString)
                                dgvProdutos.Rows(e.RowIndex).Cells("qTrib").Value = CDbl(isNumero(dgvProdutos.Rows(e.RowIndex).Cells("qCOM").Value.ToString))
                            End If
                        ElseIf e.ColumnIndex = 4 Then

                            ' A quantity edit in column 4 copies the same two values, so qTrib
                            ' follows qCOM.
                            dgvProdutos.Rows(e.RowIndex).Cells("vUnTrib").Value = isNumero(dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value.ToString)
                            dgvProdutos.Rows(e.RowIndex).Cells("qTrib").Value = CDbl(isNumero(dgvProdutos.Rows(e.RowIndex).Cells("qCOM").Value.ToString))

                        End If
                    End If
                End If
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                                                     ex.Message, MessageType.Error_Critical, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Finally
            recalculaGrid()
        End Try
        ' Focus returns to the product box once the edit, any dialogs and the recalculation have
        ' finished.
        Timer1.Enabled = True
    End Sub

End Class
