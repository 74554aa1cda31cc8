' Runs the requisition form: it sets up the product and document grids, loads configuration keys
' and lets the user search sales documents and edit product lines. Typing in the search boxes or
' leaving the start date calls Relaciona to refill the documents grid dgNFProcessos. Clicking a
' document loads its items into dgvProdutos2, and double-clicking loads it through
' ObterResultadoLinhaSelecionada. Editing a product cell looks the product up and recalculates
' margin and totals. The handlers share form-level state: dv and filtro over dtConfigGeral,
' dsDadosDocumento, dtProduto and _ObterDadosDocumento, so each reader sets dv.RowFilter again
' before it reads.
Imports Solar
Imports Loguin.Entidades
Imports Key.BLL
Imports Solar.Core
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar

Partial Public Class FrmRequisicao
    Inherits System.Windows.Forms.Form


#Region "Variaveis Globais"

#End Region

    ''' <summary>
    ''' Verifica o DataGridView de Produtos se existem linhas, senão exite a label fica visivel.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub VerificaDadosDataGridProdutosVenda()
        ' The label is only shown while the products grid has no rows, so it must be called again
        ' after any step that adds or removes rows.
        If dgvProdutos.RowCount = 0 Then
            lblProdutosVenda.Visible = True
        Else
            lblProdutosVenda.Visible = False
        End If
    End Sub
    Private Sub dgvProdutos_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvProdutos.KeyDown
        ' Enter and Tab are taken over here: SuppressKeyPress stops the grid's own move to the
        ' next cell, and ControlaGrid(False) decides where the cursor goes instead.
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Tab Then

            e.SuppressKeyPress = True
            ControlaGrid(False)
        End If

    End Sub
    Private Sub dgvProdutos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellEndEdit

        ' A row with no CProdX value has no product yet, so nothing is looked up or totalled for
        ' it.
        If dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProdX").Value Is Nothing Then
            If Not tonoGrid Then
                tonoGrid = False
            End If
            Return
        End If

        ' For columns from index 6 on, a discount in vDesc that ends with "%", for example "10%",
        ' goes to ControlaGrid(True) and returns early, skipping the product lookup and totals
        ' below.
        If e.ColumnIndex >= 6 AndAlso dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProdX").Value IsNot Nothing Then
            If ExtencaoSolar.Right(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("vDesc").Value.ToString.Trim, 1) = "%" Then
                ControlaGrid(True)
                Return
            End If
        End If

        If String.IsNullOrEmpty(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value.ToString) Then
            Return
        End If

        If dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value Is Nothing Then Return


        ' Nothing used as a number is zero here, so a CProd whose Val is zero or negative, such as
        ' "0" or "abc", ends the handler.
        If Val(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value) <= Nothing Then
            Return
        End If

        Dim _ProBo As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
        ' Fetches the product whose code is in the current row's CProd cell into the shared
        ' dtProduto, which AlteraProdutoLinha uses next. All other filters are passed empty or
        ' zero.
        dtProduto = _ProBo.ObterRelacaoProdutos(LinhaConexao, "", dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value, "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
        _ProBo = Nothing
        GC.Collect()
        If dtProduto Is Nothing Then Return
        ' Only an edit in the first column, the product code, replaces or clears the line. Edits
        ' in other columns only recalculate the numbers below.
        If e.ColumnIndex = 0 Then

            If dtProduto.Rows.Count > 0 Then
                ' A code that matches a product fills the line from dtProduto and sets
                ' troqueiProduto to mark that the line's product was changed.
                AlteraProdutoLinha(dgvProdutos.CurrentRow.Index)
                troqueiProduto = True

            Else
                ' A code that matches nothing clears the row's content.
                ApagarConteudoLinhaFDP(dgvProdutos.CurrentRow.Index)


            End If
        End If

        ' Keeps the unit price as it stands after this edit in oldValorDoGrid before the margin
        ' and the item total are recomputed.
        oldValorDoGrid = ExtencaoSolar.isNumero(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("vUnCOM").Value.ToString())
        Margem_Lucro_Unitaria(dgvProdutos, dgvProdutos.CurrentRow.Index)

        TotalizaItem()
        VerificaDadosDataGridProdutosVenda()

        Try

            ' After a completed edit the cursor moves to column 0 of the next row, so the user can
            ' type the next code. The last row keeps the cursor.
            If dgvProdutos.CurrentRow.Index < dgvProdutos.Rows.Count - 1 Then

                If dgvProdutos.Rows.Count = dgvProdutos.CurrentRow.Index + 1 Then
                Else
                    dgvProdutos.CurrentCell = dgvProdutos.Item(0, dgvProdutos.CurrentRow.Index + 1)

                End If

            End If

        Catch ex As Exception

        End Try


    End Sub


    ''' <summary>
    ''' Numera as linhas no cabeçalho do grid de documentos.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <remarks></remarks>
    Private Sub dgNFProcessos_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dgNFProcessos.RowPostPaint
        Try
            ' Row numbers are padded with zeros to the digit count of the row total. With 120
            ' rows, row 7 is drawn as "007" so the numbers line up.
            Dim rowNumber As String = (e.RowIndex + 1).ToString()

            While rowNumber.Length < dgNFProcessos.RowCount.ToString().Length
                rowNumber = "0" & rowNumber
            End While

            Dim size As SizeF = e.Graphics.MeasureString(rowNumber, Font)

            ' The header column only grows, to text width plus 20 pixels, so one wide number keeps
            ' the column wide for all rows.
            If dgNFProcessos.RowHeadersWidth < CInt((size.Width + 20)) Then
                dgNFProcessos.RowHeadersWidth = CInt((size.Width + 20))
            End If

            Dim b As Brush = SystemBrushes.ControlText

            ' Drawn 15 pixels in from the row's left edge and centred vertically: a 22-pixel row
            ' with 14-pixel text starts 4 pixels below the row top.
            e.Graphics.DrawString(rowNumber, Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))

        Catch
        Finally
        End Try
    End Sub

    Private Sub dgNFProcessos_KeyDown(sender As Object, e As KeyEventArgs) Handles dgNFProcessos.KeyDown
        If dsPrimeira.Count = 0 Then
        End If


        Dim dgNFProcessos_ As DataGridView = TryCast(sender, DataGridView)
        Dim dtNF As DataTable = TryCast(dgNFProcessos_.DataSource, DataTable)

        ' KeyDown runs before the grid handles the arrow key, so rGrid is the row current when the
        ' key is pressed, the one being left.
        Dim rGrid As Integer = dgNFProcessos_.CurrentRow.Index

        Dim docSelected As String = ""


        ' Up and Down run the same steps on that row. A blank or unreadable Doc1 exits without
        ' touching the database.
        If e.KeyData = Keys.Up Then

            Try
                docSelected = dgNFProcessos.Rows(rGrid).Cells("Doc1").Value.ToString

                If docSelected.Trim = "" Then
                    Exit Sub
                End If

            Catch
                Exit Sub
            End Try

            _ObterDadosDocumento = New Vendas.BLL.ObterDadosDocumentoBo

            Try

                ' Reloads the document named in Doc1 within the dtInicio1 to dtFim1 range as a
                ' "VENDA" document, so the client stored with it can be compared with the grid.
                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(dtInicio1.Value, dtFim1.Value, docSelected, "", "VENDA", "", True, 0, True, False, 0, "DEmis", False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.Todos, Nothing, "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.Todos, 0)

                Dim AlterarES_PRODUTOBo_ As Vendas.BLL.AlterarES_PRODUTOBo = New Vendas.BLL.AlterarES_PRODUTOBo

                ' The client code typed in the grid's CClifor1 cell is compared numerically with
                ' CClifor of the document's first ES_PRODUTOs row. Only a difference triggers a
                ' write.
                If Val(dgNFProcessos.Rows(rGrid).Cells("CClifor1").Value.ToString) <> Val(dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0)("CClifor")) Then
                    Try
                        ' The entity carries only the document number and the new client code. The
                        ' other fields are set to empty or zero before AlterarES_PRODUTO is called
                        ' with it.
                        _ES_PRODUTO = New Key.Entidades.ES_PRODUTO

                        _ES_PRODUTO.Doc = dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0)("Doc").ToString.Trim
                        _ES_PRODUTO.CCliFor = Val(dgNFProcessos.Rows(rGrid).Cells("CClifor1").Value.ToString)

                        _ES_PRODUTO.Tipo = Nothing
                        _ES_PRODUTO.Ref = Nothing
                        _ES_PRODUTO.Espe = 0
                        _ES_PRODUTO.Desab = False

                        AlterarES_PRODUTOBo_._ES_PRODUTO = _ES_PRODUTO
                        AlterarES_PRODUTOBo_.AlterarES_PRODUTO()

                    Catch
                    Finally

                        ' Both objects are set to Nothing in Finally, so a failed update does not
                        ' leave a filled _ES_PRODUTO in the form field.
                        AlterarES_PRODUTOBo_ = Nothing
                        _ES_PRODUTO = Nothing


                    End Try
                End If


            Catch

            Finally

            End Try
        ElseIf e.KeyData = Keys.Down Then

            Try
                docSelected = dgNFProcessos.Rows(rGrid).Cells("Doc1").Value.ToString

                If docSelected.Trim = "" Then
                    Exit Sub
                End If

            Catch
                Exit Sub
            End Try

            _ObterDadosDocumento = New Vendas.BLL.ObterDadosDocumentoBo

            Try
                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(dtInicio1.Value, dtFim1.Value, docSelected, "", "VENDA", "", True, 0, True, False, 0, "DEmis", False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.Todos, Nothing, "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.Todos, 0)

                Dim AlterarES_PRODUTOBo_ As Vendas.BLL.AlterarES_PRODUTOBo = New Vendas.BLL.AlterarES_PRODUTOBo

                ' Same client check and update as the Up branch, for the row being left when
                ' moving down.
                If Val(dgNFProcessos.Rows(rGrid).Cells("CClifor1").Value.ToString) <> Val(dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0)("CClifor")) Then
                    Try
                        _ES_PRODUTO = New Key.Entidades.ES_PRODUTO

                        _ES_PRODUTO.Doc = dsDadosDocumento.Tables("ES_PRODUTOs").Rows(0)("Doc").ToString.Trim
                        _ES_PRODUTO.CCliFor = Val(dgNFProcessos.Rows(rGrid).Cells("CClifor1").Value.ToString)

                        _ES_PRODUTO.Tipo = Nothing
                        _ES_PRODUTO.Ref = Nothing
                        _ES_PRODUTO.Espe = 0
                        _ES_PRODUTO.Desab = False

                        AlterarES_PRODUTOBo_._ES_PRODUTO = _ES_PRODUTO
                        AlterarES_PRODUTOBo_.AlterarES_PRODUTO()

                    Catch
                    Finally

                        AlterarES_PRODUTOBo_ = Nothing
                        _ES_PRODUTO = Nothing


                    End Try
                End If


            Catch

            Finally

            End Try


        End If
    End Sub
    Private Sub dgNFProcessos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgNFProcessos.CellClick
        If e.RowIndex >= 0 AndAlso Not dgNFProcessos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            ' qRowSelecionada keeps the index of the clicked document row for later use by other
            ' handlers.
            qRowSelecionada = e.RowIndex

            ' The items grid is cleared before the query, so a document with no items, or a failed
            ' load, leaves it empty.
            dgvProdutos2.DataSource = Nothing

            Dim PrimeiraDoc As String = dgNFProcessos.Rows(e.RowIndex).Cells("Doc1").Value.ToString
            _ObterDadosDocumento = New Vendas.BLL.ObterDadosDocumentoBo
            VerificaDadosDataGridProdutosVenda2()

            Try
                ' Loads the clicked document's data. A failure is shown in a modal message, and
                ' the item grid is filled in Finally from the ES_PRODUTOS table.
                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(dtInicio1.Value, dtFim1.Value, PrimeiraDoc, "", "VENDA", "", True, 0, True, False, 0, "DEmis", False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.Todos, Nothing, "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.Todos, 0)
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _ObterDadosDocumento = Nothing
                GC.Collect()
                If dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count > 0 Then
                    dgvProdutos2.DataSource = Nothing
                    ' DataSource is set to Nothing and then to the table so the grid rebinds and
                    ' takes the new columns and rows.
                    dgvProdutos2.DataSource = dsDadosDocumento.Tables("ES_PRODUTOS")
                    VerificaDadosDataGridProdutosVenda2()
                End If


            End Try


        End If
    End Sub


    ''' <summary>
    ''' Seleciona a linha que foi dado double_click no data grid 
    '''  Então para os campos com conteudo, 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgNFProcessos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgNFProcessos.CellDoubleClick
        If e.RowIndex >= 0 AndAlso Not dgNFProcessos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            qRowSelecionada = e.RowIndex

            Dim PrimeiraDoc As String = dgNFProcessos.Rows(e.RowIndex).Cells("Doc1").Value.ToString
            _ObterDadosDocumento = New Vendas.BLL.ObterDadosDocumentoBo

            Try
                ' Same query as the single click except for the ninth argument, False here. When
                ' its first table has rows, ObterResultadoLinhaSelecionada takes the selected
                ' document from dsDadosDocumento.
                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(dtInicio1.Value, dtFim1.Value, PrimeiraDoc, "", "VENDA", "", True, 0, False, False, 0, "DEmis", False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.Todos, Nothing, "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.Todos, 0)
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


    Private Sub dtInicio1_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicio1.KeyDown
        ' Enter walks the filter fields in order: start date, end date, then the search text with
        ' its content selected for overwriting.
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

    Private Sub dtInicio1_Leave(sender As Object, e As EventArgs) Handles dtInicio1.Leave

        ' Leaving the start date refreshes the document list with the new range.
        Relaciona()

    End Sub

    Private Sub txtParametro1_TextChanged(sender As Object, e As EventArgs) Handles txtParametro1.TextChanged

        Try

            Dim qtd As Integer = 0


            ' Configuration key 61 holds the least number of characters before a search runs. For
            ' example, with "3", typing "ab" does nothing, "abc" refreshes, and clearing the box
            ' refreshes too.
            filtro = "CHAVE = 61"
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                ' Dados is a string and is converted to Integer implicitly. Without key 61, qtd
                ' stays 0 and every change refreshes.
                qtd = dv.Item(0).Row("Dados").ToString
            End If

            If txtParametro1.Text.Trim.Length >= qtd OrElse txtParametro1.Text.Trim.Length = 0 Then
                Relaciona()
            End If

        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Faturas", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro1.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try


    End Sub

    ''' <summary>
    ''' The four search-type option buttons share this handler, which only returns focus to the
    ''' search box with its text selected.
    ''' </summary>
    Private Sub optNCli_Click(sender As Object, e As EventArgs) Handles optNCli.Click, optCCli.Click, optDoc.Click, optCOI.Click
        txtParametro1.Focus()
        txtParametro1.SelectAll()
    End Sub


    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNVend_.KeyDown, txtParametro1.KeyDown
        ' Down arrow in a search box jumps to the first cell of the documents grid, so results can
        ' be browsed by keyboard.
        If e.KeyCode = Keys.Down Then
            dgNFProcessos.CurrentCell = dgNFProcessos.Rows(0).Cells(0)
            dgNFProcessos.Focus()
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The timer turns itself off on the first tick, so it runs once: it drops TopMost, opens
        ' the second tab and focuses the search box.
        Timer1.Enabled = False
        TopMost = False
        TabControl1.SelectedIndex = 1
        txtParametro1.Focus()
    End Sub

    Private Sub txtNVend__TextChanged(sender As Object, e As EventArgs) Handles txtNVend_.TextChanged
        Try

            Dim qtd As Integer = 0

            ' Uses the same key-61 length rule as the search box, applied to the text in
            ' txtNVend_.
            filtro = "CHAVE = 61"
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                qtd = dv.Item(0).Row("Dados").ToString
            End If

            If txtNVend_.Text.Trim.Length >= qtd OrElse txtNVend_.Text.Trim.Length = 0 Then
                Relaciona()
            End If

        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Faturas", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro1.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try


    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub frmRequisicao_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Turns off the WinForms check that throws when a control is used from a thread other than
        ' the one that created it.
        Control.CheckForIllegalCrossThreadCalls = False
        Call ChecarPermissaoUsuarioModulo()

        EliminarProcesso_Windows("view.alerta", True)


        ' dv is built here over dtConfigGeral and is then reused by this method and the
        ' TextChanged handlers, each of which sets its own RowFilter.
        dv = New Data.DataView(dtConfigGeral)
        filtro = "CHAVE = 616"

        dv.RowFilter = filtro

        ' When key 616 is missing it is created with value "0", the configuration table is
        ' reloaded, and the key is read again from the new data.
        If dv.Count = 0 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo

                Dim res As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(616, "O VENDEDOR SO PODE VER SUAS VENDAS (PEDIDOS/O.S/ORCAMENTOS)", "0", False)

                If res = False Then

                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 616", "O VENDEDOR SO PODE VER SUAS VENDAS (PEDIDOS/O.S/ORCAMENTOS)" & vbNewLine &
                                                                 "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()


                Else
                    Dim _ObterValorChaveConfigBo_ As New ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable

                    dtConfigGeral = _ObterValorChaveConfigBo_.ObterDadosChave("", "")

                    _ObterValorChaveConfigBo_ = Nothing : GC.Collect()

                    dv = New Data.DataView(dtConfigGeral)
                    filtro = "CHAVE = 616"

                    dv.RowFilter = filtro

                    If dv.Count > 0 Then
                        ' Dados is a string, converted implicitly to the type of
                        ' umVendedosopodeversuasvendas. A failed insert sets the flag to False.
                        umVendedosopodeversuasvendas = dv.Item(0).Row("Dados").ToString
                    End If

                End If

            Catch ex As IncluirKey_SysExceptions
                umVendedosopodeversuasvendas = False

                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing : GC.Collect()
            End Try
        Else
            umVendedosopodeversuasvendas = dv.Item(0).Row("Dados").ToString
        End If

        ' Appends the user name to whatever text the label already holds.
        lblUsuario.Text += usuario.NUsuario.ToString

        Try

            Dim versaoAplicacao As Version = My.Application.Info.Version
            ' Shows the assembly version with the logged company's CGC and Fant. If reading those
            ' fails, the catch shows the version alone.
            lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            versaoAplicacao = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try

        ' The date range starts at PrimeiroDiaMes of today, and the end date is computed from that
        ' start date, so the start must be set first.
        dtInicio1.Value = FormatDateTime(PrimeiroDiaMes(Date.Now), DateFormat.ShortDate)

        dtFim1.Value = FormatDateTime(UltimoDiaMes(dtInicio1.Value), DateFormat.ShortDate)

        ' dtProdutosDGV is a table taken from the products grid. dgvProdutosTMP is another
        ' reference to the same grid object, not a copy.
        dtProdutosDGV = GetDataTableFromDataGridView(Me.dgvProdutos)
        dgvProdutosTMP = dgvProdutos

        PFormataGridViewProdutos()

        PFormataGridViewProdutos2()

        PFormataGridViewP()

        VerificaGrid()

        ' Runs btnLimpar's Click handler as if pressed, so the form starts from the state that
        ' button sets.
        btnLimpar.PerformClick()

        VerificaDadosDataGridProdutosVenda2()

        fade_in()
        Maximizar()
        optDoc.Checked = True

        ' The list is filled once with the default range and document search type, after optDoc is
        ' checked.
        Relaciona()
        ' Setting Checked in code does not raise Click, so key 567 is not written here.
        chkUltimosValores.Checked = False


        filtro = "CHAVE = 172"
        dv.RowFilter = filtro


        If dv.Count > 0 Then
            ' Any value of key 172 other than "0" turns the flag on. A missing key leaves it at
            ' its prior value.
            If (dv.Item(0).Row("Dados").ToString) <> "0" Then
                apenasoVendedorPodealteraroDocumento = True
            Else
                apenasoVendedorPodealteraroDocumento = False
            End If
        End If


        filtro = "CHAVE = 627"

        dv.RowFilter = filtro

        ' Key 627 holds the number of days for the pending-conversion alert. It is created with
        ' "0" when missing, which leaves the alert off.
        If dv.Count = 0 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo

                Dim res As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(627, "DIAS PARA ALERTAR DE DOCUMENTOS PENDENTES DE CONVERSÃO (PEDIDO E ORÇAMENTO)", "0", False)

                If res = False Then

                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 627", "DIAS PARA ALERTAR DE DOCUMENTOS PENDENTES DE CONVERSÃO (PEDIDO E ORÇAMENTO)" & vbNewLine &
                                                                 "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()


                Else
                    diasAvisoOrcamentoPedidoPendenteConversao = 0

                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing : GC.Collect()
            End Try
        Else

            ' Val turns empty or non-numeric text into 0, so only a positive number of days turns
            ' on the alert below.
            If Val(dv.Item(0).Row("Dados").ToString) > 0 Then
                diasAvisoOrcamentoPedidoPendenteConversao = Val(dv.Item(0).Row("Dados").ToString)
            Else
                diasAvisoOrcamentoPedidoPendenteConversao = 0
            End If

        End If

        If diasAvisoOrcamentoPedidoPendenteConversao > 0 Then
            ' The command line runs View.Alerta.exe from the assembly's folder. Its arguments are
            ' the connection string with the Jet provider prefix removed, the company CGC, the
            ' user code and the number of days, separated by spaces.
            Dim linhaAplicacao As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim.ToUpper()) & "\View.Alerta.exe" & " " & LinhaConexao.Replace("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=", "") & " " & DadosEmpresaLogada.CGC & " " & usuario.CUsuario & " " & diasAvisoOrcamentoPedidoPendenteConversao
            ' Shell starts the program minimized without focus and does not wait for it, so
            ' loading continues at once.
            Call Shell(linhaAplicacao, AppWinStyle.MinimizedNoFocus)
        End If

        tm1.Enabled = True
    End Sub

    Private Sub chkUltimosValores_Click(sender As Object, e As EventArgs) Handles chkUltimosValores.Click
        Dim _AlterarValorKey_SysBo As New AlterarValorKey_SysBo

        ' Writes 1 or 0 to key 567 from the box's new state. A failed write throws before the
        ' reload below.
        Dim ok As Boolean = _AlterarValorKey_SysBo.AlterarValorKey_Sys(If(chkUltimosValores.Checked, 1, 0), "567")
        If ok = False Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If

        Dim _ObterValorChaveConfigBo_ As New ObterValorChaveConfigBo
        dtConfigGeral = New DataTable

        ' Replaces dtConfigGeral with a fresh read of all keys, so code that reads this table
        ' later sees the new value.
        dtConfigGeral = _ObterValorChaveConfigBo_.ObterDadosChave("", "")
        _ObterValorChaveConfigBo_ = Nothing : _AlterarValorKey_SysBo = Nothing : GC.Collect()
    End Sub


End Class
