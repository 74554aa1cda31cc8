' Styles and numbers the two product grids of the requisition form, shows a red trash icon when
' the pointer enters the delete column, and drives ControlaGrid, which handles navigation after a
' cell in dgvProdutos is confirmed. ControlaGrid reads the current cell and checks the code, name
' and quantity. It looks up the product when dtProduto is empty, then either appends a row through
' AdicionarProdutoNoGrid or moves the cursor to the next editable column. In the price and
' discount columns it opens a price-history dialog, applies fixed or percentage discounts to one
' row or to every row, and enforces the salesperson's cash and term discount limits. It shares
' form-level state (dtProduto, percentual, percentualDescontoAplicar, SaltarproximoItem, tonoGrid,
' adicioneiNovaLinha, dv, dtVendedor, dtCOI), and each discount change is followed by
' Margem_Lucro_Unitaria and TotalizaItem so margins and totals stay current.
Imports Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports Key.EmpresaBLL
Imports GENERIC.BLL
Imports RPT.Vendas.Generic
Imports Vendas.BLL
Imports View.Fiscal

Partial Public Class FrmRequisicao
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Swaps the delete-column cell image for the red trash icon while the pointer is over it; this
    ''' handler never restores the original image.
    ''' </summary>
    Private Sub dgvProdutos_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseEnter

        ' Skips the column-header row (index -1), the row-header column and the uncommitted new
        ' row, so the icon is only set on real data rows.
        If (e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow) AndAlso e.ColumnIndex > -1 Then
            If e.ColumnIndex = 10 Then 'ICONE DA LIXEIRA PARA DELETAR LINHA

                ' Writes the image into the cell's Value, so it is the cell content itself that
                ' changes, not just its appearance.
                dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho


            End If
        Else

        End If

    End Sub

    ''' <summary>
    ''' Applies the shared visual style to dgvProdutos; AutoGenerateColumns = False keeps only the
    ''' designer-defined columns when a DataSource is bound, which the column indexes used in
    ''' ControlaGrid depend on.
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

            ' GridColor is assigned again further down (Silver), and that later value is the one
            ' that takes effect.
            .GridColor = Color.Blue

            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black

            .RowsDefaultCellStyle.BackColor = Color.White
            ' Alternating rows get a light system colour, so readability follows the Windows theme
            ' rather than a fixed colour.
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
    ''' Same styling as PFormataGridViewProdutos, applied to the second product grid; changes to one
    ''' routine are not reflected in the other.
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
    ''' Draws a 1-based, zero-padded row number in each row header of dgvProdutos after the row is
    ''' painted.
    ''' </summary>
    Private Sub dgvProdutos_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dgvProdutos.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            ' Pads with leading zeros to the digit count of RowCount; with RowCount 120 and
            ' RowIndex 4, "5" becomes "005", so all numbers share one width.
            While strRowNumber.Length < dgvProdutos.RowCount.ToString().Length
                strRowNumber = "0" + strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            ' Widens the header to the text width plus 20 pixels only when it is too narrow, so
            ' the header grows as row counts gain digits but never shrinks.
            If dgvProdutos.RowHeadersWidth < CInt(size.Width + 20) Then
                dgvProdutos.RowHeadersWidth = CInt(size.Width + 20)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            ' Text starts 15 pixels into the row and is centred vertically by subtracting the text
            ' height from the row height and halving it.
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same row numbering as dgvProdutos_RowPostPaint, applied to dgvProdutos2; painting errors are
    ''' swallowed so a failed draw never interrupts the grid.
    ''' </summary>
    Private Sub dgvProdutos2_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dgvProdutos2.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dgvProdutos2.RowCount.ToString().Length
                strRowNumber = "0" + strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            If dgvProdutos2.RowHeadersWidth < CInt(size.Width + 20) Then
                dgvProdutos2.RowHeadersWidth = CInt(size.Width + 20)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Called after a cell edit to validate the row, fetch product data, apply price and discount
    ''' rules and move the current cell; tovindodoEndEdit = True keeps the existing dtProduto and
    ''' stops the SaltarproximoItem jump to a new row.
    ''' </summary>
    Public Sub ControlaGrid(Optional ByVal tovindodoEndEdit As Boolean = False)
        Dim iColuna As Integer
        Dim iLinha As Integer
        Dim valorDescontoaplicar As Double
        Dim frmvendasPreco As frmPrecosProdutosVendidos

        Try

            ' Resets the side fields and the percentual flag on every call, so an "apply to all
            ' rows" decision lasts only for this call.
            percentual = False
            txtOriginal_.Text = ""
            txtObs_.Text = ""
            txtFiscal_.Text = FormatNumber(0, 8)
            txtFisico_.Text = FormatNumber(0, 8)


            ' Outside the end-edit path dtProduto is replaced by an empty table, which is exactly
            ' the state that triggers the product lookup further down.
            If Not tovindodoEndEdit Then
                dtProduto = Nothing
                dtProduto = New DataTable
            End If


            ' Column and row are read from CurrentCell, so the grid must already have a current
            ' cell; otherwise the exception is caught and shown in the alert dialog at the end.
            iColuna = dgvProdutos.CurrentCell.ColumnIndex
            iLinha = dgvProdutos.CurrentCell.RowIndex


            'CONTROLE DE NAVEGAÇÃO E ADD LINHA NOVA NO GRID

            If iColuna = (dgvProdutos.Columns.Count - 13) OrElse iColuna > 7 Then

                ' On the last row, a complete row (code, name and positive quantity) causes a new
                ' row to be appended; on any other row the cursor moves to column 0 of the next
                ' row.
                If dgvProdutos.Rows.Count = iLinha + 1 Then

                    adicioneiNovaLinha = True

                    ' Each early Return leaves tonoGrid unchanged, because that flag is only set
                    ' at the end of a run that completes.
                    If dgvProdutos.Rows(iLinha).Cells("CPRod").Value Is Nothing Then : Return : End If
                    If dgvProdutos.Rows(iLinha).Cells("NProd").Value Is Nothing Then : Return : End If

                    If dgvProdutos.Rows(iLinha).Cells("CProd").Value.ToString.Trim = "" Then : Return : End If
                    If dgvProdutos.Rows(iLinha).Cells("NProd").Value.ToString.Trim = "" Then : Return : End If
                    ' A quantity that isNumero does not read as positive blocks the new row, so an
                    ' item cannot be confirmed with zero quantity.
                    If isNumero(dgvProdutos.Rows(iLinha).Cells("qCOM").Value.ToString.Trim) <= 0 Then : Return : End If

                    AdicionarProdutoNoGrid(True)

                Else

                    ' Moves to the first column of the next existing row instead of adding one.
                    dgvProdutos.CurrentCell = dgvProdutos(0, iLinha + 1)

                End If

            Else

                ' From the price column (4) onward the row must already have a code, name and
                ' positive quantity; columns 0 to 3 skip this check so a code can be entered
                ' first.
                If iColuna >= 4 Then 'SE FOR STARK 2 DIFERENTE DE BUSCA POR TELA

                    If dgvProdutos.Rows(iLinha).Cells("CPRod").Value Is Nothing Then : Return : End If
                    If dgvProdutos.Rows(iLinha).Cells("NProd").Value Is Nothing Then : Return : End If

                    If dgvProdutos.Rows(iLinha).Cells("CProd").Value.ToString.Trim = "" Then : Return : End If
                    If dgvProdutos.Rows(iLinha).Cells("NProd").Value.ToString.Trim = "" Then : Return : End If
                    If isNumero(dgvProdutos.Rows(iLinha).Cells("qCOM").Value.ToString.Trim) <= 0 Then : Return : End If

                End If

                Dim naoOuveItemRepetido As Boolean = False
                ' ItemLinha's result decides later whether the cursor advances or a row is
                ' appended; it runs before the lookup, so it sees the row as typed.
                naoOuveItemRepetido = ItemLinha(iLinha, iColuna)


                ' A row without a code ends here, before any lookup or navigation.
                If dgvProdutos.Rows(iLinha).Cells("CPRod").Value Is Nothing Then : Exit Sub : End If

                If dgvProdutos.Rows(iLinha).Cells("CPRod").Value Is Nothing AndAlso Val(dgvProdutos.Rows(iLinha).Cells("CPRod").Value.ToString) > 0 Then

                    If dgvProdutos.Rows(iLinha).Cells("NProd").Value Is Nothing AndAlso dgvProdutos.Rows(iLinha).Cells("NProd").Value.ToString <> "" Then

                        'ATENÇÃO se tiver registros e codigo igual a dtprodutos, atentar para descartar a coluna ID do select
                        If dtProduto Is Nothing OrElse dtProduto.Rows.Count = 0 Then : Exit Sub : End If

                    End If
                End If


                ' Only an empty (not Nothing) dtProduto triggers the lookup by code, which is the
                ' state set at the start of the call when it does not come from end-edit.
                If dtProduto IsNot Nothing AndAlso dtProduto.Rows.Count = 0 Then

                    Dim cprodInformado As Integer = 0


                    Try
                        ' Val reads the leading digits of the code text; a missing cell value
                        ' throws here and the routine leaves quietly.
                        cprodInformado = Val(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value.ToString)
                    Catch ex As Exception
                        Exit Sub
                    End Try


                    ' Codes that parse to zero or less are rejected before the data call.
                    If cprodInformado <= 0 Then : Exit Sub : End If


                    Dim _cls As New ObterRelacaoProdutos_2Bo

                    ' The only filter supplied is the product code from the current row; all other
                    ' positional arguments are passed as blanks, zeros, False or Nothing, plus one
                    ' True flag.
                    dtProduto = _cls.ObterRelacaoProdutos(LinhaConexao,
                                                    "",
                                                    dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value,
                                                     "",
                                                     "",
                                                     "",
                                                     "",
                                                     "",
                                                     0,
                                                     0,
                                                     0,
                                                     False,
                                                     "",
                                                     "",
                                                     "",
                                                     Nothing,
                                                     Nothing,
                                                     True,
                                                     0,
                                                     "",
                                                     Nothing,
                                                     "",
                                                     False,
                                                     Nothing,
                                                     Nothing,
                                                     0)

                    ' The data object is released and a full collection is forced right after the
                    ' query.
                    _cls = Nothing

                    System.GC.Collect()

                    ' A Nothing result ends the routine; an empty table is caught by the next
                    ' check.
                    If dtProduto Is Nothing Then : Exit Sub : End If

                End If


                'Tratamento para adicionar uma linha nova ao grid.
                If dtProduto Is Nothing OrElse dtProduto.Rows.Count = 0 Then : Exit Sub : End If

                ' When ItemLinha reports False, the cursor advances: a new row on the last line,
                ' otherwise the next row's first column.
                If naoOuveItemRepetido = False Then

                    If dgvProdutos.Rows.Count = iLinha + 1 Then
                        AdicionarProdutoNoGrid(True)
                    Else
                        dgvProdutos.CurrentCell = dgvProdutos(0, iLinha + 1)

                    End If

                End If

                ' Captures the code as trimmed text, or an empty string if the cell cannot be
                ' read, for the SaltarproximoItem decision.
                Dim cProdTratamentoRegistroRepetido As String = ""
                Try
                    cProdTratamentoRegistroRepetido = dgvProdutos.Rows(iLinha).Cells("CProd").Value.ToString.Trim
                Catch ex As Exception

                End Try

                ' With SaltarproximoItem on and not coming from end-edit, a row with a code
                ' triggers a new row and the per-column handling below is skipped.
                If SaltarproximoItem = True AndAlso tovindodoEndEdit = False Then

                    If cProdTratamentoRegistroRepetido.Trim = "" Then
                    Else
                        AdicionarProdutoNoGrid(True)
                    End If

                Else

                    'FIM Tratamento para adicionar uma linha nova ao grid.

                    If iColuna > 3 Then
                        ' Past the name columns, a missing price or quantity, or a non-positive
                        ' quantity, stops the routine before any price or discount logic.
                        If dgvProdutos.Rows(iLinha).Cells("vUnCom").Value Is Nothing Then : Return : End If
                        If dgvProdutos.Rows(iLinha).Cells("qCOM").Value Is Nothing Then : Return : End If
                        If isNumero(dgvProdutos.Rows(iLinha).Cells("qCOM").Value.ToString.Trim) <= 0 Then : Return : End If
                    End If

                    ' Decides the next cell from the edited column, using the layout listed below:
                    ' code, name, price, quantity, discount, addition, total, margin and delete.
                    Select Case iColuna

                        '"CProd" 0
                        '"CProd_" 1 
                        '"NProd" 2
                        '"NProd_" 3

                        'vUnCom 4
                        'qCOM 5


                        '"vDesc",   6
                        '"vAdic",   7
                        '"vProd2",  8   vTotalItem
                        '"vTottrib" 9  Margem_de_Lucro
                        '"Deletar" 10  lixeira

                        Case 0
                            'Parte comum código do produto
                            If Not dgvProdutos.Rows(iLinha).Cells("NProd").ReadOnly Then
                                ' When the name is editable, iColuna becomes 1 so the cursor lands
                                ' on column 2 (NProd); otherwise iColuna 3 sends it straight to
                                ' the price column 4.
                                iColuna = 1
                                dgvProdutos.CurrentCell = dgvProdutos(iColuna + 1, iLinha)
                            Else
                                iColuna = 3
                                dgvProdutos.CurrentCell = dgvProdutos(iColuna + 1, iLinha)
                            End If


                        ' Name columns step one column right when the name is editable; otherwise
                        ' they jump to the price column.
                        Case 1, 2
                            'Parte comum nome do produto
                            If Not dgvProdutos.Rows(iLinha).Cells("NProd").ReadOnly Then
                                dgvProdutos.CurrentCell = dgvProdutos(iColuna + 1, iLinha)
                            Else
                                iColuna = 3
                                dgvProdutos.CurrentCell = dgvProdutos(iColuna + 1, iLinha)
                            End If


                        ' Column 3 is read-only and is always stepped over to the price column.
                        Case 3

                            'Parte: saltar coluna readonly
                            dgvProdutos.CurrentCell = dgvProdutos(iColuna + 1, iLinha)

                        ' Price column: when it is editable and chkUltimosValores is checked, a
                        ' modal dialog of earlier sale prices can replace the price; otherwise the
                        ' cursor moves to quantity.
                        Case 4


                            'Preço Unitário
                            If Not dgvProdutos.Rows(iLinha).Cells("vUnCom").ReadOnly Then

                                If chkUltimosValores.Checked = True Then

                                    ' A wait indicator is shown while the dialog is built and
                                    ' closed just before ShowDialog, so it does not sit over the
                                    ' modal window.
                                    Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

                                    Try
                                        frmvendasPreco.Dispose()
                                        frmvendasPreco = Nothing
                                    Catch ex As Exception

                                    End Try

                                    ' Each time a new price dialog is created and given the
                                    ' company, configuration, paths, permissions, user, connection
                                    ' and product code it needs.
                                    frmvendasPreco = New frmPrecosProdutosVendidos
                                    frmPrecosProdutosVendidos.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                                    frmvendasPreco.dtConfigGeral = dtConfigGeral
                                    frmvendasPreco._pathApp = _pathApp
                                    frmvendasPreco.executavelUninfe = executavelUninfe
                                    frmvendasPreco.permissaoUsuario = permissaoUsuario

                                    ' The customer code is passed only when the customer field
                                    ' parses to a positive number.
                                    If Val(txtCClifor.Text.Trim) > 0 Then
                                        frmvendasPreco.oCCLifor = Val(txtCClifor.Text.Trim)
                                    End If

                                    frmvendasPreco.usuario = usuario

                                    frmvendasPreco._CProd = dgvProdutos.Rows(iLinha).Cells("CProd").Value
                                    frmvendasPreco.DadosEmpresaLogada = DadosEmpresaLogada
                                    frmvendasPreco.LinhaConexao = LinhaConexao

                                    frmvendasPreco.ShowInTaskbar = True
                                    Wait.BLL.Wait.Close()

                                    frmvendasPreco.ShowDialog()

                                    ' Only a numeric _Valor greater than zero overwrites the
                                    ' price, so cancelling or returning zero keeps the typed
                                    ' price.
                                    If IsNumeric(frmvendasPreco._Valor.ToString) Then

                                        If If(IsNumeric(frmvendasPreco._Valor.ToString), CDbl(frmvendasPreco._Valor.ToString), 0) > 0 Then

                                            ' The chosen price is stored with 4 decimal places and
                                            ' the unit margin is recomputed at once.
                                            dgvProdutos.Rows(iLinha).Cells("vUnCom").Value = FormatNumber((isNumero(frmvendasPreco._Valor.ToString)), 4)
                                            Margem_Lucro_Unitaria(dgvProdutos, iLinha)

                                        End If

                                    End If

                                    Wait.BLL.Wait.Close()

                                    frmvendasPreco = Nothing
                                    System.GC.Collect()

                                    ' After the dialog the cursor moves two columns, from price
                                    ' (4) past quantity (5) to the discount column (6).
                                    dgvProdutos.CurrentCell = dgvProdutos(iColuna + 2, iLinha)


                                Else
                                    dgvProdutos.CurrentCell = dgvProdutos(iColuna + 1, iLinha)
                                End If
                            Else
                                dgvProdutos.CurrentCell = dgvProdutos(iColuna + 1, iLinha)
                            End If

                        ' Quantity and discount columns; only the discount column (6) runs the
                        ' rules below, and quantity only recomputes the margin.
                        Case 5, 6
                            'Quantidade ou Desconto em Valor


                            If iColuna = 6 Then

                                ' Filters the configuration view dv to its CHAVE 147 row; when
                                ' that row's Dados is 1, discounts are not allowed for this
                                ' operation.
                                filtro = "CHAVE = 147"
                                dv.RowFilter = filtro

                                If dv.Count > 0 Then

                                    If Val(dv.Item(0).Row("Dados").ToString) = 1 Then
                                        ' A positive value or a trailing "%" in this row's
                                        ' discount is zeroed and an error dialog is shown.
                                        If isNumero(dgvProdutos.Rows(iLinha).Cells("vDesc").Value.ToString) > 0 OrElse ExtencaoSolar.Right(dgvProdutos.Rows(iLinha).Cells("vDesc").Value.ToString.Trim, 1) = "%" Then

                                            'ZERA O DESCONTO NESTA LINHA
                                            dgvProdutos.Rows(iLinha).Cells("vDesc").Value = "0,00"

                                            'MEnssagem informando
                                            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "A chave de Configuração 147 nao permite manipular descontos neste tipo de Operação.", Solar.Core.Style_.Erro, 0, "", "", False, False, "")
                                            ' The message is modal, so the cursor move and
                                            ' totalling below wait until it is closed.
                                            frmModalGlobal.ShowDialog()

                                            dgvProdutos.CurrentCell = dgvProdutos(iColuna + 1, iLinha)
                                            TotalizaItem()
                                        Else

                                            ' When this row has no discount, every row whose
                                            ' discount cell has a value is reset to "0,00" and its
                                            ' margin recomputed, clearing any leftover discounts.
                                            For iiLinha As Integer = 0 To dgvProdutos.RowCount - 1

                                                If dgvProdutos.Rows(iiLinha).Cells("vDesc").Value Is Nothing Then

                                                Else

                                                    'ZERA O DESCONTO NESTA LINHA
                                                    dgvProdutos.Rows(iiLinha).Cells("vDesc").Value = "0,00"

                                                    Margem_Lucro_Unitaria(dgvProdutos, iiLinha)

                                                End If
                                            Next


                                            TotalizaItem()
                                        End If
                                    Else

                                        ' Discounts are allowed: mdesconto keeps the typed text so
                                        ' it can be reused as a percentage on other rows.
                                        valorDescontoaplicar = 0
                                        Dim mdesconto As String = dgvProdutos.Rows(iLinha).Cells("vDesc").Value.ToString.Trim

                                        ' percentual was reset at the start of the call, so the
                                        ' "apply to all" question is asked on each discount edit
                                        ' that has a percentage.
                                        If Not percentual Then

                                            ' A trailing "%" in the cell, or a percentage kept
                                            ' from an earlier call, counts as a percentage
                                            ' discount.
                                            If ExtencaoSolar.Right(dgvProdutos.Rows(iLinha).Cells("vDesc").Value.ToString.Trim, 1) = "%" OrElse percentualDescontoAplicar > 0 Then


                                                ' Asks whether the percentage should be applied to
                                                ' every product in the list.
                                                frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja que este percentual seja atribuído aos demais produtos do Orçamento ?", Solar.Core.Style_.Pergunta, 0, "", "", False, False, "")
                                                frmModalGlobal.ShowDialog()
                                                Dim _dialogresult As DialogResult = frmModalGlobal.DialogResult

                                                ' Any answer other than Yes keeps the percentage for
                                                ' this row only; clearing mdesconto makes the next
                                                ' block rebuild it from percentualDescontoAplicar.
                                                If _dialogresult <> Windows.Forms.DialogResult.Yes Then

                                                    percentualDescontoAplicar = isNumero(dgvProdutos.Rows(iLinha).Cells("vDesc").Value.ToString.Replace("%", ""))
                                                    percentual = False


                                                    mdesconto = ""
                                                Else

                                                    ' Yes stores the number without "%" and turns on the
                                                    ' all-rows branch below.
                                                    percentualDescontoAplicar = isNumero(dgvProdutos.Rows(iLinha).Cells("vDesc").Value.ToString.Replace("%", ""))
                                                    percentual = True

                                                End If
                                            End If
                                        End If


                                        If Not percentual Then

                                            If percentualDescontoAplicar > 0 Then
                                                ' The stored percentage is turned into text (with
                                                ' the current culture's formatting) and gets a "%"
                                                ' appended if it lacks one.
                                                mdesconto = percentualDescontoAplicar

                                                If mdesconto.Contains("%") = False Then
                                                    mdesconto = mdesconto & "%"
                                                End If

                                            End If

                                            ' The base passed to Percent is quantity times unit
                                            ' price, so with 3 units at 20 the base is 60; the
                                            ' result is rounded to 2 decimals and replaces the
                                            ' percentage text in the cell.
                                            valorDescontoaplicar = CDbl(FormatNumber((Percent(mdesconto, isNumero(dgvProdutos.Rows(iLinha).Cells("qCOM").Value.ToString.Trim) * isNumero(dgvProdutos.Rows(iLinha).Cells("vUnCOM").Value.ToString.Trim))), 2))
                                            dgvProdutos.Rows(iLinha).Cells("vDesc").Value = FormatNumber(valorDescontoaplicar, 2)
                                            Margem_Lucro_Unitaria(dgvProdutos, iLinha)
                                            ' Resetting mdesconto and percentualDescontoAplicar
                                            ' stops the same percentage from being applied again
                                            ' on the next edit.
                                            mdesconto = "0"

                                            percentualDescontoAplicar = 0

                                            TotalizaItem()

                                        Else

                                            ' Applies the typed discount text, "%" included, to
                                            ' every row that has a code, then turns it into a
                                            ' per-row amount from that row's quantity and price.
                                            For iiLinha As Integer = 0 To dgvProdutos.RowCount - 1
                                                Try

                                                    If dgvProdutos.Rows(iiLinha).Cells("CProd").Value Is Nothing Then

                                                    Else

                                                        ' The percentage text is written first because the
                                                        ' next line reads it back from the cell to compute
                                                        ' that row's amount.
                                                        dgvProdutos.Rows(iiLinha).Cells("vDesc").Value = mdesconto
                                                        valorDescontoaplicar = CDbl(FormatNumber((Percent(dgvProdutos.Rows(iiLinha).Cells("vDesc").Value.ToString.Trim, isNumero(dgvProdutos.Rows(iiLinha).Cells("qCOM").Value.ToString.Trim) * isNumero(dgvProdutos.Rows(iiLinha).Cells("vUnCOM").Value.ToString.Trim))), 2))
                                                        dgvProdutos.Rows(iiLinha).Cells("vDesc").Value = FormatNumber(valorDescontoaplicar, 2)

                                                        Margem_Lucro_Unitaria(dgvProdutos, iiLinha)

                                                    End If

                                                Catch ex As Exception

                                                End Try
                                            Next


                                            ' Totals are recalculated once after all rows are
                                            ' updated; rows that throw are skipped silently by the
                                            ' inner Try.
                                            TotalizaItem()
                                        End If
                                    End If

                                End If


                                'inicio Valida se o vendedor tem limite de desconto

                                If dtVendedor.Rows.Count > 0 Then
                                    ' The salesperson limit check runs only when a salesperson is
                                    ' loaded and this row ends up with a positive discount.
                                    If isNumero(dgvProdutos.Rows(iLinha).Cells("vDesc").Value.ToString.Trim) > 0 Then

                                        Dim nPerDAP As Double = 0
                                        ' Limits that are missing or not positive stay 0, so any
                                        ' positive discount then exceeds them.
                                        If isNumero(dtVendedor.Rows(0)("ADescAP").ToString) > 0 Then
                                            nPerDAP = isNumero(dtVendedor.Rows(0)("ADescAP").ToString)
                                        End If

                                        Dim _nPerDAV As Double = 0
                                        If isNumero(dtVendedor.Rows(0)("ADescAV").ToString) > 0 Then
                                            _nPerDAV = isNumero(dtVendedor.Rows(0)("ADescAV").ToString)
                                        End If


                                        Dim _nPerDaItem As Double = 0
                                        If dtCOI.Rows.Count > 0 Then

                                            'VERIFICA SE EH AVISTA E OU APRAZO tAMBEM pode NÃO SER
                                            If CBool(dtCOI.Rows(0)("AVista")) Then
                                                ' The discount share is the amount divided by
                                                ' quantity times price (6 on a base of 60 gives
                                                ' 0.1), compared without conversion to the cash
                                                ' limit ADescAV.
                                                _nPerDaItem = isNumero(dgvProdutos.Rows(iLinha).Cells("vDesc").Value.ToString.Trim) / (isNumero(dgvProdutos.Rows(iLinha).Cells("qCom").Value.ToString.Trim) * isNumero(dgvProdutos.Rows(iLinha).Cells("vUnCom").Value.ToString.Trim))

                                                If _nPerDaItem > _nPerDAV Then
                                                    frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "O Desconto para este produto Excede o limite pré-estabelecido ao usuario logado (A Vista).", Solar.Core.Style_.Erro, 0, "", "", False, False, "")
                                                    frmModalGlobal.ShowDialog()

                                                    'ZERA O DESCONTO NESTA LINHA
                                                    dgvProdutos.Rows(iLinha).Cells("vDesc").Value = "0,00"
                                                    Margem_Lucro_Unitaria(dgvProdutos, iLinha)


                                                End If
                                            End If

                                            ' The term check runs independently, so an operation
                                            ' flagged both cash and term is checked twice; after a
                                            ' cash rejection the discount is already zero and the
                                            ' ratio is 0.
                                            If CBool(dtCOI.Rows(0)("APrazo")) Then

                                                _nPerDaItem = isNumero(dgvProdutos.Rows(iLinha).Cells("vDesc").Value.ToString.Trim) / (isNumero(dgvProdutos.Rows(iLinha).Cells("qCom").Value.ToString.Trim) * isNumero(dgvProdutos.Rows(iLinha).Cells("vUnCom").Value.ToString.Trim))

                                                ' Exceeding the term limit ADescAP zeroes this row's
                                                ' discount and recomputes its margin after the error
                                                ' dialog.
                                                If _nPerDaItem > nPerDAP Then
                                                    frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "O Desconto para este produto Excede o limite pré-estabelecido ao usuario logado (A Prazo).", Solar.Core.Style_.Erro, 0, "", "", False, False, "")
                                                    frmModalGlobal.ShowDialog()

                                                    'ZERA O DESCONTO NESTA LINHA
                                                    dgvProdutos.Rows(iLinha).Cells("vDesc").Value = "0,00"
                                                    Margem_Lucro_Unitaria(dgvProdutos, iLinha)

                                                End If

                                            End If

                                        End If

                                    End If
                                End If

                            End If '       If iColuna = 6 Then

                            ' A quantity change only refreshes the unit margin here; the totals
                            ' are not recalculated on this path.
                            If iColuna = 5 Then
                                Margem_Lucro_Unitaria(dgvProdutos, iLinha)
                            End If

                            ' From discount the cursor skips column 7 (vAdic) and lands on column
                            ' 8; from quantity it moves to discount.
                            If iColuna = 6 Then
                                dgvProdutos.CurrentCell = dgvProdutos(iColuna + 2, iLinha)
                            Else
                                dgvProdutos.CurrentCell = dgvProdutos(iColuna + 1, iLinha)
                            End If

                        ' Column 7 is not used for input and just passes the cursor on to column
                        ' 8.
                        Case 7
                            'Desconsiderado não serão utilizados

                            dgvProdutos.CurrentCell = dgvProdutos(iColuna + 1, iLinha)

                    End Select

                End If

            End If

            ' tonoGrid is set only when the routine runs to the end without an early Return or
            ' Exit Sub.
            tonoGrid = True

        Catch ex As Exception
            ' Any unexpected exception in the routine is shown to the user as an alert with its
            ' message, and the grid stays where it was.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado !!!.", ex.Message, Solar.Core.Style_.Alerta, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

End Class
