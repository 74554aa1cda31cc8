' Event handlers for the sales order form's grids and search controls. In dgvProdutos, an edited
' product code is looked up, the row is filled or cleared, and the margin and item total are
' recomputed before the cursor moves to the next row. In dgNFProcessos, clicking a row or moving
' off it with an arrow key calls ObterDadosDocumento with the dtInicio1/dtFim1 range and the row's
' Doc1, storing the result in the shared dsDadosDocumento field that later steps in the same
' handler read. Clicking fills dgvProdutos2 with the document's items, and double-clicking goes on
' to ObterResultadoLinhaSelecionada. The search boxes and date pickers call Relaciona, and the
' text boxes wait for a minimum length read from the dv parameter view.
Imports System.IO
Imports Cadastro.BLL
Imports Cadastro.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Financeiro.BLL
Imports Financeiro.Entidades
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports Loguin.BLL
Imports Loguin.Entidades
Imports Solar.Core
Imports View.Cadastros
Imports Vendas.BLL

Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form


#Region "Procedimentos"

    ''' <summary>
    ''' Shows the empty-grid label only when dgvProdutos has no rows; it is called again after each
    ''' item edit so the label follows the row count.
    ''' </summary>
    Private Sub VerificaDadosDataGridProdutosVenda()
        If dgvProdutos.RowCount = 0 Then
            lblProdutosVenda.Visible = True
        Else
            lblProdutosVenda.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Does the same for dgvProdutos2. The click handler calls it once after clearing the grid's
    ''' DataSource and again after rebinding it.
    ''' </summary>
    Private Sub VerificaDadosDataGridProdutosVenda2()
        If Me.dgvProdutos2.RowCount = 0 Then
            lblMensagemProdutos2.Visible = True
        Else
            lblMensagemProdutos2.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Setting SuppressKeyPress on Enter or Tab stops the grid's own cell movement, so
    ''' ControlaGrid(False) alone decides where the cursor goes.
    ''' </summary>
    Private Sub dgvProdutos_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvProdutos.KeyDown
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Tab Then
            e.SuppressKeyPress = True

            Call ControlaGrid(False)

        End If

    End Sub

    ''' <summary>
    ''' Runs after a product cell is edited. Rows with an empty CProdX are ignored. A discount
    ''' ending in "%" is left to ControlaGrid(True). Otherwise the product is looked up by CProd and
    ''' the row's price, margin and total are refreshed.
    ''' </summary>
    Private Sub dgvProdutos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellEndEdit

        Dim x1 As ObterRelacaoProdutos_2Bo

        If dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProdX").Value Is Nothing Then
            If tonoGrid = False Then
                tonoGrid = False
            End If
            Exit Sub
        End If

        ' From column index 6 onward, a vDesc value such as "10%" hands the row to
        ' ControlaGrid(True) and returns early, skipping the product lookup and the totals below.
        If e.ColumnIndex >= 6 Then
            If Not dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProdX").Value Is Nothing Then
                If ExtencaoSolar.Right(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("vDesc").Value.ToString.Trim(), 1) = "%" Then
                    Call ControlaGrid(True)
                    Exit Sub
                End If
            End If
        End If

        If String.IsNullOrEmpty(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value.ToString()) Then
            Exit Sub
        End If
        If dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value Is Nothing Then
            Exit Sub
        End If
        ' Val returns 0 for text that does not start with a number, so a code like "abc" stops
        ' here as well as zero or negative codes.
        If Val(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value) <= 0 Then
            Exit Sub
        End If

        x1 = New ObterRelacaoProdutos_2Bo()

        ' Searches only by product code. The result goes into the form-level dtProduto that
        ' AlteraProdutoLinha and the margin routine work with.
        dtProduto = x1.ObterRelacaoProdutos(LinhaConexao, "", dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value, "", "", "", "", "", 0, 0, 0, False, "", "", "", , , True, 0, "", , "", False, , , 0) 'Procurar pelo código

        x1 = Nothing
        GC.Collect()

        If dtProduto Is Nothing Then
            Exit Sub
        End If

        ' Only an edit in the first column (the code) refills or clears the row. A code with no
        ' match wipes the row through ApagarConteudoLinhaFDP instead of leaving stale data.
        If e.ColumnIndex = 0 Then
            If dtProduto.Rows.Count > 0 Then
                AlteraProdutoLinha(dgvProdutos.CurrentRow.Index)
                troqueiProduto = True
            Else
                ApagarConteudoLinhaFDP(dgvProdutos.CurrentRow.Index)
            End If
        End If

        ' Remembers the unit price as parsed by isNumero before the margin and totals are
        ' recomputed.
        oldValorDoGrid = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("vUnCOM").Value.ToString())

        Call Margem_Lucro_Unitaria(Me.dgvProdutos, dgvProdutos.CurrentRow.Index)

        Call TotalizaItem()
        Call VerificaDadosDataGridProdutosVenda()

        ' Moves to column 0 of the next row unless the current row is the last. An exception while
        ' changing CurrentCell is discarded so the edit itself still stands.
        Try
            If dgvProdutos.CurrentRow.Index >= dgvProdutos.Rows.Count - 1 Then
                Exit Try
            Else
                If dgvProdutos.Rows.Count = dgvProdutos.CurrentRow.Index + 1 Then
                    Exit Try
                Else
                    dgvProdutos.CurrentCell = dgvProdutos.Item(0, dgvProdutos.CurrentRow.Index + 1)
                End If
            End If
        Catch ex As Exception
            'falhei
        End Try
    End Sub

    ''' <summary>
    ''' Paints a zero-padded row number in each row header. With 120 rows, the count has three
    ''' digits, so row index 4 is drawn as "005".
    ''' </summary>
    Private Sub dgNFProcessos_RowPostPaint(sender As Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgNFProcessos.RowPostPaint

        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dgNFProcessos.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While

            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)

            ' The header only ever widens: it becomes the text width plus 20 px when that is
            ' larger. For example, a 22 px label needs 42 px.
            If dgNFProcessos.RowHeadersWidth < CType(size.Width + 20, Integer) Then
                dgNFProcessos.RowHeadersWidth = CType(size.Width + 20, Integer)
            End If

            Dim b As Brush = SystemBrushes.ControlText
            ' Centers the number vertically. A 22 px row with 14 px text is drawn 4 px below the
            ' row top, 15 px in from its left.
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' When Up or Down is pressed, the row current at that moment is compared with its stored
    ''' document. If the CClifor1 cell differs from the CClifor of the first ES_PRODUTOs row, the
    ''' new client code is saved through AlterarES_PRODUTOBo. Both arrow branches do the same work.
    ''' </summary>
    Private Sub dgNFProcessos_KeyDown(sender As Object, e As KeyEventArgs) Handles dgNFProcessos.KeyDown
        Dim dgv As DataGridView = TryCast(sender, DataGridView)
        Dim dt As DataTable = TryCast(dgv.DataSource, DataTable)
        Dim rowIndex As Integer = dgv.CurrentRow.Index

        Dim Docs As String = ""
        If e.KeyData = Keys.Up Then

            Try
                Docs = dgNFProcessos.Rows(rowIndex).Cells("Doc1").Value.ToString()

                ' A blank or missing Doc1 ends the handler before any lookup, so rows without a
                ' document are never saved.
                If Docs.Trim() = "" Then Exit Sub

            Catch ex As Exception
                Exit Sub
            End Try

            _ObterDadosDocumento = New ObterDadosDocumentoBo
            Try

                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(dtInicio1.Value, dtFim1.Value, Docs, _
                                                                            "", "VENDA", "", True, 0, True, False, 0, "DEmis", False, False, 0, _
                                                                            "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", _
                                                                            CType(3, ObterDadosDocumentoBo.TipoDoc), Nothing, "", "", _
                                                                            CType(4, ObterDadosDocumentoBo.TipoVenda), 0)
                Dim _AlterarES_PRODUTO As AlterarES_PRODUTOBo
                _AlterarES_PRODUTO = New AlterarES_PRODUTOBo

                ' Val is applied to both sides, so values like "12" and "12.0" compare equal and
                ' no write happens. A document with no ES_PRODUTOs rows throws here, and the outer
                ' Catch ignores it.
                If Not Val(dgNFProcessos.Rows(rowIndex).Cells("CClifor1").Value.ToString()) = Val(dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0).Item("CClifor")) Then
                    Try

                        _ES_PRODUTO = New ES_PRODUTO

                        With _ES_PRODUTO

                            ' Only Doc and CCliFor carry data. Tipo and Ref are Nothing, Espe is 0
                            ' and Desab is False, so AlterarES_PRODUTO receives just the document
                            ' key and the new client code.
                            .Doc = dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0).Item("Doc").ToString().Trim()
                            .CCliFor = Val(dgNFProcessos.Rows(rowIndex).Cells("CClifor1").Value.ToString())
                            .Tipo = Nothing
                            .Ref = Nothing
                            .Espe = 0
                            .Desab = False

                        End With


                        _AlterarES_PRODUTO._ES_PRODUTO = _ES_PRODUTO

                        _AlterarES_PRODUTO.AlterarES_PRODUTO()


                    Catch ex As Exception

                    Finally

                        ' The Finally releases the business object and the shared _ES_PRODUTO
                        ' field whether or not the save succeeded.
                        _AlterarES_PRODUTO = Nothing
                        _ES_PRODUTO = Nothing

                    End Try
                End If

            Catch ex As Exception

            End Try

        ElseIf e.KeyData = Keys.Down Then

            ' The Down branch repeats the Up branch step for step. A change to one branch must be
            ' copied to the other.
            Try
                Docs = dgNFProcessos.Rows(rowIndex).Cells("Doc1").Value.ToString()

                If Docs.Trim() = "" Then Exit Sub

            Catch ex As Exception
                Exit Sub
            End Try

            _ObterDadosDocumento = New ObterDadosDocumentoBo
            Try
                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(dtInicio1.Value, dtFim1.Value, Docs, _
                                                                            "", "VENDA", "", True, 0, True, False, 0, "DEmis", False, False, 0, _
                                                                            "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", _
                                                                            CType(3, ObterDadosDocumentoBo.TipoDoc), Nothing, "", "", _
                                                                            CType(4, ObterDadosDocumentoBo.TipoVenda), 0)
                Dim _AlterarES_PRODUTO As AlterarES_PRODUTOBo
                _AlterarES_PRODUTO = New AlterarES_PRODUTOBo

                If Not Val(dgNFProcessos.Rows(rowIndex).Cells("CClifor1").Value.ToString()) = Val(dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0).Item("CClifor")) Then
                    Try

                        _ES_PRODUTO = New ES_PRODUTO

                        With _ES_PRODUTO

                            .Doc = dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0).Item("Doc").ToString().Trim()
                            .CCliFor = Val(dgNFProcessos.Rows(rowIndex).Cells("CClifor1").Value.ToString())
                            .Tipo = Nothing
                            .Ref = Nothing
                            .Espe = 0
                            .Desab = False

                        End With


                        _AlterarES_PRODUTO._ES_PRODUTO = _ES_PRODUTO

                        _AlterarES_PRODUTO.AlterarES_PRODUTO()


                    Catch ex As Exception

                    Finally

                        _AlterarES_PRODUTO = Nothing
                        _ES_PRODUTO = Nothing

                    End Try
                End If

            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' On a click, dgvProdutos2 is loaded with the document's items, and clicking column index 12
    ''' attaches or opens the file whose path is stored in CaminProt.
    ''' </summary>
    Private Sub dgNFProcessos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgNFProcessos.CellClick

        If e.RowIndex >= 0 AndAlso Not dgNFProcessos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then

            qRowSelecionada = e.RowIndex

            ' Unbinding first means dgvProdutos2 stays empty, and its label shows, when the lookup
            ' below finds no items.
            Me.dgvProdutos2.DataSource = Nothing
            Dim Docs As String = dgNFProcessos.Rows(e.RowIndex).Cells("Doc1").Value.ToString()

            Dim CaminProt As String = ""
            Try
                ' Accessing the cell can fail, for example when the column is absent or the value
                ' is Nothing. In that case CaminProt stays "" and the file-exists test below
                ' treats the row as having no file.
                CaminProt = dgNFProcessos.Rows(e.RowIndex).Cells("CaminProt").Value.ToString
            Catch ex As Exception

            End Try


            txtObsDiversas_1.Text = ""
            _ObterDadosDocumento = New ObterDadosDocumentoBo


            Call VerificaDadosDataGridProdutosVenda2()


            Try
                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(dtInicio1.Value, dtFim1.Value, Docs, _
                                                                                "", "VENDA", "", True, 0, True, False, 0, "DEmis", False, False, 0, _
                                                                                "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", _
                                                                                CType(3, ObterDadosDocumentoBo.TipoDoc), Nothing, "", "", _
                                                                                CType(4, ObterDadosDocumentoBo.TipoVenda), 0)

                If e.ColumnIndex = 12 Then
                    ' File.Exists is False for "" as well as for a path that no longer exists, so
                    ' either case offers the file picker instead of opening anything.
                    If Not File.Exists(CaminProt) Then
                        'Caso não exista arquivo, deixar o programa abrir um para incluir

                        Dim OpenFileDialog1 = New OpenFileDialog()
                        Dim dir As String
                        dir = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim().ToUpper)

                        OpenFileDialog1.Title = "Selecione um Documento."
                        OpenFileDialog1.InitialDirectory = "c:\"
                        OpenFileDialog1.Filter = "Arquivos |*.pdf;*.jpeg;*.png"
                        OpenFileDialog1.FilterIndex = 2
                        OpenFileDialog1.RestoreDirectory = True
                        ' Only a confirmed selection is saved. The chosen path is written to the
                        ' sale's CaminProt through AlterarDetalhesVendaBo with an empty XMLString,
                        ' and the row's upload cell then gets the attached-file image.
                        If OpenFileDialog1.ShowDialog() <> DialogResult.Cancel Then

                            Dim _Vend As VENDA
                            _Vend = New VENDA
                            Try

                                _Vend.CaminProt = OpenFileDialog1.FileName
                                _Vend.XMLString = ""
                                _Vend.Doc = dgNFProcessos.Rows(e.RowIndex).Cells("Doc1").Value.ToString()
                                _AlterarDetalhesVenda = New AlterarDetalhesVendaBo
                                _AlterarDetalhesVenda._Venda = _Vend

                                retorno = _AlterarDetalhesVenda.AlterarDetalhesVenda


                                dgNFProcessos.Rows(e.RowIndex).Cells("upload").Value = My.Resources._16d

                            Catch ex As Exception

                                _log = New KeyLog
                                Dim by As String
                                by = "Erros View.NaoFiscal_Fatura"

                                ' The log line joins the error message, the stack trace, the user
                                ' code and name, the Windows user and the current time. It is
                                ' appended under _pathApp\LOG before the error dialog is shown.
                                msgLog = "Erro Origem dgNFProcessos_CellClick" + vbCrLf + _
                                                    ex.Message + vbCrLf + _
                                                    ex.StackTrace + "|" + CType(usuario.CUsuario, String)
                                msgLog = msgLog + "-" + usuario.NUsuario + "|" + Environment.UserName + "|" + FormatDateTime(Date.Now, DateFormat.GeneralDate)


                                _log.Log(_pathApp + "\LOG\", msgLog, by)
                                _log = Nothing

                                GC.Collect()

                                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            Finally
                                _Vend = Nothing
                                _AlterarDetalhesVenda = Nothing

                                GC.Collect()
                            End Try

                        End If

                    Else

                        ' An existing file is opened with whatever program the system associates
                        ' with its extension.
                        Process.Start(CaminProt)

                    End If
                End If
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally

                _ObterDadosDocumento = Nothing
                GC.Collect()

                ' The item grid is rebound in the Finally, so it happens even after a failed file
                ' action. Rebinding only happens when the ES_PRODUTOS table has rows.
                If dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count > 0 Then

                    Me.dgvProdutos2.DataSource = Nothing

                    Me.dgvProdutos2.DataSource = dsDadosDocumento.Tables("ES_PRODUTOS")
                    Call VerificaDadosDataGridProdutosVenda2()

                End If


            End Try

        End If
    End Sub

    ''' <summary>
    ''' A double-click repeats the lookup but passes False as the ninth argument, where the click
    ''' handlers pass True. When the first table has rows, it then calls
    ''' ObterResultadoLinhaSelecionada with the refreshed dsDadosDocumento.
    ''' </summary>
    Private Sub dgNFProcessos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgNFProcessos.CellDoubleClick

        If e.RowIndex >= 0 AndAlso Not dgNFProcessos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then

            qRowSelecionada = e.RowIndex

            Dim Docs As String = dgNFProcessos.Rows(e.RowIndex).Cells("Doc1").Value.ToString()

            _ObterDadosDocumento = New ObterDadosDocumentoBo

            Try
                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(dtInicio1.Value, dtFim1.Value, Docs, _
                                                                            "", "VENDA", "", True, 0, False, False, 0, "DEmis", False, False, 0, _
                                                                            "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", _
                                                                            CType(3, ObterDadosDocumentoBo.TipoDoc), Nothing, "", "", _
                                                                            CType(4, ObterDadosDocumentoBo.TipoVenda), 0)


            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally

                _ObterDadosDocumento = Nothing
                GC.Collect()

                If dsDadosDocumento.Tables(0).Rows.Count > 0 Then
                    ObterResultadoLinhaSelecionada()
                End If


            End Try

        End If

    End Sub

    ''' <summary>
    ''' Enter moves focus from start date to end date, and then on to the search box with its text
    ''' selected.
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
    ''' Leaving the start date calls Relaciona so the list matches the new range without waiting for
    ''' a search key.
    ''' </summary>
    Private Sub dtInicio1_Leave(sender As Object, e As EventArgs) Handles dtInicio1.Leave
        Call Relaciona()
    End Sub

    ''' <summary>
    ''' The row with CHAVE 61 in dv gives the minimum search length in its Dados column. With Dados
    ''' "3", typing "ab" does nothing, while "abc" or clearing the box calls Relaciona. With no such
    ''' row, val stays 0 and every change calls Relaciona.
    ''' </summary>
    Private Sub txtParametro1_TextChanged(sender As Object, e As EventArgs) Handles txtParametro1.TextChanged
        Dim val As Integer = 0

        Try

            filtro = "CHAVE = 61"
            dv.RowFilter = filtro


            If dv.Count > 0 Then
                val = dv.Item(0).Row.Item("Dados").ToString
            End If

            If (txtParametro1.Text.Trim().Length >= val OrElse txtParametro1.Text.Trim().Length = 0) Then
                Call Relaciona()
            End If

        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Faturas", _
                                                "Ocorreu um problema ao tentar coletar" + _
                                                " informações do cadastro pelo parâmetro : " + vbCrLf + _
                                                txtParametro1.Text.Trim() + vbCrLf + _
                                                "Se o problema persistir." + vbCrLf + _
                                                "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try

    End Sub

    ''' <summary>
    ''' Pressing Down in either search box jumps to the first cell of the document list so the user
    ''' can keep browsing with the arrow keys.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNVend_.KeyDown, txtParametro1.KeyDown
        If e.KeyCode = Keys.Down Then
            dgNFProcessos.CurrentCell = dgNFProcessos.Rows(0).Cells(0)
            dgNFProcessos.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs once: the first tick disables the timer, drops TopMost, switches to tab index 1 and
    ''' puts the cursor in the search box.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.TopMost = False
        TabControl1.SelectedIndex = 1
        txtParametro1.Focus()
    End Sub

    ''' <summary>
    ''' Picking any of the four search options returns focus to the search box with its text
    ''' selected, so the next keystroke replaces the old term.
    ''' </summary>
    Private Sub optNCli_Click(sender As Object, e As EventArgs) Handles optNCli.Click, optCCli.Click, optDoc.Click, optCOI.Click
        txtParametro1.Focus()
        txtParametro1.SelectAll()
    End Sub

    ''' <summary>
    ''' Applies the same minimum-length rule as txtParametro1, measured on txtNVend_. Its error
    ''' message still reports txtParametro1's text.
    ''' </summary>
    Private Sub txtNVend__TextChanged(sender As Object, e As EventArgs) Handles txtNVend_.TextChanged
        Dim val As Integer = 0

        Try

            filtro = "CHAVE = 61"
            dv.RowFilter = filtro


            If dv.Count > 0 Then
                val = dv.Item(0).Row.Item("Dados").ToString
            End If

            If (txtNVend_.Text.Trim().Length >= val OrElse txtNVend_.Text.Trim().Length = 0) Then
                Call Relaciona()
            End If

        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Faturas", _
                                                "Ocorreu um problema ao tentar coletar" + _
                                                " informações do cadastro pelo parâmetro : " + vbCrLf + _
                                                txtParametro1.Text.Trim() + vbCrLf + _
                                                "Se o problema persistir." + vbCrLf + _
                                                "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Close()
    End Sub

End Class
