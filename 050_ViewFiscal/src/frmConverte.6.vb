' Runs the event handlers of a document conversion form. Marking or unmarking every document in
' dvDocumentos updates the lists _DocsConversao and _DocsOBs, and unmarking also removes that
' document's rows from the product tables and recomputes the total in vTotProd. The product grid
' handlers show the fiscal and physical quantities of the current row, and a double-click can free
' a fully converted row so it can be converted again, with a log entry. Button2 instead loads the
' general product list, with an optional discount and a row window, and sets tocoventendoGeral,
' which makes saving skip VerificaRestricoes_1. Saving only sets temDados and hides the form, so
' its state stays readable after it closes.
Imports System.Data.SqlClient
Imports System.Math
Imports Cadastro.BLL
Imports System.ComponentModel
Imports Compras.BLL
Imports Solar.Fiscal
Imports Key.LOG
Imports Key.Entidades
Imports Loguin.Entidades
Partial Public Class frmConverte
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles between mark-all and unmark-all, using the string in piCheck.Tag ("nao" or "sim") as
    ''' the current state. Each pass over the rows also keeps the document lists and the product
    ''' tables in step with the checkbox column.
    ''' </summary>
    Private Sub piCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles piCheck.Click
        Try
            Me.lblAguarde.Text = "Aguarde !!! Carregando informações. Isto pode demorar um pouco."
            ' Refresh repaints the label at once, because the loop below runs on the UI thread and
            ' the form would not paint the message until the loop ended.
            lblAguarde.Refresh()

            If piCheck.Tag = "nao" Then
                piCheck.Tag = "sim"
                piCheck.Image = My.Resources.check
                For i As Integer = 0 To Me.dvDocumentos.RowCount - 1
                    dvDocumentos.Rows(i).Cells("Converter").Value = True
                    dvDocumentos.Rows(i).Cells("Marcado").Value = My.Resources.check16

                    ' RelacionaProdutos runs for every row being marked, with the trimmed Doc and
                    ' CCLifor cell values and Nothing as the second argument.
                    Me.RelacionaProdutos(Me.dvDocumentos.Rows(i).Cells("Doc").Value.ToString.Trim, Nothing, Me.dvDocumentos.Rows(i).Cells("CCLifor").Value.ToString.Trim)
                    ' Doc is added without a membership check, while Obs goes through Contains, so
                    ' two documents that share the same observation leave one entry in _DocsOBs.
                    Me._DocsConversao.Add(dvDocumentos.Rows(i).Cells("Doc").Value.ToString.Trim)
                    If Not Me._DocsOBs.Contains(dvDocumentos.Rows(i).Cells("Obs").Value.ToString.Trim) Then
                        Me._DocsOBs.Add(dvDocumentos.Rows(i).Cells("Obs").Value.ToString.Trim)
                    End If
                Next
            Else
                piCheck.Tag = "nao"
                piCheck.Image = My.Resources.uncheck
                For i As Integer = 0 To Me.dvDocumentos.RowCount - 1
                    dvDocumentos.Rows(i).Cells("Converter").Value = False
                    dvDocumentos.Rows(i).Cells("Marcado").Value = My.Resources.uncheck16
                    _DocsConversao.Remove(dvDocumentos.Rows(i).Cells("Doc").Value.ToString.Trim)
                    If Me._DocsOBs.Contains(dvDocumentos.Rows(i).Cells("Obs").Value.ToString.Trim) Then
                        Me._DocsOBs.Remove(dvDocumentos.Rows(i).Cells("Obs").Value.ToString.Trim)
                    End If
                    ' pTag records which product table was used. dtProdutos takes priority
                    ' whenever it has rows, and dtRelacaoProdutos is trimmed only when dtProdutos
                    ' is empty.
                    Dim pTag As Boolean = False
                    If Me.dtProdutos.Rows.Count > 0 Then
                        pTag = True
                        ' The For bound is evaluated once, so this runs as many passes as the
                        ' table had rows at the start, and each pass removes at most one row of
                        ' this document. With 5 rows, 3 of them for the document, passes 1–3
                        ' remove them and passes 4–5 find nothing.
                        For J = 0 To Me.dtProdutos.Rows.Count - 1
                            Dim RowDelete() As DataRow = Me.dtProdutos.Select("Doc='" & dvDocumentos.Rows(i).Cells("Doc").Value.ToString.Trim & "'")
                            If RowDelete.Count > 0 Then
                                Me.dtProdutos.Rows.Remove(RowDelete(0))
                            End If
                        Next
                    Else
                        If Me.dtRelacaoProdutos.Rows.Count > 0 Then
                            For J = 0 To Me.dtRelacaoProdutos.Rows.Count - 1
                                Dim RowDelete() As DataRow = Me.dtRelacaoProdutos.Select("Doc='" & dvDocumentos.Rows(i).Cells("Doc").Value.ToString.Trim & "'")
                                If RowDelete.Count > 0 Then
                                    Me.dtRelacaoProdutos.Rows.Remove(RowDelete(0))
                                End If
                            Next
                        End If
                    End If

                    ' The grid is rebound and the total recomputed after every document, so the
                    ' display follows the table that was trimmed.
                    If pTag Then
                        Me.dgvProdutos.DataSource = Me.dtProdutos
                        ' SUM over an empty table yields DBNull, whose ToString is an empty
                        ' string, so that case shows 0,00.
                        Dim Resultado As String = Me.dtProdutos.Compute("SUM(VTot)", Nothing).ToString
                        If Resultado.Trim <> "" Then
                            vTotProd.Text = FormatNumber(Resultado, 2)
                        Else
                            vTotProd.Text = FormatNumber(0, 2)
                        End If
                    Else
                        Me.dgvProdutos.DataSource = Me.dtRelacaoProdutos
                        Dim Resultado As String = Me.dtRelacaoProdutos.Compute("SUM(VTot)", Nothing).ToString
                        If Resultado.Trim <> "" Then
                            vTotProd.Text = FormatNumber(Resultado, 2)
                        Else
                            vTotProd.Text = FormatNumber(0, 2)
                        End If
                    End If

                Next
            End If
            ' Reloads the detail area from the first document row once the bulk toggle is done.
            Me.ObterDadosLinhaSelecionadaDetalhes(0)

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.TipoBotaoMetro.Jus_OK,
                                Nothing, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            lblAguarde.Text = ""
            lblAguarde.Refresh()
        End Try
    End Sub
    ''' <summary>
    ''' Works as a one-shot timer: it disables itself on its first tick and then moves focus to
    ''' txtParametro.
    ''' </summary>
    Private Sub tm1_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        Me.txtParametro.Focus()
    End Sub
    Private Sub piCheck_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles piCheck.MouseHover
        Dim Msg As String
        If piCheck.Tag = "nao" Then
            Msg = "Para Marcar Todos, CLIQUE AQUI !!!"
        Else
            Msg = "Para Desmarcar Todos, CLIQUE AQUI !!!"
        End If
        Me.ToolTip1.SetToolTip(Me.piCheck, Msg)
    End Sub
    ''' <summary>
    ''' Pressing Enter moves focus from the start date to the end date, and on the end date it moves
    ''' on to txtParametro and runs the query.
    ''' </summary>
    Private Sub dtInicio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.dtFim.Focus()
        End If
    End Sub
    Private Sub dtFim_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txtParametro.Focus()
            Relaciona()
        End If
    End Sub
    ''' <summary>
    ''' Leaving either filter combo runs the list query again with the current filters.
    ''' </summary>
    Private Sub cboSituacao_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSituacao.Leave
        Relaciona()
    End Sub
    ''' <summary>
    ''' VerificaRestricoes_1 guards saving only when the general product list from Button2 has not
    ''' been loaded. temDados tells the caller there is data, and Hide keeps the form alive so the
    ''' caller can still read it. Button1 disposes the form instead.
    ''' </summary>
    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        If Not Me.tocoventendoGeral Then
            If Not VerificaRestricoes_1() Then Exit Sub
        Else

        End If
        Me.temDados = True
        Me.Hide()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Dispose()
    End Sub
    Private Sub NsControlButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Button1_Click(Nothing, Nothing)
    End Sub
    Private Sub cbotipo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbotipo.Leave
        Relaciona()
    End Sub
    Private Sub dtFim_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtFim.ValueChanged

    End Sub
    ''' <summary>
    ''' Selecting the third type (index 2) forces the third situation and locks the combo. Any other
    ''' type unlocks it again.
    ''' </summary>
    Private Sub cbotipo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbotipo.SelectedIndexChanged
        Me.cboSituacao.Enabled = True
        Select Case Me.cbotipo.SelectedIndex
            Case 2
                Me.cboSituacao.SelectedIndex = 2
                Me.cboSituacao.Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' Acts only on column 5, and only for a row whose Baixar and Saldo are both zero and whose
    ''' cell is read-only, which is the state of an already converted row. On confirmation the row
    ''' becomes editable, Retirado goes back to zero and Saldo goes back to the full quantity qCOM.
    ''' </summary>
    Private Sub dgvProdutos_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellDoubleClick
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 5 Then
                ' CDec parses the cell text with the current culture, which matches the
                ' comma-decimal "0,00" text the form writes into these cells.
                Dim qTot As Decimal = CDec(Me.dgvProdutos.Rows(e.RowIndex).Cells("qCOM").Value.ToString)
                Dim Saldo As Decimal = CDec(Me.dgvProdutos.Rows(e.RowIndex).Cells("Saldo").Value.ToString)
                Dim Retirou As Decimal = CDec(Me.dgvProdutos.Rows(e.RowIndex).Cells("Retirado").Value.ToString)
                Dim Baixou As Decimal = CDec(Me.dgvProdutos.Rows(e.RowIndex).Cells("Baixar").Value.ToString)
                If Baixou = 0 AndAlso Saldo = 0 Then
                    If Me.dgvProdutos.Rows(e.RowIndex).Cells(5).ReadOnly Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja liberar os produtos que já foram convertidos para conversão novamente ?", Solar.Core.TipoBotaoMetro.Jus_YesNo,
                                            Nothing, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        Dim pQuestion As DialogResult = frmModalGlobal.DialogResult
                        If pQuestion <> Windows.Forms.DialogResult.Yes Then
                            Exit Sub
                        End If
                        Me.dgvProdutos.Rows(e.RowIndex).Cells(5).ReadOnly = False
                        ' Retirado receives the text "0,00" while Saldo receives the Decimal qTot.
                        ' The green styling marks the row as released in the grid.
                        Me.dgvProdutos.Rows(e.RowIndex).Cells("Retirado").Value = "0,00"
                        Me.dgvProdutos.Rows(e.RowIndex).Cells("Saldo").Value = qTot
                        Me.dgvProdutos.Rows(e.RowIndex).Cells("Retirado").Style.ForeColor = Color.White
                        Me.dgvProdutos.Rows(e.RowIndex).Cells("Retirado").Style.BackColor = Color.Green
                        Me.dgvProdutos.Rows(e.RowIndex).Cells("Saldo").Style.ForeColor = Color.White
                        Me.dgvProdutos.Rows(e.RowIndex).Cells("Saldo").Style.BackColor = Color.Green
                        Me.dgvProdutos.Rows(e.RowIndex).Cells("Baixar").Style.ForeColor = Color.White
                        Me.dgvProdutos.Rows(e.RowIndex).Cells("Baixar").Style.BackColor = Color.Green
                        Me.dgvProdutos.Refresh()
                        dgvProdutos.RefreshEdit()
                        _log = New KeyLog
                        ' Obs carries the user code, the user name and the current short date
                        ' passed through PreparaStringNFe, and it is stored alongside the message.
                        Dim Obs As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                        ' The log line has pipe-separated fields: the description with document,
                        ' product and the quantity already converted, then user code-name, then
                        ' the Windows account, then the full date and time.
                        msgLog = "Liberou produto já convertido para nova conversão, iniciando pelo documento :  " & _
                            Me.dgvProdutos.Rows(e.RowIndex).Cells("Documento").Value.ToString & _
                            ", Produto : " & Me.dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value.ToString & "-" & Me.dgvProdutos.Rows(e.RowIndex).Cells("NProd").Value.ToString & _
                            ", e já haviam sido convertidas : " & CStr(Retirou) & _
                            ", pelo documento anterior." & "|" & _
                            usuario.CUsuario & "-" & usuario.NUsuario & "|" & _
                            Environment.UserName() & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        ' Writes the entry under the LOG folder of _pathApp, then drops the logger
                        ' reference.
                        _log.Log(_pathApp & "\LOG\", msgLog, Obs)
                        _log = Nothing
                        GC.Collect()
                        Me.Select()
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub NsControlButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub
    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Because a DataError handler exists, the grid does not show its default error dialog when a
    ''' cell value fails to format or parse. The empty body ignores those errors.
    ''' </summary>
    Private Sub dvDocumentos_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dvDocumentos.DataError
        Try
        Catch ex As Exception
        End Try
    End Sub
    Private Sub dgvProdutos_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvProdutos.DataError
        Try
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This handler, CellMouseDown and CellEnter share the same logic. They reset both boxes to
    ''' 0,00 and then show PFISCAL and PFISICO of the row. FormatNumber with -1 uses the regional
    ''' default number of decimals.
    ''' </summary>
    Private Sub dgvProdutos_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvProdutos.CellMouseUp
        txtFiscal_.Text = "0,00"
        txtFisico_.Text = "0,00"
        Try
            If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
                txtFiscal_.Text = FormatNumber(dgvProdutos.Rows(e.RowIndex).Cells("PFISCAL").Value, -1)
                txtFisico_.Text = FormatNumber(dgvProdutos.Rows(e.RowIndex).Cells("PFISICO").Value, -1)
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.TipoBotaoMetro.Jus_OK,
                    Nothing, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    Private Sub dgvProdutos_CellMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvProdutos.CellMouseDown
        txtFiscal_.Text = "0,00"
        txtFisico_.Text = "0,00"
        Try
            If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
                txtFiscal_.Text = FormatNumber(dgvProdutos.Rows(e.RowIndex).Cells("PFISCAL").Value, -1)
                txtFisico_.Text = FormatNumber(dgvProdutos.Rows(e.RowIndex).Cells("PFISICO").Value, -1)
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.TipoBotaoMetro.Jus_OK,
                        Nothing, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    Private Sub dgvProdutos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvProdutos.KeyDown

    End Sub
    ''' <summary>
    ''' Asks for three values in turn: a discount percentage, the item to start from and how many
    ''' products to take (850 by default). It then builds a column list that ends in FROM, and the
    ''' business object completes and runs it. Leaving a prompt blank keeps its default.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim oCl As New ObterRelacaoProdutos_2Bo
        Me.lblAguarde.Text = "Aguarde...Listando Itens do Documento."
        Me.lblAguarde.Refresh()
        Try
            Dim cWhere As String = ""
            Dim cComplemento As String = ""
            Dim cOrdem As String = ""
            Dim cDesconto As String = "0"
            Dim frmModal As New Form
            frmModal = New Solar.Core.MetroImputBox("Informe o Percentual do ", " DESCONTO.", "", "0")
            frmModal.ShowDialog()
            ' The input box returns the typed answer in its Text property, and an empty answer
            ' leaves cDesconto at "0".
            If frmModal.Text.Trim <> "" Then
                cDesconto = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(frmModal.Text.Trim)
                cDesconto = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ReverteDecimel(cDesconto.ToString)
            End If
            Dim pItem As Integer = 1
            frmModal = New Solar.Core.MetroImputBox("A partir de que Item seguir ", " Uma nota so súporta 990 Itens por vez.", "", "1")
            frmModal.ShowDialog()
            If frmModal.Text.Trim <> "" Then
                pItem = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(frmModal.Text.Trim)
            End If

            Dim pQuantos As String = " "
            frmModal = New Solar.Core.MetroImputBox("Os Primeiros X produtos do parâmetro anterior ", " Uma nota so súporta 990 Itens por vez.", "", "850")
            frmModal.ShowDialog()
            If frmModal.Text.Trim <> "" Then
                ' pQuantos goes right after Select as " TOP n ". If the answer is blank it stays a
                ' single space, and no row limit applies.
                pQuantos = " TOP " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(frmModal.Text.Trim) & " "
            End If

            Dim pDesc As String = ""
            Dim pSaida As String = ""
            ' Example with FISCAL 10, FABRICA 5 and a discount of 10: ADesc = (10*5)*10/100 = 5
            ' and VTot = 50 − 5 = 45. With no discount, ADesc is a constant 0.
            If cDesconto > 0 Then
                pDesc = "((PRODUTO.FISCAL * PRODUTO.FABRICA) * " & cDesconto & "/100)  as ADesc , "
                pSaida = "((PRODUTO.FISCAL * PRODUTO.FABRICA) - ((PRODUTO.FISCAL * PRODUTO.FABRICA) * " & cDesconto & "/100)) As VTot  , "
            Else
                pDesc = "0  As ADesc ,"
                pSaida = " (PRODUTO.FISCAL * PRODUTO.FABRICA) ,"
            End If

            ' The aliases match the column names the product grid reads. BAIXAR and SALDO start at
            ' the fiscal quantity and RETIRADO at 0, so loaded rows never meet the double-click
            ' release condition. DOC is blank and ID is 0 for every row.
            cComplemento = "Select " & pQuantos & " ' ' as DOC,0 as ID, 100 as MI, PRODUTO.UN, PRODUTO.CPROD, PRODUTO.REF, PRODUTO.NPROD," & _
                            "PRODUTO.FISICO as PFISICO,  " & _
                            "PRODUTO.FISCAL as PFISCAL," & _
                            "PRODUTO.FISCAL as BAIXAR," & _
                            "0 as RETIRADO,  " & _
                            "PRODUTO.FISCAL as SALDO,  " & _
                            "PRODUTO.FISCAL as Quant, " & _
                            "PRODUTO.FABRICA as VUn1, " & _
                            pDesc & _
                               pSaida & _
                            " PRODUTO.NCM,PRODUTO.Original,PRODUTO.FABRICA,PRODUTO.CMC,PRODUTO.ADescC,PRODUTO.AOutro,PRODUTO.AFrete,PRODUTO.ASTrib,PRODUTO.AIPI " & _
                            "as AIPI,PRODUTO.AST,PRODUTO.AFX,PRODUTO.AICMSD,PRODUTO.AICMSC ,PRODUTO.ART,PRODUTO.AComis,PRODUTO.AIF,PRODUTO.AVenda,PRODUTO.AVMinimo,PRODUTO.AVVista,PRODUTO.AVPromo,PRODUTO.VVista,PRODUTO.VMinimo," & _
                            "PRODUTO.VPromo,PRODUTO.CSTPIS as CSTPIS,PRODUTO.BCICMS_INT," & _
                            "PRODUTO.BCICMS_EXT, PRODUTO.CST as CST,0 as VIPI, 0 as VIPI_2, 0 as BCIPI, 0 AS BCIPI_2,0 AS PIPI_2 FROM "


            ' The fragment is passed together with many positional arguments, and pItem, the
            ' starting item from the second prompt, goes last. The method's result becomes
            ' dtProduto, and Nothing ends the load without changing the grid.
            dtProduto = oCl.ObterRelacaoProdutos(LinhaConexao, cComplemento, 0, "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "",
                                Nothing, "", False, True, True, pItem)

            oCl = Nothing
            GC.Collect()
            If dtProduto Is Nothing Then Exit Sub
            ' The flag is set only after a non-null result, so a failed or empty load keeps the
            ' restriction check on saving.
            tocoventendoGeral = True
            ' Grid formatting is applied before binding, so the new rows show with the product
            ' grid layout.
            Me.PFormataGridViewProdutos()
            dgvProdutos.DataSource = dtProduto
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.TipoBotaoMetro.Jus_OK,
                            Nothing, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Me.lblAguarde.Text = ""
            Me.lblAguarde.Refresh()
        End Try

    End Sub
    ''' <summary>
    ''' Runs the same display as the mouse handlers, so moving between cells with the keyboard also
    ''' updates the fiscal and physical boxes.
    ''' </summary>
    Private Sub dgvProdutos_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellEnter
        txtFiscal_.Text = "0,00"
        txtFisico_.Text = "0,00"
        Try
            If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
                txtFiscal_.Text = FormatNumber(dgvProdutos.Rows(e.RowIndex).Cells("PFISCAL").Value, -1)
                txtFisico_.Text = FormatNumber(dgvProdutos.Rows(e.RowIndex).Cells("PFISICO").Value, -1)
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.TipoBotaoMetro.Jus_OK,
                        Nothing, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

End Class
