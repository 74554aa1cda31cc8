' Event handlers of a sales-quote form cover two areas: editing the product grid dgvProdutos and
' searching sale documents in dgNFProcessos. Editing a product code looks the product up, fills or
' clears the row, then recomputes margin and totals and moves to the next row. In the search grid,
' a click loads the document's items into dgvProdutos2, and column 12 toggles the Converti mark. A
' double-click loads the document and hands off to ObterResultadoLinhaSelecionada, while Up/Down
' can rewrite the stored client code. The filter boxes refresh the list through Relaciona once
' their text reaches a minimum length read from the dv row CHAVE = 61. The handlers share
' dsDadosDocumento, _ObterDadosDocumento, dtProduto and qRowSelecionada.
Imports Key.Entidades
Imports Key.Entidades.Tabelas
Imports System.Windows.Forms
Imports Key.Entidades.Extencoes
Imports Key.Entidades.Valida
Imports Key.Entidades.Tabelas.ES_ProdutoServico
Imports View.Fiscal.FormNotaFiscalSaidaViewModel
Imports Vendas.BLL
Imports Vendas.BLL.ObterDadosDocumentoBo
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports View.Fiscal.frmEscolherImpressora
Imports Key.Entidades.Conversor.ConversaoExtencao
Imports Cadastro.BLL.ObterRelacaoEquipamentosParaExibirBo
Imports Key.Entidades.ES_PRODUTO
Imports Cadastro.BLL
Imports Key.Entidades.TipoEquipamento
Imports Cadastro.BLL.ObterOperacoesInternasExceptions
Imports System.Linq
Imports Cadastro.BLL.ObterOrdemTecnicaByIdExceptions
Imports Cadastro.BLL.ObterDadosEsOsExceptions

Partial Public Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form

    '===============================================================BUSCA
    'INICIO=============================================================
    'Buscar=============================================================
    '===============================================================BUSCA
    'TERMINO=============================================================
    Private Sub VerificaDadosDataGridProdutosVenda()
        ' The "no products" label is shown only while the grid has no rows, so it must be called
        ' again after any row is added, cleared or removed.
        If dgvProdutos.RowCount = 0 Then
            lblProdutosVenda.Visible = True
        Else
            lblProdutosVenda.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Enter and Tab are swallowed so the grid does not do its own navigation; ControlaGrid(False)
    ''' decides where the cursor goes instead.
    ''' </summary>
    Private Sub dgvProdutos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvProdutos.KeyDown
        If e.KeyCode = Keys.Enter OrElse _
           e.KeyCode = Keys.Tab Then
            e.SuppressKeyPress = True
            ControlaGrid(False)
        End If
    End Sub

    Private Sub dgvProdutos_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellEndEdit
        ' A row without a CProdX value ends the handler here, with no product lookup and no
        ' recalculation.
        If dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProdX").Value Is Nothing Then
            If Not (tonoGrid) Then
            tonoGrid = False
            End If
        Else
            ' For columns from index 6 onward, a discount typed with a trailing "%" (e.g. "10%")
            ' is handed to ControlaGrid(True), and the handler stops before the lookup and totals
            ' below.
            If e.ColumnIndex >= 6 Then
                If dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProdX").Value IsNot Nothing Then
                    If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("vDesc").Value.ToString.Trim, 1) = "%" Then
                        ControlaGrid(True)
                        Exit Sub
                    End If
                End If
            End If
            ' These three guards need a product code that is present, non-empty and numerically
            ' positive. Val reads leading digits only, so "12A" passes as 12, while "A12" gives 0
            ' and stops.
            If dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value Is Nothing Then
                Exit Sub
            End If
            If String.IsNullOrEmpty(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value.ToString) Then
                Exit Sub
            End If
            If Val(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value) <= 0 Then Exit Sub
            Dim _ObterRelacaoProdutos_2Bo As New ObterRelacaoProdutos_2Bo()
            ' The product is looked up by its code alone; the result is kept in the form field
            ' dtProduto, and a Nothing result ends the handler.
            dtProduto = _ObterRelacaoProdutos_2Bo.ObterRelacaoProdutos _
                (LinhaConexao, "", dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value, _
                 "", "", "", "", "", 0, _
                 0, 0, False,
                 "", "", _
                 "", , , True, 0, "")
            _ObterRelacaoProdutos_2Bo = Nothing
            GC.Collect()
            If dtProduto Is Nothing Then
                Exit Sub
            End If
            ' Only an edit of column 0 (the code) replaces the row with the found product, or
            ' clears the row when the lookup returns no rows. Edits to other columns keep the row
            ' and only recalculate.
            If e.ColumnIndex = 0 Then
                If dtProduto.Rows.Count > 0 Then
                    Call AlteraProdutoLinha(dgvProdutos.CurrentRow.Index)
                    troqueiProduto = True
                Else
                    ApagarConteudoLinhaFDP(dgvProdutos.CurrentRow.Index)
                End If
            End If
            ' The row's vUnCOM value, passed through isNumero, is kept in oldValorDoGrid before
            ' margin and totals are recomputed.
            oldValorDoGrid = dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("vUnCOM").Value.ToString.isNumero
            ' The unit margin is computed for this row first, then TotalizaItem runs, then the
            ' empty-grid label is refreshed.
            Call Margem_Lucro_Unitaria(dgvProdutos, dgvProdutos.CurrentRow.Index)
            Call TotalizaItem()
            Call VerificaDadosDataGridProdutosVenda()
            Try
                ' The cursor moves to column 0 of the next row only when the current row is not
                ' the last one. Any exception raised while changing CurrentCell inside the
                ' end-edit event is ignored.
                If dgvProdutos.CurrentRow.Index < dgvProdutos.Rows.Count - 1 Then
                    If dgvProdutos.Rows.Count = (dgvProdutos.CurrentRow.Index + 1) Then
                        Exit Sub
                    End If
                    dgvProdutos.CurrentCell = dgvProdutos(0, dgvProdutos.CurrentRow.Index + 1)
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

