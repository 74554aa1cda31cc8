' Handles the events of a purchase-order form's grids, date pickers and search boxes. Finishing an
' edit in dgvProdutos looks the product up by code, then recalculates margin and totals. Clicking
' a document row in dgNFProcessos loads that document's items into dgvProdutos2, and pressing Up
' or Down there saves a changed client code. Typing in a search box calls Relaciona once the text
' reaches a minimum length kept in the shared view dv. Results go into the form-level dtProduto
' and dsDadosDocumento, and the chosen row into qRowSelecionada.
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form

#Region "VariaveisGlobais"

#End Region

#Region "Métodos"
    ''' <summary>
    ''' Shows lblProdutosVenda only while dgvProdutos has no rows, so it is called again after each
    ''' edit to keep the label in step with the grid.
    ''' </summary>
    Private Sub VerificaDadosDataGridProdutosVenda()

        If dgvProdutos.RowCount = 0 Then
            lblProdutosVenda.Visible = True
        Else
            lblProdutosVenda.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Applies the same empty-grid rule to dgvProdutos2. The cell click handler calls it once after
    ''' clearing the grid and again after binding the document's items.
    ''' </summary>
    Private Sub VerificaDadosDataGridProdutosVenda2()

        If dgvProdutos2.RowCount = 0 Then
            lblMensagemProdutos2.Visible = True
        Else
            lblMensagemProdutos2.Visible = False
        End If

    End Sub
#End Region

#Region "dgvProdutos"
    Private Sub dgvProdutos_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvProdutos.KeyDown


        ' SuppressKeyPress stops the grid's own move to the next cell for Enter and Tab, so
        ' ControlaGrid(False) alone decides where the cursor goes.
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Tab Then
            e.SuppressKeyPress = True
            Me.ControlaGrid(False)

        End If

    End Sub

    Private Sub dgvProdutos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellEndEdit


        ' A row whose CProdX cell is empty ends the edit here, before any lookup or recalculation.
        If dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProdX").Value Is Nothing Then
            If tonoGrid = False Then
                tonoGrid = False
            End If
            Exit Sub
        End If

        ' For columns 6 and up, a discount typed with a trailing percent sign, such as "10%",
        ' hands control to ControlaGrid(True) and skips the product reload.
        If e.ColumnIndex >= 6 Then
            If dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProdX").Value Is Nothing Then

            Else
                If dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("vDesc").Value.ToString().Trim().Right(1) = "%" Then
                    Me.ControlaGrid(True)
                    Exit Sub
                End If


            End If

        End If

        ' An empty product code ends the edit with nothing recalculated.
        If String.IsNullOrEmpty(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value.ToString) Then
            Exit Sub
        End If

        If dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value Is Nothing Then

        Else

            ' Val reads only the leading number, so "123abc" gives 123 and runs the lookup, while
            ' "abc" gives 0 and skips the block.
            If Val(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value) > 0 Then
                Dim _ObterRelacaoProdutos As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
                ' Only the product code argument varies in this call. The result is kept in the
                ' form-level dtProduto rather than in a local.
                dtProduto = _ObterRelacaoProdutos.ObterRelacaoProdutos(LinhaConexao, "", dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value, "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                _ObterRelacaoProdutos = Nothing
                GC.Collect()

                If dtProduto Is Nothing Then
                Else
                    ' Only an edit in the first column replaces the row's product. A code with no
                    ' match clears the row through ApagarConteudoLinhaFDP, and edits in other
                    ' columns go straight to recalculation.
                    If e.ColumnIndex = 0 Then
                        If dtProduto.Rows.Count > 0 Then
                            Me.AlteraProdutoLinha(dgvProdutos.CurrentRow.Index)
                            troqueiProduto = True
                        Else
                            ApagarConteudoLinhaFDP(dgvProdutos.CurrentRow.Index)

                        End If
                    End If
                    ' Records the unit price as isNumero reads it, before margin and totals are
                    ' recomputed from the row.
                    oldValorDoGrid = Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("vUnCOM").Value.ToString)
                    Me.Margem_Lucro_Unitaria(Me.dgvProdutos, dgvProdutos.CurrentRow.Index)
                    Me.TotalizaItem()

                    VerificaDadosDataGridProdutosVenda()

                    Try

                        ' Moves to the first cell of the next row when one exists, and leaves the
                        ' cursor in place on the last row. Any exception raised by the move is
                        ' ignored.
                        If dgvProdutos.CurrentRow.Index < dgvProdutos.Rows.Count - 1 Then
                            If dgvProdutos.Rows.Count = dgvProdutos.CurrentRow.Index + 1 Then

                            Else

                                dgvProdutos.CurrentCell = dgvProdutos.Item(0, dgvProdutos.CurrentRow.Index + 1)

                            End If

                        End If

                    Catch ex As Exception

                    End Try


                End If
            End If

        End If

    End Sub
