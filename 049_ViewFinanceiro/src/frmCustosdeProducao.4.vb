' Drives three cost-entry grids (daily order, harvest and monthly order) on the production-cost
' form, each keyed to its own delete-icon column. Hover events swap the trash icon between black
' and red. Row post-paint draws zero-padded row numbers in the row header. For the daily and
' harvest grids, a cell click copies the row into the edit fields and stores its ID in the shared
' oID and qRowSelecionada. A click on the delete column asks for confirmation, removes the grid
' row, deletes the record through the business layer by oID, then clears the fields and reloads
' the list through Relaciona.
Imports ClosedXML.Excel
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmCustosdeProducao
    Inherits System.Windows.Forms.Form


#Region "Ordem Diaria"

    ''' <summary>
    ''' When the pointer leaves the delete column (index 10) of a real data row, it goes back to the
    ''' black trash icon. Header cells, negative indexes and the new-row placeholder are ignored.
    ''' </summary>
    Private Sub dvLancamentosOD_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dvLancamentosOD.CellMouseLeave
        If Not (e.RowIndex >= 0 AndAlso Not Me.dvLancamentosOD.Rows(e.RowIndex).IsNewRow) Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        If e.ColumnIndex = 10 Then 'IMAGEM DELETAR

            Me.dvLancamentosOD.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
        End If
    End Sub


    ''' <summary>
    ''' Shows the red trash icon while the pointer is over the delete column. It pairs with the
    ''' leave handler so only the hovered row's icon is red.
    ''' </summary>
    Private Sub dvLancamentosOD_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dvLancamentosOD.CellMouseEnter
        If Not (e.RowIndex >= 0 AndAlso Not Me.dvLancamentosOD.Rows(e.RowIndex).IsNewRow) Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        If e.ColumnIndex = 10 Then 'IMAGEM DELETAR
            Me.dvLancamentosOD.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
        End If
    End Sub

    Private Sub dvLancamentosOD_RowPostPaint(ByVal sender As Object, _
                                             ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) _
            Handles dvLancamentosOD.RowPostPaint
        Try
            ' Numbers are 1-based and left-padded with zeros to the digit count of RowCount. With
            ' 120 rows, index 4 gives "5", padded to "005".
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()

            While strRowNumber.Length < Me.dvLancamentosOD.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While

            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)

            ' The header only ever widens, to the text width plus 20 pixels. Rows with fewer
            ' digits never shrink it back.
            If Me.dvLancamentosOD.RowHeadersWidth < CInt((size.Width + 20)) Then
                Me.dvLancamentosOD.RowHeadersWidth = CInt((size.Width + 20))
            End If

            Dim b As Brush = SystemBrushes.ControlText

            ' Drawn 15 pixels in from the row's left edge and centred vertically by halving the
            ' spare row height. Any painting exception is swallowed so a failed paint does not
            ' break the grid.
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handles clicks on the daily-order grid. Every valid click first loads the row into the edit
    ''' fields; a click on column 10 also runs the delete flow. Both steps rely on oID holding the
    ''' clicked row's ID.
    ''' </summary>
    Private Sub dgNFProcessos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvLancamentosOD.CellClick
        If Not (e.RowIndex >= 0 AndAlso Not Me.dvLancamentosOD.Rows(e.RowIndex).IsNewRow) Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        Try
            ' oID is reset before parsing so a failed conversion leaves 0 rather than the previous
            ' row's ID.
            qRowSelecionada = e.RowIndex
            oID = 0
            ' The ID cell text is converted to Integer. A non-numeric or empty value throws, and
            ' the outer Catch shows the message in the error box.
            oID = CType(Me.dvLancamentosOD.Rows(e.RowIndex).Cells("ID_OD").Value.ToString, Integer)
            Me.txtDescricaoOD.Text = Me.dvLancamentosOD.Rows(e.RowIndex).Cells("DESCRICAO_OD").Value.ToString
            ' Numeric cells pass through ExtencaoSolar.isNumero and are then shown with two
            ' decimal places.
            Me.txtValorOD.Text = FormatNumber(ExtencaoSolar.isNumero(Me.dvLancamentosOD.Rows(e.RowIndex).Cells("VALOR_HA_OD").Value.ToString), 2)
            Me.txtAreaTotalOD.Text = FormatNumber(ExtencaoSolar.isNumero(Me.dvLancamentosOD.Rows(e.RowIndex).Cells("AREA_TOTAL_OD").Value.ToString), 2)
            Me.txtTotalOD.Text = FormatNumber(ExtencaoSolar.isNumero(Me.dvLancamentosOD.Rows(e.RowIndex).Cells("Total_OD").Value.ToString), 2)
            ' The date cell text is parsed to a Date, formatted as a short date, and assigned back
            ' to the picker's Value.
            Me.dtDataOD.Value = FormatDateTime(CType(Me.dvLancamentosOD.Rows(e.RowIndex).Cells("Data_OD").Value.ToString, Date), vbShortDate)

            'METODO PARA DELETAR

            If e.ColumnIndex = 10 Then
                ' The clicked row's values are already loaded above, so the delete path reuses oID
                ' captured from it.
                If Not Me.dvLancamentosOD.CurrentRow.IsNewRow Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", Solar.Core.MetroMessageBox.TipoMsg.Pergunta, Solar.Core.MetroMessageBox.TipoBotoes.Padrao, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                    ' Only a No answer cancels the deletion and returns focus to the form. Any
                    ' other dialog result goes on to delete.
                    If frmModalGlobal.DialogResult = Windows.Forms.DialogResult.No Then
                        Me.Select()
                        Exit Sub
                    End If


                    ' The row is removed from the grid before the business-layer delete runs. The
                    ' delete uses oID, read before the removal.
                    Me.dvLancamentosOD.Rows.RemoveAt(Me.dvLancamentosOD.CurrentRow.Index)
                    Me.dvLancamentosOD.Refresh()

                    Try
                        _Excluir_Custo_Producao = New Global.Financeiro.BLL.Excluir_Custo_ProducaoBo
                        retorno = _Excluir_Custo_Producao.Excluir_Custo_Producao(oID)

                        ' On success the fields go back to blank or 0.00 and the date resets to
                        ' today. The list is then reloaded.
                        If retorno Then
                            oID = 0
                            Me.txtDescricaoOD.Text = ""
                            Me.txtValorOD.Text = FormatNumber(0, 2)
                            Me.txtAreaTotalOD.Text = FormatNumber(0, 2)
                            Me.txtTotalOD.Text = FormatNumber(0, 2)
                            Me.dtDataOD.Value = FormatDateTime(Now(), DateFormat.ShortDate)
                            ' The reload takes the CConta value from the first row of dtConta,
                            ' converted to Integer and back to string. It also passes the
                            ' daily-order start and end pickers as short dates, so dtConta must
                            ' have at least one row.
                            Relaciona(CStr(CType(dtConta.Rows(0).Item("CConta").ToString, Integer)), FormatDateTime(Me.dtInicioOD.Value, DateFormat.ShortDate), FormatDateTime(Me.dtFimOD.Value, DateFormat.ShortDate))
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Registro DELETADO com Sucesso !!!", Solar.Core.MetroMessageBox.TipoMsg.Certo, Solar.Core.MetroMessageBox.TipoBotoes.Padrao, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    Catch ex As Exception
                        ' Errors from the delete call are reported here and do not reach the outer
                        ' handler.
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.TipoMsg.Erro, Solar.Core.MetroMessageBox.TipoBotoes.Padrao, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try

                End If
            End If


        Catch ex As Exception
            ' Catches failures while loading the row, such as a missing column name or an
            ' unparseable ID or date.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.TipoMsg.Erro, Solar.Core.MetroMessageBox.TipoBotoes.Padrao, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' Runs after every click path, including the early exits, and drops the reference
            ' before forcing a garbage collection.
            _Buscar_Custos_de_producao = Nothing
            GC.Collect()
        End Try


    End Sub


#End Region

#Region "Safra"
    ''' <summary>
    ''' Handling DataError stops the DataGridView from showing its default error dialog for cell
    ''' formatting or parsing errors in the harvest grid.
    ''' </summary>
    Private Sub dvLancamentosST_DataError(sender As Object, _
                                         e As DataGridViewDataErrorEventArgs) _
        Handles dvLancamentosST.DataError
        Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same hover reset as the daily grid, but here the delete icon sits in column 11.
    ''' </summary>
    Private Sub dvLancamentosST_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dvLancamentosST.CellMouseLeave
        If Not (e.RowIndex >= 0 AndAlso Not Me.dvLancamentosST.Rows(e.RowIndex).IsNewRow) Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        If e.ColumnIndex = 11 Then 'IMAGEM DELETAR

            Me.dvLancamentosST.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
        End If
    End Sub


    ''' <summary>
    ''' Column 11 must stay the delete column for both hover handlers and the click handler to
    ''' agree.
    ''' </summary>
    Private Sub dvLancamentosST_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dvLancamentosST.CellMouseEnter
        If Not (e.RowIndex >= 0 AndAlso Not Me.dvLancamentosST.Rows(e.RowIndex).IsNewRow) Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        If e.ColumnIndex = 11 Then 'IMAGEM DELETAR
            Me.dvLancamentosST.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
        End If
    End Sub

    ''' <summary>
    ''' Uses the same zero-padded header numbering as the daily grid. With 9 rows the numbers are
    ''' single digits; at 10 rows and above, row 1 shows as "01".
    ''' </summary>
    Private Sub dvLancamentosST_RowPostPaint(ByVal sender As Object, _
                                             ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dvLancamentosST.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < Me.dvLancamentosST.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While

            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)

            If Me.dvLancamentosST.RowHeadersWidth < CInt((size.Width + 20)) Then
                Me.dvLancamentosST.RowHeadersWidth = CInt((size.Width + 20))
            End If

            Dim b As Brush = SystemBrushes.ControlText

            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Harvest version of the click handler. It loads quantity per hectare, price, area, date and
    ''' total into the edit fields, and a click on column 11 deletes the record.
    ''' </summary>
    Private Sub dvLancamentosST_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvLancamentosST.CellClick
        If Not (e.RowIndex >= 0 AndAlso Not Me.dvLancamentosST.Rows(e.RowIndex).IsNewRow) Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        Try
            qRowSelecionada = e.RowIndex
            oID = 0
            ' The harvest grid keys its record by the IDST column. A failed conversion leaves oID
            ' at 0 and goes to the outer Catch.
            oID = CType(Me.dvLancamentosST.Rows(e.RowIndex).Cells("IDST").Value.ToString, Integer)
            Me.txtDescricaoST.Text = Me.dvLancamentosST.Rows(e.RowIndex).Cells("DESCRICAOST").Value.ToString
            Me.txtQTD_HAST.Text = FormatNumber(ExtencaoSolar.isNumero(Me.dvLancamentosST.Rows(e.RowIndex).Cells("QTD_HAST").Value.ToString), 2)
            Me.txtPrecoST.Text = FormatNumber(ExtencaoSolar.isNumero(Me.dvLancamentosST.Rows(e.RowIndex).Cells("PrecoST").Value.ToString), 2)
            Me.txtHaST.Text = FormatNumber(ExtencaoSolar.isNumero(Me.dvLancamentosST.Rows(e.RowIndex).Cells("AREA_TOTALST").Value.ToString), 2)
            ' Unlike the daily grid, the date is loaded before the total here. Any parse failure
            ' still stops the remaining assignments, including the total.
            Me.dtDataST.Value = FormatDateTime(CType(Me.dvLancamentosST.Rows(e.RowIndex).Cells("DataST").Value.ToString, Date), vbShortDate)
            Me.txtTotalST.Text = FormatNumber(ExtencaoSolar.isNumero(Me.dvLancamentosST.Rows(e.RowIndex).Cells("TotalST").Value.ToString), 2)
            'METODO PARA DELETAR

            If e.ColumnIndex = 11 Then
                If Not Me.dvLancamentosST.CurrentRow.IsNewRow Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", Solar.Core.MetroMessageBox.TipoMsg.Pergunta, Solar.Core.MetroMessageBox.TipoBotoes.Padrao, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                    ' Only an explicit No cancels. The same shared frmModalGlobal instance is
                    ' replaced by each dialog.
                    If frmModalGlobal.DialogResult = Windows.Forms.DialogResult.No Then
                        Me.Select()
                        Exit Sub
                    End If


                    ' The grid row is removed before the database delete, the same order as the
                    ' daily grid.
                    Me.dvLancamentosST.Rows.RemoveAt(Me.dvLancamentosST.CurrentRow.Index)
                    Me.dvLancamentosST.Refresh()

                    Try
                        _Excluir_Custo_Producao = New Global.Financeiro.BLL.Excluir_Custo_ProducaoBo
                        retorno = _Excluir_Custo_Producao.Excluir_Custo_Producao(oID)

                        If retorno Then
                            oID = 0
                            Me.txtDescricaoST.Text = ""
                            Me.txtQTD_HAST.Text = FormatNumber(0, 2)
                            Me.txtPrecoST.Text = FormatNumber(0, 2)
                            Me.dtDataST.Value = FormatDateTime(Now(), DateFormat.ShortDate)
                            Me.txtTotalST.Text = FormatNumber(0, 2)
                            ' The reload uses the harvest start and end pickers, but the same
                            ' CConta account from the first row of dtConta.
                            Relaciona(CStr(CType(dtConta.Rows(0).Item("CConta").ToString, Integer)), FormatDateTime(Me.dtInicioST.Value, DateFormat.ShortDate), FormatDateTime(Me.dtFimST.Value, DateFormat.ShortDate))
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Registro DELETADO com Sucesso !!!", Solar.Core.MetroMessageBox.TipoMsg.Certo, Solar.Core.MetroMessageBox.TipoBotoes.Padrao, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    Catch ex As Exception
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.TipoMsg.Erro, Solar.Core.MetroMessageBox.TipoBotoes.Padrao, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try

                End If
            End If


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.TipoMsg.Erro, Solar.Core.MetroMessageBox.TipoBotoes.Padrao, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' This cleanup runs even when the user cancels the deletion, because Exit Sub inside
            ' Try still runs Finally.
            _Buscar_Custos_de_producao = Nothing
            GC.Collect()
        End Try


    End Sub

