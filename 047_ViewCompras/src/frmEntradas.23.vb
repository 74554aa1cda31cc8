' Handles the item part of the purchase entry form: it validates a product line and adds it to the
' products grid, keeps tax amounts in the item fields in step with their bases and rates, and
' removes or reloads grid rows. Button1_Click is the central path and F12 also reaches it. It
' fills defaults, checks the document type and product, and rejects a document already entered for
' the same supplier, number and series. It then adds a row through one of three helpers, chosen by
' the Editar button caption and by whether an NFe import result is present, and finally retotals
' and clears the fields. The Leave handlers reformat numbers, recompute tax values and push
' changes into the grid row held in qRowSelecionada, which the grid click handlers set. That push
' happens only while qRowSelecionada is below 99999.
Imports Compras.BLL
Imports ImportarNFe.BLL
Imports Solar.Fiscal
Imports Financeiro.Bll
Imports VIew.Cadastros
Imports Solar.Core
Imports Solar.Extencao
Imports Solar.Extencao.ExtencaoSolar
Imports Cadastro.BLL

Partial Public Class frmEntradas
    Inherits Form

#Region " ----- Incluir/Editar/ e demais rotinas para Manipular os itens "
    ''' <summary>
    ''' Eventos Click / duplo Click / Pesquisar produtos (Verificar)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' If a product lookup is already loaded, the code box is refreshed from its first row's
        ' Cprod, passed through ZeroFill with width 5.
        If dtProduto IsNot Nothing Then
            If dtProduto.Rows.Count > 0 Then
                txtCProd.Text = ExtencaoSolar.ZeroFill(dtProduto.Rows(0)("Cprod").ToString(), 5)
            End If
        End If


        ' Val returns 0 for empty or non-numeric text, so a missing CST counts as zero. If the
        ' ICMS value is also not positive, the item gets CST 060 with zero rate and base. The CFOP
        ' then depends on the supplier's UF against the logged company's UF: 2403 when they
        ' differ, 1405 when equal. dtPessoa must already hold the supplier in row 0.
        If Val(txtCST.Text.Trim) = 0 Then
            If isNumero(txtvICMS.Text.Trim) <= 0 Then
                txtpICMS.Text = "0,00"
                txtvBC.Text = "0,00"
                txtCST.Text = "060"
                If dtPessoa.Rows(0)("UF").ToString.Trim() <> DadosEmpresaLogada.UF.Trim() Then
                    txtCFOP.Text = "2403"
                Else
                    txtCFOP.Text = "1405"
                End If
            End If
        End If

        ' No line is added until a document type is chosen. Otherwise the user is warned, and the
        ' combo is reset to its first entry and focused.
        If cboTipo.SelectedIndex < 0 Then
            frmModalGlobal = New MetroMessageBox("Vamos escolher o tipo de documento.", "É muito importante escolher o tipo de documento que está usando " + "para dar entrada antes de prosseguir", MetroMessageBox.typeMessage.ErrorI, 0)
            frmModalGlobal.ShowDialog()
            cboTipo.SelectedIndex = 0
            cboTipo.Focus()
        Else
            '========================== VERIFICAÇÃO DE PRODUTO ====================================
            If txtCProd.Text.Trim = "" Then
                ' With an empty product code the product search opens instead of adding anything.
                ChamaFormPesquisaProduto(True, True)
            Else

                ' A non-positive item total stops the add with a message and leaves the fields as
                ' they are.
                If isNumero(txtVTotProd.Text.Trim) <= 0 Then
                    frmModalGlobal = New MetroMessageBox("Erro Esperado.", "Você não definiu um VALOR ou QUANTIDADE para registro.", MetroMessageBox.typeMessage.Information, 0)
                    frmModalGlobal.ShowDialog()
                Else

                    Dim codTipoDoc As String

                    ' The duplicate-document check runs only when both the supplier and the
                    ' document number are filled.
                    If txtCClifor.Text.Trim <> "" AndAlso txtDoc.Text.Trim <> "" Then
                        Try
                            ' The type code is the first two characters of the combo text. When
                            ' they parse, CInt drops leading zeros ("01" becomes "1"); when they
                            ' don't, the raw two characters are kept.
                            codTipoDoc = CStr(CInt(ExtencaoSolar.Left(cboTipo.Text, 2)))
                        Catch ex As Exception
                            codTipoDoc = ExtencaoSolar.Left(cboTipo.Text, 2)
                        End Try

                        If btnEditar.Text = "&Editar" Then
                            If IsNumeric(codTipoDoc) Then
                                ' Numeric codes go back through ZeroFill with width 2 before the
                                ' lookup.
                                codTipoDoc = ZeroFill(codTipoDoc.ToString, 2)
                            End If

                            ' CarregarEntradas fills dtEntradas with entries matching this number,
                            ' series, supplier and type. The supplier is the numeric value of the
                            ' first five characters of txtCClifor. Any row found means the
                            ' document already exists, so the form is cleared and nothing is
                            ' added.
                            CarregarEntradas(0, True, txtDoc.Text.Trim, Me.txtSerie.Text.Trim, Val(ExtencaoSolar.Left(Me.txtCClifor.Text.Trim, 5)), True, codTipoDoc)
                            If dtEntradas.Rows.Count > 0 Then
                                frmModalGlobal = New MetroMessageBox("Documento já Lançado", "Já existe uma nota fiscal lançada no sistema com este mesmo número e série para o fornecedor selecionado." & Environment.NewLine & "Não iremos prosseguir.", MetroMessageBox.typeMessage.ErrorI, 0)
                                frmModalGlobal.ShowDialog()
                                btnLimpar_Click(Nothing, Nothing)
                                dtEntradas = Nothing
                                dtEntradas = New DataTable
                                Exit Sub
                            End If
                        End If
                    End If

                    ' dtEntradas is replaced with an empty table so rows from the duplicate lookup
                    ' do not carry over.
                    dtEntradas = Nothing
                    dtEntradas = New DataTable
                    '================================================= NORMAL =========================================================
                    If RetornoImportacao Is Nothing OrElse RetornoImportacao.dgvProdutos.Rows.Count = 0 Then
                        If btnEditar.Text = "&Editar" Then
                            AdicionaProdutoNoGrid()
                        Else
                            Dim obtemListaProdutos As New ObterRelacaoProdutos_2Bo
                            ' Only the connection and the numeric product code vary in this long
                            ' call; the result replaces dtProduto.
                            dtProduto = obtemListaProdutos.ObterRelacaoProdutos(LinhaConexao, "", Val(txtCProd.Text), "", "", "", "", "", 0, 0, 0, Nothing, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                            obtemListaProdutos = Nothing

                            GC.Collect()

                            ' A code with no matching product aborts the add with a message.
                            If dtProduto.Rows.Count <= 0 Then
                                frmModalGlobal = New MetroMessageBox("Verifique !!!", "Verifique com o departamento de compras porque o produto" & Environment.NewLine & txtCProd.Text.Trim & "-" & txtNProd.Text.Trim & Environment.NewLine & "Não foi localizado em sua base de dados." & Environment.NewLine & "Este produto não será incluído na relação.", MetroMessageBox.typeMessage.ErrorI, 0)
                                frmModalGlobal.ShowDialog()
                                Exit Sub
                            End If

                            ' AdicionaProdutoNoGridEDICAO prepares rowNew. A False result or
                            ' coiMaucadastrado set to True stops the add before any row reaches
                            ' the table.
                            retorno = AdicionaProdutoNoGridEDICAO()
                            If retorno = False Then
                                Exit Sub
                            End If
                            If coiMaucadastrado = True Then
                                Exit Sub
                            End If

                            ' AcceptChanges leaves the new row in the Unchanged state, and the
                            ' grid is rebound to the same table.
                            dtProdutosDGV.Rows.Add(rowNew)
                            dtProdutosDGV.AcceptChanges()
                            dgvProdutos.DataSource = dtProdutosDGV
                        End If
                    Else
                        '================================================= IMPORTAÇÂO A PARTIR DA NFE =========================================================
                        rowNew = dtProdutosDGV.NewRow()
                        ' In the import path rowNew is created from dtProdutosDGV's schema just
                        ' above, before the helper fills it. The code is trimmed and the product
                        ' is reloaded exactly as in the normal path.
                        txtCProd.Text = txtCProd.Text.Trim
                        Dim obtemListaProdutos As New ObterRelacaoProdutos_2Bo
                        dtProduto = obtemListaProdutos.ObterRelacaoProdutos(LinhaConexao, "", Val(txtCProd.Text), "", "", "", "", "", 0, 0, 0, Nothing, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                        obtemListaProdutos = Nothing

                        GC.Collect()

                        If dtProduto.Rows.Count <= 0 Then
                            frmModalGlobal = New MetroMessageBox("Verifique !!!", "Verifique com o departamento de compras porque o produto" & Environment.NewLine & txtCProd.Text.Trim & "-" & txtNProd.Text.Trim & Environment.NewLine & "Não foi localizado em sua base de dados." & Environment.NewLine & "Este produto não será incluído na relação.", MetroMessageBox.typeMessage.ErrorI, 0)
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        End If

                        ' The current grid row count is passed as the first argument, e.g. 3 when
                        ' three items are already listed.
                        retorno = AdicionaProdutoNoGridImportadoXMLAvulso(Val(dtProdutosDGV.Rows.Count), False, Nothing)
                        If retorno = False Then
                            Exit Sub
                        End If
                        If coiMaucadastrado = True Then
                            Exit Sub
                        End If

                        dtProdutosDGV.Rows.Add(rowNew)
                        dtProdutosDGV.AcceptChanges()
                        dgvProdutos.DataSource = dtProdutosDGV
                    End If

                    ' Every successful add ends the same way: the totals are recomputed, the item
                    ' fields are cleared and Timer3 is enabled.
                    TotalizaItem(False)
                    LimpaCamposProduto()
                    Timer3.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub SolarUIButtonRodape5_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape5.Click
        ' The wait window covers only the form's construction. Show is non-modal, so Close runs as
        ' soon as the product form appears.
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim frmComoprasProduto As New frmProduto
        frmProduto.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        ' The product form receives the same configuration, paths, permissions, user, company data
        ' and connection as this form.
        frmComoprasProduto.dtConfigGeral = dtConfigGeral
        frmComoprasProduto._pathApp = _pathApp
        frmComoprasProduto.executavelUninfe = executavelUninfe
        frmComoprasProduto.permissaoUsuario = permissaoUsuario
        frmComoprasProduto.usuario = usuario
        frmComoprasProduto.DadosEmpresaLogada = DadosEmpresaLogada
        frmComoprasProduto.LinhaConexao = LinhaConexao
        frmComoprasProduto.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frmComoprasProduto.ShowInTaskbar = True

        frmComoprasProduto.Show()

        Wait.BLL.Wait.Close()
    End Sub

    Private Sub frmEntradas_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' F3 calls the search with (True, False), while Button1_Click calls it with (True, True)
        ' when no code is typed.
        If e.KeyCode = Keys.F3 Then
            ChamaFormPesquisaProduto(True, False)
        End If
        If e.KeyCode = Keys.F12 Then
            Button1_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub txtQEmb_Leave(sender As Object, e As EventArgs) Handles txtQEmb.Leave, _
                                                             txtQuant.Leave, _
                                                             txtvDesc.Leave, _
                                                             txtvOutro.Leave, _
                                                             txtvFrete.Leave, _
                                                             txtvIPI.Leave, _
                                                             txtvICMSST.Leave

        ' sender is used late-bound as Object. The quantity is formatted to 2 decimal places and
        ' the other wired fields to 4.
        If IsNumeric(sender.Text) Then
            If sender.name.trim <> "txtQuant" Then
                sender.Text = FormatNumber(isNumero(sender.Text.ToString.Trim), 4)
            Else
                sender.Text = FormatNumber(isNumero(sender.Text.ToString.Trim), 2)
            End If
        End If

        ' A numeric value retotals the item and, with a row selected, updates that grid row.
        If IsNumeric(sender.Text.ToString.Trim) Then
            TotalizaItemResumido()
            If qRowSelecionada < 99999 Then
                AlteraValorDoGrid()
            End If
        ElseIf sender.name.trim <> "txtQuant" AndAlso _
                sender.name.Trim <> "txtvUnCOM" AndAlso _
                sender.Name.Trim <> "txtQEmb" AndAlso _
                sender.Name.Trim <> "txtvOutro" Then

            ' Text containing "%" is left untouched. Other non-numeric text in the remaining
            ' fields (discount, freight, IPI, ICMS-ST) is reset to "0,00".
            If sender.text.ToString.Trim.Contains("%") = False Then
                If IsNumeric(sender.text) = False Then
                    sender.Text = "0,00"
                End If
            End If
        End If
    End Sub

    Private Sub txtvUnCOM_Leave(sender As Object, e As EventArgs) Handles txtvUnCOM.Leave
        If IsNumeric(txtvUnCOM.Text) Then
            ' The unit price keeps 10 decimal places so small unit costs are not rounded before
            ' totaling.
            txtvUnCOM.Text = FormatNumber(isNumero(txtvUnCOM.Text.ToString.Trim), 10)
        End If

        If IsNumeric(txtvUnCOM.Text.ToString.Trim) Then
            TotalizaItemResumido()
            If qRowSelecionada < 99999 Then
                AlteraValorDoGrid()
            End If
        ElseIf txtvUnCOM.Text.ToString.Trim.Contains("%") = False Then
            If IsNumeric(sender.text) = False Then
                txtvUnCOM.Text = "0,00"
            End If
        End If
    End Sub

    Private Sub txtvFrete2_Leave(sender As Object, e As EventArgs) Handles txtvFrete2.Leave, txtvICMSST2.Leave, txtvICMS.Leave
        ' The test reads txtvFrete2 whichever of the three fields is left. The sender's own text
        ' is then formatted to two decimals and the selected row is updated.
        If isNumero(txtvFrete2.Text.Trim) > 0 Then
            sender.Text = FormatNumber(isNumero(sender.Text.Trim.ToString), 2)
            If qRowSelecionada < 99999 Then
                AlteraValorDoGrid()
            End If
        End If
    End Sub

    Private Sub txtvBC_Leave(sender As Object, e As EventArgs) Handles txtvBC.Leave
        If isNumero(txtvBC.Text.Trim) > 0 Then
            txtvBC.Text = FormatNumber(isNumero(txtvBC.Text.Trim), 2)
            Dim calc As Double = 0
            ' The ICMS value is base × rate / 100, e.g. base 1.000,00 at rate 18,00 gives 180,00.
            ' It is recomputed only when the base is positive.
            calc = isNumero(txtvBC.Text) * isNumero(txtpICMS.Text) / 100
            txtvICMS.Text = FormatNumber(calc, 2)
            If qRowSelecionada < 99999 Then
                AlteraValorDoGrid()
            End If
        End If
    End Sub

    Private Sub txtpICMS_Leave(sender As Object, e As EventArgs) Handles txtpICMS.Leave
        If isNumero(txtpICMS.Text.Trim) > 0 Then
            txtpICMS.Text = FormatNumber(isNumero(txtpICMS.Text.Trim), 2)
            Dim calc As Double = 0
            ' The same formula runs from the rate side, so editing either the base or the rate
            ' refreshes the ICMS value.
            calc = isNumero(txtvBC.Text) * isNumero(txtpICMS.Text) / 100
            txtvICMS.Text = FormatNumber(calc, 2)
            If qRowSelecionada < 99999 Then
                AlteraValorDoGrid()
            End If
        End If
    End Sub

    Private Sub txtpICMSST_Leave(sender As Object, e As EventArgs) Handles txtpICMSST.Leave
        If isNumero(txtpICMSST.Text.Trim) > 0 Then
            txtpICMSST.Text = FormatNumber(isNumero(txtpICMSST.Text.Trim), 2)

            Dim calc As Double = 0
            ' The ICMS-ST value is base ST × rate ST / 100. Unlike the plain ICMS handlers, the ST
            ' handlers also rerun TotalizaItemResumido.
            calc = isNumero(txtvBCST.Text) * isNumero(txtpICMSST.Text) / 100
            txtvICMSST.Text = FormatNumber(calc, 2)

            TotalizaItemResumido()

            If qRowSelecionada < 99999 Then
                AlteraValorDoGrid()
            End If
        End If
    End Sub

    Private Sub txtvBCST_Leave(sender As Object, e As EventArgs) Handles txtvBCST.Leave
        If isNumero(txtvBCST.Text.Trim) > 0 Then
            txtvBCST.Text = FormatNumber(isNumero(txtvBCST.Text.Trim), 2)
            Dim calc As Double = 0
            ' Mirrors txtpICMSST_Leave from the base side; nothing happens when the base is zero
            ' or negative.
            calc = isNumero(txtvBCST.Text) * isNumero(txtpICMSST.Text) / 100
            txtvICMSST.Text = FormatNumber(calc, 2)
            TotalizaItemResumido()
            If qRowSelecionada < 99999 Then
                AlteraValorDoGrid()
            End If
        End If
    End Sub

    Private Sub txtvBC_IPI_Leave(sender As Object, e As EventArgs) Handles txtvBC_IPI.Leave
        If isNumero(txtvBC_IPI.Text.Trim) > 0 Then
            txtvBC_IPI.Text = FormatNumber(isNumero(txtvBC_IPI.Text.Trim), 2)
            Dim calc As Double = 0
            ' The IPI value is IPI base × IPI rate / 100, e.g. 500,00 at 10,00 gives 50,00,
            ' followed by an item retotal.
            calc = isNumero(txtvBC_IPI.Text) * isNumero(txtpIPI.Text) / 100
            txtvIPI.Text = FormatNumber(calc, 2)
            TotalizaItemResumido()
            If qRowSelecionada < 99999 Then
                AlteraValorDoGrid()
            End If
        End If
    End Sub

    Private Sub txtpIPI_Leave(sender As Object, e As EventArgs) Handles txtpIPI.Leave
        If isNumero(txtpIPI.Text.Trim) > 0 Then
            txtpIPI.Text = FormatNumber(isNumero(txtpIPI.Text.Trim), 2)
            Dim calc As Double = 0
            ' Mirrors txtvBC_IPI_Leave from the rate side, using the same formula.
            calc = isNumero(txtvBC_IPI.Text) * isNumero(txtpIPI.Text) / 100
            txtvIPI.Text = FormatNumber(calc, 2)
            TotalizaItemResumido()
            If qRowSelecionada < 99999 Then
                AlteraValorDoGrid()
            End If
        End If
    End Sub

    Private Sub txtQuant_MouseHover(sender As Object, e As EventArgs) Handles txtQuant.MouseHover
        If txtCProd.Text.Trim <> "" Then
            If Val(txtCProd.Text.Trim) > 0 Then
                Dim quantMinimaProduto As New List(Of String)

                ' The availability lines returned for the product are joined with line breaks and
                ' shown as the tooltip on both the quantity box and PictureBox9.
                quantMinimaProduto = RelacionaProdutosDisponibilidade(CInt(txtCProd.Text.Trim))

                ToolTip1.SetToolTip(txtQuant, String.Join(Environment.NewLine, quantMinimaProduto))

                ToolTip1.SetToolTip(PictureBox9, String.Join(Environment.NewLine, quantMinimaProduto))
            End If
        End If
    End Sub

    Private Sub dgvProdutos_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseLeave
        ' These guards skip header cells (index -1) and the grid's new-row placeholder.
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            ' Column 12 holds the delete icon; it is shown black when the pointer leaves and red
            ' when it enters.
            If e.ColumnIndex = 12 Then
                dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
            End If
        End If
    End Sub

    Private Sub dgvProdutos_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseEnter
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 12 Then
                dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
            End If
        End If
    End Sub

    Private Sub dgvProdutos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellClick
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then

            ' Recording the clicked row is what lets the Leave handlers write edits back to it.
            qRowSelecionada = e.RowIndex

            ' Clicks on columns 8 and 9 set toEditandoaCelula.
            If e.ColumnIndex = 8 OrElse e.ColumnIndex = 9 Then
                toEditandoaCelula = True
            End If
            If e.ColumnIndex = 12 Then
                If Not dgvProdutos.CurrentRow.IsNewRow Then

                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Produto ?", MetroMessageBox.typeMessage.Question, 0)
                    frmModalGlobal.ShowDialog()

                    ' Only a No answer cancels; any other dialog result goes on to delete the row.
                    Select Case frmModalGlobal.DialogResult
                        Case DialogResult.No
                            Me.Select()
                            Exit Sub
                    End Select

                    ' After the row is removed, both totals are recomputed and the item fields are
                    ' cleared, as after an add.
                    dgvProdutos.Rows.RemoveAt(dgvProdutos.CurrentRow.Index)
                    dgvProdutos.Refresh()
                    TotalizaItemResumido()
                    TotalizaItem(True)
                    LimpaCamposProduto()
                    Timer3.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub dgvProdutos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellDoubleClick
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            qRowSelecionada = e.RowIndex
            ' A double click loads the row into the item fields. The availability list is
            ' requested for the row's CProd, but its result is not used here.
            ObterDadosLinhaSelecionadaProdutos(e.RowIndex)

            RelacionaProdutosDisponibilidade(CInt(dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value.ToString().Trim()))
        End If
    End Sub

#End Region

End Class
