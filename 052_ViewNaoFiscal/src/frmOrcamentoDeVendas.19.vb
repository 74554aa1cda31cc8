' Product-grid handling for the sales quote form: styling for two product grids, zero-padded row
' numbers painted in their headers, a trash icon on hover, and ControlaGrid, which runs after the
' user leaves a cell in dgvProdutos. ControlaGrid checks the current row, loads product data into
' dtProduto when it is empty, adds a row or moves to the next row, and then moves the current cell
' to the next column. Along the way it runs column-specific actions: a cubic-metre dialog, a
' last-prices dialog, discount rules from configuration key 147, and the vendor's discount limits.
' It shares form state with other members, mainly percentual, percentualDescontoAplicar,
' dtProduto, adicioneiNovaLinha, SaltarproximoItem and tonoGrid.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Business
Imports Key.EntidadeBLL
Imports Key.Entidades
Imports Key.Log.Business
Imports Loguin.Entidades
Imports Solar.Core
Imports Solar.Core.SolarEnum
Imports Solar.Form.Base
Imports View.Fiscal
Imports Vendas.BLL
Imports VIew

Partial Public Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the red trash image only for column 10 of existing, non-new rows. The image is written
    ''' as the cell's Value, so it stays in the cell after the pointer leaves; nothing in this
    ''' handler puts the previous image back.
    ''' </summary>
    Private Sub dgvProdutos_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseEnter
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow Then
            ' A negative column index is the row-header cell, so the handler leaves before the
            ' column test.
            If e.ColumnIndex < 0 Then
                Exit Sub
            End If

            If e.ColumnIndex = 10 Then
                dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
            End If
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' With AutoGenerateColumns off, binding a DataSource adds no columns, and only the columns
    ''' already defined show. GridColor is set twice; the later assignment wins, so the grid lines
    ''' end up silver.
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
    ''' Same styling as PFormataGridViewProdutos, applied to dgvProdutos2; a change to one usually
    ''' belongs in both.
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
    ''' Paints a 1-based row number in the row header, padded with zeros to the digit count of
    ''' RowCount. Example: with 120 rows, row index 4 becomes "5" and then "005". Any exception is
    ''' swallowed so that a painting error never interrupts grid rendering.
    ''' </summary>
    Private Sub dgvProdutos_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvProdutos.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dgvProdutos.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While
            ' The header is widened to the text width plus 20 px whenever the number would not
            ' fit, but it is never narrowed again.
            Dim sz As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            If dgvProdutos.RowHeadersWidth < CType((sz.Width + 20), Integer) Then
                dgvProdutos.RowHeadersWidth = CType((sz.Width + 20), Integer)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            ' The text starts 15 px from the row's left edge and is centred vertically. Example: a
            ' 22 px row with text 16 px high is drawn at the row's Y plus 3.
            e.Graphics.DrawString(strRowNumber, Me.Font, b, (e.RowBounds.Location.X + 15), (e.RowBounds.Location.Y + ((e.RowBounds.Height - sz.Height) / 2)))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same row-number painting as dgvProdutos_RowPostPaint, here for dgvProdutos2.
    ''' </summary>
    Private Sub dgvProdutos2_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvProdutos2.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dgvProdutos2.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim sz As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            If dgvProdutos2.RowHeadersWidth < CType((sz.Width + 20), Integer) Then
                dgvProdutos2.RowHeadersWidth = CType((sz.Width + 20), Integer)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Me.Font, b, (e.RowBounds.Location.X + 15), (e.RowBounds.Location.Y + ((e.RowBounds.Height - sz.Height) / 2)))
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Called after a cell edit to validate the current row, look up its product, and move the
    ''' cursor. tovindodoEndEdit keeps the already loaded dtProduto and changes how
    ''' SaltarproximoItem is handled.
    ''' </summary>
    Sub ControlaGrid(Optional ByVal tovindodoEndEdit As Boolean = False)
        Try
            ' Clears the "apply this percentage to every row" choice, so a choice made in an
            ' earlier call does not carry into this one.
            percentual = Nothing

            ' Empties the side text boxes for each new cell; the fiscal and physical fields show
            ' zero with 8 decimals.
            txtOriginal_.Text = ""
            txtObs_.Text = ""
            txtFiscal_.Text = FormatNumber(0, 8)
            txtFisico_.Text = FormatNumber(0, 8)

            ' Outside end-edit calls, dtProduto becomes a fresh empty table. An empty table forces
            ' the product lookup further down, so the data is reloaded for the current row.
            If Not tovindodoEndEdit = True Then
                dtProduto = Nothing
                dtProduto = New DataTable
            End If

            ' CurrentCell must exist; if it is Nothing, the resulting exception reaches the Catch
            ' at the end and is shown in an error box.
            Dim ColunaAtual As Integer = dgvProdutos.CurrentCell.ColumnIndex
            Dim LinhaAtual As Integer = dgvProdutos.CurrentCell.RowIndex
            ' Handles leaving one of the trailing columns: any column past 7, or the column at
            ' Columns.Count minus 13. Columns 0 to 7 go to the Else branch, which has its own
            ' per-column handling.
            If ColunaAtual = dgvProdutos.Columns.Count - 13 OrElse ColunaAtual > 7 Then

                ' On the last grid row, the product is added only if code, name and a positive
                ' quantity are all present. On any other row, the cursor simply moves to column 0
                ' of the next row.
                If dgvProdutos.Rows.Count = LinhaAtual + 1 Then
                    adicioneiNovaLinha = True
                    ' Column names are looked up case-insensitively in a DataGridView, so "CPRod"
                    ' and "CProd" refer to the same column.
                    If dgvProdutos.Rows(LinhaAtual).Cells("CPRod").Value Is Nothing Then
                        Exit Sub
                    End If

                    If dgvProdutos.Rows(LinhaAtual).Cells("NProd").Value Is Nothing Then
                        Exit Sub
                    End If

                    If dgvProdutos.Rows(LinhaAtual).Cells("CProd").Value.ToString.Trim = "" Then
                        Exit Sub
                    End If

                    If dgvProdutos.Rows(LinhaAtual).Cells("NProd").Value.ToString.Trim = "" Then
                        Exit Sub
                    End If

                    ' A zero, negative or non-numeric quantity stops the method, so an incomplete
                    ' row never triggers an add.
                    If isNumero(dgvProdutos.Rows(LinhaAtual).Cells("qCOM").Value.ToString.Trim) <= 0 Then
                        Exit Sub
                    End If

                    ' The repetindo flag picks which add routine receives the row; both are called
                    ' with True.
                    If repetindo = True Then
                        AdicionarProdutoNoGrid2(True)
                    Else
                        AdicionarProdutoNoGrid(True)
                    End If

                Else
                    dgvProdutos.CurrentCell = dgvProdutos(0, LinhaAtual + 1)
                End If
            Else

                ' From column 4 onward, code, name and a positive quantity are required before
                ' anything else runs. Columns 0 to 3 skip this check while the user is still
                ' typing the code or name.
                Select Case ColunaAtual
                    Case Is >= 4
                        If dgvProdutos.Rows(LinhaAtual).Cells("CPRod").Value Is Nothing Then
                            Exit Sub
                        End If

                        If dgvProdutos.Rows(LinhaAtual).Cells("NProd").Value Is Nothing Then
                            Exit Sub
                        End If

                        If dgvProdutos.Rows(LinhaAtual).Cells("CProd").Value.ToString.Trim = "" Then
                            Exit Sub
                        End If

                        If dgvProdutos.Rows(LinhaAtual).Cells("NProd").Value.ToString.Trim = "" Then
                            Exit Sub
                        End If

                        If isNumero(dgvProdutos.Rows(LinhaAtual).Cells("qCOM").Value.ToString.Trim) <= 0 Then
                            Exit Sub
                        End If

                End Select

                Dim itensLinha As Boolean = False
                ' Whether the current row already counts as a line item; the result decides
                ' further down whether a row is added or the cursor moves.
                itensLinha = ItemLinha(LinhaAtual, ColunaAtual)

                ' Without a product code there is nothing to look up or navigate, so the method
                ' ends here.
                If dgvProdutos.Rows(LinhaAtual).Cells("CPRod").Value Is Nothing Then
                    Exit Sub
                End If

                If dgvProdutos.Rows(LinhaAtual).Cells("CPRod").Value Is Nothing Then
                    If Val(dgvProdutos.Rows(LinhaAtual).Cells("CPRod").Value.ToString) > 0 Then
                        If dgvProdutos.Rows(LinhaAtual).Cells("NProd").Value Is Nothing Then


                            If dgvProdutos.Rows(LinhaAtual).Cells("NProd").Value.ToString <> "" Then
                                If dtProduto Is Nothing OrElse dtProduto.Rows.Count = 0 Then
                                    Exit Sub
                                End If
                            End If

                        End If

                    End If
                End If

                ' An empty dtProduto triggers a lookup by the code in the current row, with only
                ' the connection and code filled in. Example: the code "00123" gives Val 123 and
                ' is looked up; "ABC" gives 0, so no lookup happens and the method stops at the
                ' next check.
                If dtProduto IsNot Nothing Then
                    If dtProduto.Rows.Count = 0 Then

                        Dim I As Integer = 0
                        Try
                            ' If reading the code throws (for example a Nothing value), the method
                            ' leaves quietly instead of showing the error box.
                            I = Val(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value.ToString)
                        Catch ex As Exception
                            Exit Sub
                        End Try

                        If I > 0 Then
                            Dim cr As New ObterRelacaoProdutos_2Bo
                            dtProduto = cr.ObterRelacaoProdutos(LinhaConexao, String.Empty, dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value, "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                            cr = Nothing
                            GC.Collect()
                            If dtProduto Is Nothing Then Exit Sub
                        End If

                    End If

                End If

                ' With no product data found, the method stops, and no navigation or column
                ' handling takes place.
                If dtProduto Is Nothing OrElse dtProduto.Rows.Count = 0 Then
                    Exit Sub
                End If

                ' When ItemLinha returns False, a new row is added on the last line; on any other
                ' line the cursor moves to column 0 of the next row.
                If itensLinha = False Then
                    If dgvProdutos.Rows.Count = LinhaAtual + 1 Then
                        AdicionarProdutoNoGrid(True)
                    Else
                        dgvProdutos.CurrentCell = dgvProdutos(0, LinhaAtual + 1)
                    End If
                End If

                ' CpRod stays empty if the code cell cannot be read, and the skip-ahead logic
                ' below checks for that.
                Dim CpRod As String = ""
                Try
                    CpRod = dgvProdutos.Rows(LinhaAtual).Cells("CProd").Value.ToString.Trim

                Catch ex As Exception

                End Try
                '' SaltarproximoItem
                If SaltarproximoItem = True Then


                    ' In SaltarproximoItem mode, an end-edit call jumps straight to the column
                    ' checks. Any other call adds the product when a code exists and then skips
                    ' all column handling.
                    If tovindodoEndEdit = True Then GoTo controleDeEventos

                    If CpRod.Trim <> "" Then
                        AdicionarProdutoNoGrid(True)
                    End If
                    GoTo fimDoControle

                End If
' From column 4 on, a unit price and a positive quantity must be present before the per-column
' actions run.
controleDeEventos:
                Select Case ColunaAtual

                    Case Is > 3
                        If dgvProdutos.Rows(LinhaAtual).Cells("vUnCom").Value Is Nothing Then
                            Exit Sub
                        End If

                        If dgvProdutos.Rows(LinhaAtual).Cells("qCOM").Value Is Nothing Then
                            Exit Sub
                        End If


                        If isNumero(dgvProdutos.Rows(LinhaAtual).Cells("qCOM").Value.ToString.Trim) <= 0 Then
                            Exit Sub
                        End If

                End Select

                Select Case ColunaAtual

                    ' From the code column, the cursor goes to column 2 when the name is editable;
                    ' otherwise it goes to column 4, skipping name and unit.
                    Case 0  ''CProd
                        'DAQUI

                        If dgvProdutos.Rows(LinhaAtual).Cells("NProd").ReadOnly = False Then
                            ColunaAtual = 1
                            dgvProdutos.CurrentCell = dgvProdutos(ColunaAtual + 1, LinhaAtual)
                        Else
                            ColunaAtual = 3 'UN
                            dgvProdutos.CurrentCell = dgvProdutos(ColunaAtual + 1, LinhaAtual)
                        End If
                        'ATE AQUI
                    Case 1, 2 'NProd
                        ' Columns 1 and 2 move one column right while the name is editable;
                        ' otherwise they jump to column 4.
                        If dgvProdutos.Rows(LinhaAtual).Cells("NProd").ReadOnly = False Then
                            dgvProdutos.CurrentCell = dgvProdutos(ColunaAtual + 1, LinhaAtual)
                        Else
                            ColunaAtual = 3 'UN
                            dgvProdutos.CurrentCell = dgvProdutos(ColunaAtual + 1, LinhaAtual)
                        End If
                    ' After the unit column the cursor goes to column 4. For the exact unit text
                    ' "M3", a cubic-metre dialog is opened with the unit price at 2 decimals. The
                    ' quantity is replaced by its result, at 5 decimals, only when the dialog's
                    ' terminei flag is set.
                    Case 3 ' UN    ''LinhaAtual ja verifiquei acima.
                        dgvProdutos.CurrentCell = dgvProdutos(ColunaAtual + 1, LinhaAtual)

                        If dgvProdutos.Rows(LinhaAtual).Cells("UN").Value.ToString = "M3" Then
                            oFormMetroCubico = New frmMetroCubico
                            oFormMetroCubico.txtBCML.Text = FormatNumber(isNumero(dgvProdutos.Rows(LinhaAtual).Cells("vUnCom").Value.ToString), 2)
                            oFormMetroCubico.ShowDialog()

                            If oFormMetroCubico.terminei = True Then
                                dgvProdutos.Rows(LinhaAtual).Cells("qCOM").Value = FormatNumber(isNumero(oFormMetroCubico.txtMC.Text.Trim), 5)
                            End If
                        End If
                    Case 4  ' "vUnCom"

                        ' If the unit price is editable and chkUltimosValores is checked, a
                        ' last-prices dialog is opened with the session context and this row's
                        ' product code. Otherwise the cursor just moves to column 5.
                        If dgvProdutos.Rows(LinhaAtual).Cells("vUnCom").ReadOnly = False Then
                            If chkUltimosValores.Checked = True Then
                                ' The wait indicator covers building the dialog and is closed
                                ' before ShowDialog, so it does not sit over the modal window.
                                Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
                                Dim frmUltimosVales As frmPrecosProdutosVendidos = Nothing
                                Try
                                    frmUltimosVales.Dispose()
                                    frmUltimosVales = Nothing
                                Catch ex As Exception
                                End Try
                                frmUltimosVales = New frmPrecosProdutosVendidos
                                frmPrecosProdutosVendidos.dt_uninfeEmpresaSelecionada = Me.dt_uninfeEmpresaSelecionada
                                frmUltimosVales.dtConfigGeral = Me.dtConfigGeral
                                frmUltimosVales._pathApp = _pathApp
                                frmUltimosVales.executavelUninfe = executavelUninfe
                                frmUltimosVales.permissaoUsuario = Me.permissaoUsuario
                                ' The client code is passed only when txtCClifor holds a positive
                                ' number.
                                If Val(Me.txtCClifor.Text.Trim) > 0 Then frmUltimosVales.oCCLifor = Val(Me.txtCClifor.Text.Trim)
                                frmUltimosVales.usuario = Me.usuario
                                frmUltimosVales._CProd = dgvProdutos.Rows(LinhaAtual).Cells("CProd").Value
                                frmUltimosVales.DadosEmpresaLogada = Me.DadosEmpresaLogada
                                frmUltimosVales.LinhaConexao = Me.LinhaConexao
                                frmUltimosVales.ShowInTaskbar = True
                                Wait.BLL.Wait.Close()
                                frmUltimosVales.ShowDialog()

                                ''Pegando o valor da Grid seleciona um aqui insere
                                If IsNumeric(frmUltimosVales._Valor.ToString) Then
                                    ' Only a numeric value above zero from the dialog replaces the
                                    ' unit price, stored with 10 decimals, and the unit margin is
                                    ' then recomputed. Zero or non-numeric values leave the price
                                    ' as it was.
                                    If If(IsNumeric(frmUltimosVales._Valor.ToString), CDbl(frmUltimosVales._Valor.ToString), 0) > 0 Then
                                        dgvProdutos.Rows(LinhaAtual).Cells("vUnCom").Value = FormatNumber(isNumero(frmUltimosVales._Valor.ToString), 10)
                                        Margem_Lucro_Unitaria(dgvProdutos, LinhaAtual)
                                    End If
                                End If
                                Wait.BLL.Wait.Close()
                                frmUltimosVales = Nothing
                                GC.Collect()
                                ' After the price dialog the cursor goes to column 6, skipping
                                ' column 5.
                                dgvProdutos.CurrentCell = dgvProdutos(ColunaAtual + 2, LinhaAtual)
                            Else
                                dgvProdutos.CurrentCell = dgvProdutos(ColunaAtual + 1, LinhaAtual)
                            End If

                        Else
                            dgvProdutos.CurrentCell = dgvProdutos(ColunaAtual + 1, LinhaAtual)
                        End If

                    ' Columns 5 and 6 handle the discount, but the configuration rules run only
                    ' when the user leaves column 6. The dv view is filtered to configuration key
                    ' 147, and a Dados value of 1 blocks discounts for this operation.
                    Case 5, 6 'vDesc
                        If ColunaAtual = 6 Then
                            filtro = "CHAVE = 147"
                            dv.RowFilter = filtro
                            If dv.Count > 0 Then

                                ' With key 147 set to 1, a positive discount or one ending in "%"
                                ' is reset to "0,00", a message is shown, and the item is
                                ' totalised. When no discount was entered, every row's discount is
                                ' reset instead.
                                If Val(dv.Item(0).Row("Dados").ToString) = 1 Then
                                    ' chave 147	não permiti desconto para este tipo entrada do estoque
                                    If isNumero(dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value.ToString) > 0 OrElse ExtencaoSolar.Right(dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value.ToString.Trim, 1) = "%" Then
                                        dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value = "0,00"

                                        frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "A chave de Configuração 147 nao permite manipular descontos neste tipo de Operação.", 6, 0, "", "", False, False, "")
                                        frmModalGlobal.ShowDialog()
                                        dgvProdutos.CurrentCell = dgvProdutos(ColunaAtual + 1, LinhaAtual)
                                        TotalizaItem()
                                    Else
                                        ' Sets every row with a discount value to "0,00" and
                                        ' recomputes its margin, so no row keeps a discount while
                                        ' key 147 blocks them.
                                        For i As Integer = 0 To dgvProdutos.RowCount - 1
                                            If Not dgvProdutos.Rows(i).Cells("vDesc").Value Is Nothing Then
                                                dgvProdutos.Rows(i).Cells("vDesc").Value = "0,00"
                                                Margem_Lucro_Unitaria(dgvProdutos, i)
                                            End If
                                        Next
                                        TotalizaItem()
                                    End If
                                Else
                                    ' Discounts are allowed here. The entry can be a money amount
                                    ' or a percentage ending in "%", and it is always stored back
                                    ' as money with 2 decimals.
                                    Dim Desconto As Double = 0

                                    Dim sdesconto As String = dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value.ToString.Trim


                                    ' When the entry ends in "%", or a percentage is still
                                    ' pending, the user is asked whether to apply it to every
                                    ' product. Either answer stores the number without the "%"
                                    ' (e.g. "10%" gives 10). Only Yes sets percentual; any other
                                    ' answer clears sdesconto so the percentage is rebuilt for
                                    ' this row alone.
                                    If percentual = False Then
                                        If ExtencaoSolar.Right(dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value.ToString.Trim, 1) = "%" OrElse percentualDescontoAplicar > 0 Then

                                            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja que este percentual seja atribuído aos demais produtos do Orçamento ?", 5, 0, "", "", False, False, "")
                                            frmModalGlobal.ShowDialog()

                                            Dim skResult As DialogResult = frmModalGlobal.DialogResult
                                            Select Case skResult
                                                Case DialogResult.Yes
                                                    percentualDescontoAplicar = isNumero(dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value.ToString.Replace("%", ""))
                                                    percentual = True
                                                Case Else
                                                    percentualDescontoAplicar = isNumero(dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value.ToString.Replace("%", ""))
                                                    percentual = False
                                                    sdesconto = ""
                                            End Select
                                        End If
                                    End If

                                    If percentual = False Then  ''Se não for percentual
                                        If percentualDescontoAplicar > 0 Then  '' e eu tenho percentuais
                                            ' The stored percentage is turned back into text with
                                            ' a "%" appended, so 10 becomes "10%" before it is
                                            ' converted against the row total.
                                            sdesconto = percentualDescontoAplicar

                                            If sdesconto.Contains("%") = False Then  ''se não tiver simbolo de percentual coloco-o
                                                sdesconto = sdesconto & "%"
                                            End If

                                        End If
                                        ' Percent receives the entry and the line's gross value,
                                        ' quantity times unit price (e.g. 3 × 20 = 60). Its result
                                        ' is rounded to 2 decimals and written back as the money
                                        ' discount.
                                        Desconto = FormatNumber(Percent(sdesconto, isNumero(dgvProdutos.Rows(LinhaAtual).Cells("qCOM").Value.ToString.Trim) * isNumero(dgvProdutos.Rows(LinhaAtual).Cells("vUnCOM").Value.ToString.Trim)), 2)

                                        dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value = FormatNumber(Desconto, 2)
                                        Margem_Lucro_Unitaria(dgvProdutos, LinhaAtual)
                                        ' Clears the pending percentage so it does not apply to
                                        ' the next row edited.
                                        sdesconto = "0"
                                        percentualDescontoAplicar = 0
                                        TotalizaItem()
                                    Else  'IsPercentual
                                        ' Applies the same entry to every row that has a product
                                        ' code, each converted against that row's own quantity
                                        ' times unit price. A row that throws during conversion is
                                        ' skipped, and the loop continues.
                                        For i As Integer = 0 To dgvProdutos.RowCount - 1
                                            Try
                                                If dgvProdutos.Rows(i).Cells("CProd").Value IsNot Nothing Then
                                                    dgvProdutos.Rows(i).Cells("vDesc").Value = sdesconto
                                                    'aplicando o desconto ao desconto
                                                    Desconto = FormatNumber(Percent(dgvProdutos.Rows(i).Cells("vDesc").Value.ToString.Trim, isNumero(dgvProdutos.Rows(i).Cells("qCOM").Value.ToString.Trim) * isNumero(dgvProdutos.Rows(i).Cells("vUnCOM").Value.ToString.Trim)), 2)
                                                    'gravando o desconto em dinheiro
                                                    dgvProdutos.Rows(i).Cells("vDesc").Value = FormatNumber(Desconto, 2)
                                                    Margem_Lucro_Unitaria(dgvProdutos, i)
                                                End If
                                            Catch ex As Exception
                                            End Try
                                        Next
                                        TotalizaItem()
                                    End If  '' IsPercentual 
                                End If
                            End If

                            ' Checks the discount against the vendor's limits, which are read from
                            ' the first row of dtVendedor; empty or non-positive limits become 0.
                            ' dtCOI's AVista and APrazo flags pick which limit applies, and both
                            ' checks can run.
                            If dtVendedor.Rows.Count > 0 Then  ''Configuração Vendedor
                                If isNumero(dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value.ToString.Trim) > 0 Then
                                    Dim vendedorDesconto_aprazo As Double = 0
                                    If isNumero(dtVendedor.Rows(0)("ADescAP").ToString) > 0 Then
                                        vendedorDesconto_aprazo = isNumero(dtVendedor.Rows(0)("ADescAP").ToString)

                                    End If
                                    Dim vendedorDesconto_avista As Double = 0
                                    If isNumero(dtVendedor.Rows(0)("ADescAV").ToString) > 0 Then
                                        vendedorDesconto_avista = isNumero(dtVendedor.Rows(0)("ADescAV").ToString)

                                    End If
                                    Dim descontoPercentual As Double = 0
                                    'Se tiver desconto do vendedor, confiro com o minimo que o administrador configurou para o produto
                                    If dtCOI.Rows.Count > 0 Then

                                        If CBool(dtCOI.Rows(0)("AVista")) = True Then
                                            ' The ratio is the discount over quantity times unit
                                            ' price. Example: a discount of 10 on 2 × 50 gives
                                            ' 0.1, which is compared with ADescAV as stored. With
                                            ' a limit of 0, any positive discount exceeds it; a
                                            ' zero unit price makes the ratio infinite, which also
                                            ' exceeds it.
                                            descontoPercentual = isNumero(dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value.ToString.Trim) / (isNumero(dgvProdutos.Rows(LinhaAtual).Cells("qCom").Value.ToString.Trim) * isNumero(dgvProdutos.Rows(LinhaAtual).Cells("vUnCom").Value.ToString.Trim))
                                            If descontoPercentual > vendedorDesconto_avista Then
                                                frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "O Desconto para este produto Excede o limite pré-estabelecido ao usuario logado (A Vista).", 6, 0, "", "", False, False, "")
                                                frmModalGlobal.ShowDialog()
                                                dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value = "0,00"
                                                Margem_Lucro_Unitaria(dgvProdutos, LinhaAtual)
                                            End If
                                        End If

                                        If CBool(dtCOI.Rows(0)("APrazo")) = True Then
                                            descontoPercentual = isNumero(dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value.ToString.Trim) / (isNumero(dgvProdutos.Rows(LinhaAtual).Cells("qCom").Value.ToString.Trim) * isNumero(dgvProdutos.Rows(LinhaAtual).Cells("vUnCom").Value.ToString.Trim))
                                            ' Same comparison against the credit limit ADescAP;
                                            ' when exceeded, the discount is reset to "0,00" and
                                            ' the margin is recomputed.
                                            If descontoPercentual > vendedorDesconto_aprazo Then
                                                frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "O Desconto para este produto Excede o limite pré-estabelecido ao usuario logado (A Prazo).", 6, 0, "", "", False, False, "")
                                                frmModalGlobal.ShowDialog()
                                                dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value = "0,00"
                                                Margem_Lucro_Unitaria(dgvProdutos, LinhaAtual)
                                            End If
                                        End If

                                    End If


                                End If
                            End If 'Configuração Vendedor
                        End If
                        ' Leaving column 5 recomputes the margin here, because column 5 does not
                        ' run the configuration branch above. Either discount column then moves
                        ' one column right.
                        If ColunaAtual = 5 Then Margem_Lucro_Unitaria(dgvProdutos, LinhaAtual)

                        dgvProdutos.CurrentCell = dgvProdutos(ColunaAtual + 1, LinhaAtual)
                    ' Leaving column 7 only moves the cursor to column 8.
                    Case 7 ' 'vBC'
                        dgvProdutos.CurrentCell = dgvProdutos(ColunaAtual + 1, LinhaAtual)

                End Select
fimDoControle:
            End If
            ' Set only when the method reaches its end, including through fimDoControle; any Exit
            ' Sub above leaves tonoGrid unchanged.
            tonoGrid = True
        Catch ex As Exception
            ' Any unexpected exception, including a missing current cell, is reported to the user
            ' with its message instead of propagating out of the event.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
End Class