#End Region

#Region "Ordem Mensal"
    ''' <summary>
    ''' An empty handler is still enough to stop the monthly grid's default DataError dialog.
    ''' </summary>
    Private Sub dvLancamentosOm_DataError(sender As Object, _
                                         e As DataGridViewDataErrorEventArgs) _
        Handles dvLancamentosOM.DataError
        Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The monthly grid's delete icon sits in column 15. The same row and column guards skip
    ''' headers and the new-row placeholder.
    ''' </summary>
    Private Sub dvLancamentosOm_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dvLancamentosOM.CellMouseLeave
        If Not (e.RowIndex >= 0 AndAlso Not Me.dvLancamentosOM.Rows(e.RowIndex).IsNewRow) Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        If e.ColumnIndex = 15 Then 'IMAGEM DELETAR

            Me.dvLancamentosOM.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
        End If
    End Sub


    ''' <summary>
    ''' Turns the column 15 icon red on hover. The leave handler restores the black icon.
    ''' </summary>
    Private Sub dvLancamentosOm_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dvLancamentosOM.CellMouseEnter
        If Not (e.RowIndex >= 0 AndAlso Not Me.dvLancamentosOM.Rows(e.RowIndex).IsNewRow) Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        If e.ColumnIndex = 15 Then 'IMAGEM DELETAR
            Me.dvLancamentosOM.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
        End If
    End Sub

    ''' <summary>
    ''' Header numbering matches the other two grids, padded to the digit count of the monthly
    ''' grid's RowCount.
    ''' </summary>
    Private Sub dvLancamentosOm_RowPostPaint(ByVal sender As Object, _
                                             ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dvLancamentosOM.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            ' RowCount includes the new-row placeholder when it is shown, so the padding width is
            ' based on that count.
            While strRowNumber.Length < Me.dvLancamentosOM.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While

            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)

            If Me.dvLancamentosOM.RowHeadersWidth < CInt((size.Width + 20)) Then
                Me.dvLancamentosOM.RowHeadersWidth = CInt((size.Width + 20))
            End If

            Dim b As Brush = SystemBrushes.ControlText

            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))

        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
