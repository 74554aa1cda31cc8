' Event handlers for a service-order form's grids. After each product-grid edit, the handlers look
' up the product, recompute margin and totals, and repaint the technician icons. In the OSA grid
' they keep a typed quantity within what is still open. They number the process-grid rows, rewrite
' a document's client when an arrow key is pressed, and on a click either attach or open a file,
' or load the document's details. Those details fill dgvProdutos2 and a fresh frmRecebimento with
' installments. Form-level fields such as dtProduto, dsDadosDocumento, oFormRecebimento and
' qRowSelecionada carry data between these handlers and the rest of the class.
Imports View.Fiscal.frmRecebimento
Imports System.Net.Mail
Imports Key.Entidades
Imports Vendas.BLL
Imports Key.LOG
Imports View.Fiscal
Imports System.IO
Imports System.Reflection
Imports Solar.Core.Module_SolarMessageBox
Imports ChamaBoleto.BLL
Imports Solar.Utilidades
Imports Financeiro.BLL

Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the empty-grid label when there are no rows; otherwise sets the technician icon on
    ''' every row that has a CProd. "M" rows get the black icon and an empty Tag. "S" rows get green
    ''' when ctec is a positive number and red otherwise (Val of "" is 0, so a blank technician
    ''' shows red). They also get Tag "s", which marks the row as a service row.
    ''' </summary>
    Private Sub VerificaDadosDataGridProdutosVenda()

        If dgvProdutos.RowCount = 0 Then
            lblProdutosVenda.Visible = True
        Else
            lblProdutosVenda.Visible = False

            For j = 0 To dgvProdutos.RowCount - 1
                If Not (dgvProdutos.Rows(j).Cells("CProd").Value Is Nothing) Then
                    ' Tipo is read with ToString, so a row with CProd but a Nothing Tipo throws
                    ' here.
                    If dgvProdutos.Rows(j).Cells("Tipo").Value.ToString.Trim = "M" Then
                        dgvProdutos.Rows(j).Cells("imTec").Value = My.Resources.tecnico16preto
                        dgvProdutos.Rows(j).Cells("imTec").ToolTipText = ""
                        dgvProdutos.Rows(j).Cells("imTec").Tag = ""
                    End If
                    If dgvProdutos.Rows(j).Cells("Tipo").Value.ToString.Trim = "S" Then
                        If Val(dgvProdutos.Rows(j).Cells("ctec").Value.ToString.Trim) > 0 Then
                            dgvProdutos.Rows(j).Cells("imTec").Value = My.Resources.tecnico16verde
                            dgvProdutos.Rows(j).Cells("imTec").ToolTipText = "Você pode trocar o técnico para o Serviço."
                        Else
                            dgvProdutos.Rows(j).Cells("imTec").Value = My.Resources.tecnico16vermelho
                            dgvProdutos.Rows(j).Cells("imTec").ToolTipText = "Você pode informar um técnico para o Serviço."
                        End If
                        dgvProdutos.Rows(j).Cells("imTec").Tag = "s"
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Only toggles the "no products" label for dgvProdutos2. Callers run it again after rebinding
    ''' the grid so the label follows the new row count.
    ''' </summary>
    Private Sub VerificaDadosDataGridProdutosVenda2()

        If dgvProdutos2.RowCount = 0 Then
            lblMensagemProdutos2.Visible = True
        Else
            lblMensagemProdutos2.Visible = False
        End If

    End Sub


    Private Sub dgvProdutos_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvProdutos.KeyDown
        ' The key press is suppressed so the grid does not apply its own Enter/Tab move;
        ' ControlaGrid(False) takes over instead.
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Tab Then
            e.SuppressKeyPress = True
            ControlaGrid(False)
        End If
    End Sub


    ''' <summary>
    ''' Runs after any product-cell edit. It may reload the product from the registry and then
    ''' recompute the unit margin and the totals. It refreshes the technician icons and finally
    ''' steps to the first column of the next row.
    ''' </summary>
    Private Sub dgvProdutos_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellEndEdit

        ' Rows without a CProdX value are ignored completely, so editing a blank row changes no
        ' totals.
        If dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProdX").Value Is Nothing Then
            If Not tonoGrid Then
                tonoGrid = False
            End If

            Exit Sub
        End If

        ' For columns 6 and beyond, a discount typed as a percentage (vDesc ending in "%", e.g.
        ' "10%") is handed to ControlaGrid(True). The handler then returns before margin and total
        ' recalculation.
        If e.ColumnIndex >= 6 Then
            If Not dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProdX").Value Is Nothing Then
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("vDesc").Value.ToString.Trim, 1) = "%" Then
                    ControlaGrid(True)
                    Exit Sub
                End If
            End If
        End If

        If String.IsNullOrEmpty(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value.ToString) Then

            Exit Sub
        End If

        If dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value Is Nothing Then


            Exit Sub
        End If

        ' Codes that Val reads as 0 or less (e.g. "abc" gives 0) stop here, so everything below
        ' works only on positive product codes.
        If Val(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value) <= 0 Then
            Exit Sub
        End If

        ' Because codes of 0 or less already left above, this block runs only when Ref is still
        ' empty, i.e. the row has not yet been filled from the registry.
        If Not (Val(dgvProdutos.Rows(dgvProdutos.CurrentCell.RowIndex).Cells("Cprod").Value.ToString) > 0 AndAlso dgvProdutos.Rows(dgvProdutos.CurrentCell.RowIndex).Cells("Ref").Value.ToString <> "") Then

            Dim _ObterProdutoServico As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
            ' Looks the product up by the code in CProd alone; all other filters are passed empty
            ' or zero. The resulting table is kept in the form-level dtProduto.
            dtProduto = _ObterProdutoServico.ObterRelacaoProdutos(LinhaConexao, "", dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value, "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
            _ObterProdutoServico = Nothing
            GC.Collect()
            If dtProduto Is Nothing Then Exit Sub

            ' Only an edit of the code column (index 0) replaces or clears the row. A hit fills
            ' the row and raises troqueiProduto; a miss wipes the row's contents.
            If e.ColumnIndex = 0 Then

                If dtProduto.Rows.Count > 0 Then
                    AlteraProdutoLinha(dgvProdutos.CurrentRow.Index)
                    troqueiProduto = True
                Else
                    ApagarConteudoLinhaFDP(dgvProdutos.CurrentRow.Index)
                End If
            End If
            ' Remembers the current unit price as numeric text, so later edits can compare against
            ' the value loaded here.
            oldValorDoGrid = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("vUnCOM").Value.ToString)
        End If
        Margem_Lucro_Unitaria(dgvProdutos, dgvProdutos.CurrentRow.Index)

        TotalizaItem(False)
        VerificaDadosDataGridProdutosVenda()

        Try
            ' Moves the cursor to column 0 of the next row unless this is the last row. Any
            ' failure while moving is ignored.
            If dgvProdutos.CurrentRow.Index < dgvProdutos.Rows.Count - 1 Then
                If dgvProdutos.Rows.Count = dgvProdutos.CurrentRow.Index + 1 Then
                Else
                    dgvProdutos.CurrentCell = dgvProdutos(0, dgvProdutos.CurrentRow.Index + 1)
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Keeps the OSA quantity within what is still open. With QuantOSAEstepe 10 and AtendOSA 4,
    ''' qtatual is 6. Typing 8 or 0 gives 6.00, typing 3 keeps 3.00, and vTotOSA becomes the
    ''' quantity times vUn1OSA.
    ''' </summary>
    Private Sub dgProdutosOSa_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgProdutosOSa.CellEndEdit


        If dgProdutosOSa.Rows(dgProdutosOSa.CurrentRow.Index).Cells("CProdOSA").Value Is Nothing Then
            Exit Sub
        End If

        ' Only edits of column 4 trigger the clamp and total.
        If e.ColumnIndex = 4 Then

            If Not dgProdutosOSa.Rows(dgProdutosOSa.CurrentRow.Index).Cells("CProdOSA").Value Is Nothing Then

                Dim quantidadeItem As Double = 0
                ' The cell text is converted to Double implicitly, so a non-numeric entry raises
                ' an exception from the handler.
                quantidadeItem = dgProdutosOSa.Rows(dgProdutosOSa.CurrentRow.Index).Cells("QuantOSA").Value.ToString.Trim
                Dim quantidadeAtendida As Double = 0
                quantidadeAtendida = dgProdutosOSa.Rows(dgProdutosOSa.CurrentRow.Index).Cells("AtendOSA").Value.ToString.Trim
                Dim qtatual As Double = dgProdutosOSa.Rows(dgProdutosOSa.CurrentRow.Index).Cells("QuantOSAEstepe").Value.ToString.Trim - quantidadeAtendida

                If (quantidadeItem <= 0) OrElse (quantidadeItem > qtatual) Then
                    quantidadeItem = qtatual
                    dgProdutosOSa.Rows(dgProdutosOSa.CurrentRow.Index).Cells("QuantOSA").Value = FormatNumber(CDbl(qtatual), 2)
                Else
                    dgProdutosOSa.Rows(dgProdutosOSa.CurrentRow.Index).Cells("QuantOSA").Value = FormatNumber(CDbl(quantidadeItem), 2)
                End If


                dgProdutosOSa.Rows(dgProdutosOSa.CurrentRow.Index).Cells("vTotOSA").Value = FormatNumber(CDbl(quantidadeItem * dgProdutosOSa.Rows(dgProdutosOSa.CurrentRow.Index).Cells("vUn1OSA").Value.ToString), 2)
                ' Called after the row total changes so the dependent display is recalculated.
                VerificaGridgridProdutosOSa()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Paints a 1-based row number in the row header. It is zero-padded to the digit count of
    ''' RowCount: with 120 rows, row index 4 shows "005".
    ''' </summary>
    Private Sub dgNFProcessos_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgNFProcessos.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dgNFProcessos.RowCount.ToString().Length
                strRowNumber = "0" + strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            ' The header width only ever grows, to the text width plus 20 pixels, so numbers never
            ' clip as the row count gains digits.
            If dgNFProcessos.RowHeadersWidth < CInt((size.Width + 20)) Then
                dgNFProcessos.RowHeadersWidth = CInt((size.Width + 20))
            End If
            Dim b As Brush = SystemBrushes.ControlText
            ' Drawn 15 pixels from the row's left edge and centred vertically; any painting error
            ' is swallowed.
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Up and Down do the same thing. Both use the row that is current when the key event is raised
    ''' and reload its document. If the client in the grid (CClifor1) differs from the stored one,
    ''' they save the grid's client to the document.
    ''' </summary>
    Private Sub dgNFProcessos_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgNFProcessos.KeyDown

        Dim oGrd As DataGridView = TryCast(sender, DataGridView)
        Dim oTblAux As DataTable = TryCast(oGrd.DataSource, DataTable)


        Dim linha As Integer = oGrd.CurrentRow.Index

        Dim Doc As String = ""

        If e.KeyData = Keys.Up Then
            Try
                ' A missing or blank Doc1 ends the handler without touching the database.
                Doc = dgNFProcessos.Rows(linha).Cells("Doc1").Value.ToString
                If Doc.Trim = "" Then
                    Exit Sub
                End If

            Catch ex As Exception
                Exit Sub
            End Try
            _ObterDadosDocumento = New ObterDadosDocumentoBo
            Try
                ' Searches by document number within the dtInicio1–dtFim1 date range, so a
                ' document outside that range returns no rows. Reading Rows(0) then throws, and
                ' the outer catch ends the handler silently.
                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(CDate(dtInicio1.Value), CDate(dtFim1.Value), Doc, "", "VENDA", "", True, 0, True, False, 0, "DEmis", False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", ObterDadosDocumentoBo.TipoDoc.ComECF, Nothing, "", "", ObterDadosDocumentoBo.TipoVenda.Todas, 0)
                Dim _ALTERAR As New AlterarES_PRODUTOBo
                ' Both sides go through Val, so "0012" and 12 count as the same client and cause
                ' no write.
                If Val(dgNFProcessos.Rows(linha).Cells("CClifor1").Value.ToString) <> Val(dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0)("CClifor")) Then
                    Try
                        ' Only Doc and CCliFor carry real data; Tipo and Ref are Nothing and
                        ' Espe/Desab are zero/False. The update is meant to change the client link
                        ' alone.
                        _ES_PRODUTO = New ES_PRODUTO
                        _ES_PRODUTO.Doc = dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0)("Doc").ToString.Trim
                        _ES_PRODUTO.CCliFor = Val(dgNFProcessos.Rows(linha).Cells("CClifor1").Value.ToString)
                        _ES_PRODUTO.Tipo = Nothing
                        _ES_PRODUTO.Ref = Nothing
                        _ES_PRODUTO.Espe = 0
                        _ES_PRODUTO.Desab = False
                        _ALTERAR._ES_PRODUTO = _ES_PRODUTO
                        ' Update errors are discarded, and the Finally clears both objects whether
                        ' or not the write succeeded.
                        _ALTERAR.AlterarES_PRODUTO()
                    Catch ex As Exception
                    Finally
                        _ALTERAR = Nothing
                        _ES_PRODUTO = Nothing
                    End Try
                End If
            Catch ex As Exception

            End Try
        ElseIf e.KeyData = Keys.Down Then
            Try
                Doc = dgNFProcessos.Rows(linha).Cells("Doc1").Value.ToString
                If Doc.Trim = "" Then
                    Exit Sub
                End If
            Catch ex As Exception
                Exit Sub
            End Try
            _ObterDadosDocumento = New ObterDadosDocumentoBo
            Try

                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(CDate(dtInicio1.Value), CDate(dtFim1.Value), Doc, "", "VENDA", "", True, 0, True, False, 0, "DEmis", False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", ObterDadosDocumentoBo.TipoDoc.ComECF, Nothing, "", "", ObterDadosDocumentoBo.TipoVenda.Todas, 0)
                Dim _ALTERAR As New AlterarES_PRODUTOBo
                If Val(dgNFProcessos.Rows(linha).Cells("CClifor1").Value.ToString) <> Val(dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0)("CClifor")) Then
                    Try
                        _ES_PRODUTO = New ES_PRODUTO
                        _ES_PRODUTO.Doc = dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0)("Doc").ToString.Trim
                        _ES_PRODUTO.CCliFor = Val(dgNFProcessos.Rows(linha).Cells("CClifor1").Value.ToString)
                        _ES_PRODUTO.Tipo = Nothing
                        _ES_PRODUTO.Ref = Nothing
                        _ES_PRODUTO.Espe = 0
                        _ES_PRODUTO.Desab = False
                        _ALTERAR._ES_PRODUTO = _ES_PRODUTO
                        _ALTERAR.AlterarES_PRODUTO()
                    Catch ex As Exception
                    Finally
                        _ALTERAR = Nothing
                        _ES_PRODUTO = Nothing
                    End Try
                End If
            Catch ex As Exception
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Clicks on headers, the new-row placeholder and row-header cells are ignored. Any other click
    ''' records the row in qRowSelecionada, empties dgvProdutos2 and clears the notes box, then
    ''' loads data depending on column and filter.
    ''' </summary>
    Private Sub dgNFProcessos_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgNFProcessos.CellClick

        If e.RowIndex >= 0 AndAlso Not dgNFProcessos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then

            qRowSelecionada = e.RowIndex
            dgvProdutos2.DataSource = Nothing
            Dim Documento As String = dgNFProcessos.Rows(e.RowIndex).Cells("Doc").Value.ToString

            Dim Doc As String = ""
            Try
                ' CaminProt may be missing or null; Doc then stays "", and File.Exists("") is
                ' False, so the upload dialog appears.
                Doc = dgNFProcessos.Rows(e.RowIndex).Cells("CaminProt").Value.ToString
            Catch ex As Exception
            End Try

            txtObsDiversas_1.Text = ""

            ' Column 9 is the attachment column. If the stored path no longer points to a file,
            ' the user picks a PDF/JPEG/PNG to attach; otherwise the existing file is opened.
            If e.ColumnIndex = 9 Then
                If Not File.Exists(Doc) Then
                    Dim oOpenDlg As New OpenFileDialog

                    Dim DirAtual As String = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location.Trim.ToUpper)
                    oOpenDlg.Title = "Selecione um Documento."
                    oOpenDlg.InitialDirectory = "c:\"
                    oOpenDlg.Filter = "Arquivos |*.pdf;*.jpeg;*.png"
                    oOpenDlg.FilterIndex = 2
                    oOpenDlg.RestoreDirectory = True
                    If oOpenDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then

                        Dim _VENDA As VENDA
                        _VENDA = New VENDA
                        Try


                            ' Only the path and Doc are meaningful here; XMLString is sent empty
                            ' along with the new CaminProt.
                            _VENDA.CaminProt = oOpenDlg.FileName
                            _VENDA.XMLString = ""
                            _VENDA.Doc = dgNFProcessos.Rows(e.RowIndex).Cells("Doc").Value.ToString

                            _AlterarDetalhesVenda = New AlterarDetalhesVendaBo
                            _AlterarDetalhesVenda._Venda = _VENDA
                            retorno = _AlterarDetalhesVenda.AlterarDetalhesVenda()

                            ' The icon is swapped to show the document now has an attachment. The
                            ' path itself is not written back into the grid's CaminProt cell.
                            dgNFProcessos.Rows(e.RowIndex).Cells("upload").Value = My.Resources._16d

                        Catch ex As Exception
                            _log = New KeyLog
                            Dim logar As String = "Erros View.NaoFiscal_Fatura"
                            ' The log line holds the origin, message, stack trace, user code and
                            ' name, Windows user and timestamp, separated by "|". It is written
                            ' under _pathApp\LOG\ before the error dialog is shown.
                            msgLog = "Erro Origem dgNFProcessos_CellClick" & vbCrLf &
                                ex.Message & vbCrLf &
                                ex.StackTrace & "|" &
                                usuario.CUsuario & "-" & usuario.NUsuario & "|" &
                                Environment.UserName & "|" &
                                FormatDateTime(Date.Now, DateFormat.GeneralDate)
                            _log.Log(_pathApp & "\LOG\", msgLog, logar)
                            _log = Nothing
                            GC.Collect()
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        Finally
                            _VENDA = Nothing
                            _AlterarDetalhesVenda = Nothing
                            GC.Collect()
                        End Try
                    End If
                Else
                    ' Opens the file with whatever program Windows associates with its extension.
                    System.Diagnostics.Process.Start(Doc)
                End If
            End If

            ' Filter index 1 reads the sale through ObterDadosDocumento and also rebuilds the
            ' receipt form with its installments. Any other filter only lists the document's OSA
            ' products.
            If cboFiltrar.SelectedIndex = 1 Then
                _ObterDadosDocumento = New ObterDadosDocumentoBo
                ' Runs while dgvProdutos2 has no DataSource, so the empty-grid label shows until a
                ' product table is bound below.
                VerificaDadosDataGridProdutosVenda2()
                Try

                    dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(CDate(dtInicio1.Value), CDate(dtFim1.Value), Documento, "", "VENDA", "", True, 0, False, False, 0, "DEmis", False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", ObterDadosDocumentoBo.TipoDoc.ComECF, Nothing, "", "", ObterDadosDocumentoBo.TipoVenda.Todas, 0)
                    Try
                        cboCOi.Text = dsDadosDocumento.Tables("Detalhes").Rows(0)("CCoi").ToString.Trim
                        RelacaoCOI(dsDadosDocumento.Tables("Detalhes").Rows(0)("CCoi").ToString.Trim)
                        ' The previous receipt form is disposed before a new one is built.
                        ' oFormRecebimento must already hold an instance; otherwise this throws
                        ' and the inner catch skips the whole receipt setup without a message.
                        oFormRecebimento.Dispose()
                        oFormRecebimento = New View.Fiscal.frmRecebimento
                        ' temDados stays False unless installments are found. txtTotal starts from
                        ' this form's txtVTotal and is replaced by the document's VDoc only when
                        ' installments exist.
                        oFormRecebimento.temDados = False
                        oFormRecebimento.txtTotal.Text = FormatNumber(txtVTotal.Text, 2)
                        oFormRecebimento.oDtPessoa = dtPessoa
                        oFormRecebimento.oDtCoi = dtCOI
                        Dim dgParcelas As DataGridView
                        dgParcelas = oFormRecebimento.dgParcelas
                        If dsDadosDocumento.Tables("PARCELAS").Rows.Count > 0 Then
                            oFormRecebimento.txtCParc.Text = dsDadosDocumento.Tables("Detalhes").Rows(0)("Forma").ToString
                            oFormRecebimento.valorAlias = dsDadosDocumento.Tables("Detalhes").Rows(0)("Alias").ToString
                            oFormRecebimento.valorDias = dsDadosDocumento.Tables("Detalhes").Rows(0)("ValorAlias").ToString

                            For Each r As DataRow In dsDadosDocumento.Tables("PARCELAS").Rows
                                If dsDadosDocumento.Tables("PARCELAS").Rows.Count > 0 Then
                                    Dim kd As Integer = dgParcelas.Rows.Add
                                    dgParcelas.Rows(kd).Cells("Documento").Value = dsDadosDocumento.Tables("Detalhes").Rows(0)("Doc").ToString
                                    Dim u As String = Me.dtEmissao.Value
                                    ' Days from this form's emission date to the due date decide
                                    ' the type. A due date 30 days after emission gives t = 30 and
                                    ' "Crediário"; the same day or earlier gives "Dinheiro".
                                    Dim t As Integer = DateDiff("d", u, FormatDateTime(CDate(r("DVenc").ToString), DateFormat.ShortDate))
                                    dgParcelas.Rows(kd).Cells("Vencimento").Value = FormatDateTime(CDate(r("DVenc").ToString), DateFormat.ShortDate)
                                    dgParcelas.Rows(kd).Cells("Dias").Value = t
                                    dgParcelas.Rows(kd).Cells("Valor").Value = FormatNumber(r("Valor").ToString, 2)

                                    Dim strDividir() As String
                                    Dim subdivisao As String
                                    ' Builds the installment number from the installment's Doc.
                                    ' For "1234-2", the text before the first "-" ("1234") is
                                    ' removed, leaving "-2". That remainder goes through
                                    ' PegaNUmerodeumaString and is zero-filled to width 3. Replace
                                    ' removes every occurrence of the prefix, not only the first.
                                    strDividir = Split(r("Doc").ToString, "-")
                                    subdivisao = strDividir(LBound(strDividir))
                                    subdivisao = r("Doc").ToString.Replace(subdivisao, "")
                                    subdivisao = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(subdivisao)
                                    dgParcelas.Rows(kd).Cells("Parcela").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(subdivisao.ToString, 3)
                                    If t > 0 Then
                                        dgParcelas.Rows(kd).Cells("Tipo").Value = "Crediário"
                                    Else
                                        dgParcelas.Rows(kd).Cells("Tipo").Value = "Dinheiro"
                                    End If
                                Else
                                    Exit For
                                End If
                            Next
                            oFormRecebimento.txtTotal.Text = dsDadosDocumento.Tables("Detalhes").Rows(0)("VDoc").ToString
                            oFormRecebimento.txtNParc.Text = dsDadosDocumento.Tables("PARCELAS").Rows.Count
                            ' Totals are recalculated only after all rows are added and txtNParc
                            ' holds the installment count.
                            oFormRecebimento.TotalizaParcela()
                            oFormRecebimento.temDados = True
                        End If
                        dgParcelas = Nothing
                        ' Obs fills the notes box, and ObsTrib is appended in its own Try, so a
                        ' missing tax note leaves the general note in place.
                        txtObsDiversas.Text = dgNFProcessos.Rows(e.RowIndex).Cells("Obs").Value.ToString
                    Catch ex As Exception
                    End Try
                    Try
                        txtObsDiversas.Text += dgNFProcessos.Rows(e.RowIndex).Cells("ObsTrib").Value.ToString
                    Catch ex As Exception

                    End Try
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Finally
                    _ObterDadosDocumento = Nothing
                    GC.Collect()
                    ' Runs even after an error. Whatever ES_PRODUTOS table dsDadosDocumento holds,
                    ' possibly from an earlier document if this call failed, is bound when it has
                    ' rows.
                    If dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count > 0 Then
                        dgvProdutos2.DataSource = Nothing
                        dgvProdutos2.DataSource = dsDadosDocumento.Tables("ES_PRODUTOS")
                        VerificaDadosDataGridProdutosVenda2()
                    End If
                End Try
            Else
                VerificaDadosDataGridProdutosVenda2()
                Dim tb As New DataTable
                _ObterRelacaoProdutosDocumentoOSABo = New ObterRelacaoProdutosDocumentoOSABo
                Try
                    ' The OSA product list is filtered only by document number and the
                    ' dtInicio1–dtFim1 range. The grid is rebound only when rows come back, so an
                    ' empty result leaves the grid empty and the label visible.
                    tb = _ObterRelacaoProdutosDocumentoOSABo.ObterRelacaoProdutosDocumentos(Documento, dtInicio1.Value, dtFim1.Value, 0, 0, 0, 0, 0, "", "", False)

                    If tb.Rows.Count > 0 Then
                        dgvProdutos2.DataSource = Nothing
                        dgvProdutos2.DataSource = tb
                        VerificaDadosDataGridProdutosVenda2()
                    End If

                    Try
                        txtObsDiversas.Text = dgNFProcessos.Rows(e.RowIndex).Cells("Obs").Value.ToString
                    Catch ex As Exception

                    End Try
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            End If
        End If
    End Sub

End Class
