' Event handlers of frmCalcularPreco that keep the sale prices in the gridNF product grid
' formatted, save edits to a product's data, open a detail panel for a row, confirm a bulk price
' update and store a configuration flag. gridNF_CellEndEdit reads the form-level flags mesmoValor
' and clientePUTO to decide whether the VPromo value is copied into Venda, VVista and VMinimo. Of
' these handlers, only CheckBox2_Leave sets clientePUTO. gridNF_CellDoubleClick fills the second
' panel of SplitContainer1 from the clicked row and from dtProduto, and records the row in
' qRowSelecionada. Button7_Click hands the price update to AtualizarPreco and reads its outcome
' from RETORNAT.
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports Solar.Core

Partial Public Class frmCalcularPreco
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after any cell edit and first normalises the row's four price cells to two decimals, so
    ''' 12.5 becomes 12.50 in the current culture's format. A value FormatNumber cannot convert,
    ''' such as empty text, throws and lands in the Catch. The Catch also receives a failed product
    ''' update, and in both cases it resets all four prices to zero.
    ''' </summary>
    Private Sub gridNF_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridNF.CellEndEdit
        Try
            gridNF.Rows(e.RowIndex).Cells("Venda").Value = FormatNumber(gridNF.Rows(e.RowIndex).Cells("Venda").Value, 2)
            gridNF.Rows(e.RowIndex).Cells("VVista").Value = FormatNumber(gridNF.Rows(e.RowIndex).Cells("VVista").Value, 2)
            gridNF.Rows(e.RowIndex).Cells("VMinimo").Value = FormatNumber(gridNF.Rows(e.RowIndex).Cells("VMinimo").Value, 2)
            gridNF.Rows(e.RowIndex).Cells("VPromo").Value = FormatNumber(gridNF.Rows(e.RowIndex).Cells("VPromo").Value, 2)
            ' Edits in column index 1 or 2 save the row's CProd, Ref and NProd through
            ' AlterarProdutoBo and then write a log line.
            If e.ColumnIndex = 1 Or e.ColumnIndex = 2 Then
                _AlterarProduto = New Cadastro.BLL.AlterarProdutoBo
                _produto = New PRODUTO
                _produto.CProd = CInt(Val(CInt(gridNF.Rows(e.RowIndex).Cells("CProd").Value.ToString)))
                _produto.Ref = gridNF.Rows(e.RowIndex).Cells("Ref").Value.ToString
                _produto.NProd = gridNF.Rows(e.RowIndex).Cells("Nprod").Value.ToString
                _AlterarProduto._PRODUTO = _produto
                Dim t As Boolean = _AlterarProduto.AlterarProduto()

                ' A False result is turned into an exception so the failure reaches the Catch
                ' below, which zeroes the row's prices and skips the log.
                If t = True Then
                Else
                    Throw New Cadastro.BLL.AlterarProdutoExceptions("Não conseguimos completar a operação !!!.")
                End If
                _log = New KeyLog
                ' The log entry joins the product code and name, the application user's code and
                ' name, the Windows user name and the current time, separated by pipes.
                msgLog = "Alterou DADOS DO PRODUTO " & _produto.CProd & "-" & gridNF.Rows(e.RowIndex).Cells("NProd").Value.ToString & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                ' The entry goes under the LOG folder of _pathApp. The log name is built from the
                ' user's code and name plus the short date passed through PreparaStringNFe.
                _log.Log(_pathApp & "\LOG\", msgLog, usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True))
                _log = Nothing
                GC.Collect()
            End If
            ' Column index 22 decides how the VPromo value spreads to the other prices. The
            ' question is asked only while jaPergunteiisso is False.
            If e.ColumnIndex = 22 Then
                If gridNF.CurrentRow.IsNewRow = False Then
                    If jaPergunteiisso = False Then
                        ' With clientePUTO set, the promotional value is copied into Venda, VVista
                        ' and VMinimo at once, with no question. The method then returns before
                        ' the mesmoValor step.
                        If clientePUTO Then
                            gridNF.Rows(e.RowIndex).Cells("Venda").Value = FormatNumber(gridNF.Rows(e.RowIndex).Cells("VPromo").Value, 2)
                            gridNF.Rows(e.RowIndex).Cells("VVista").Value = FormatNumber(gridNF.Rows(e.RowIndex).Cells("VPromo").Value, 2)
                            gridNF.Rows(e.RowIndex).Cells("VMinimo").Value = FormatNumber(gridNF.Rows(e.RowIndex).Cells("VPromo").Value, 2)
                            gridNF.Rows(e.RowIndex).Cells("VPromo").Value = FormatNumber(gridNF.Rows(e.RowIndex).Cells("VPromo").Value, 2)
                            Exit Sub
                        Else
                            ' The answer is stored in the field mesmoValor, not in a local
                            ' variable, so it stays in force for later edits.
                            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja que este valor seja atribuido aos demais preços de venda ?", MetroMessageBoxButtons.Yes_No, MetroMessageBoxDefaultButton.Button_1, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            Select Case frmModalGlobal.DialogResult
                                Case DialogResult.Yes
                                    mesmoValor = True
                                    ' A Yes answer jumps past the reset below, so only Yes leaves
                                    ' mesmoValor True. No, or closing the dialog, sets it to
                                    ' False.
                                    GoTo sair
                            End Select
                            mesmoValor = False
sair:
                        End If
                    End If
                End If
            End If
            ' This runs after an edit in any column, not only column 22. Once a Yes answer has set
            ' mesmoValor, every later edit in any row copies that row's VPromo into the other
            ' three prices.
            If mesmoValor Then
                gridNF.Rows(e.RowIndex).Cells("Venda").Value = FormatNumber(gridNF.Rows(e.RowIndex).Cells("VPromo").Value, 2)
                gridNF.Rows(e.RowIndex).Cells("VVista").Value = FormatNumber(gridNF.Rows(e.RowIndex).Cells("VPromo").Value, 2)
                gridNF.Rows(e.RowIndex).Cells("VMinimo").Value = FormatNumber(gridNF.Rows(e.RowIndex).Cells("VPromo").Value, 2)
                gridNF.Rows(e.RowIndex).Cells("VPromo").Value = FormatNumber(gridNF.Rows(e.RowIndex).Cells("VPromo").Value, 2)
            End If
        Catch ex As Exception
            gridNF.Rows(e.RowIndex).Cells("Venda").Value = FormatNumber((0), 2)
            gridNF.Rows(e.RowIndex).Cells("VVista").Value = FormatNumber((0), 2)
            gridNF.Rows(e.RowIndex).Cells("VMinimo").Value = FormatNumber((0), 2)
            gridNF.Rows(e.RowIndex).Cells("VPromo").Value = FormatNumber((0), 2)
        End Try

    End Sub
    ''' <summary>
    ''' Asks for confirmation, runs AtualizarPreco, and reports success when RETORNAT is True. It
    ''' then updates the entry held in dtEntradas.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        Try
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE alterar os valores dos itens abaixo ?", MetroMessageBoxButtons.Yes_No, MetroMessageBoxDefaultButton.Button_1, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' Only an explicit No stops here. Any other dialog result goes on to the update.
            Select Case frmModalGlobal.DialogResult
                Case DialogResult.No
                    Exit Sub
            End Select
            AtualizarPreco()
            If RETORNOAT Then
                frmModalGlobal = New MetroMessageBox("Tudo parece bem !!!", "Sua Solicitação foi Concluída !!!", MetroMessageBoxButtons.OK, MetroMessageBoxDefaultButton.Button_1, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
            ' This step runs whether or not RETORNAT reported success. It uses only the first row
            ' of dtEntradas: that entry's ID is sent to AlterarDetalhesEntradaBo with CFOP set to
            ' "8" and CHVNFE cleared.
            If dtEntradas.Rows.Count > 0 Then
                _Entrada = New Entrada
                _Entrada.ID = CInt(Val(dtEntradas.Rows(0)("ID").ToString.Trim))
                _Entrada.CFOP = "8"
                _Entrada.CHVNFE = Nothing
                _AlterarDetalhesEntrada = New Global.Compras.BLL.AlterarDetalhesEntradaBo
                _AlterarDetalhesEntrada._Entrada = _Entrada
                Dim ok As Boolean = _AlterarDetalhesEntrada.AlterarDetalhesEntrada
                _AlterarDetalhesEntrada = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Double-clicking a real data cell either deletes the row, for column index 26, or shows the
    ''' product's details in the lower panel.
    ''' </summary>
    Private Sub gridNF_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridNF.CellDoubleClick
        Try
            If e.RowIndex >= 0 Then
                If gridNF.Rows(e.RowIndex).IsNewRow Then Exit Sub
                If e.ColumnIndex < 0 Then Exit Sub
                Dim Dtalter As String = gridNF.Rows(e.RowIndex).Cells("cProd").Value.ToString
                ' Deletion is confirmed first. Removing the row collapses the detail panel and
                ' moves qRowSelecionada off the removed row's index. The form's Button2 click
                ' handler then runs.
                If e.ColumnIndex = 26 Then
                    If gridNF.CurrentRow.IsNewRow = False Then
                        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Produto da Lista ?", MetroMessageBoxButtons.Yes_No, MetroMessageBoxDefaultButton.Button_1, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        Select Case frmModalGlobal.DialogResult
                            Case DialogResult.No
                                Me.[Select]()
                                Exit Sub
                        End Select
                        gridNF.Rows.RemoveAt(gridNF.CurrentRow.Index)
                        gridNF.Refresh()
                        SplitContainer1.Panel2Collapsed = True
                        qRowSelecionada = 99999
                        Button2.PerformClick()
                        Exit Sub
                    End If
                End If
                ' A blank product code collapses the panel instead of showing details.
                If Not Dtalter.Trim = "" Then
                    SplitContainer1.Panel2Collapsed = False
                    qRowSelecionada = e.RowIndex
                    ' dtProduto is fetched only when it is Nothing or has no rows. Once it is
                    ' loaded, later double-clicks reuse it. The only argument drawn from the row
                    ' is the product code in Dtalter.
                    If dtProduto Is Nothing OrElse dtProduto.Rows.Count = 0 Then
                        Dim p As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
                        dtProduto = p.ObterRelacaoProdutos(LinhaConexao, "", CInt(Val(Dtalter)), "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                        p = Nothing
                        GC.Collect()
                    End If
                    ' The stock fields and the percentage fields below come from the first row of
                    ' dtProduto, each formatted to two decimals. The code, names and current
                    ' prices come from the clicked grid row.
                    txtFiscal_.Text = FormatNumber(isNumero(dtProduto.Rows(0)("Fiscal").ToString.Trim), 2)
                    txtFisico_.Text = FormatNumber(isNumero(dtProduto.Rows(0)("Fisico").ToString.Trim), 2)
                    txtCProd_.Text = gridNF.Rows(e.RowIndex).Cells("cProd").Value.ToString
                    txtRef_.Text = gridNF.Rows(e.RowIndex).Cells("Ref").Value.ToString
                    txtNprod_.Text = gridNF.Rows(e.RowIndex).Cells("NProd").Value.ToString
                    txtOriginal_.Text = gridNF.Rows(e.RowIndex).Cells("Original").Value.ToString
                    txtVPrazo_.Text = gridNF.Rows(e.RowIndex).Cells("Venda").Value.ToString
                    txtVPromo_.Text = gridNF.Rows(e.RowIndex).Cells("VPromo").Value.ToString
                    txtVVista_.Text = gridNF.Rows(e.RowIndex).Cells("VVista").Value.ToString
                    txtVMinimo_.Text = gridNF.Rows(e.RowIndex).Cells("VMinimo").Value.ToString
                    txtADesc.Text = FormatNumber(isNumero(dtProduto.Rows(0)("ADescC").ToString.Trim), 2)
                    txtAOutros.Text = FormatNumber(isNumero(dtProduto.Rows(0)("AOutro").ToString.Trim), 2)
                    txtAFrete.Text = FormatNumber(isNumero(dtProduto.Rows(0)("AFrete").ToString.Trim), 2)
                    ' This field is always reset to 0,00 and is not read from dtProduto.
                    txtAsTrib.Text = "0,00"
                    txtAIPI.Text = FormatNumber(isNumero(dtProduto.Rows(0)("AIPI").ToString.Trim), 2)
                    txtAGST.Text = FormatNumber(isNumero(dtProduto.Rows(0)("AST").ToString.Trim), 2)
                    txtVtrib.Text = FormatNumber(isNumero(dtProduto.Rows(0)("AFX").ToString.Trim), 2)
                    txtAICMSD.Text = FormatNumber(isNumero(dtProduto.Rows(0)("AICMSD").ToString.Trim), 2)
                    txtAICMSC.Text = FormatNumber(isNumero(dtProduto.Rows(0)("AICMSC").ToString.Trim), 2)
                    txtART.Text = FormatNumber(isNumero(dtProduto.Rows(0)("ART").ToString.Trim), 2)
                    txtACOmis.Text = FormatNumber(isNumero(dtProduto.Rows(0)("AComis").ToString.Trim), 2)
                    txtAIF.Text = FormatNumber(isNumero(dtProduto.Rows(0)("AIF").ToString.Trim), 2)
                    txtMP.Text = FormatNumber(isNumero(dtProduto.Rows(0)("AVenda").ToString.Trim), 2)
                    txtMV.Text = FormatNumber(isNumero(dtProduto.Rows(0)("AVVista").ToString.Trim), 2)
                    txtMM.Text = FormatNumber(isNumero(dtProduto.Rows(0)("AVMinimo").ToString.Trim), 2)
                    txtMPr.Text = FormatNumber(isNumero(dtProduto.Rows(0)("AVPromo").ToString.Trim), 2)
                Else
                    SplitContainer1.Panel2Collapsed = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtSecao_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSecao.TextChanged
    End Sub
    ''' <summary>
    ''' When focus leaves CheckBox2, its state is saved as 1 or 0 in configuration key 644, and
    ''' dtConfigGeral is reloaded so the cached settings include the new value.
    ''' </summary>
    Private Sub CheckBox2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.Leave
        Try
            Dim alt = New Key.BLL.AlterarValorKey_SysBo
            Dim RETORNA As Boolean = alt.AlterarValorKey_Sys(If(CheckBox2.Checked, 1, 0), 644)
            ' A failed save is raised as an exception, so the reload is skipped and the message is
            ' shown to the user.
            If RETORNA = False Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
            Dim obter = New Key.BLL.ObterValorChaveConfigBo
            dtConfigGeral = New DataTable
            dtConfigGeral = obter.ObterDadosChave("", "")
            obter = Nothing
            alt = Nothing
            GC.Collect()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro inesperado", ex.Message, MetroMessageBoxButtons.OK_Error, MetroMessageBoxDefaultButton.Button_1, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        ' This runs after both success and failure. When the save fails, dv is rebuilt over the
        ' previous dtConfigGeral, and clientePUTO still takes the checkbox state, which changes
        ' how gridNF_CellEndEdit handles column 22.
        dv = New DataView(dtConfigGeral)
        If CheckBox2.Checked Then
            clientePUTO = True
        Else
            clientePUTO = False
        End If
    End Sub
End Class
