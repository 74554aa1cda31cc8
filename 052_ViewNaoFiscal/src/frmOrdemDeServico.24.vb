' Manages the product grid of the service-order form and paints zero-padded row numbers in the
' headers of four grids. ControlaGrid runs when the user leaves a cell in dgvProdutos. It calls
' ItemLinha to turn a typed code or reference into product data in dtProduto, loads dtProduto
' itself when it is still empty, then adds a new line or moves the current cell to the next
' column, running column-specific dialogs on the way. State shared across calls includes
' dtProduto, oFormProduto, percentual, percentualDescontoAplicar and tonoGrid. ItemLinha depends
' on DadosDoProduto, ChamaFormPesquisaProduto and AdicionarProdutoNoGrid filling or using
' dtProduto.
Imports System.Net.Mail
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Vendas.BLL
Imports Vendas.Entidades
Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports Solar.Form.Base
Imports System.ComponentModel
Imports Microsoft.VisualBasic.PowerPacks
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Cadastro.BLL
Imports Cadastro.Entidades
Imports VIew.Cadastros
Imports View.Fiscal
Imports Financeiro.BLL

Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Draws a one-based, zero-padded row number in each row header of dgServicosVeiculos after the
    ''' row is painted. Any exception while drawing is swallowed, so a paint failure leaves the
    ''' header blank instead of interrupting the grid.
    ''' </summary>
    Private Sub dgServicosVeiculos_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgServicosVeiculos.RowPostPaint
        Try
            Dim RowNumber As String = (e.RowIndex + 1).ToString()
            ' Pads on the left with zeros up to the digit count of RowCount so that all numbers
            ' line up. With 120 rows, row index 4 becomes "5" and then "005".
            While RowNumber.Length < dgServicosVeiculos.RowCount.ToString().Length
                RowNumber = "0" & RowNumber
            End While

            Dim size As SizeF = e.Graphics.MeasureString(RowNumber, Me.Font)
            ' The header only grows. It widens to the measured text width plus 20 pixels and is
            ' never narrowed again. For example, text measuring 18.4 px needs CInt(38.4) = 38.
            If dgServicosVeiculos.RowHeadersWidth < CInt((size.Width + 20)) Then
                dgServicosVeiculos.RowHeadersWidth = CInt((size.Width + 20))
            End If

            Dim brush As Brush = System.Drawing.SystemBrushes.ControlText
            ' The number starts 15 px from the row's left edge and is centred vertically. For a
            ' row 22 px high and text 13 px high, it is drawn 4.5 px below the row top.
            e.Graphics.DrawString(RowNumber, Me.Font, brush, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Applies the same zero-padded numbering, grow-only header width and swallowed exceptions to
    ''' gridOSa.
    ''' </summary>
    Private Sub gridOSa_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles gridOSa.RowPostPaint
        Try
            Dim rowNumber As String = (e.RowIndex + 1).ToString()

            While rowNumber.Length < gridOSa.RowCount.ToString().Length
                rowNumber = "0" & rowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(rowNumber, Me.Font)

            If gridOSa.RowHeadersWidth < CInt((size.Width + 20)) Then
                gridOSa.RowHeadersWidth = CInt((size.Width + 20))
            End If
            Dim brush As Brush = System.Drawing.SystemBrushes.ControlText
            e.Graphics.DrawString(rowNumber, Me.Font, brush, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Applies the same row-number painting to dgProdutosOSa, padded to that grid's own row count.
    ''' </summary>
    Private Sub dgProdutosOSa_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgProdutosOSa.RowPostPaint
        Try
            Dim rowNumber As String = (e.RowIndex + 1).ToString()

            While rowNumber.Length < dgProdutosOSa.RowCount.ToString().Length
                rowNumber = "0" & rowNumber
            End While

            Dim size As SizeF = e.Graphics.MeasureString(rowNumber, Me.Font)

            If dgProdutosOSa.RowHeadersWidth < CInt((size.Width + 20)) Then
                dgProdutosOSa.RowHeadersWidth = CInt((size.Width + 20))
            End If

            Dim brush As Brush = System.Drawing.SystemBrushes.ControlText
            e.Graphics.DrawString(rowNumber, Me.Font, brush, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Applies the same row-number painting to dgvProdutos2, padded to that grid's own row count.
    ''' </summary>
    Private Sub dgvProdutos2_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvProdutos2.RowPostPaint
        Try
            Dim rowNumber As String = (e.RowIndex + 1).ToString()

            While rowNumber.Length < dgvProdutos2.RowCount.ToString().Length
                rowNumber = "0" & rowNumber
            End While

            Dim size As SizeF = e.Graphics.MeasureString(rowNumber, Me.Font)

            If dgvProdutos2.RowHeadersWidth < CInt((size.Width + 20)) Then
                dgvProdutos2.RowHeadersWidth = CInt((size.Width + 20))
            End If
            Dim brush As Brush = System.Drawing.SystemBrushes.ControlText
            e.Graphics.DrawString(rowNumber, Me.Font, brush, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Handles leaving a cell in dgvProdutos. On the trailing columns it commits the row and adds a
    ''' line. On earlier columns it resolves the product and moves focus to the next column. Passing
    ''' tovindodoEndEdit = True keeps the cached dtProduto and skips the early commit in the
    ''' SaltarproximoItem branch. Errors are shown in a message box, and tonoGrid is then left
    ''' unchanged.
    ''' </summary>
    Public Sub ControlaGrid(Optional ByVal tovindodoEndEdit As Boolean = False)
        ' Controla o click nas Células para Tratamentos de Colunas Desejadas
        Dim oForm As frmPrecosProdutosVendidos

        Try


            ' Clearing percentual here means the "apply this percentage to all products" question
            ' can be asked again on each call.
            percentual = False

            ' Obrigador para exibir os Belos valores assim que Colocar o Foco no Grid
            txtOriginal_.Text = ""
            txtObs_.Text = ""
            txtFiscal_.Text = FormatNumber(0, 8)
            txtFisico_.Text = FormatNumber(0, 8)

            ' Outside the end-edit path the cached product table is replaced by an empty one. The
            ' later Rows.Count = 0 check then forces a fresh lookup of the product in the current
            ' row.
            If tovindodoEndEdit = False Then
                dtProduto = Nothing
                dtProduto = New DataTable
            End If
            Dim iCol As Integer = dgvProdutos.CurrentCell.ColumnIndex
            Dim iRow As Integer = dgvProdutos.CurrentCell.RowIndex

            ' Treats the row as finished when the cell is the column Columns.Count - 13, or any
            ' column past 7. With 20 columns, column 7 also qualifies.
            If iCol = dgvProdutos.Columns.Count - 13 OrElse iCol > 7 Then


                ' A new line is added only from the last grid row. On any other row focus simply
                ' moves to the first column of the next row.
                If dgvProdutos.Rows.Count = iRow + 1 Then
                    ' Validando se o Flotante vale a Pena ser adicionado
                    If dgvProdutos.Rows(iRow).Cells("CPRod").Value Is Nothing Then Exit Sub
                    If dgvProdutos.Rows(iRow).Cells("NProd").Value Is Nothing Then Exit Sub

                    If dgvProdutos.Rows(iRow).Cells("CProd").Value.ToString.Trim = "" Then Exit Sub
                    If dgvProdutos.Rows(iRow).Cells("NProd").Value.ToString.Trim = "" Then Exit Sub
                    If isNumero(dgvProdutos.Rows(iRow).Cells("qCOM").Value.ToString.Trim) <= 0 Then Exit Sub

                    Me.adicioneiNovaLinha = True

                    ' When repetindo is set, the line is added through AdicionarProdutoNoGrid2
                    ' instead of the usual AdicionarProdutoNoGrid.
                    If Me.repetindo Then
                        Me.AdicionarProdutoNoGrid2(True)
                    Else
                        Me.AdicionarProdutoNoGrid(True, True)
                    End If
                Else
                    dgvProdutos.CurrentCell = dgvProdutos.Item(0, iRow + 1)
                End If
            Else


                ' From column 4 onward the row must already hold code, name and a positive
                ' quantity. Columns 0 to 3 are exempt because those values are still being typed
                ' there.
                If iCol >= 4 Then
                    If dgvProdutos.Rows(iRow).Cells("CPRod").Value Is Nothing Then Exit Sub
                    If dgvProdutos.Rows(iRow).Cells("NProd").Value Is Nothing Then Exit Sub

                    If dgvProdutos.Rows(iRow).Cells("CProd").Value.ToString.Trim = "" Then Exit Sub
                    If dgvProdutos.Rows(iRow).Cells("NProd").Value.ToString.Trim = "" Then Exit Sub
                    If isNumero(dgvProdutos.Rows(iRow).Cells("qCOM").Value.ToString.Trim) <= 0 Then Exit Sub
                End If


                Dim vacumulado As Boolean
                vacumulado = False
                ' ItemLinha may look up and add the product itself. Its result tells whether the
                ' row already holds a product, which decides below whether a line still has to be
                ' added or focus moved.
                vacumulado = Me.ItemLinha(iRow, iCol)

                If dgvProdutos.Rows(iRow).Cells("CPRod").Value Is Nothing Then Exit Sub
                If dgvProdutos.Rows(iRow).Cells("CPRod").Value Is Nothing AndAlso Val(dgvProdutos.Rows(iRow).Cells("CPRod").Value.ToString) > 0 Then
                    If dgvProdutos.Rows(iRow).Cells("NProd").Value Is Nothing AndAlso dgvProdutos.Rows(iRow).Cells("NProd").Value.ToString <> "" Then
                        If dtProduto Is Nothing OrElse dtProduto.Rows.Count = 0 Then Exit Sub
                    End If
                End If

                If (dtProduto IsNot Nothing) Then
                    ' An empty table means nothing is cached for this row, so the product is
                    ' fetched by its code. A code that cannot be read ends the method, and so does
                    ' one that Val turns into zero or less. For example, "12A" gives 12, but "A12"
                    ' gives 0 and exits.
                    If (dtProduto.Rows.Count = 0) Then
                        Dim _CProdd As Integer = 0

                        Try
                            _CProdd = Val(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value.ToString)
                        Catch ex As Exception
                            Exit Sub
                        End Try

                        If _CProdd <= 0 Then
                            Exit Sub
                        End If
                        Dim oDadosProduto As New ObterRelacaoProdutos_2Bo
                        ' Queries the product relation with only the current row's CProd filled
                        ' and every other filter blank, zero or Nothing.
                        Me.dtProduto = oDadosProduto.ObterRelacaoProdutos(LinhaConexao, "", dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value, "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                        oDadosProduto = Nothing
                        GC.Collect()
                        If (dtProduto Is Nothing) Then Exit Sub
                    End If
                End If

                ' Without product data none of the column handling below runs.
                If dtProduto Is Nothing OrElse dtProduto.Rows.Count = 0 Then Exit Sub


                ' When ItemLinha did not place the product, the row is either committed with a new
                ' line (last row) or left for the next row.
                If vacumulado = False Then
                    If dgvProdutos.Rows.Count = iRow + 1 Then
                        AdicionarProdutoNoGrid(True, True)
                    Else
                        dgvProdutos.CurrentCell = dgvProdutos.Item(0, iRow + 1)
                    End If
                End If
                Dim vCProd As String = ""
                Try
                    vCProd = (dgvProdutos.Rows(iRow).Cells("CProd").Value.ToString.Trim)
                Catch : End Try

                ' With SaltarproximoItem set and outside end edit, a row that has a code is
                ' committed immediately, tonoGrid is set and the column handling is skipped.
                If Me.SaltarproximoItem Then
                    If Not tovindodoEndEdit Then
                        If vCProd.Trim.ToString <> "" Then
                            AdicionarProdutoNoGrid(True, True)
                        End If
                        Me.tonoGrid = True
                        Exit Sub
                    End If
                End If


                ' Price and quantity cells must exist from column 4 onward, and quantity must be
                ' positive, before price or discount logic runs.
                If iCol > 3 Then
                    If dgvProdutos.Rows(iRow).Cells("vUnCom").Value Is Nothing Then Exit Sub
                    If dgvProdutos.Rows(iRow).Cells("qCOM").Value Is Nothing Then Exit Sub

                    If isNumero(dgvProdutos.Rows(iRow).Cells("qCOM").Value.ToString.Trim) <= 0 Then Exit Sub
                End If
                ' Each case chooses the next cell to focus. When the name cell is read-only,
                ' columns 0 to 2 jump straight to column 4, skipping the description.
                Select Case iCol

                    Case 0
                        If dgvProdutos.Rows(iRow).Cells("NProd").ReadOnly = False Then
                            iCol = 1
                            dgvProdutos.CurrentCell = dgvProdutos.Item(iCol + 1, iRow)
                        Else

                            iCol = 3
                            dgvProdutos.CurrentCell = dgvProdutos.Item(iCol + 1, iRow)

                        End If
                    Case 1, 2

                        If dgvProdutos.Rows(iRow).Cells("NProd").ReadOnly = False Then

                            dgvProdutos.CurrentCell = dgvProdutos.Item(iCol + 1, iRow)
                        Else

                            iCol = 3
                            dgvProdutos.CurrentCell = dgvProdutos.Item(iCol + 1, iRow)

                        End If

                    Case 3
                        dgvProdutos.CurrentCell = dgvProdutos.Item(iCol + 1, iRow)
                        dgvProdutos.CurrentCell = dgvProdutos.Item(iCol + 1, iRow)

                        ' For a product sold in "M3" the cubic-metre dialog receives the unit
                        ' price with 2 decimals. Only when it reports terminei does its result
                        ' replace the quantity, stored with 5 decimals.
                        If dgvProdutos.Rows(iRow).Cells("UN").Value.ToString = "M3" Then
                            oFormMetroCubico = New frmMetroCubico
                            oFormMetroCubico.txtBCML.Text = FormatNumber(isNumero(dgvProdutos.Rows(iRow).Cells("vUnCom").Value.ToString), 2)
                            oFormMetroCubico.ShowDialog()
                            If oFormMetroCubico.terminei Then
                                dgvProdutos.Rows(iRow).Cells("qCOM").Value = FormatNumber(isNumero(oFormMetroCubico.txtMC.Text.Trim), 5)
                            End If
                        End If
                    Case 4
                        ' Preço Unitário
                        If dgvProdutos.Rows(iRow).Cells("vUnCom").ReadOnly = False Then



                            ' With chkUltimosValores checked, a dialog of earlier sale prices for
                            ' this product opens. It receives the configuration, user,
                            ' permissions, connection and, when one is filled, the customer code.
                            If Me.chkUltimosValores.Checked Then
                                Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
                                Try
                                    oForm.Dispose()
                                    oForm = Nothing
                                Catch ex2 As Exception

                                End Try
                                oForm = New frmPrecosProdutosVendidos
                                frmPrecosProdutosVendidos.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

                                oForm.dtConfigGeral = Me.dtConfigGeral
                                oForm._pathApp = Me._pathApp
                                oForm.executavelUninfe = executavelUninfe
                                oForm.permissaoUsuario = permissaoUsuario
                                oForm.usuario = usuario
                                oForm._CProd = dgvProdutos.Rows(iRow).Cells("CProd").Value
                                oForm.DadosEmpresaLogada = Me.DadosEmpresaLogada
                                oForm.LinhaConexao = LinhaConexao
                                oForm.ShowInTaskbar = True

                                ' Verifica se existe uma CCLifor Selecionada
                                ' ESTE campo EM HIPOTESE NENHUMA pode ser obrigatório
                                If Val(txtCClifor.Text.Trim) > 0 Then
                                    oForm.oCCLifor = Val(txtCClifor.Text.Trim)
                                End If
                                Wait.BLL.Wait.Close()
                                oForm.ShowDialog()


                                ' A returned price is used only if it is numeric and greater than
                                ' zero. It is stored with 4 decimals and the unit margin is
                                ' recalculated. Focus then skips to column 6, two columns past the
                                ' price.
                                If IsNumeric(oForm._Valor.ToString) = True Then
                                    If If(IsNumeric(oForm._Valor.ToString) = True, CDbl(oForm._Valor.ToString), 0) > 0 Then
                                        dgvProdutos.Rows(iRow).Cells("vUnCom").Value = FormatNumber(isNumero(oForm._Valor.ToString), 4)
                                        Margem_Lucro_Unitaria(dgvProdutos, iRow)
                                    End If
                                End If
                                Wait.BLL.Wait.Close()
                                oForm = Nothing
                                GC.Collect()
                                dgvProdutos.CurrentCell = dgvProdutos.Item(iCol + 2, iRow)
                            Else

                                dgvProdutos.CurrentCell = dgvProdutos.Item(iCol + 1, iRow)
                            End If
                        Else

                            dgvProdutos.CurrentCell = dgvProdutos.Item(iCol + 1, iRow)
                        End If
                        ' Desconto
                    Case 5, 6

                        If iCol = 6 Then
                            ' Configuration key 147 is read through the form's dv view. The row
                            ' filter stays applied to dv after this method returns.
                            filtro = "CHAVE = 147"
                            dv.RowFilter = filtro


                            If dv.Count > 0 Then
                                ' Bloqueia desconto
                                Dim vbloqueado As Double = Val(dv(0).Row("Dados").ToString)
                                ' Dados = 1 blocks discounts. A typed discount (positive, or
                                ' ending in "%") is reset to "0,00" with a warning. Otherwise
                                ' every row's discount is zeroed and its margin recalculated.
                                ' Totals are refreshed either way.
                                If vbloqueado = 1 Then
                                    If isNumero(dgvProdutos.Rows(iRow).Cells("vDesc").Value.ToString) > 0 OrElse Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(dgvProdutos.Rows(iRow).Cells("vDesc").Value.ToString.Trim, 1) = "%" Then
                                        dgvProdutos.Rows(iRow).Cells("vDesc").Value = "0,00"
                                        frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "A chave de Configuração 147 nao permite manipular descontos neste tipo de Operação.", 6, 0, "", "", False, False, "")
                                        frmModalGlobal.ShowDialog()
                                        dgvProdutos.CurrentCell = dgvProdutos.Item(iCol + 1, iRow)
                                        TotalizaItem(False)
                                    Else

                                        For iRowA As Integer = 0 To dgvProdutos.RowCount - 1 Step 1
                                            If Not dgvProdutos.Rows(iRowA).Cells("vDesc").Value Is Nothing Then
                                                dgvProdutos.Rows(iRowA).Cells("vDesc").Value = "0,00"
                                                Margem_Lucro_Unitaria(dgvProdutos, iRowA)
                                            End If
                                        Next
                                        TotalizaItem(False)

                                    End If
                                Else
                                    Dim vDesc As Double = 0

                                    Dim Aplicados As String = dgvProdutos.Rows(iRow).Cells("vDesc").Value.ToString.Trim
                                    If Me.percentual = False Then
                                        ' A discount ending in "%", or a percentage still pending
                                        ' from an earlier call, prompts whether to apply it to all
                                        ' products. Both answers store the percentage. Only Yes
                                        ' sets percentual; No also clears Aplicados.
                                        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(dgvProdutos.Rows(iRow).Cells("vDesc").Value.ToString.Trim, 1) = "%" OrElse Me.percentualDescontoAplicar > 0 Then
                                            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja que este percentual seja atribuído aos demais produtos do Pedido ?", 5, 0, "", "", False, False, "")
                                            frmModalGlobal.ShowDialog()

                                            Select Case frmModalGlobal.DialogResult
                                                Case Windows.Forms.DialogResult.Yes
                                                    Me.percentualDescontoAplicar = isNumero(dgvProdutos.Rows(iRow).Cells("vDesc").Value.ToString.Replace("%", ""))
                                                    Me.percentual = True
                                                Case Else
                                                    Me.percentualDescontoAplicar = isNumero(dgvProdutos.Rows(iRow).Cells("vDesc").Value.ToString.Replace("%", ""))
                                                    Aplicados = ""
                                                    Me.percentual = False
                                            End Select

                                        End If
                                    End If

                                    If Me.percentual = False Then
                                        If Me.percentualDescontoAplicar > 0 Then
                                            ' Turns the pending percentage back into text with a
                                            ' trailing "%", for example 5 becomes "5%", so Percent
                                            ' treats it as a rate.
                                            Aplicados = CType(Me.percentualDescontoAplicar, String)
                                            If Aplicados.Contains("%") = False Then
                                                Aplicados += "%"
                                            End If
                                        End If


                                        ' Percent receives the discount text and the line's gross
                                        ' value qCOM × vUnCOM. For quantity 3 and price 10,00 that
                                        ' gross value is 30. The result, rounded to 2 decimals,
                                        ' replaces the typed discount. The pending percentage is
                                        ' then cleared.
                                        vDesc = FormatNumber(Percent(Aplicados, (isNumero(dgvProdutos.Rows(iRow).Cells("qCOM").Value.ToString.Trim) * isNumero(dgvProdutos.Rows(iRow).Cells("vUnCOM").Value.ToString.Trim))), 2)
                                        dgvProdutos.Rows(iRow).Cells("vDesc").Value = FormatNumber(vDesc, 2)
                                        Margem_Lucro_Unitaria(dgvProdutos, iRow)
                                        Aplicados = "0"
                                        Me.percentualDescontoAplicar = 0
                                        TotalizaItem(False)
                                    Else
                                        ' Writes the same discount text into every row that has a
                                        ' product code and converts it using each row's own gross
                                        ' value. A failure on one row is swallowed so the
                                        ' remaining rows are still processed.
                                        For i As Integer = 0 To dgvProdutos.RowCount - 1 Step 1
                                            Try

                                                If Not dgvProdutos.Rows(i).Cells("CProd").Value Is Nothing Then
                                                    dgvProdutos.Rows(i).Cells("vDesc").Value = Aplicados
                                                    vDesc = FormatNumber(Percent(dgvProdutos.Rows(i).Cells("vDesc").Value.ToString.Trim, (isNumero(dgvProdutos.Rows(i).Cells("qCOM").Value.ToString.Trim) * isNumero(dgvProdutos.Rows(i).Cells("vUnCOM").Value.ToString.Trim))), 2)
                                                    dgvProdutos.Rows(i).Cells("vDesc").Value = FormatNumber(vDesc, 2)
                                                    Margem_Lucro_Unitaria(dgvProdutos, i)

                                                End If


                                            Catch ex As Exception

                                            End Try

                                        Next
                                        TotalizaItem(False)
                                    End If
                                End If

                            End If


                            ' When a seller is loaded and the row has a positive discount, the
                            ' seller's ADescAP and ADescAV values are read, with non-positive
                            ' values kept at zero.
                            If Me.dtVendedor.Rows.Count > 0 Then

                                If isNumero(dgvProdutos.Rows(iRow).Cells("vDesc").Value.ToString.Trim) > 0 Then

                                    Dim ADescAP As Double = 0
                                    If isNumero(Me.dtVendedor.Rows(0)("ADescAP").ToString) > 0 Then
                                        ADescAP = isNumero(Me.dtVendedor.Rows(0)("ADescAP").ToString)
                                    End If

                                    Dim ADescAV As Double = 0
                                    If isNumero(Me.dtVendedor.Rows(0)("ADescAV").ToString) > 0 Then
                                        ADescAV = isNumero(Me.dtVendedor.Rows(0)("ADescAV").ToString)
                                    End If

                                    Dim totPercentuaiscofins As Double = 0
                                    If Me.dtCOI.Rows.Count > 0 Then

                                    End If
                                End If


                            End If

                        End If

                        ' Column 5 always recalculates the unit margin before focus moves on.
                        If iCol = 5 Then

                            Margem_Lucro_Unitaria(dgvProdutos, iRow)

                        End If

                        dgvProdutos.CurrentCell = dgvProdutos.Item(iCol + 1, iRow)

                    Case 7
                        ' ALIQUOTA ST
                        dgvProdutos.CurrentCell = dgvProdutos.Item(iCol + 1, iRow)

                End Select

            End If

            ' Set only when the method reaches its end. Every early Exit Sub, and the
            ' SaltarproximoItem branch that sets it itself, bypasses this line.
            Me.tonoGrid = True
        Catch ex As Exception
            ' Any unexpected error is shown to the user instead of being raised to the grid event.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado !!!.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try


    End Sub

    ''' <summary>
    ''' Resolves the product for a row from CProd, falling back to Ref, and returns True when the
    ''' row ends up holding a product. Control moves between labels: salta when the code is empty or
    ''' unreadable, pesquisaColuna when a code is present, and produtos when the search form
    ''' returned chosen products.
    ''' </summary>
    Function ItemLinha(ByVal iRow As Integer, ByVal Acoluna As Integer) As Boolean
        ItemLinha = False
        ItemLinha = False

        Try
            Dim vCPRod As String = ""
            Try
                ' An empty CProd falls back to Ref. If reading a cell value throws, which a null
                ' value does, control goes to salta with whatever was read so far.
                vCPRod = dgvProdutos.Rows(iRow).Cells("CProd").Value.ToString.Trim
                If vCPRod.Trim = "" Then
                    vCPRod = dgvProdutos.Rows(iRow).Cells("Ref").Value.ToString.Trim
                End If
            Catch ex As Exception
                GoTo salta
            End Try
            If vCPRod <> "" Then GoTo pesquisaColuna

salta:
            Try
                If vCPRod.Trim = "" Then
                    vCPRod = dgvProdutos.Rows(iRow).Cells("Ref").Value.ToString.Trim
                End If

                ' Looks the product up by the text reference alone, passing zero as the numeric
                ' code.
                Call Me.DadosDoProduto(0, True, vCPRod)

                ' CASO RETORNE UM VALOR QUALQUER, PORQUE FOI RETORNADO VARIOS PRODUTOS
                If Not Me.oFormProduto Is Nothing Then
                    If Me.oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                        GoTo produtos
                    End If
                End If
                If Me.dtProduto.Rows.Count > 0 Then
                    Me.AdicionarProdutoNoGrid(False, True)
                Else

                    ' Entao se a Ref nao for encontrada, então Exibo A Lista de Produtos, Possibilitando o Usuario a buscar por outras Opções
                    If vCPRod.Trim = "" Then
                        Me.ChamaFormPesquisaProduto(True, True, "")
                        If Not Me.oFormProduto Is Nothing Then
                            If Me.oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                                GoTo produtos
                            End If
                        End If
                    End If
                    ' After the search, the result is True only if dtProduto now holds a product,
                    ' which is then added to the grid.
                    If Me.dtProduto.Rows.Count > 0 Then
                        Call Me.AdicionarProdutoNoGrid(False, True)
                        ItemLinha = True
                    Else
                        ItemLinha = False
                    End If

                    Exit Function
                End If

                ' Reached when the single lookup found a product and AdicionarProdutoNoGrid has
                ' already run. Returns True only if dtProduto still has rows.
                If Me.dtProduto.Rows.Count > 0 Then
                    ItemLinha = True
                End If

                Exit Function
            Catch ex As Exception

            End Try

            ' Reached only when the salta block threw. The search form opens as a last resort.
            Me.ChamaFormPesquisaProduto(True, True, "")
            If Not Me.oFormProduto Is Nothing Then
                If Me.oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                    GoTo produtos
                End If
            End If


            ' With no product chosen, the user is told a product is mandatory and False is
            ' returned.
            If Me.dtProduto.Rows.Count = 0 Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ESPERADO.", "Para prosseguir você precisa OBRIGATÓRIAMENTE selecionar um produto.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                ItemLinha = False
                Exit Function
            End If
' Adds the chosen products and reports success.
produtos:
            Call Me.AdicionarProdutoNoGrid(False, True)

            ItemLinha = True
            Exit Function

pesquisaColuna:
            ' Saber se é CProd ou Ref
            If Acoluna = 0 OrElse Acoluna = 1 Then
                ' Pesquisa CProd 

                If Me.dtProduto.Rows.Count = 0 Then

                    If IsNumeric(vCPRod) Then
                        Call Me.DadosDoProduto(vCPRod, True, "")
                    Else
                        Call Me.DadosDoProduto(0, True, vCPRod)
                    End If

                    ' A lookup that finds nothing returns False, because the result was
                    ' initialised to False.
                    If (Me.dtProduto Is Nothing) OrElse (Me.dtProduto.Rows.Count = 0) Then
                        Exit Function
                    End If

                    ' CASO RETORNE UM VALOR QUALQUER, PORQUE FOI RETORNADO VARIOS PRODUTOS
                    If Me.dtProduto.Rows.Count > 0 Then
                        Call Me.AdicionarProdutoNoGrid(False, True)
                    Else
                        ItemLinha = False
                        Exit Function
                    End If

                End If
                If Me.dtProduto.Rows.Count = 0 Then
                    ItemLinha = False
                    Exit Function
                End If

            End If

            ' Any row with non-empty code text returns True, even when no lookup was done. So from
            ' column 2 onward an existing code is accepted as already resolved.
            If Me.dtProduto.Rows.Count > 0 Then
                ItemLinha = True
            End If
            If vCPRod.Trim <> "" Then
                ItemLinha = True

            End If

        Catch ex As Exception
            ' Errors are shown in a message box, and the function then returns whatever result had
            ' been set so far, False by default.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado !!!.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Function


#Region "Variaveis"

#End Region


End Class
