' Product lookup form logic that filters a product list as the user types and previews the chosen
' product's record in the detail boxes. Option buttons and the F8/F9 keys pick the search mode,
' and the two parameter boxes re-run RelacaoViewProdutosSemCamadas once the text reaches a minimum
' length read from the general configuration. Clicking or arrowing through the result lists calls
' ObterDadosLinhaSelecionadaSemCamadas in preview mode (paginar False) and refreshes the grouped
' and similar lists. Double-click or Enter calls it with paginar True, which reloads dtProduto for
' that code and closes the form. Both modes read the form-level dtProduto table, so a search must
' have filled it first.
Imports Cadastro.BLL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Wait.BLL
Imports Solar.Core
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing


Partial Public Class frmConsultaProdutos
    Inherits Form

#Region "Regras do Form"
    ''' <summary>
    ''' Finds the product whose Cprod equals linha in dtProduto and then either fills the detail
    ''' boxes (paginar False) or commits the choice (paginar True). Nothing happens unless one of
    ''' the result lists has items. A negative code exits silently, zero shows a validation message,
    ''' and only positive codes are looked up. If no row matches, the thrown
    ''' ObterRelacaoProdutosExceptions is caught below and shown as an error dialog.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionadaSemCamadas(linha As Integer, Optional paginar As Boolean = True)
        ' Reset first because the previous product's stock colouring may have left white text in
        ' these two boxes.
        txtFiscal_.ForeColor = Color.Black
        txtFisico_.ForeColor = Color.Black
        If (lstResultado.Items.Count > 0 OrElse lstResultadoCK.Items.Count > 0) Then
            If Val(linha) < 0 Then
                Exit Sub
            End If
            Select Case linha
                Case Is > 0
                    Try
                        Dim dtProdutoLinha As New DataTable
                        Dim dv As New DataView(dtProduto)
                        ' Numeric filter on the code, e.g. linha 42 gives "Cprod = 42"; ToTable
                        ' copies the at most matching rows so the shared dtProduto is not changed.
                        Dim fil$ = "Cprod = " & linha
                        dv.RowFilter = fil
                        If dv.Count > 0 Then
                            dtProdutoLinha = dv.ToTable
                        End If
                        ' The filter is cleared before the view is released so nothing else sees
                        ' the narrowed view.
                        dv.RowFilter = ""
                        dv.Dispose()
                        GC.Collect()
                        If dtProdutoLinha.Rows.Count > 0 Then
                            'MODO SELEÇÃO SIMPLES A PARTIR DO DATARESULT
                            If paginar = False Then

                                txtUltReajuste.Text = "__/__/____"
                                txtCProd_.Text = ""
                                txtRef_.Text = ""
                                txtOriginal_.Text = ""
                                txtUltimoFornecedor.Text = ""
                                txtGrupo_.Text = ""
                                txtSubGrupo.Text = ""
                                txtSecao_.Text = ""
                                txtUN_.Text = ""
                                txtLocal_.Text = ""
                                txtMinimo_.Text = "0,00"
                                txtMinimo_.Text = "0,00"
                                txtFiscal_.Text = "0,00"
                                txtFisico_.Text = "0,00"
                                txtVencimento_.Text = "__/__/____"
                                txtNCM_.Text = ""
                                txtSTCOFINS_.Text = ""
                                txtSTICMS_.Text = ""
                                txtSTPIS_.Text = ""
                                txtVPrazo_.Text = "0,00"
                                txtVVista_.Text = "0,00"
                                txtVMinimo_.Text = "0,00"
                                txtVPromo_.Text = "0,00".PadLeft(5, "0"c)
                                txtDeposito.Text = "0,00"
                                txtConsignado.Text = "0,00"
                                txtEmprestado.Text = "0,00"
                                txtReserva.Text = "0,00"

                                ' Supplier code is zero-filled to five digits for display and then
                                ' read back with Val to load the supplier details, e.g. "7" shows
                                ' as "00007" and is passed as 7.
                                txtUltimoFornecedor.Text = ZeroFill(dtProdutoLinha.Rows(0)("CClifor").ToString.Trim(), 5)
                                DadosDaFornecedor(CInt(Val(txtUltimoFornecedor.Text.Trim())), 0)

                                txtObs_.Text = dtProdutoLinha.Rows(0)("Obs").ToString.Trim()
                                txtCProd_.Text = dtProdutoLinha.Rows(0)("CProd").ToString.Trim().PadLeft(5, "0"c)
                                txtRef_.Text = dtProdutoLinha.Rows(0)("Ref").ToString.Trim()
                                txtOriginal_.Text = dtProdutoLinha.Rows(0)("Original").ToString.Trim()
                                txtGrupo_.Text = dtProdutoLinha.Rows(0)("NGru").ToString.Trim()
                                txtSubGrupo.Text = dtProdutoLinha.Rows(0)("NSub").ToString.Trim()
                                txtSecao_.Text = dtProdutoLinha.Rows(0)("NSec").ToString.Trim()
                                txtUN_.Text = dtProdutoLinha.Rows(0)("UN").ToString.Trim()
                                txtLocal_.Text = dtProdutoLinha.Rows(0)("Local").ToString.Trim()
                                ' isNumero guards the numeric columns before FormatNumber;
                                ' quantities and prices show 2 decimals, while fiscal and physical
                                ' stock show 8.
                                txtMaximo_.Text = FormatNumber(isNumero(dtProdutoLinha.Rows(0)("QMaximo").ToString.Trim), 2)
                                txtMinimo_.Text = FormatNumber(isNumero(dtProdutoLinha.Rows(0)("QMinimo").ToString.Trim), 2)
                                txtFiscal_.Text = FormatNumber(isNumero(dtProdutoLinha.Rows(0)("Fiscal").ToString.Trim), 8)
                                txtFisico_.Text = FormatNumber(isNumero(dtProdutoLinha.Rows(0)("Fisico").ToString.Trim), 8)
                                txtVPrazo_.Text = FormatNumber(isNumero(dtProdutoLinha.Rows(0)("Venda").ToString.Trim), 2)
                                txtVVista_.Text = FormatNumber(isNumero(dtProdutoLinha.Rows(0)("VVista").ToString.Trim), 2)
                                txtVMinimo_.Text = FormatNumber(isNumero(dtProdutoLinha.Rows(0)("VMinimo").ToString.Trim), 2)
                                txtVPromo_.Text = FormatNumber(isNumero(dtProdutoLinha.Rows(0)("VPromo").ToString.Trim), 2)
                                txtVencimento_.Text = dtProdutoLinha.Rows(0)("Peso").ToString.Trim()
                                txtNCM_.Text = dtProdutoLinha.Rows(0)("NCM").ToString.Trim()
                                txtSTCOFINS_.Text = dtProdutoLinha.Rows(0)("CSTCOFINS").ToString.Trim()
                                txtSTICMS_.Text = dtProdutoLinha.Rows(0)("CST").ToString.Trim()
                                txtSTPIS_.Text = dtProdutoLinha.Rows(0)("CSTPIS").ToString.Trim()

                                ' These four stock columns go to FormatNumber without isNumero, so
                                ' an empty or non-numeric value here raises an exception that the
                                ' outer catch, which only handles ObterRelacaoProdutosExceptions,
                                ' does not handle.
                                txtDeposito.Text = FormatNumber(dtProdutoLinha.Rows(0)("Depos").ToString.Trim(), 2)
                                txtConsignado.Text = FormatNumber(dtProdutoLinha.Rows(0)("Consig").ToString.Trim(), 2)
                                txtEmprestado.Text = FormatNumber(dtProdutoLinha.Rows(0)("Empres").ToString.Trim(), 2)
                                txtReserva.Text = FormatNumber(dtProdutoLinha.Rows(0)("Reserva").ToString.Trim(), 2)

                                ' An empty or unparseable last-adjustment date falls back to the
                                ' blank date mask instead of stopping the preview.
                                Try
                                    txtUltReajuste.Text = FormatDateTime(CDate(dtProdutoLinha.Rows(0)("DUReaj").ToString()), DateFormat.ShortDate)
                                Catch ex As Exception
                                    txtUltReajuste.Text = "__/__/____"
                                End Try
                                txtCMC.Text = FormatNumber(isNumero(dtProdutoLinha.Rows(0)("CMC").ToString.Trim), 2)
                                txtFabrica.Text = FormatNumber(isNumero(dtProdutoLinha.Rows(0)("Fabrica").ToString.Trim), 2)
                                ' Stock colouring: when Bitola is "C" both stock boxes are
                                ' green-yellow with black text; otherwise each box is red when its
                                ' value is zero and blue when not, with white text in either case.
                                If dtProdutoLinha.Rows(0)("Bitola").ToString.Trim = "C" Then
                                    txtFiscal_.BackColor = Color.GreenYellow
                                    txtFisico_.BackColor = Color.GreenYellow
                                    txtFiscal_.ForeColor = Color.Black
                                    txtFisico_.ForeColor = Color.Black
                                Else
                                    ' Val reads only the leading numeric part of the formatted
                                    ' text, so "5,00000000" gives 5 (blue) and "0,00000000" gives
                                    ' 0 (red).
                                    If Val(txtFiscal_.Text.Trim) = 0 Then
                                        txtFiscal_.BackColor = Color.Red
                                    Else
                                        txtFiscal_.BackColor = Color.Blue
                                    End If
                                    If txtFiscal_.BackColor = Color.Red OrElse txtFiscal_.BackColor = Color.Blue Then
                                        txtFiscal_.ForeColor = Color.White
                                    End If
                                    If Val(txtFisico_.Text.Trim) = 0 Then
                                        txtFisico_.BackColor = Color.Red
                                    Else
                                        txtFisico_.BackColor = Color.Blue
                                    End If
                                    If txtFisico_.BackColor = Color.Red OrElse txtFisico_.BackColor = Color.Blue Then
                                        txtFisico_.ForeColor = Color.White
                                    End If
                                End If
                                ' Preview mode ends here; the commit steps below run only when
                                ' paginar is True.
                                Return
                            End If
                            'MODO SELEÇÃO COMPLETA NOVA TABELA DE CONSULTA
                            _CProd = CInt(dtProdutoLinha.Rows(0)("CProd").ToString().Trim().PadLeft(5, "0"c))
                            _NProd = dtProdutoLinha.Rows(0)("NProd").ToString.Trim.PadLeft(5, "0"c)
                            ' Commit mode: dtProduto is replaced by a fresh query for this one
                            ' code through ObterRelacaoProdutos_2Bo, and _CProd, _NProd and the
                            ' new dtProduto are left on the form as it closes.
                            If paginar = True Then
                                dtProdutoLinha.Clear()
                                dtProdutoLinha = Nothing
                                dtProdutoLinha = New DataTable
                                Dim daProdutoDetalhe As New ObterRelacaoProdutos_2Bo()
                                'Para a nova seleção simples
                                dtProduto = New DataTable
                                ' Only the connection, the product code and the True flag in the
                                ' second row are set; every other filter argument is empty, zero,
                                ' False or Nothing.
                                dtProduto = daProdutoDetalhe.ObterRelacaoProdutos(LinhaConexao, "", CInt(Val(linha)), "", "", "", "", "", 0, 0, 0, False, "", "", "",
                                                                              Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                                daProdutoDetalhe = Nothing
                                dtProdutoLinha.Merge(dtProduto)
                                GC.Collect()
                                Me.Close()
                            End If
                        Else
                            ' Thrown when the code is not in dtProduto, so the catch below shows
                            ' the error dialog instead of an empty preview.
                            Throw New ObterRelacaoProdutosExceptions("Não encontramos dados para sua solicitação !!!")
                        End If
                    Catch ex As ObterRelacaoProdutosExceptions
                        frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do Produto Escolhido.",
                                                      MetroMessageBox.TipoMensagem.Erro, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    Finally
                        GC.Collect()
                    End Try
                ' Reached only for linha 0, since negative values have already exited above.
                Case Else
                    frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.",
                                                         "Pelo menos um registro deve ser selecionado.",
                                                         MetroMessageBox.TipoMensagem.Validacao, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
            End Select
        End If
    End Sub

#End Region

#Region "Evento Componentes"
    ''' <summary>
    ''' Each primary option (code, name, brand, reference, original) re-runs the search with the new
    ''' mode and returns the cursor to txtParametro with its text selected for retyping.
    ''' </summary>
    Private Sub optCProd_Click(sender As Object, e As EventArgs) Handles optCProd.Click
        RelacaoViewProdutosSemCamadas(False)
        With txtParametro
            .SelectAll()
            .Focus()
        End With
    End Sub

    Private Sub optNProd_Click(sender As Object, e As EventArgs) Handles optNProd.Click
        RelacaoViewProdutosSemCamadas(False)
        With txtParametro
            .SelectAll()
            .Focus()
        End With
    End Sub

    Private Sub optMarca_Click(sender As Object, e As EventArgs) Handles optMarca.Click
        RelacaoViewProdutosSemCamadas(False)
        With txtParametro
            .SelectAll()
            .Focus()
        End With
    End Sub

    Private Sub optRef_Click(sender As Object, e As EventArgs) Handles optRef.Click
        RelacaoViewProdutosSemCamadas(False)
        With txtParametro
            .SelectAll()
            .Focus()
        End With
    End Sub

    Private Sub optOriginal_Click(sender As Object, e As EventArgs) Handles optOriginal.Click
        RelacaoViewProdutosSemCamadas(False)
        With txtParametro
            .SelectAll()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' The secondary options (person, location, notes) re-run the search the same way but focus the
    ''' second parameter box.
    ''' </summary>
    Private Sub optpessoa_Click(sender As Object, e As EventArgs) Handles optpessoa.Click
        RelacaoViewProdutosSemCamadas(False)
        With txtParametro2
            .SelectAll()
            .Focus()
        End With
    End Sub

    Private Sub optLocal_Click(sender As Object, e As EventArgs) Handles optLocal.Click
        RelacaoViewProdutosSemCamadas(False)
        With txtParametro2
            .SelectAll()
            .Focus()
        End With
    End Sub

    Private Sub optObs_Click(sender As Object, e As EventArgs) Handles optObs.Click
        RelacaoViewProdutosSemCamadas(False)
        With txtParametro2
            .SelectAll()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Clearing the second parameter raises its TextChanged handler, which re-runs the search on
    ''' the primary parameter alone.
    ''' </summary>
    Private Sub chkNao_Click(sender As Object, e As EventArgs) Handles chkNao.Click
        txtParametro2.Text = ""
    End Sub

    ''' <summary>
    ''' F8 cycles the primary search option CProd, NProd, Marca, Ref, Original and back; F9 cycles
    ''' chkNao, Local, Obs, pessoa and back. If none in a cycle is checked the key does nothing.
    ''' </summary>
    Private Sub frmProduto_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F8 Then
            If optCProd.Checked = True Then
                optNProd.Checked = True
            ElseIf optNProd.Checked = True Then
                optMarca.Checked = True
            ElseIf optMarca.Checked = True Then
                optRef.Checked = True
            ElseIf optRef.Checked = True Then
                optOriginal.Checked = True
            ElseIf optOriginal.Checked = True Then
                optCProd.Checked = True
            End If
            ' Stops so one key press never moves both cycles.
            Exit Sub
        End If
        If e.KeyCode = Keys.F9 Then
            If chkNao.Checked = True Then
                optLocal.Checked = True
            ElseIf optLocal.Checked = True Then
                optObs.Checked = True
            ElseIf optObs.Checked = True Then
                optpessoa.Checked = True
            ElseIf optpessoa.Checked = True Then
                chkNao.Checked = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Search-as-you-type on the primary parameter, skipped when Enter-to-search (optEnterS) is on,
    ''' in which case only a hint is shown.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        If optEnterS.Checked Then
            lblResult.Visible = True
            lblResult.Text = "Pressione ENTER para BUSCAR."
            Exit Sub
        End If
        Try
            Dim L As Integer = 0
            ' The minimum length comes from the configuration row with CHAVE 61 and defaults to 0
            ' when that row is missing; a non-numeric Dados value makes CInt throw, which this
            ' catch does not handle.
            filtro = "CHAVE = 61"
            dv = New DataView(dtConfigGeral)
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                L = CInt(dv.Item(0).Row("Dados").ToString())
            End If
            ' Example: with Dados "3", typing "ab" does not search and "abc" does; with 0 every
            ' keystroke searches, including an empty box.
            If txtParametro.Text.Trim().Length >= L Then
                RelacaoViewProdutosSemCamadas(False)
            End If
            ' The grid's first cell is made current so the Down key can move straight into the
            ' results.
            If dgProdutos.Rows.Count > 0 Then
                dgProdutos.CurrentCell = dgProdutos(0, 0)
                lblMensagem.Visible = False
            End If
            ' An empty parameter unbinds the grid and shows the prompt label again.
            If txtParametro.Text = "" Then
                dgProdutos.DataSource = Nothing
                lblMensagem.Visible = True
            End If
        Catch ex As ObterRelacaoProdutosExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros",
                                                 "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " &
                                                 vbNewLine & txtParametro.Text.Trim() & vbNewLine & "Se o problema persistir." &
                                                 vbNewLine & "Informe ao Suporte.",
                                                 MetroMessageBox.TipoMensagem.Validacao, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Same length-gated search for the secondary parameter, using a local view of the
    ''' configuration table and selecting the first item of lstResultado instead of the grid.
    ''' </summary>
    Private Sub txtParametro2_TextChanged(sender As Object, e As EventArgs) Handles txtParametro2.TextChanged
        Try
            Dim Tamanho As Integer = 0
            If optEnterS.Checked Then
                lblResult.Visible = True
                lblResult.Text = "Pressione ENTER para BUSCAR."
                Exit Sub
            End If
            Dim filtro$ = "CHAVE = 61"
            Dim dv As New DataView(dtConfigGeral)
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                Tamanho = CInt(dv.Item(0).Row("Dados").ToString())
            End If
            If txtParametro2.Text.Trim().Length >= Tamanho Then
                RelacaoViewProdutosSemCamadas(False)
            End If
            If lstResultado.Items.Count > 0 Then
                lstResultado.SetSelected(0, True)
                lblMensagem.Visible = False
            End If
            ' Emptying the secondary box re-runs the primary handler so the list falls back to the
            ' primary filter alone.
            If txtParametro2.Text = "" Then
                txtParametro_TextChanged(Nothing, Nothing)
                lblMensagem.Visible = True
            End If
        Catch ex As ObterRelacaoProdutosExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros",
                                                 "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " &
                                                 vbNewLine & txtParametro.Text.Trim() & vbNewLine & "Se o problema persistir." &
                                                 vbNewLine & "Informe ao Suporte.",
                                                 MetroMessageBox.TipoMensagem.Validacao, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Down moves from the box into the result grid; Enter either searches (Enter mode) or selects
    ''' the grid's first cell through the double-click handler.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            dgProdutos.CurrentCell = dgProdutos(0, 0)
            dgProdutos.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            If optEnterS.Checked Then
                RelacaoViewProdutosSemCamadas(False)
                txtParametro.Focus()
                Exit Sub
            End If
            dgProdutos_DoubleClick(dgProdutos, New DataGridViewCellEventArgs(0, 0))
        End If
    End Sub

    ''' <summary>
    ''' In the secondary box Down runs the search when Enter mode is on and returns focus to the
    ''' primary box; otherwise it moves into the grid.
    ''' </summary>
    Private Sub txtParametro2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro2.KeyDown
        If e.KeyCode = Keys.Down Then
            If optEnterS.Checked Then
                RelacaoViewProdutosSemCamadas(False)
                txtParametro.Focus()
                Exit Sub
            End If
            dgProdutos.CurrentCell = dgProdutos(0, 0)
            dgProdutos.Focus()
        End If
    End Sub

    ''' <summary>
    ''' List items begin with the five-character product code, so the first five characters are
    ''' converted to the code, e.g. "00042 ..." gives 42. Double-click uses the default paginar True
    ''' and so commits the selection and closes the form.
    ''' </summary>
    Private Sub lstSimilar_DoubleClick(sender As Object, e As EventArgs) Handles lstSimilar.DoubleClick
        If lstSimilar.Items.Count > 0 Then
            If lstSimilar.Text.Trim() = "" Then Exit Sub
            Dim linha As Integer = CInt(ExtencaoSolar.Left(lstSimilar.Text, 5))
            ObterDadosLinhaSelecionadaSemCamadas(linha)
        End If
    End Sub

    ''' <summary>
    ''' Commit path: the product is selected with paginar True before the grouped and similar lists
    ''' are refreshed for the same code.
    ''' </summary>
    Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim() = "" Then Exit Sub
            Dim linha As Integer = CInt(ExtencaoSolar.Left(lstResultado.Text, 5))
            ObterDadosLinhaSelecionadaSemCamadas(linha)
            RelacaoViewProdutosAgrupadosSemCamadas(linha)
            RelacaoViewProdutosSimilaresSemCamadas(linha)
        End If
    End Sub

    ''' <summary>
    ''' Single click previews the product (paginar False) and refreshes its grouped and similar
    ''' products without closing the form.
    ''' </summary>
    Private Sub lstResultado_Click(sender As Object, e As EventArgs) Handles lstResultado.Click
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim() = "" Then Exit Sub
            Dim linha As Integer = CInt(ExtencaoSolar.Left(lstResultado.Text, 5))
            ObterDadosLinhaSelecionadaSemCamadas(linha, False)
            RelacaoViewProdutosAgrupadosSemCamadas(linha)
            RelacaoViewProdutosSimilaresSemCamadas(linha)
        End If
    End Sub

    ''' <summary>
    ''' KeyUp repeats the click preview, so arrowing through the list updates the details after the
    ''' selection has moved.
    ''' </summary>
    Private Sub lstResultado_KeyUp(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyUp
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim() = "" Then Exit Sub
            Dim linha As Integer = CInt(ExtencaoSolar.Left(lstResultado.Text, 5))
            ObterDadosLinhaSelecionadaSemCamadas(linha, False)
            RelacaoViewProdutosAgrupadosSemCamadas(linha)
            RelacaoViewProdutosSimilaresSemCamadas(linha)
        End If
    End Sub

    ''' <summary>
    ''' Enter commits through the double-click handler; Up on the first item hands focus back to the
    ''' primary parameter box.
    ''' </summary>
    Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
            Exit Sub
        End If
        If e.KeyCode = Keys.Up Then
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The lstResultadoCK list previews products the same way as lstResultado, reading the code
    ''' from the first five characters of the item text.
    ''' </summary>
    Private Sub lstResultadoCK_Click(sender As Object, e As EventArgs) Handles lstResultadoCK.Click
        If lstResultadoCK.Items.Count > 0 Then
            If lstResultadoCK.Text.Trim() = "" Then Exit Sub
            Dim linha As Integer = CInt(ExtencaoSolar.Left(lstResultadoCK.Text, 5))
            ObterDadosLinhaSelecionadaSemCamadas(linha, False)
            RelacaoViewProdutosAgrupadosSemCamadas(linha)
            RelacaoViewProdutosSimilaresSemCamadas(linha)
        End If
    End Sub

    Private Sub lstResultadoCK_KeyUp(sender As Object, e As KeyEventArgs) Handles lstResultadoCK.KeyUp
        If lstResultadoCK.Items.Count > 0 Then
            If lstResultadoCK.Text.Trim() = "" Then Exit Sub
            Dim linha As Integer = CInt(ExtencaoSolar.Left(lstResultadoCK.Text, 5))
            ObterDadosLinhaSelecionadaSemCamadas(linha, False)
            RelacaoViewProdutosAgrupadosSemCamadas(linha)
            RelacaoViewProdutosSimilaresSemCamadas(linha)
        End If
    End Sub

    ''' <summary>
    ''' Enter here runs Button1_Click instead of the double-click commit, and Up on the first item
    ''' returns focus to txtFiltroLista.
    ''' </summary>
    Private Sub lstResultadoCK_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultadoCK.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultadoCK.Items.Count > 0 Then
                Button1_Click(Nothing, Nothing)
            End If
            Exit Sub
        End If
        If e.KeyCode = Keys.Up Then
            If lstResultadoCK.SelectedIndex = 0 Then
                txtFiltroLista.Focus()
                txtFiltroLista.SelectAll()
            End If
        End If
    End Sub


#End Region


End Class
