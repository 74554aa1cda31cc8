' Event handlers and helpers for the service-order form's grids. VerificaGridgridServicos colors
' each service row by whether it has data, and VerificaGridgridProdutosOSa clamps each product
' row's quantity to what is still pending and sums the ticked rows into
' txtSomaProdutosSelecionados. The dgvProdutos handlers open the price and technician windows,
' delete rows after confirmation, and swap hover icons. Those icons depend on the CTec value that
' the technician window sets when it closes. The remaining methods style two grids and paint
' zero-padded row numbers into the row headers.
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Key.LOG.KeyLogBO

Partial Public Class frmOrdemDeServico
    Inherits Form

    Public Sub VerificaGridgridServicos()
        ' With no rows, only the empty-grid label is shown and no cell is recolored.
        If dgServicos.Rows.Count = 0 Then
            lblMensagemServico.Visible = True
        Else
            lblMensagemServico.Visible = False
            Dim txVTem As String = ""
            For qq As Integer = 0 To dgServicos.RowCount - 1
                ' Rows whose IDS cell is empty, such as the new-row placeholder, are skipped
                ' entirely.
                If dgServicos.Rows(qq).Cells("IDS").Value IsNot Nothing Then
                    Dim T_ As String = ""

                    ' A null TT or VV value throws on ToString; the empty Catch leaves the text as
                    ' "", so that row counts as having no data.
                    Try
                        T_ = dgServicos.Rows(qq).Cells("TT").Value.ToString.Trim
                    Catch ex As Exception

                    End Try


                    Dim V_ As String = ""
                    Try
                        V_ = dgServicos.Rows(qq).Cells("VV").Value.ToString.Trim
                    Catch ex As Exception

                    End Try
                    ' The two tests are complementary, so every row with an IDS value ends up
                    ' green when either field has text, or pale red when both are blank.
                    If T_.Trim <> "" OrElse V_.Trim <> "" Then
                        dgServicos.Rows(qq).Cells("DocS").Style.ForeColor = Color.Green
                    End If
                    If T_.Trim = "" AndAlso V_.Trim = "" Then
                        dgServicos.Rows(qq).Cells("DocS").Style.ForeColor = Color.FromArgb(255, 192, 192)
                    End If
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' The total is written to txtSomaProdutosSelecionados even when the grid is empty, so it then
    ''' shows zero.
    ''' </summary>
    Public Sub VerificaGridgridProdutosOSa()

        Dim vTotaldosselec As Double = 0

        If dgProdutosOSa.Rows.Count = 0 Then
            lblMensagemProdutos3.Visible = True
        Else
            lblMensagemProdutos3.Visible = False

            ' The quantity cells are converted implicitly from their text, outside any Try, so
            ' they must hold numbers readable in the current culture.
            For qq As Integer = 0 To dgProdutosOSa.RowCount - 1
                If dgProdutosOSa.Rows(qq).Cells("CProdOSA").Value IsNot Nothing Then
                    Dim oQuant As Double = 0.0

                    oQuant = dgProdutosOSa.Rows(qq).Cells("QuantOSA").Value.ToString.Trim - dgProdutosOSa.Rows(qq).Cells("AtendOSA").Value.ToString.Trim

                    Dim quantOSAEst As Double = 0
                    Dim oAtend As Double = 0.0
                    Dim quantEstepedo As Double = 0.0
                    Dim quantDisp As Double = 0.0

                    quantOSAEst = dgProdutosOSa.Rows(qq).Cells("quantOSAEstepe").Value.ToString()
                    oAtend = dgProdutosOSa.Rows(qq).Cells("atendOSA").Value.ToString()
                    ' Pending quantity is the quantOSAEstepe value minus what was already served.
                    ' For example, 10 minus 7 gives 3.
                    quantEstepedo = quantOSAEst - oAtend
                    quantDisp = dgProdutosOSa.Rows(qq).Cells("QuantOSA").Value.ToString()

                    ' A requested quantity above the pending amount is cut back in the cell
                    ' itself. Continuing the example, a QuantOSA of 5 becomes 3.
                    If quantDisp > quantEstepedo Then
                        dgProdutosOSa.Rows(qq).Cells("QuantOSA").Value = quantEstepedo
                        quantDisp = quantEstepedo

                    End If
                    oQuant = quantDisp

                    ' Zero or negative means nothing is left to convert. The cell is tinted and
                    ' keeps its value unformatted, and the row total below comes out as zero or
                    ' negative.
                    If oQuant <= 0.0 Then
                        dgProdutosOSa.Rows(qq).Cells("QuantOSA").Style.ForeColor = Color.FromArgb(255, 192, 192)
                        dgProdutosOSa.Rows(qq).Cells("QuantOSA").ToolTipText = "O produto ou serviço desta linha já foi totalmente convertido."
                    Else

                        dgProdutosOSa.Rows(qq).Cells("QuantOSA").Value = FormatNumber(oQuant, 2)
                        dgProdutosOSa.Rows(qq).Cells("QuantOSA").ToolTipText = "O produto ou serviço desta linha está disponível para ser convertido."

                    End If

                    ' The row total is quantity times unit price, rounded to two decimals, for
                    ' example 3 × 12.5 giving 37.50.
                    dgProdutosOSa.Rows(qq).Cells("vTotOSA").Value = FormatNumber(oQuant * dgProdutosOSa.Rows(qq).Cells("vUn1OSA").Value.ToString(), 2)

                    ' FecharPOSA is normalised to False whenever it is missing, empty or cannot be
                    ' tested as a string, so the Boolean read below always has a value.
                    Try
                        If dgProdutosOSa.Rows(qq).Cells("FecharPOSA").Value Is Nothing OrElse String.IsNullOrEmpty(dgProdutosOSa.Rows(qq).Cells("FecharPOSA").Value) Then
                            dgProdutosOSa.Rows(qq).Cells("FecharPOSA").Value = False
                        End If
                    Catch ex As Exception
                        dgProdutosOSa.Rows(qq).Cells("FecharPOSA").Value = False
                    End Try
                    Dim temmarcado As Boolean = dgProdutosOSa.Rows(qq).Cells("FecharPOSA").Value
                    If temmarcado Then
                        ' Only ticked rows add to the total, read back from the already formatted
                        ' vTotOSA text.
                        vTotaldosselec = vTotaldosselec + CDbl(dgProdutosOSa.Rows(qq).Cells("vTotOSA").Value)
                    End If


                End If
            Next
            ' The flag makes the header checkbox get built only on the first call that finds rows,
            ' not on every refresh.
            If jaFIzissonocaralho = False Then
                CheckboxNoHeaderPOSA()
                jaFIzissonocaralho = True
            End If

        End If
        txtSomaProdutosSelecionados.Text = FormatNumber(vTotaldosselec, 2)
    End Sub
    Private Sub dgvProdutos_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellDoubleClick

        Dim FPreco As View.Fiscal.frmPrecosProdutosVendidos = Nothing
        Try

            ' Header clicks, the new-row placeholder and row-header clicks are ignored.
            If (Not (e.RowIndex >= 0) OrElse dgvProdutos.Rows(e.RowIndex).IsNewRow) OrElse e.ColumnIndex < 0 Then Return

            ' Only a double-click on column 5 opens the price window. All other columns do nothing
            ' here.
            If e.ColumnIndex = 5 Then
                Try
                    FPreco.Dispose()
                    FPreco = Nothing
                Catch ex As Exception

                End Try
                ' The new window receives the company, configuration, user and connection context
                ' and the clicked row's CProd code.
                FPreco = New View.Fiscal.frmPrecosProdutosVendidos
                FPreco.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                FPreco.dtConfigGeral = dtConfigGeral
                FPreco._pathApp = _pathApp
                FPreco.executavelUninfe = executavelUninfe
                FPreco.permissaoUsuario = permissaoUsuario
                FPreco.usuario = usuario
                FPreco._CProd = dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value
                FPreco.DadosEmpresaLogada = DadosEmpresaLogada
                FPreco.LinhaConexao = LinhaConexao
                FPreco.ShowInTaskbar = True
                ' The customer code is passed only when the text box holds a positive number, so
                ' an empty box leaves it unset.
                If Val(txtCClifor.Text.Trim) > 0 Then
                    FPreco.oCCLifor = Val(txtCClifor.Text.Trim)
                End If
                Wait.BLL.Wait.Close()
                ' The window is modal, and any failure while preparing it is swallowed silently.
                FPreco.ShowDialog()

            End If


        Catch ex As Exception

        End Try

    End Sub

    Private Sub dgvProdutos_CellClick(sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellClick

        If (Not (e.RowIndex >= 0) OrElse dgvProdutos.Rows(e.RowIndex).IsNewRow) OrElse e.ColumnIndex < 0 Then Return

        ' The clicked row index is kept in qRowSelecionada, which the deletion branch below relies
        ' on.
        qRowSelecionada = e.RowIndex

        dtProduto = Nothing
        ' dtProduto starts empty on every click. The detail boxes at the end are filled only if it
        ' has rows by then.
        dtProduto = New System.Data.DataTable

        ' Columns 0 and 2 to 7 load the product details for the row's CProd code. The image
        ' columns 10 and 11 are handled separately below.
        If e.ColumnIndex = 0 OrElse e.ColumnIndex = 2 OrElse e.ColumnIndex = 3 OrElse e.ColumnIndex = 4 OrElse e.ColumnIndex = 5 OrElse e.ColumnIndex = 6 OrElse e.ColumnIndex = 7 Then
            toEditandoaCelula = True
            If dtProduto.Rows.Count = 0 Then
                Dim oProduto As Integer = 0
                Dim oRef As String = ""
                Try

                    If e.ColumnIndex <> 1 Then
                        oProduto = dgvProdutos.Rows(qRowSelecionada).Cells("CProd").Value.ToString.Trim
                    Else
                        If e.ColumnIndex = 1 Then
                            oRef = dgvProdutos.Rows(qRowSelecionada).Cells("Ref").Value.ToString.Trim
                        End If
                    End If

                Catch ex As Exception

                End Try
                ' If reading the code fails, DadosDoProduto is called with product 0 and an empty
                ' reference.
                DadosDoProduto(oProduto, False, oRef)

            End If
        End If

        ' Column 10 is the trash icon and deletes the row after a Yes/No confirmation.
        If e.ColumnIndex = 10 Then
            If dgvProdutos.CurrentRow.IsNewRow = False Then
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Produto ?", MMBoxType.Information, MMBoxBtns.YesNo, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Dim Resposta As DialogResult = frmModalGlobal.DialogResult
                ' Answering No returns focus to the form and leaves the grid untouched.
                If Resposta = System.Windows.Forms.DialogResult.No Then

                    Me.Select()
                    Exit Sub
                End If
                _ObterServicos_Tecnico = New Vendas.BLL.ObterServicos_TecnicoBo
                Try
                    If Not dgvProdutos.Rows(qRowSelecionada).Cells("CProd").Value Is Nothing Then
                        Try
                            ' Looks up technician service movements for this document number and
                            ' product code.
                            dtServicosTec = _ObterServicos_Tecnico.ObterServicos_Tecnico(Nothing, Nothing, 0, "", txtDoc.Text.Trim, Nothing, dgvProdutos.Rows(qRowSelecionada).Cells("CProd").Value.ToString.Trim, 0, 0, 0, "", "", 0, 0, "")
                        Catch ex As Exception

                        End Try
                        ' When linked movements exist, a second question decides whether they are
                        ' removed too. The row itself is deleted either way.
                        If dtServicosTec.Rows.Count > 0 Then
                            frmModalGlobal = New MetroMessageBox("Preste Atenção !!!", "Este Serviço tem Movimento(s) de Serviço de Mão de Obra vinculada a ele. " & vbNewLine & "Se optar por SIM, este(s) movimento(s) será(ão) Totalmente Removidos." & vbNewLine & "Deseja remover este(s) Movimento(s) Vinculado ao Serviço que vai Excluir ?", MMBoxType.Information, MMBoxBtns.YesNo, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            Dim Resposta2 As DialogResult = frmModalGlobal.DialogResult
                            If Resposta2 = System.Windows.Forms.DialogResult.Yes Then
                                RemoverServicosTecnicoOS(CInt(dgvProdutos.Rows(qRowSelecionada).Cells("CProd").Value.ToString.Trim), dgvProdutos.Rows(qRowSelecionada).Cells("NProd").Value.ToString.Trim, "")
                            End If
                        End If

                    End If
                Catch ex As Exception
                    ' Any error from the lookup or removal is shown, and the deletion below still
                    ' happens.
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MMBoxType.Critical, MMBoxBtns.YesNo, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try

                dgvProdutos.Rows.RemoveAt(dgvProdutos.CurrentRow.Index)
                dgvProdutos.Refresh()
                ' After the row is removed, totals and the products-grid check are recomputed and
                ' timer tm2 is started.
                TotalizaItem(False)
                VerificaDadosDataGridProdutosVenda()
                tm2.Enabled = True

            End If
        End If

        ' Column 11 opens the technician window, but only for rows whose imTec Tag is the "s"
        ' string. Is compares references, so the Tag must hold that same string instance.
        If e.ColumnIndex = 11 Then

            If dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("imTec").Tag Is "s" Then

                Try
                    ' A window that already holds data is reused so its entries survive. An empty
                    ' one is disposed and replaced, and a missing one raises here and is created
                    ' in the Catch.
                    If oFrmTecnicoOS.temDados = False Then
                        Me.oFrmTecnicoOS.Dispose()
                        Me.oFrmTecnicoOS = Nothing
                        Me.oFrmTecnicoOS = New frmTecnicosOS()

                    Else
                        Me.oFrmTecnicoOS.temDados = True
                    End If
                Catch ex As Exception
                    Me.oFrmTecnicoOS = New frmTecnicosOS()
                End Try

                frmTecnicosOS.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                Me.oFrmTecnicoOS.dtConfigGeral = dtConfigGeral
                Me.oFrmTecnicoOS._pathApp = _pathApp
                Me.oFrmTecnicoOS.executavelUninfe = executavelUninfe
                Me.oFrmTecnicoOS.permissaoUsuario = Me.permissaoUsuario
                Me.oFrmTecnicoOS.usuario = Me.usuario
                Me.oFrmTecnicoOS.DadosEmpresaLogada = Me.DadosEmpresaLogada
                Me.oFrmTecnicoOS.LinhaConexao = Me.LinhaConexao
                Me.oFrmTecnicoOS.ShowInTaskbar = True


                Me.oFrmTecnicoOS.LinhaID = Val(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value.ToString)
                Me.oFrmTecnicoOS.txtTServ.Text = FormatNumber(ExtencaoSolar.isNumero(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("vProd").Value.ToString), 2)
                Me.oFrmTecnicoOS.txtOS.Text = txtDoc.Text.Trim
                ' The service label joins the product code zero-padded to 5 digits with its name,
                ' for example "00042-" followed by the name.
                Me.oFrmTecnicoOS.txtServico.Text = ExtencaoSolar.ZeroFill(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value.ToString.Trim, 5) & "-" & dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("NProd").Value.ToString.Trim

                ' In repeat mode the vehicles table is passed and the customer box is locked.
                If repetindo = True Then
                    Me.oFrmTecnicoOS.toRepetindo = True
                    Me.oFrmTecnicoOS.dtVeiculos = dtVeiculos
                    txtCClifor.Enabled = False
                    Me.oFrmTecnicoOS.txtcliente = txtCClifor.Text.Trim
                Else
                    Me.oFrmTecnicoOS.toRepetindo = False
                    Me.oFrmTecnicoOS.dtVeiculos = Nothing
                End If
                ' conseguir a numero de os
                Try
                    If repetindo = False Then

                        ' Outside repeat mode, a row already tied to a document takes that number
                        ' as its order number. Its technician links are loaded only if the window
                        ' has none yet.
                        If dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("Documento").Value.ToString.Trim <> "" Then
                            Me.oFrmTecnicoOS.txtOS.Text = dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("Documento").Value.ToString.Trim
                            Me.oFrmTecnicoOS.oCServ = Val(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value.ToString.Trim)
                            If Me.oFrmTecnicoOS.ListaTecniCoseServicos.Count = 0 Then
                                ' This call fills the form-level ListaTecniCoseServicos, which is
                                ' handed over only when it ends up non-empty.
                                ServicoTecnicoRelacaoPraAddaoForm(Me.oFrmTecnicoOS.txtOS.Text, Me.oFrmTecnicoOS.oCServ, False)
                                If ListaTecniCoseServicos.Count > 0 Then
                                    Me.oFrmTecnicoOS.ListaTecniCoseServicos = ListaTecniCoseServicos
                                    Me.oFrmTecnicoOS.temDados = True
                                End If
                            End If

                        End If
                    End If
                Catch ex As Exception

                End Try

                ' While btnEditar is tagged "sim", the window opens in edit mode with the service
                ' code and the short emission date. It gets the form's list if it has none of its
                ' own.
                If btnEditar.Tag Is "sim" Then
                    Me.oFrmTecnicoOS.ToEditandoItem = True
                    If Me.oFrmTecnicoOS.ListaTecniCoseServicos.Count = 0 Then
                        Me.oFrmTecnicoOS.ListaTecniCoseServicos = ListaTecniCoseServicos
                        Me.oFrmTecnicoOS.temDados = True
                    End If

                    Me.oFrmTecnicoOS.oCServ = Val(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value.ToString.Trim)
                    Me.oFrmTecnicoOS.dtEmissaoOS = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)
                End If

                Me.oFrmTecnicoOS.ShowDialog()


                ' CTec records whether technicians are attached (1) or not (0). The hover handlers
                ' use it to choose the icon colour.
                If Me.oFrmTecnicoOS.temDados Then
                    dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CTec").Value = 1
                Else
                    dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CTec").Value = 0
                End If

            End If
        End If


        ' The detail boxes are cleared on every click, so columns that load no product leave them
        ' blank or zero.
        txtOriginal_.Text = ""
        txtObs_.Text = ""
        txtFiscal_.Text = FormatNumber(0, 8)
        txtFisico_.Text = FormatNumber(0, 8)
        txtFabrica.Text = FormatNumber(0, 2)


        If dtProduto.Rows.Count > 0 Then
            txtOriginal_.Text = dtProduto.Rows(0).Item("Original").ToString.Trim
            txtObs_.Text = dtProduto.Rows(0).Item("Obs").ToString.Trim
            ' Fiscal and physical stock show 8 decimals. The factory value goes through isNumero
            ' before being formatted to 2 decimals.
            txtFiscal_.Text = FormatNumber(dtProduto.Rows(0).Item("Fiscal").ToString.Trim, 8)
            txtFisico_.Text = FormatNumber(dtProduto.Rows(0).Item("Fisico").ToString.Trim, 8)
            txtFabrica.Text = FormatNumber(ExtencaoSolar.isNumero(dtProduto.Rows(0).Item("Fabrica").ToString), 2)
        End If

    End Sub

    Private Sub dgvProdutos_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvProdutos.Enter

        ' tonoGrid marks that focus is inside the products grid.
        tonoGrid = True

    End Sub

    Private Sub dgvProdutos_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvProdutos.Leave

        ' An empty grid keeps tonoGrid unchanged, because the method exits before it is reset.
        If dgvProdutos.Rows.Count = 0 Then Exit Sub
        Try
            tonoGrid = False
            'Conferir se o item foi totalizado
            If linhaTotalizada <> dgvProdutos.CurrentCell.RowIndex OrElse txtSubTotal.Text.Trim = "0,00" Then
                ' The item is totalled again when the current row is not the last one totalled, or
                ' when the subtotal still shows "0,00". Errors, such as having no current cell,
                ' are ignored.
                TotalizaItem(False)
            End If
        Catch
        End Try


    End Sub

    Private Sub dgvProdutos_CellMouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseLeave

        If Not (e.RowIndex >= 0) OrElse dgvProdutos.Rows(e.RowIndex).IsNewRow OrElse e.ColumnIndex < 0 Then Return
        ' Leaving the trash column restores the black icon that CellMouseEnter turned red.
        If e.ColumnIndex = 10 Then
            dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.Resources.lixeira16Preto
        End If
        Try
            ' On leave, the technician icon shows the resting state: green when CTec is above
            ' zero, red otherwise. A missing CTec value throws and is ignored.
            If e.ColumnIndex = 11 Then
                If Val(dgvProdutos.Rows(e.RowIndex).Cells("ctec").Value.ToString.Trim) > 0 Then
                    If dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Tag Is "s" Then
                        dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.Resources.tecnico16verde
                    End If
                Else
                    If dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Tag Is "s" Then
                        dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.Resources.tecnico16vermelho
                    End If
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub

    Private Sub dgvProdutos_CellMouseEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseEnter

        If Not (e.RowIndex >= 0) OrElse dgvProdutos.Rows(e.RowIndex).IsNewRow OrElse e.ColumnIndex < 0 Then Return
        ' Hovering the trash column shows the red icon as a delete cue.
        If e.ColumnIndex = 10 Then
            dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.Resources.lixeira16Vermeho
        End If

        Try
            ' On enter, the colours are the reverse of the resting state, so a row with
            ' technicians turns red and one without turns green while hovered.
            If e.ColumnIndex = 11 Then
                If Val(dgvProdutos.Rows(e.RowIndex).Cells("ctec").Value.ToString.Trim) > 0 Then
                    If dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Tag Is "s" Then
                        dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.Resources.tecnico16vermelho
                    End If
                Else
                    If dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Tag Is "s" Then
                        dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.Resources.tecnico16verde
                    End If
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Sets header, row and alternating colours and a bold font on dgvProdutos and turns off
    ''' automatic column generation. The second GridColor assignment wins, so the lines end up
    ''' silver.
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

            .GridColor = Color.Blue 'linhas de sepação de cada celula
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold) 'definindo a fonte do grid
            .DefaultCellStyle.ForeColor = Color.Black ' definintio a cor da fonte 
            .RowsDefaultCellStyle.BackColor = Color.White ' cor default do grid
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption 'cor da linha alternada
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
    ''' Same styling as PFormataGridViewProdutos, applied to dgvProdutos2.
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

            .GridColor = Color.Blue 'linhas de sepação de cada celula
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold) 'definindo a fonte do grid
            .DefaultCellStyle.ForeColor = Color.Black ' definintio a cor da fonte 
            .RowsDefaultCellStyle.BackColor = Color.White ' cor default do grid
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption 'cor da linha alternada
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
    ''' Paints the 1-based row number in the row header, zero-padded to the digit count of RowCount.
    ''' With 120 rows, for example, row 5 shows "005".
    ''' </summary>
    Private Sub dgvProdutos_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvProdutos.RowPostPaint
        Try
            Dim Strl As String = (e.RowIndex + 1).ToString
            While Strl.Length < dgvProdutos.RowCount.ToString.Length
                Strl = "0" + Strl
            End While
            Dim stringSize As SizeF = e.Graphics.MeasureString(Strl, Me.Font)
            ' The header only grows to fit the text plus 20 pixels and never shrinks back.
            If dgvProdutos.RowHeadersWidth < CInt(stringSize.Width + 20) Then
                dgvProdutos.RowHeadersWidth = CInt(stringSize.Width + 20)
            End If

            Dim b As Brush = SystemBrushes.ControlText
            ' The number is drawn 15 pixels from the row's left edge and centred vertically.
            ' Drawing errors are swallowed so painting never fails.
            e.Graphics.DrawString(Strl, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - stringSize.Height) / 2.0F))
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Same row numbering and header widening as for dgvProdutos, applied to dgServicos.
    ''' </summary>
    Private Sub dgServicos_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgServicos.RowPostPaint
        Try
            Dim Strl As String = (e.RowIndex + 1).ToString
            While Strl.Length < dgServicos.RowCount.ToString.Length
                Strl = "0" + Strl
            End While
            Dim stringSize As SizeF = e.Graphics.MeasureString(Strl, Me.Font)
            If dgServicos.RowHeadersWidth < CInt(stringSize.Width + 20) Then
                dgServicos.RowHeadersWidth = CInt(stringSize.Width + 20)
            End If

            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(Strl, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - stringSize.Height) / 2.0F))
        Catch ex As Exception
        End Try

    End Sub

End Class
