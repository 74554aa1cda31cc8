' Handles the grid, date and filter events of the partial form frmDespesasTalhao. An edit in the
' products grid looks up the typed product code, then updates or clears the row, recomputes
' totals, refreshes the technician icons and moves to the next row. A click on the documents grid
' loads that document into dsDadosDocumento and fills the COI box, the notes and the second
' products grid. A double click loads the same data and then calls ObterResultadoLinhaSelecionada.
' The Up and Down arrow keys rewrite the document's client code from the grid. The rain grid fills
' the rain detail fields, and the text filters refresh their lists once the minimum length stored
' under key 61 in the shared dv is reached.
Imports Cadastro.BLL
Imports Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Entidades
Imports Key.BLL
Imports Key.EmpresaBLL
Imports Vendas.BLL
Imports Key.LOG
Imports Solar.Core
Imports RPT.Vendas.Generic
Imports Key.TratamentoErros
Imports View.Cadastros


Partial Public Class frmDespesasTalhao
    Inherits System.Windows.Forms.Form

    'Produtos


    Private Sub VerificaDadosDataGridProdutosVenda()
        ' An empty grid only shows the empty-list label, and no icon work is done.
        If dgvProdutos.RowCount = 0 Then
            lblProdutosVenda.Visible = True
        Else
            lblProdutosVenda.Visible = False
            ' Rows whose CProd cell is Nothing, such as an unfilled row, are skipped, so only rows
            ' with a product get an icon.
            For I = 0 To dgvProdutos.RowCount - 1
                If Not dgvProdutos.Rows(I).Cells("CProd").Value Is Nothing Then
                    'O PRIMEIRO IF EU TENHO UMA PREOCUPAÇÃO QUE TODA E QUALQUER ITEM DA TRANSAÇÃO SEJA MOSTRADA PARA QUE POSSA AJUSTALA SE POSÍVEL.
                    If dgvProdutos.Rows(I).Cells("Tipo").Value.ToString.Trim = "M" Then
                        ' "M" rows get the black icon with an empty tooltip and an empty Tag, so
                        ' nothing marks them as rows with a changeable technician.
                        dgvProdutos.Rows(I).Cells("imTec").Value = My.Resources.tecnico16preto
                        dgvProdutos.Rows(I).Cells("imTec").ToolTipText = ""
                        dgvProdutos.Rows(I).Cells("imTec").Tag = ""
                    End If
                    If dgvProdutos.Rows(I).Cells("Tipo").Value.ToString.Trim = "S" Then
                        ' Val turns the technician code into a number, so "0", blank or
                        ' non-numeric text all give 0 and take the red branch; any positive code,
                        ' such as "7", shows the green icon.
                        If Val(dgvProdutos.Rows(I).Cells("ctec").Value.ToString.Trim) > 0 Then
                            dgvProdutos.Rows(I).Cells("imTec").Value = My.Resources.tecnico16verde
                            dgvProdutos.Rows(I).Cells("imTec").ToolTipText = "Você pode trocar o técnico para o Serviço."
                        Else
                            dgvProdutos.Rows(I).Cells("imTec").Value = My.Resources.tecnico16vermelho
                            dgvProdutos.Rows(I).Cells("imTec").ToolTipText = "Você pode informar um técnico para o Serviço."
                        End If
                        ' Every "S" row gets Tag "s" whether or not a technician is set; this Tag
                        ' separates service rows from "M" rows, whose Tag is empty.
                        dgvProdutos.Rows(I).Cells("imTec").Tag = "s"
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' The second products grid only switches its empty-list message and has no per-row icon logic.
    ''' </summary>
    Private Sub VerificaDadosDataGridProdutosVenda2()
        If dgvProdutos2.RowCount = 0 Then
            lblMensagemProdutos2.Visible = True
        Else
            lblMensagemProdutos2.Visible = False
        End If
    End Sub


    Private Sub dgvProdutos_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvProdutos.KeyDown
        ' Suppressing the key stops the grid's built-in move on Enter or Tab, and
        ' ControlaGrid(False) is called in its place.
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Tab Then
            e.SuppressKeyPress = True
            ControlaGrid(False)
        End If
    End Sub
    Private Sub dgvProdutos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellEndEdit
        ' With no value in CProdX the handler leaves before any lookup or totals work.
        If dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProdX").Value Is Nothing Then
            If tonoGrid = False Then tonoGrid = False
            Exit Sub
        End If
        ' These three guards need CProd to be non-null, non-empty and numerically positive; for
        ' example, "abc" gives Val 0 and exits.
        If dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value.ToString) Then Exit Sub
        If Not Val(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value) > 0 Then Exit Sub
        Dim objObterRelacaoProdutosBo As New ObterRelacaoProdutos_2Bo
        ' Fetches the product by its code alone, with every other filter argument left blank,
        ' zero, False or Nothing; the result is kept in the shared dtProduto.
        dtProduto = objObterRelacaoProdutosBo.ObterRelacaoProdutos(LinhaConexao, "",
                                                                   dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value,
                                                                   "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
        ' Drops the business object and forces a garbage collection before the result is used.
        objObterRelacaoProdutosBo = Nothing
        System.GC.Collect()
        If dtProduto Is Nothing Then Exit Sub
        ' Only an edit in column 0 changes the product: a match fills the row and sets
        ' troqueiProduto, and no match clears the row's contents.
        If e.ColumnIndex = 0 Then
            If dtProduto.Rows.Count > 0 Then
                Call AlteraProdutoLinha(dgvProdutos.CurrentRow.Index)
                troqueiProduto = True
            Else
                Call ApagarConteudoLinhaFDP(dgvProdutos.CurrentRow.Index)
            End If
        End If

        ' The unit price is read after the row may have been refilled, so oldValorDoGrid holds the
        ' new product's price before TotalizaItem recomputes the item.
        oldValorDoGrid = isNumero(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("vUnCOM").Value.ToString)
        TotalizaItem(False)
        Call VerificaDadosDataGridProdutosVenda()
        Try
            ' Moves the current cell to column 0 of the next row unless this is the last row; with
            ' 5 rows, index 2 moves to row 3 and index 4 stays. Any error from setting CurrentCell
            ' is ignored.
            If dgvProdutos.CurrentRow.Index < dgvProdutos.Rows.Count - 1 Then
                If Not dgvProdutos.Rows.Count = dgvProdutos.CurrentRow.Index + 1 Then
                    dgvProdutos.CurrentCell = dgvProdutos.Item(0, dgvProdutos.CurrentRow.Index + 1)
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub dgNFProcessos_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dgNFProcessos.RowPostPaint
        Try
            ' Zero-pads the row number to the digit count of RowCount; with 120 rows, the row at
            ' index 4 draws "005".
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            Do While strRowNumber.Length < dgNFProcessos.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            Loop
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            ' The header width grows to the text width plus 20 pixels but is never reduced here.
            If dgNFProcessos.RowHeadersWidth < CInt(size.Width + 20) Then
                dgNFProcessos.RowHeadersWidth = CInt(size.Width + 20)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            ' Draws the number 15 pixels from the row's left edge, centred vertically in the row.
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception
        End Try
    End Sub
    Private Sub dgNFProcessos_KeyDown(sender As Object, e As KeyEventArgs) Handles dgNFProcessos.KeyDown
        ' The row read is the one that is current when the arrow key is pressed. The Up and Down
        ' branches below do the same work.
        Dim currentDataGridView = TryCast(sender, DataGridView)
        Dim currentDataTable = TryCast(currentDataGridView.DataSource, DataTable)
        Dim currentRowIndex = currentDataGridView.CurrentRow.Index
        Dim documento As String = ""
        If e.KeyData = Keys.Up Then
            Try
                documento = dgNFProcessos.Rows(currentRowIndex).Cells("Doc1").Value.ToString
                ' A blank document number, or any failure reading the Doc1 cell, ends the handler
                ' without a lookup.
                If documento.Trim = "" Then Exit Sub
            Catch ex As Exception
                Exit Sub
            End Try
            _ObterDadosDocumento = New ObterDadosDocumentoBo
            Try
                ' Loads the document's data as a "VENDA" document over the dtInicio1 to dtFim1
                ' period into the shared dsDadosDocumento.
                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(dtInicio1.Value, dtFim1.Value, documento, "", "VENDA", "", True, 0, True, False, 0, "DEmis", False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", ObterDadosDocumentoBo.TipoDoc.Todos, Nothing, "", "", ObterDadosDocumentoBo.TipoVenda.Todos, 0)
                Dim objAlterarES_PRODUTOBo As New AlterarES_PRODUTOBo
                ' Compares the client code in the grid's CClifor1 cell with CClifor on the
                ' document's first ES_PRODUTOs row; for example, grid 15 against stored 12 sends
                ' an update carrying Doc and CCliFor 15. Other fields are left Nothing, 0 or
                ' False, and update errors are silently ignored.
                If Not Val(dgNFProcessos.Rows(currentRowIndex).Cells("CClifor1").Value.ToString) = Val(dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0).Item("CClifor")) Then
                    Try
                        _ES_PRODUTO = New ES_PRODUTO
                        _ES_PRODUTO.Doc = dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0).Item("Doc").ToString.Trim
                        _ES_PRODUTO.CCliFor = Val((dgNFProcessos.Rows(currentRowIndex).Cells("CClifor1").Value.ToString))
                        _ES_PRODUTO.Tipo = Nothing
                        _ES_PRODUTO.Ref = Nothing
                        _ES_PRODUTO.Espe = 0
                        _ES_PRODUTO.Desab = False
                        objAlterarES_PRODUTOBo._ES_PRODUTO = _ES_PRODUTO
                        objAlterarES_PRODUTOBo.AlterarES_PRODUTO()
                    Catch ex As Exception
                    Finally
                        ' Runs whether or not the update failed, so no reference to the business
                        ' object or the entity is kept.
                        objAlterarES_PRODUTOBo = Nothing
                        _ES_PRODUTO = Nothing
                    End Try
                End If

            Catch ex As Exception
            End Try
        ElseIf e.KeyData = Keys.Down Then
            ' Same steps as the Up branch: it reads the current row's document and rewrites the
            ' client code when it differs.
            Try
                documento = dgNFProcessos.Rows(currentRowIndex).Cells("Doc1").Value.ToString
                If documento.Trim = "" Then Exit Sub
            Catch ex As Exception
                Exit Sub
            End Try
            _ObterDadosDocumento = New ObterDadosDocumentoBo
            Try
                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(dtInicio1.Value, dtFim1.Value, documento, "", "VENDA", "", True, 0, True, False, 0, "DEmis", False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", ObterDadosDocumentoBo.TipoDoc.Todos, Nothing, "", "", ObterDadosDocumentoBo.TipoVenda.Todos, 0)
                Dim objAlterarES_PRODUTOBo As New AlterarES_PRODUTOBo
                If Not Val(dgNFProcessos.Rows(currentRowIndex).Cells("CClifor1").Value.ToString) = Val(dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0).Item("CClifor")) Then
                    Try
                        _ES_PRODUTO = New ES_PRODUTO
                        _ES_PRODUTO.Doc = dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0).Item("Doc").ToString.Trim
                        _ES_PRODUTO.CCliFor = Val((dgNFProcessos.Rows(currentRowIndex).Cells("CClifor1").Value.ToString))
                        _ES_PRODUTO.Tipo = Nothing
                        _ES_PRODUTO.Ref = Nothing
                        _ES_PRODUTO.Espe = 0
                        _ES_PRODUTO.Desab = False
                        objAlterarES_PRODUTOBo._ES_PRODUTO = _ES_PRODUTO
                        objAlterarES_PRODUTOBo.AlterarES_PRODUTO()
                    Catch ex As Exception
                    Finally
                        objAlterarES_PRODUTOBo = Nothing
                        _ES_PRODUTO = Nothing
                    End Try
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub dgNFProcessos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgNFProcessos.CellClick
        Dim documento As String
        ' Skips the header row and column (index -1) and the grid's new row.
        If e.RowIndex >= 0 AndAlso Not dgNFProcessos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            qRowSelecionada = e.RowIndex
            ' Clears the second grid and shows its empty message before loading, so a failed load
            ' leaves it empty.
            dgvProdutos2.DataSource = Nothing
            documento = dgNFProcessos.Rows(e.RowIndex).Cells("Doc").Value.ToString

            _ObterDadosDocumento = New ObterDadosDocumentoBo
            Call VerificaDadosDataGridProdutosVenda2()
            Try
                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(dtInicio1.Value, dtFim1.Value, documento, "", "VENDA", "", True, 0, False, False, 0, "DEmis", False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", ObterDadosDocumentoBo.TipoDoc.Todos, Nothing, "", "", ObterDadosDocumentoBo.TipoVenda.Todos, 0)
                Try
                    ' The COI code comes from the first "Detalhes" row. ObsTrib is added in its
                    ' own Try, so a failure in the first block still lets it append to whatever
                    ' text is in the box.
                    cboCOi.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCoi").ToString.Trim
                    RelacaoCOI(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCoi").ToString.Trim)
                    txtObsDiversas.Text = dgNFProcessos.Rows(e.RowIndex).Cells("Obs").Value.ToString
                Catch ex As Exception
                End Try
                Try
                    txtObsDiversas.Text &= dgNFProcessos.Rows(e.RowIndex).Cells("ObsTrib").Value.ToString
                Catch ex As Exception
                End Try
            Catch ex As Exception
                ' Load errors are shown in a message box; the Finally block below still runs
                ' afterwards.
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _ObterDadosDocumento = Nothing
                System.GC.Collect()
                ' The second grid is bound to ES_PRODUTOS from dsDadosDocumento, and only when
                ' that table has rows; its empty message is then hidden again.
                If (dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count > 0) Then
                    dgvProdutos2.DataSource = Nothing
                    dgvProdutos2.DataSource = dsDadosDocumento.Tables("ES_PRODUTOS")
                    Call VerificaDadosDataGridProdutosVenda2()
                End If
            End Try
        End If
    End Sub
    Private Sub dgvChuva_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvChuva.CellClick
        ' Resets every detail field to a default first, so a failure partway through leaves
        ' defaults in the fields not yet filled.
        If e.RowIndex >= 0 AndAlso Not dgvChuva.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            qRowSelecionada = e.RowIndex
            txtQuant_Chuva.Text = "0,00"
            txtResponsavel_chuva.Text = ""
            txtTalhao_Chuva.Text = ""
            Fazenda_Chuva.Text = ""
            dtDiaChuva.Value = FormatDateTime(Now, DateFormat.ShortDate)
            txtObsChuva.Text = ""
            Try
                txtObsChuva.Text = dgvChuva.Rows(e.RowIndex).Cells("Obs_chuva").Value.ToString
                txtQuant_Chuva.Text = FormatNumber(dgvChuva.Rows(e.RowIndex).Cells("Quantidade_Chuva").Value.ToString, 2)
                txtResponsavel_chuva.Text = dgvChuva.Rows(e.RowIndex).Cells("RESPONSAVEL").Value.ToString
                ' Talhão and fazenda show the ID passed through ZeroFill(5), then a space and the
                ' name.
                txtTalhao_Chuva.Text = dgvChuva.Rows(e.RowIndex).Cells("ID_TALHAO").Value.ToString.ZeroFill(5) & " " & dgvChuva.Rows(e.RowIndex).Cells("TALHAO_CHUVA").Value.ToString
                Fazenda_Chuva.Text = dgvChuva.Rows(e.RowIndex).Cells("ID_FAZENDA").Value.ToString.ZeroFill(5) & " " & dgvChuva.Rows(e.RowIndex).Cells("FAZENDA").Value.ToString
                ' The date is read by converting the cell text with CDate.
                dtDiaChuva.Value = FormatDateTime(CDate(dgvChuva.Rows(e.RowIndex).Cells("Dia_Chuva").Value.ToString), DateFormat.ShortDate)
            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                System.GC.Collect()
            End Try
        End If
    End Sub
    Private Sub dgNFProcessos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgNFProcessos.CellDoubleClick
        Dim documento As String
        Dim CClifor As Integer
        ' Records the clicked row in qRowSelecionada and sets blPesquisando before loading the
        ' document.
        If e.RowIndex >= 0 AndAlso Not dgNFProcessos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            qRowSelecionada = e.RowIndex
            blPesquisando = True
            documento = dgNFProcessos.Rows(e.RowIndex).Cells("Doc").Value.ToString
            CClifor = CInt(dgNFProcessos.Rows(e.RowIndex).Cells("CClifor").Value.ToString)
            _ObterDadosDocumento = New ObterDadosDocumentoBo
            Try
                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(dtInicio1.Value, dtFim1.Value, documento, "", "VENDA", "", True, 0, False, False, 0, "DEmis", False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", ObterDadosDocumentoBo.TipoDoc.Todos, Nothing, "", "", ObterDadosDocumentoBo.TipoVenda.Todos, 0)
            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _ObterDadosDocumento = Nothing
                System.GC.Collect()
                ' Only when the first table of the loaded data has rows is
                ' ObterResultadoLinhaSelecionada called.
                If dsDadosDocumento.Tables(0).Rows.Count > 0 Then
                    Call ObterResultadoLinhaSelecionada()
                End If
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Enter moves through the date range fields in order.
    ''' </summary>
    Private Sub dtInicio1_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicio1.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim1.Focus()
        End If
    End Sub
    Private Sub dtFim1_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFim1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Selecting the filter text lets the next typed text replace it.
            txtParametro1.Focus()
            txtParametro1.SelectAll()
        End If
    End Sub
    Private Sub dtIniChuva_Leave(sender As Object, e As EventArgs) Handles dtIniChuva.Leave
        ' Leaving either rain date reloads the rain list through RelacionaChuva.
        Call RelacionaChuva()
    End Sub
    Private Sub dtIniChuva_KeyDown(sender As Object, e As KeyEventArgs) Handles dtIniChuva.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFimChuva.Focus()
        End If
    End Sub
    Private Sub dtFimChuva_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFimChuva.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtFiltroChuva.Focus()
            txtFiltroChuva.SelectAll()
        End If
    End Sub
    Private Sub dtFimChuva_Leave(sender As Object, e As EventArgs) Handles dtFimChuva.Leave
        Call RelacionaChuva()
    End Sub
    Private Sub txtFiltroChuva_TextChanged(sender As Object, e As EventArgs) Handles txtFiltroChuva.TextChanged
        Try
            Dim numPar As Integer = 0
            ' The shared dv is filtered to parameter key 61, and its Dados value is the minimum
            ' filter length. With Dados "3", "ab" does not refresh, "abc" does, and clearing the
            ' box also refreshes. With no key 61 row the minimum is 0, so every change refreshes.
            filtro = "CHAVE = 61"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                numPar = CInt(dv.Item(0).Row("Dados").ToString)
            End If
            If txtFiltroChuva.Text.Trim.Length >= numPar OrElse txtFiltroChuva.Text.Trim.Length = 0 Then Call RelacionaChuva()
        Catch objExc As Cadastro.BLL.ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Faturas", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & "" & txtParametro1.Text.Trim & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    Private Sub txtParametro1_TextChanged(sender As Object, e As EventArgs) Handles txtParametro1.TextChanged
        Try
            Dim numPar As Integer = 0
            ' Same minimum-length rule from key 61, applied to txtParametro1, but the refresh goes
            ' through Relaciona.
            filtro = "CHAVE = 61"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                numPar = CInt(dv.Item(0).Row("Dados").ToString)
            End If
            If txtParametro1.Text.Trim.Length >= numPar OrElse txtParametro1.Text.Trim.Length = 0 Then Call Relaciona()
        Catch objExc As Cadastro.BLL.ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Faturas", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & "" & txtParametro1.Text.Trim & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
End Class