#End Region

#Region "dgNFProcessos"
    ''' <summary>
    ''' Draws 1-based row numbers in the row header, zero-padded to the digit count of RowCount;
    ''' with 150 rows, row 7 shows "007". The header grows to the text width plus 20 when needed and
    ''' is never made narrower. Text sits 15 pixels from the row's left edge, centred vertically,
    ''' and drawing errors are ignored.
    ''' </summary>
    Private Sub dgNFProcessos_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dgNFProcessos.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dgNFProcessos.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            If dgNFProcessos.RowHeadersWidth < CInt((size.Width + 20)) Then
                dgNFProcessos.RowHeadersWidth = CInt((size.Width + 20))
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception

        End Try


    End Sub

    Private Sub dgNFProcessos_KeyDown(sender As Object, e As KeyEventArgs) Handles dgNFProcessos.KeyDown
        Dim grid As DataGridView = TryCast(sender, DataGridView)

        Dim table As DataTable = TryCast(grid.DataSource, DataTable)

        Dim currentRowInBindingSource As Integer = grid.CurrentRow.Index
        Dim DocX As String = ""

        ' Reloads the current row's document. When the client code in CClifor1 differs from the
        ' stored CClifor, it writes an ES_PRODUTO with that Doc and the grid's code through
        ' AlterarES_PRODUTOBo, with Tipo, Ref, Espe and Desab set to blank or zero values.
        If e.KeyData = Keys.Down Then
            Try
                ' A blank Doc1, or a cell whose ToString throws, ends the handler before any
                ' lookup.
                DocX = dgNFProcessos.Rows(currentRowInBindingSource).Cells("Doc1").Value.ToString
                If DocX.Trim = "" Then
                    Return
                End If
            Catch ex As Exception
                Return
            End Try

            _ObterDadosDocumento = New Vendas.BLL.ObterDadosDocumentoBo()
            Try
                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(dtInicio1.Value, dtFim1.Value, DocX, "", "VENDA", "", True, 0, True, False, 0, "DEmis", False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.Todos, Nothing, "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.Todas, 0)

                Dim _AlterarES_PRODUTOBo As New Vendas.BLL.AlterarES_PRODUTOBo

                ' Both sides go through Val, so "0012" and 12 count as equal and no update is
                ' written.
                If Val(Me.dgNFProcessos.Rows(currentRowInBindingSource).Cells("CClifor1").Value.ToString) = Val(dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0)("CClifor")) Then
                Else
                    Try
                        _ES_PRODUTO = New Key.Entidades.ES_PRODUTO

                        _ES_PRODUTO.Doc = dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0)("Doc").ToString().Trim
                        _ES_PRODUTO.CCliFor = Val(Me.dgNFProcessos.Rows(currentRowInBindingSource).Cells("CClifor1").Value.ToString)

                        _ES_PRODUTO.Tipo = Nothing
                        _ES_PRODUTO.Ref = Nothing
                        _ES_PRODUTO.Espe = 0D
                        _ES_PRODUTO.Desab = False
                        ' Errors from the update are swallowed, and Finally drops both the
                        ' business object and the entity either way.
                        _AlterarES_PRODUTOBo._ES_PRODUTO = _ES_PRODUTO
                        _AlterarES_PRODUTOBo.AlterarES_PRODUTO()

                    Catch ex As Exception

                    Finally

                        _AlterarES_PRODUTOBo = Nothing
                        _ES_PRODUTO = Nothing
                    End Try
                End If

            Catch ex As Exception

            End Try
        ElseIf e.KeyData = Keys.Up Then
            ' The Up key repeats the Down branch step for step.
            Try
                DocX = dgNFProcessos.Rows(currentRowInBindingSource).Cells("Doc1").Value.ToString
                If DocX.Trim = "" Then
                    Return
                End If
            Catch ex As Exception
                Return
            End Try

            _ObterDadosDocumento = New Vendas.BLL.ObterDadosDocumentoBo()
            Try
                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(dtInicio1.Value, dtFim1.Value, DocX, "", "VENDA", "", True, 0, True, False, 0, "DEmis", False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.Todos, Nothing, "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.Todas, 0)

                Dim _AlterarES_PRODUTOBo As New Vendas.BLL.AlterarES_PRODUTOBo

                If Val(Me.dgNFProcessos.Rows(currentRowInBindingSource).Cells("CClifor1").Value.ToString) = Val(dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0)("CClifor")) Then
                Else
                    Try
                        _ES_PRODUTO = New Key.Entidades.ES_PRODUTO

                        _ES_PRODUTO.Doc = dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0)("Doc").ToString().Trim
                        _ES_PRODUTO.CCliFor = Val(Me.dgNFProcessos.Rows(currentRowInBindingSource).Cells("CClifor1").Value.ToString)

                        _ES_PRODUTO.Tipo = Nothing
                        _ES_PRODUTO.Ref = Nothing
                        _ES_PRODUTO.Espe = 0D
                        _ES_PRODUTO.Desab = False
                        _AlterarES_PRODUTOBo._ES_PRODUTO = _ES_PRODUTO
                        _AlterarES_PRODUTOBo.AlterarES_PRODUTO()

                    Catch ex As Exception

                    Finally

                        _AlterarES_PRODUTOBo = Nothing
                        _ES_PRODUTO = Nothing
                    End Try
                End If

            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Ignores the column header row (index -1), the new-row placeholder and row-header clicks
    ''' (column -1).
    ''' </summary>
    Private Sub dgNFProcessos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgNFProcessos.CellClick
        If e.RowIndex >= 0 AndAlso Not dgNFProcessos.Rows(e.RowIndex).IsNewRow Then
        Else

            Exit Sub
        End If

        If e.ColumnIndex >= 0 Then
        Else

            Exit Sub
        End If
        qRowSelecionada = e.RowIndex

        ' Clears the item grid and shows its empty message before loading, so a failed load leaves
        ' the grid empty rather than showing the previous document.
        dgvProdutos2.DataSource = Nothing

        Dim DocX As String = dgNFProcessos.Rows(e.RowIndex).Cells("Doc1").Value.ToString

        _ObterDadosDocumento = New Vendas.BLL.ObterDadosDocumentoBo()

        VerificaDadosDataGridProdutosVenda2()


        Try
            ' The ninth argument is True here and False in the double-click call; otherwise the
            ' two calls are the same.
            dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(dtInicio1.Value, dtFim1.Value, DocX, "", "VENDA", "", True, 0, True, False, 0, "DEmis", False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.Todos, Nothing, "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.Todas, 0)
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterDadosDocumento = Nothing
            GC.Collect()
            ' Runs in Finally, so it also runs after the error dialog. Items are bound only when
            ' the table has rows. DataSet table lookup by name falls back to a case-insensitive
            ' match, which lets "ES_PRODUTOS" find the table the key handler reads as
            ' "ES_PRODUTOs".
            If dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count > 0 Then
                dgvProdutos2.DataSource = Nothing
                dgvProdutos2.DataSource = dsDadosDocumento.Tables("ES_PRODUTOS")
                VerificaDadosDataGridProdutosVenda2()
            Else
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Loads the document again, then calls ObterResultadoLinhaSelecionada when the first table has
    ''' rows. qRowSelecionada and dsDadosDocumento have just been set for it to read.
    ''' </summary>
    Private Sub dgNFProcessos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgNFProcessos.CellDoubleClick
        If e.RowIndex >= 0 AndAlso Not dgNFProcessos.Rows(e.RowIndex).IsNewRow Then
        Else

            Exit Sub
        End If

        If e.ColumnIndex >= 0 Then
        Else

            Exit Sub
        End If
        qRowSelecionada = e.RowIndex

        Dim DocX As String = dgNFProcessos.Rows(e.RowIndex).Cells("Doc1").Value.ToString

        _ObterDadosDocumento = New Vendas.BLL.ObterDadosDocumentoBo()

        Try
            dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(dtInicio1.Value, dtFim1.Value, DocX, "", "VENDA", "", True, 0, False, False, 0, "DEmis", False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.Todos, Nothing, "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.Todas, 0)
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterDadosDocumento = Nothing
            GC.Collect()
            If dsDadosDocumento.Tables(0).Rows.Count > 0 Then
                Me.ObterResultadoLinhaSelecionada()
            Else
            End If
        End Try


    End Sub
#End Region

#Region "dtInicio1 e dtFim1"
    ''' <summary>
    ''' Enter steps through start date, end date, then the search text with its contents selected,
    ''' for keyboard-only entry.
    ''' </summary>
    Private Sub dtInicio1_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicio1.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim1.Focus()
        End If
    End Sub

    Private Sub dtFim1_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFim1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtParametro1.Focus()
            txtParametro1.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Only leaving the start date calls Relaciona; dtFim1 has no Leave handler here.
    ''' </summary>
    Private Sub dtInicio1_Leave(sender As Object, e As System.EventArgs) Handles dtInicio1.Leave
        Me.Relaciona()
    End Sub
#End Region

#Region "txtParametro1"
    ''' <summary>
    ''' The minimum search length comes from the Dados column of the dv row with CHAVE = 61, and the
    ''' filter stays set on dv afterwards. With a minimum of 3, "AB" does nothing, while "ABC" or
    ''' clearing the box calls Relaciona. With no such row the minimum stays 0 and every change
    ''' calls Relaciona.
    ''' </summary>
    Private Sub txtParametro1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtParametro1.TextChanged
        Try
            Dim q As Integer = 0

            filtro = "CHAVE = 61"

            dv.RowFilter = filtro

            If dv.Count > 0 Then
                q = dv.Item(0).Row("Dados").ToString
            End If

            If txtParametro1.Text.Trim.Length >= q OrElse txtParametro1.Text.Trim.Length = 0 Then

                Me.Relaciona()

            End If


        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
            ' Only ObterOperacoesInternasExceptions is caught here; other exceptions leave the
            ' handler.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Faturas", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro1.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Down arrow from either search box moves to the first cell of dgNFProcessos and focuses that
    ''' grid.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNVend_.KeyDown, txtParametro1.KeyDown
        If e.KeyCode = Keys.Down Then
            dgNFProcessos.CurrentCell = dgNFProcessos.Rows(0).Cells(0)
            dgNFProcessos.Focus()
        End If
    End Sub


#End Region


#Region "Timer1"
    ''' <summary>
    ''' Works as a one-shot timer: the first tick disables it, clears TopMost, selects the tab at
    ''' index 1 and focuses the search box.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.TopMost = False
        TabControl1.SelectedIndex = 1
        txtParametro1.Focus()

    End Sub
#End Region

#Region "Radios"

    ''' <summary>
    ''' Any of the four search-mode options sends focus back to the search text with its contents
    ''' selected, so new typing replaces the old search.
    ''' </summary>
    Private Sub optNCli_Click(sender As Object, e As EventArgs) Handles optNCli.Click, optCCli.Click, optDoc.Click, optCOI.Click
        txtParametro1.Focus()
        txtParametro1.SelectAll()

    End Sub
#End Region

    ''' <summary>
    ''' Applies the same minimum-length rule from the CHAVE = 61 row to txtNVend_ before calling
    ''' Relaciona.
    ''' </summary>
    Private Sub txtNVend__TextChanged(sender As Object, e As EventArgs) Handles txtNVend_.TextChanged
        Try
            Dim q As Integer = 0

            filtro = "CHAVE = 61"

            dv.RowFilter = filtro

            If dv.Count > 0 Then
                q = dv.Item(0).Row("Dados").ToString
            End If

            If txtNVend_.Text.Trim.Length >= q OrElse txtNVend_.Text.Trim.Length = 0 Then

                Me.Relaciona()

            End If


        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Faturas", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro1.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

End Class