#Region "  Pesquisar Documento "
    ''' <summary>
    ''' Each row header gets a 1-based row number, zero-padded to the digit count of RowCount. With
    ''' 120 rows, row index 4 is drawn as "005".
    ''' </summary>
    Private Sub dgNFProcessos_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgNFProcessos.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()

            Do While strRowNumber.Length < dgNFProcessos.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            Loop

            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)

            ' The header column only widens, to the text width plus 20 pixels, and never shrinks
            ' back. Any drawing error is ignored.
            If dgNFProcessos.RowHeadersWidth < CInt(size.Width + 20) Then
                dgNFProcessos.RowHeadersWidth = CInt(size.Width + 20)
            End If

            Dim b As Brush = SystemBrushes.ControlText

            ' The number is drawn 15 pixels from the row's left edge and centred vertically: Y +
            ' (row height − text height) / 2.
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + +15, e.RowBounds.Location.Y + (e.RowBounds.Height - size.Height) / 2)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub dgNFProcessos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgNFProcessos.KeyDown
        If dsPrimeira.Count = 0 Then

        End If

        Dim row As System.Windows.Forms.DataGridView
        row = TryCast(sender, DataGridView)
        Dim dt As DataTable
        dt = TryCast(row.DataSource, DataTable)
        ' The row used is the one current when the key is pressed. The Up and Down branches below
        ' run the same steps.
        Dim dtRow As Int32 = row.CurrentRow.Index
        Dim Doc As String = ""

        If e.KeyData = Keys.Up Then
            Try
                ' An unreadable or blank Doc1 cell ends the handler before any query.
                Doc = dgNFProcessos.Rows(dtRow).Cells("Doc1").Value.ToString
                If Doc.Trim = "" Then Exit Sub
            Catch ex As Exception
                Exit Sub
            End Try

            _ObterDadosDocumento = New ObterDadosDocumentoBo
            Try
                ' The selected document is reloaded as a "VENDA" document of type DFE within the
                ' dtInicio1–dtFim1 period.
                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento _
                    (dtInicio1.Value, _
                    dtFim1.Value, _
                     Doc, _
                     , _
                    "VENDA", _
                     , _
                     True, _
                     , True, False, 0, , , _
                     , , , , , , , 0, , , , , , , , , TipoDoc.DFE)
                Dim _AlterarES_PRODUTOBo As New AlterarES_PRODUTOBo
                ' When the client code shown in the grid differs from the one stored on the
                ' document's first ES_PRODUTOs row, the stored record is rewritten with the grid's
                ' code. For example, grid 250 vs stored 0 triggers the update. Tipo and Ref are
                ' set to Nothing, Espe to 0 and Desab to False.
                If Val(dgNFProcessos.Rows(dtRow).Cells("CClifor1").Value.ToString) <> Val(dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0)("CClifor")) Then
                    Try
                        _ES_PRODUTO = New Key.Entidades.ES_PRODUTO()
                        _ES_PRODUTO.Doc = dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0)("Doc").ToString.Trim
                        _ES_PRODUTO.CCliFor = Val(dgNFProcessos.Rows(dtRow).Cells("CClifor1").Value.ToString)
                        _ES_PRODUTO.Tipo = Nothing
                        _ES_PRODUTO.Ref = Nothing
                        _ES_PRODUTO.Espe = 0
                        _ES_PRODUTO.Desab = False
                        _AlterarES_PRODUTOBo._ES_PRODUTO = _ES_PRODUTO
                        ' A failed update is silently ignored; the entity and business object are
                        ' released either way.
                        _AlterarES_PRODUTOBo.AlterarES_PRODUTO()
                    Catch ex As Exception

                    Finally
                        _AlterarES_PRODUTOBo = Nothing
                        _ES_PRODUTO = Nothing
                    End Try
                End If

            Catch ex As Exception

            End Try
        ElseIf e.KeyData = Keys.Down Then
            Try
                Doc = dgNFProcessos.Rows(dtRow).Cells("Doc1").Value.ToString
                If Doc.Trim = "" Then Exit Sub
            Catch ex As Exception
                Exit Sub
            End Try

            _ObterDadosDocumento = New ObterDadosDocumentoBo
            Try
                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento _
                    (dtInicio1.Value, _
                     dtFim1.Value, _
                     Doc, _
                     , _
                    "VENDA", _
                     , _
                     True, _
                     , True, False, 0, , , _
                     , , , , , , , 0, , , , , , , , , TipoDoc.DFE)
                ' Same reload-and-compare steps as the Up branch, applied when Down is pressed.
                Dim _AlterarES_PRODUTOBo As New AlterarES_PRODUTOBo
                If Val(dgNFProcessos.Rows(dtRow).Cells("CClifor1").Value.ToString) <> Val(dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0)("CClifor")) Then
                    Try
                        _ES_PRODUTO = New Key.Entidades.ES_PRODUTO()
                        _ES_PRODUTO.Doc = dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0)("Doc").ToString.Trim
                        _ES_PRODUTO.CCliFor = Val(dgNFProcessos.Rows(dtRow).Cells("CClifor1").Value.ToString)
                        _ES_PRODUTO.Tipo = Nothing
                        _ES_PRODUTO.Ref = Nothing
                        _ES_PRODUTO.Espe = 0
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
    ''' A click on a data row (not the new row, not a header) records the row in qRowSelecionada and
    ''' loads that document's items into dgvProdutos2.
    ''' </summary>
    Private Sub dgNFProcessos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgNFProcessos.CellClick
        If e.RowIndex >= 0 AndAlso Not Me.dgNFProcessos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            qRowSelecionada = e.RowIndex
            ' The item grid and the observations box are cleared, and the label is refreshed,
            ' before the query, so a new selection starts empty.
            dgvProdutos2.DataSource = Nothing
            Dim Doc As String
            Doc = dgNFProcessos.Rows(e.RowIndex).Cells("Doc1").Value.ToString
            _ObterDadosDocumento = New ObterDadosDocumentoBo

            txtObsDiversas_1.Text = ""
            Call VerificaDadosDataGridProdutosVenda2()
            Try
                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento _
                                (dtInicio1.Value, _
                                dtFim1.Value, _
                                 Doc, _
                                 , _
                                "VENDA", _
                                 , _
                                 True, _
                                 , True, False, _
                                 , , , _
                                 , , , , , , , , , , , , , , , , TipoDoc.DFE)

                ' A click in column 12 flips the row's Converti flag, then lets
                ' VerificaDadosDataGridConversao react to the new selection.
                If e.ColumnIndex = 12 Then
                    If dgNFProcessos.Rows.Count > 0 Then
                        Dim row As Integer = e.RowIndex
                        Dim Converti As Boolean = dgNFProcessos.Rows(row).Cells("Converti").Value
                        If Converti = False Then
                            dgNFProcessos.Rows(row).Cells("Converti").Value = True
                        Else
                            dgNFProcessos.Rows(row).Cells("Converti").Value = False
                        End If
                        VerificaDadosDataGridConversao()
                    End If
                End If

            Catch ex As Exception
                ' Load errors are shown in a modal error box; the Finally block still runs
                ' afterwards.
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.BalloonType.Error_)
                frmModalGlobal.ShowDialog()
            Finally
                _ObterDadosDocumento = Nothing
                GC.Collect()
                ' The item grid is bound only when the document's item table has rows. The
                ' DataSource is set to Nothing first so the grid rebinds.
                If dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count > 0 Then
                    dgvProdutos2.DataSource = Nothing
                    dgvProdutos2.DataSource = dsDadosDocumento.Tables("ES_PRODUTOS")
                    Call VerificaDadosDataGridProdutosVenda2()
                End If
            End Try
        End If
    End Sub
    ''' <summary>
    ''' A double-click reloads the document, passing False where the single click passes True. It
    ''' then calls ObterResultadoLinhaSelecionada when the first returned table has rows.
    ''' </summary>
    Private Sub dgNFProcessos_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgNFProcessos.CellDoubleClick
        If e.RowIndex >= 0 AndAlso Not Me.dgNFProcessos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            qRowSelecionada = e.RowIndex
            Dim Doc As String
            Doc = dgNFProcessos.Rows(e.RowIndex).Cells("Doc1").Value.ToString
            _ObterDadosDocumento = New ObterDadosDocumentoBo
            Try
                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento _
                (dtInicio1.Value, _
                 dtFim1.Value, _
                 Doc, _
                 , _
                "VENDA", _
                 , _
                 True, _
                 , False, False, 0, , , _
                 , , , , , , , 0, , , , , , , , , TipoDoc.DFE)
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.BalloonType.Error_)
                frmModalGlobal.ShowDialog()
            Finally
                _ObterDadosDocumento = Nothing
                GC.Collect()
                If dsDadosDocumento.Tables(0).Rows.Count > 0 Then
                    Call ObterResultadoLinhaSelecionada()
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus through the search fields: start date, then end date.
    ''' </summary>
    Private Sub dtInicio1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInicio1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call dtFim1.Focus()
        End If
    End Sub

    Private Sub dtFim1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtFim1.KeyDown
        ' From the end date, Enter jumps to the filter text and selects it so typing replaces it.
        If e.KeyCode = Keys.Enter Then
            Call txtParametro1.Focus()
            Call txtParametro1.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Leaving the start date refreshes the document list.
    ''' </summary>
    Private Sub dtInicio1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtInicio1.Leave
        Call Relaciona()
    End Sub
    ''' <summary>
    ''' Any change to the filter text resets the conversion state. The conversion panels are hidden,
    ''' the total is reset to "0,00", the Converti column is hidden and dtPessoaS is rebuilt empty.
    ''' </summary>
    Private Sub txtParametro1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtParametro1.TextChanged
        Try
            pnConvert.Visible = False
            pnTotalSelecionado.Visible = False
            txtTotalConverter.Text = "0,00"
            dgNFProcessos.Columns("Converti").Visible = False
            dtPessoaS.Clear()
            dtPessoaS.Dispose()
            dtPessoaS = New DataTable
            Dim CCliFor As Integer = 0
            ' The minimum filter length comes from the Dados value of the dv row with CHAVE = 61.
            ' The shared view is left filtered to that row afterwards.
            filtro = "CHAVE = 61"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                CCliFor = dv(0).Row("Dados").ToString
            End If
            ' Relaciona runs when the text reaches the minimum length or is cleared. With a
            ' minimum of 3, "ab" does nothing and "abc" refreshes; with no such row, the minimum
            ' is 0 and every change refreshes.
            If txtParametro1.Text.Trim.Length >= CCliFor OrElse txtParametro1.Text.Trim.Length = 0 Then
                Call Relaciona()
            End If
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Faturas", _
                                                         "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro1.Text.Trim _
                                                         & vbNewLine & "Se o problema persistir." _
                                                         & vbNewLine & "Informe ao Suporte.", _
                                                         MetroMessageBox.BalloonType.Warning_)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' This handler serves both txtParametro1 and txtNVend_, but Enter always reads txtParametro1.
    ''' Down moves focus to the first cell of the result grid when it has rows.
    ''' </summary>
    Private Sub txtParametro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtParametro1.KeyDown, txtNVend_.KeyDown
        If e.KeyCode = Keys.Down AndAlso dgNFProcessos.Rows.Count > 0 Then
            dgNFProcessos.CurrentCell = dgNFProcessos.Rows(0).Cells(0)
            dgNFProcessos.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            Dim CCliFor As Integer = 0
            If txtParametro1.Text.Trim <> "" Then
                Try
                    ' The first five characters are read as a client code; Val stops at the first
                    ' non-digit, so "00123XYZ" gives 123 and lists that person directly.
                    If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtParametro1.Text.Trim, 5)) > 0 Then
                        CCliFor = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtParametro1.Text.Trim, 5))
                        If Val(CCliFor) > 0 Then
                            Call RelacaoPessoaSimples(CCliFor)
                        End If
                    Else
                        ' Non-numeric text opens the person search only when txtCClifor already
                        ' holds a code; otherwise the user is asked to pick a recipient first. An
                        ' empty filter always opens the search.
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                            Call ChamaFormPesquisaPessoa(TipoPessoa.Todos, True)
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes um Destinatário.", MetroMessageBox.BalloonType.Warning_)
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.BalloonType.Error_)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                Call ChamaFormPesquisaPessoa(TipoPessoa.Todos, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' The timer fires once: it disables itself, clears TopMost, switches to tab index 1 and
    ''' focuses the filter box.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.TopMost = False
        Me.TabControl1.SelectedIndex = 1
        Call txtParametro1.Focus()
    End Sub

    ''' <summary>
    ''' Choosing any search option returns focus to the filter text, fully selected, so the next
    ''' keystroke replaces it.
    ''' </summary>
    Private Sub optNCli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNCli.Click, optCCli.Click, optDoc.Click, optCOI.Click
        txtParametro1.Focus()
        Call txtParametro1.SelectAll()
        End Sub

    ''' <summary>
    ''' Same minimum-length rule as the filter box, but without resetting the conversion panels. The
    ''' warning text quotes txtParametro1, not this box.
    ''' </summary>
    Private Sub txtNVend__TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNVend_.TextChanged
        Try
            Dim CCliFor As Integer = 0
            filtro = "CHAVE = 61"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                CCliFor = dv(0).Row("Dados").ToString
            End If
            If txtNVend_.Text.Trim.Length >= CCliFor OrElse txtNVend_.Text.Trim.Length = 0 Then
                Call Relaciona()
            End If
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Faturas", _
                                                        "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro1.Text.Trim _
                                                        & vbNewLine & "Se o problema persistir." _
                                                        & vbNewLine & "Informe ao Suporte.", _
                                                        MetroMessageBox.BalloonType.Warning_)
            frmModalGlobal.ShowDialog()
        End Try

        End Sub
    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub
#End Region


End Class
