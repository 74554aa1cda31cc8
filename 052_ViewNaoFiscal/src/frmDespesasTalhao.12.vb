' Handles the editing screen's grids. On the product grid, clicks load the chosen product into the
' detail boxes, clicking column 10 deletes the row after confirmation, and hovering swaps the
' trash and technician icons. The rain grid gets the same trash-icon hover, and all three grids
' draw zero-padded row numbers in their headers. ControlaGrid moves the cursor to the next
' editable product cell, or adds a new row, once the current one is valid. ItemLinha resolves a
' row's code or reference into dtProduto. The form-level dtProduto, qRowSelecionada, tonoGrid and
' linhaTotalizada tie these handlers together, so each one resets or reads them in turn.
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports Vendas.BLL
Imports Cadastro.BLL
Partial Public Class frmDespesasTalhao
    Inherits Form

#Region "Eventos dgvProduto"
    ''' <summary>
    ''' Clicks on header cells or the new row are ignored. Columns 0 and 2–7 load the product by its
    ''' CProd code through DadosDoProduto. Column 10 deletes the row. In every case the detail boxes
    ''' are then refilled from dtProduto, or zeroed when nothing was loaded.
    ''' </summary>
    Private Sub dgvProdutos_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellClick
        If e.RowIndex >= 0 Then
            If dgvProdutos.Rows(e.RowIndex).IsNewRow = True Then Exit Sub
        Else
            Exit Sub
        End If

        If e.ColumnIndex < 0 Then Exit Sub
        ' Kept so the delete branch below can read the product code of the clicked row.
        qRowSelecionada = e.RowIndex
        ' Starts from an empty table, so a product loaded for an earlier row never leaks into the
        ' detail boxes. A click outside the listed columns leaves the boxes zeroed.
        dtProduto = Nothing : dtProduto = New DataTable()
        If e.ColumnIndex = 0 Or e.ColumnIndex = 2 Or e.ColumnIndex = 3 Or e.ColumnIndex = 4 Or e.ColumnIndex = 5 Or e.ColumnIndex = 6 Or e.ColumnIndex = 7 Then
            toEditandoaCelula = True
            If dtProduto.Rows.Count = 0 Then
                ' These defaults remain when reading the cell throws, for example when Value is
                ' Nothing, so DadosDoProduto then receives code 0 and an empty reference.
                Dim qCarrecga As Integer = 0 : Dim sCaregaRef As String = ""
                Try
                    If e.ColumnIndex <> 1 Then
                        ' The trimmed text is converted implicitly to Integer. Text that is not a
                        ' number throws, the exception is swallowed, and qCarrecga stays 0.
                        qCarrecga = dgvProdutos.Rows(qRowSelecionada).Cells("CProd").Value.ToString().Trim()
                    ElseIf e.ColumnIndex = 1 Then
                        sCaregaRef = dgvProdutos.Rows(qRowSelecionada).Cells("Ref").Value.ToString().Trim()
                    End If
                Catch ex As Exception
                End Try
                DadosDoProduto(qCarrecga, False, sCaregaRef)
            End If
        End If


        ' Column 10 holds the trash icon that the mouse enter and leave handlers recolour.
        If e.ColumnIndex = 10 Then
            If dgvProdutos.CurrentRow.IsNewRow = False Then
                ' Only a No answer cancels. Any other dialog result goes on to delete the row.
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Produto ?", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Dim qRes As DialogResult = frmModalGlobal.DialogResult
                If qRes = DialogResult.No Then Me.Select() : Exit Sub
                _ObterServicos_Tecnico = New ObterServicos_TecnicoBo
                Try
                    If dgvProdutos.Rows(qRowSelecionada).Cells("CProd").Value IsNot Nothing Then
                        Try
                            ' Looks up the technician services tied to this document number and
                            ' product code, storing them in dtServicosTec. Failures are swallowed,
                            ' so the row is still removed.
                            dtServicosTec = _ObterServicos_Tecnico.ObterServicos_Tecnico(Nothing, Nothing, 0, "", txtDoc.Text.Trim(), Nothing, dgvProdutos.Rows(qRowSelecionada).Cells("CProd").Value.ToString().Trim(), 0, 0, 0, "", "", 0.0, 0, "")
                        Catch ex As Exception
                        End Try
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
                ' After the row is removed, the totals are recalculated, the grid data is
                ' rechecked and timer tm2 is started, in that order.
                dgvProdutos.Rows.RemoveAt(dgvProdutos.CurrentRow.Index)
                dgvProdutos.Refresh()
                TotalizaItem(False)
                VerificaDadosDataGridProdutosVenda()
                tm2.Enabled = True
            End If
        End If

        ' Clears the detail boxes before refilling them. Fiscal and physical values show 8
        ' decimals, and Fabrica shows 2.
        txtOriginal_.Text = ""
        txtObs_.Text = ""
        txtFiscal_.Text = FormatNumber(0, 8)
        txtFisico_.Text = FormatNumber(0, 8)
        txtFabrica.Text = FormatNumber(0, 2)

        If dtProduto.Rows.Count > 0 Then
            txtOriginal_.Text = dtProduto.Rows(0)("Original").ToString().Trim()
            txtObs_.Text = dtProduto.Rows(0)("Obs").ToString().Trim()
            txtFiscal_.Text = FormatNumber(dtProduto.Rows(0)("Fiscal").ToString().Trim(), 8)
            txtFisico_.Text = FormatNumber(dtProduto.Rows(0)("Fisico").ToString().Trim(), 8)
            ' Fabrica goes through isNumero before formatting, while Fiscal and Fisico are
            ' formatted straight from their text.
            txtFabrica.Text = FormatNumber(isNumero(dtProduto.Rows(0)("Fabrica").ToString()), 2)
        End If

    End Sub

    ''' <summary>
    ''' tonoGrid marks that the product grid has focus. Leave clears it, and ControlaGrid sets it
    ''' again after navigating.
    ''' </summary>
    Private Sub dgvProdutos_Enter(sender As Object, e As EventArgs) Handles dgvProdutos.Enter
        tonoGrid = True

    End Sub
    Private Sub dgvProdutos_Leave(sender As Object, e As EventArgs) Handles dgvProdutos.Leave
        If dgvProdutos.Rows.Count = 0 Then Exit Sub
        Try
            tonoGrid = False
            ' Totals are recomputed only when the current row differs from linhaTotalizada, or
            ' when the subtotal still reads "0,00". Any error here, such as a missing current
            ' cell, is ignored.
            If linhaTotalizada <> dgvProdutos.CurrentCell.RowIndex OrElse txtSubTotal.Text.Trim() = "0,00" Then
                TotalizaItem(False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Restores the resting icons: a black trash can in column 10, and a technician icon in column
    ''' 11 for cells tagged "s". Its colour follows ctec.
    ''' </summary>
    Private Sub dgvProdutos_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseLeave
        If e.RowIndex >= 0 Then
            If dgvProdutos.Rows(e.RowIndex).IsNewRow = True Then Exit Sub
        Else
            Exit Sub
        End If
        If e.ColumnIndex < 0 Then Exit Sub
        If e.ColumnIndex = 10 Then dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
        Try
            If e.ColumnIndex = 11 Then
                ' With ctec "3" the resting icon is green and turns red on hover. With ctec "0" it
                ' rests red and turns green on hover. A missing ctec value throws and is ignored.
                If Val(dgvProdutos.Rows(e.RowIndex).Cells("ctec").Value.ToString().Trim()) > 0 Then
                    If dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Tag Is "s" Then dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.tecnico16verde
                Else
                    If dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Tag Is "s" Then dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.tecnico16vermelho
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub 'desenha lixeira mouse leave

    ''' <summary>
    ''' Mirror of the leave handler: the trash can turns red and the technician icon shows the
    ''' opposite of its resting colour.
    ''' </summary>
    Private Sub dgvProdutos_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseEnter
        If e.RowIndex >= 0 Then
            If dgvProdutos.Rows(e.RowIndex).IsNewRow = True Then Exit Sub
        Else
            Exit Sub
        End If

        If e.ColumnIndex < 0 Then Exit Sub
        If e.ColumnIndex = 10 Then dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
        Try
            If e.ColumnIndex = 11 Then
                If Val(dgvProdutos.Rows(e.RowIndex).Cells("ctec").Value.ToString().Trim()) > 0 Then
                    If dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Tag Is "s" Then dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.tecnico16vermelho
                Else
                    If dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Tag Is "s" Then dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.tecnico16verde
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub 'Desenha lixeira mouse enter
#End Region

#Region "Eventos dgvChuva"
    ''' <summary>
    ''' Column 8 of the rain grid is its trash column: black when the mouse is away.
    ''' </summary>
    Private Sub dgvChuva_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgvChuva.CellMouseLeave
        If e.RowIndex >= 0 Then
            If dgvChuva.Rows(e.RowIndex).IsNewRow = True Then Exit Sub
        Else
            Exit Sub
        End If
        If e.ColumnIndex < 0 Then Exit Sub
        If e.ColumnIndex = 8 Then
            dgvChuva.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
        End If
    End Sub 'desenha coloca preto mouse leave

    ''' <summary>
    ''' Turns the rain grid's trash icon red while the mouse is over column 8.
    ''' </summary>
    Private Sub dgvChuva_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvChuva.CellMouseEnter
        If e.RowIndex >= 0 Then
            If dgvChuva.Rows(e.RowIndex).IsNewRow = True Then Exit Sub
        Else
            Exit Sub
        End If
        If e.ColumnIndex < 0 Then Exit Sub
        If e.ColumnIndex = 8 Then
            dgvChuva.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
        End If
    End Sub 'Desenha coloca vermelhho

#End Region

#Region "Procedimentos Locais"

    ''' <summary>
    ''' Sets fixed styles on the product grid. With AutoGenerateColumns off, binding data never adds
    ''' columns beyond those already defined. GridColor is assigned twice, and the final value,
    ''' silver, is the one that applies.
    ''' </summary>
    Private Sub PFormataGridViewProdutos()
        With dgvProdutos
            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = System.Drawing.Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

        End With
    End Sub

    ''' <summary>
    ''' Applies the same styling as the product grid, but to dgvProdutos2.
    ''' </summary>
    Private Sub PFormataGridViewProdutos2()
        With dgvProdutos2
            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = System.Drawing.Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

        End With
    End Sub

    ''' <summary>
    ''' Draws the row number in the header, zero-padded to the digit count of RowCount. With 120
    ''' rows, index 4 prints "005". The header widens to the text width plus 20 but never shrinks,
    ''' and the number is drawn 15 px from the left edge and centred vertically.
    ''' </summary>
    Private Sub dgvChuva_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvChuva.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dgvChuva.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            If dgvChuva.RowHeadersWidth < CInt(size.Width + 20) Then dgvChuva.RowHeadersWidth = CInt(size.Width + 20)
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Me.Font, b, CSng(e.RowBounds.Location.X + 15), e.RowBounds.Location.Y + (e.RowBounds.Height - size.Height) / 2)
        Catch ex As Exception
        End Try
    End Sub 'tipo contador

    ''' <summary>
    ''' Same row numbering for the product grid. Painting errors are swallowed, so a failed draw
    ''' only leaves the header blank.
    ''' </summary>
    Private Sub dgvProdutos_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvProdutos.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dgvProdutos.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            If dgvProdutos.RowHeadersWidth < CInt(size.Width + 20) Then dgvProdutos.RowHeadersWidth = CInt(size.Width + 20)
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Me.Font, b, CSng(e.RowBounds.Location.X + 15), e.RowBounds.Location.Y + (e.RowBounds.Height - size.Height) / 2)
        Catch ex As Exception
        End Try
    End Sub 'tipo contador

    ''' <summary>
    ''' Same row numbering for dgvProdutos2.
    ''' </summary>
    Private Sub dgvProdutos2_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvProdutos2.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dgvProdutos2.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            If dgvProdutos2.RowHeadersWidth < CInt(size.Width + 20) Then dgvProdutos2.RowHeadersWidth = CInt(size.Width + 20)
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Me.Font, b, CSng(e.RowBounds.Location.X + 15), e.RowBounds.Location.Y + (e.RowBounds.Height - size.Height) / 2)
        Catch ex As Exception
        End Try
    End Sub 'tipo contador


    ''' <summary>
    ''' Moves to the next cell after an edit in the product grid. When tovindodoEndEdit is True, the
    ''' product already in dtProduto is kept instead of being cleared.
    ''' </summary>
    Public Sub ControlaGrid(Optional tovindodoEndEdit As Boolean = False)
        Try
            percentual = False
            txtOriginal_.Text = "" : txtObs_.Text = "" : txtFiscal_.Text = FormatNumber(0, 8) : txtFisico_.Text = FormatNumber(0, 8)
            If tovindodoEndEdit = False Then dtProduto = Nothing : dtProduto = New DataTable
            Dim ColunaSeleciona As Integer = dgvProdutos.CurrentCell.ColumnIndex
            Dim rowfoco As Integer = dgvProdutos.CurrentCell.RowIndex
            ' Columns.Count - 13 depends on how many columns the grid has; with 20 columns it is
            ' column 7. From these end columns, a valid last row (code, name and quantity above
            ' zero) gets a new row appended; otherwise focus moves to column 0 of the next row.
            If ColunaSeleciona = dgvProdutos.Columns.Count - 13 OrElse ColunaSeleciona > 7 Then
                If dgvProdutos.Rows.Count = rowfoco + 1 Then
                    If dgvProdutos.Rows(rowfoco).Cells("CPRod").Value Is Nothing Then Exit Sub
                    If dgvProdutos.Rows(rowfoco).Cells("NProd").Value Is Nothing Then Exit Sub
                    If dgvProdutos.Rows(rowfoco).Cells("CProd").Value.ToString().Trim() = "" Then Exit Sub
                    If dgvProdutos.Rows(rowfoco).Cells("NProd").Value.ToString().Trim() = "" Then Exit Sub
                    If isNumero(dgvProdutos.Rows(rowfoco).Cells("qCOM").Value.ToString().Trim()) <= 0 Then Exit Sub
                    adicioneiNovaLinha = True
                    AdicionarProdutoNoGrid(True, True)
                Else
                    dgvProdutos.CurrentCell = dgvProdutos(0, rowfoco + 1)
                End If
            Else
                ' From column 4 on, the row must already have a code, a name and a positive
                ' quantity, or navigation stops.
                If ColunaSeleciona >= 4 Then
                    If dgvProdutos.Rows(rowfoco).Cells("CPRod").Value Is Nothing Then Exit Sub
                    If dgvProdutos.Rows(rowfoco).Cells("NProd").Value Is Nothing Then Exit Sub
                    If dgvProdutos.Rows(rowfoco).Cells("CProd").Value.ToString().Trim() = "" Then Exit Sub
                    If dgvProdutos.Rows(rowfoco).Cells("NProd").Value.ToString().Trim() = "" Then Exit Sub
                    If isNumero(dgvProdutos.Rows(rowfoco).Cells("qCOM").Value.ToString().Trim()) <= 0 Then Exit Sub
                End If
                Dim TemProduto As Boolean = False
                ' ItemLinha may load the product and add a row itself. Its result decides below
                ' whether this method still appends a row.
                TemProduto = ItemLinha(rowfoco, ColunaSeleciona) 'Retorna True se for Item de Venda , so pra somar Quantidade
                If dgvProdutos.Rows(rowfoco).Cells("CPRod").Value Is Nothing Then Exit Sub
                If dgvProdutos.Rows(rowfoco).Cells("CPRod").Value Is Nothing AndAlso Val(dgvProdutos.Rows(rowfoco).Cells("CPRod").Value.ToString()) > 0 Then
                    If dgvProdutos.Rows(rowfoco).Cells("NProd").Value Is Nothing AndAlso dgvProdutos.Rows(rowfoco).Cells("NProd").Value.ToString() <> "" Then
                        If dtProduto Is Nothing OrElse dtProduto.Rows.Count = 0 Then Exit Sub
                    End If
                End If
                ' When no product is loaded yet, it is fetched by the current row's CProd. A code
                ' that cannot be read, or a code of 0 or less, stops navigation.
                If dtProduto IsNot Nothing Then
                    If dtProduto.Rows.Count = 0 Then
                        Dim qCarrecga As Integer = 0
                        Try
                            qCarrecga = Val(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value.ToString())
                        Catch ex As Exception
                            Exit Sub
                        End Try
                        If qCarrecga <= 0 Then Exit Sub
                        Dim ObjProdutosSairporProduto As New ObterRelacaoProdutos_2Bo
                        dtProduto = ObjProdutosSairporProduto.ObterRelacaoProdutos(LinhaConexao, "", dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value, "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                        ObjProdutosSairporProduto = Nothing
                        GC.Collect()
                        If dtProduto Is Nothing Then Exit Sub
                    End If
                End If

                If dtProduto Is Nothing OrElse dtProduto.Rows.Count = 0 Then Exit Sub
                ' When ItemLinha returned False, a new row is appended if this is the last row.
                ' Otherwise focus drops to column 0 of the next row.
                If TemProduto = False Then
                    If dgvProdutos.Rows.Count = rowfoco + 1 Then
                        AdicionarProdutoNoGrid(True, True)
                    Else
                        dgvProdutos.CurrentCell = dgvProdutos(0, rowfoco + 1)
                    End If
                End If
                Dim sRow As String = "" : Try : sRow = dgvProdutos.Rows(rowfoco).Cells("CProd").Value.ToString.Trim : Catch ex As Exception : End Try
                ' In SaltarproximoItem mode, a row that has a code gets a new row added and column
                ' navigation is skipped. A call coming from EndEdit still falls through to normal
                ' navigation.
                If SaltarproximoItem = True Then
                    If tovindodoEndEdit = True Then GoTo proximocampo
                    If sRow.Trim() <> "" Then
                        AdicionarProdutoNoGrid(True, True)
                    End If
                    GoTo fimDoItem
                End If
proximocampo:
                ' Past column 3, the unit price and a positive quantity must be present before
                ' moving on.
                If ColunaSeleciona > 3 Then
                    If dgvProdutos.Rows(rowfoco).Cells("vUnCom").Value Is Nothing Then Exit Sub
                    If dgvProdutos.Rows(rowfoco).Cells("qCOM").Value Is Nothing Then Exit Sub
                    If isNumero(dgvProdutos.Rows(rowfoco).Cells("qCOM").Value.ToString().Trim()) <= 0 Then Exit Sub
                End If
                ' Navigation map: 0 goes to 2 when the name is editable, else to 4; 1 and 2 go to
                ' the next column, or to 4 when the name is read-only; 3 goes to 4; 4 goes to 5; 5
                ' goes to 8 and 6 to 9, falling back one column if setting that cell fails; 7 goes
                ' to 10.
                Select Case ColunaSeleciona
                    Case 0
                        If dgvProdutos.Rows(rowfoco).Cells("NProd").ReadOnly = False Then
                            ColunaSeleciona = 1
                            dgvProdutos.CurrentCell = dgvProdutos(ColunaSeleciona + 1, rowfoco)
                        Else
                            ColunaSeleciona = 3
                            dgvProdutos.CurrentCell = dgvProdutos(ColunaSeleciona + 1, rowfoco)
                        End If
                    Case 1, 2
                        If dgvProdutos.Rows(rowfoco).Cells("NProd").ReadOnly = False Then
                            dgvProdutos.CurrentCell = dgvProdutos(ColunaSeleciona + 1, rowfoco)
                        Else
                            ColunaSeleciona = 3
                            dgvProdutos.CurrentCell = dgvProdutos(ColunaSeleciona + 1, rowfoco)
                        End If
                    Case 3
                        dgvProdutos.CurrentCell = dgvProdutos(ColunaSeleciona + 1, rowfoco)

                    Case 4
                        dgvProdutos.CurrentCell = dgvProdutos(ColunaSeleciona + 1, rowfoco)
                    Case 5, 6
                        If ColunaSeleciona = 6 Then
                            ' Rewrites the discount with one decimal place, so 12,345 becomes
                            ' 12,3.
                            Dim desconto = FormatNumber(isNumero(dgvProdutos.Rows(rowfoco).Cells("vDesc").Value.ToString().Trim()), 1)
                            dgvProdutos.Rows(rowfoco).Cells("vDesc").Value = FormatNumber(desconto, 1)
                        End If
                        Try
                            dgvProdutos.CurrentCell = dgvProdutos(ColunaSeleciona + 3, rowfoco)
                        Catch ex As Exception
                            dgvProdutos.CurrentCell = dgvProdutos(ColunaSeleciona + 2, rowfoco)
                        End Try
                    Case 7
                        dgvProdutos.CurrentCell = dgvProdutos(ColunaSeleciona + 3, rowfoco)
                End Select
fimDoItem:
            End If
            ' Reached only when no Exit Sub fired, so an early stop leaves tonoGrid unchanged.
            tonoGrid = True
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the row ends up with a loaded product, or when it has a non-empty key.
    ''' Without a code or reference it looks the product up, possibly through the search form, and
    ''' adds it to the grid. With a key in column 0 or 1 and no loaded product, it loads by code or
    ''' by reference and adds it.
    ''' </summary>
    Function ItemLinha(ByVal iRow As Integer, ByVal acoluna As Integer) As Boolean
        ItemLinha = False : Dim rPrudurar As String = ""
        Try
            Try
                rPrudurar = dgvProdutos.Rows(iRow).Cells("CProd").Value.ToString().Trim
                ' When CProd is blank, the Ref column becomes the lookup key.
                If rPrudurar.Trim = "" Then rPrudurar = dgvProdutos.Rows(iRow).Cells("Ref").Value.ToString().Trim
            Catch ex As Exception
                ' A Nothing cell value throws on ToString, which sends control to the lookup path.
                GoTo continuaDaqui
            End Try
            If rPrudurar = "" Then GoTo continuaDaqui

            GoTo acolunadiferente
continuaDaqui:
            Try
                If rPrudurar.Trim = "" Then rPrudurar = dgvProdutos.Rows(iRow).Cells("Ref").Value.ToString().Trim
                DadosDoProduto(0, True, rPrudurar)
                ' A product chosen in the search form wins over dtProduto and is added at
                ' caregouPrudurto.
                If oFormProduto Is Nothing = False AndAlso oFormProduto.listaProdutosDoCaralho.Count > 0 Then GoTo caregouPrudurto
                If dtProduto.Rows.Count > 0 Then
                    AdicionarProdutoNoGrid(False, True)
                Else
                    ' With no key at all, the product search form is opened.
                    If rPrudurar.Trim = "" Then ChamaFormPesquisaProduto(True, True, "") : If oFormProduto Is Nothing = False AndAlso oFormProduto.listaProdutosDoCaralho.Count > 0 Then GoTo caregouPrudurto
                    If dtProduto.Rows.Count > 0 Then
                        Call AdicionarProdutoNoGrid(False, True)
                        Return True
                    Else
                        Return False
                    End If
                End If
                If dtProduto.Rows.Count > 0 Then
                    Return True
                End If
                ' Falls out with the default result, False.
                Exit Function
            Catch ex As Exception
            End Try
            ' Reached only when the lookup block above threw. If the search form returns nothing
            ' and dtProduto is still empty, the user is told a product is mandatory and False is
            ' returned.
            ChamaFormPesquisaProduto(True, True, "")
            If oFormProduto Is Nothing = False AndAlso oFormProduto.listaProdutosDoCaralho.Count > 0 Then
            Else
                If dtProduto.Rows.Count = 0 Then
                    frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Para prosseguir você precisa OBRIGATÓRIAMENTE selecionar um produto.", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Return False
                End If
            End If
caregouPrudurto:
            Call AdicionarProdutoNoGrid(False, True)
            Return True
acolunadiferente:
            If acoluna = 0 OrElse acoluna = 1 Then
                If dtProduto.Rows.Count = 0 Then
                    ' IsNumeric picks the lookup kind: "1520" loads by code, while "AB-12" loads
                    ' by reference.
                    If IsNumeric(rPrudurar) Then
                        DadosDoProduto(rPrudurar, True, "")
                    Else
                        DadosDoProduto(0, True, rPrudurar)
                    End If
                    ' No product found: leaves with the default False.
                    If dtProduto Is Nothing OrElse dtProduto.Rows.Count = 0 Then Exit Function
                    If dtProduto.Rows.Count > 0 Then
                        AdicionarProdutoNoGrid(False, True)
                    Else
                        Return False
                    End If
                End If
                If dtProduto.Rows.Count = 0 Then
                    Return False
                End If
            End If

            If dtProduto.Rows.Count > 0 Then Return True

            ' A non-empty key alone still yields True, even when dtProduto is empty, for columns
            ' other than 0 and 1.
            If rPrudurar.Trim() <> "" Then Return True

        Catch ex As Exception
            ' Unexpected errors are shown in a modal, and the function returns False.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Function 'Retorna True se for Item de Venda , so pra somar Quantidade

#End Region


End Class
