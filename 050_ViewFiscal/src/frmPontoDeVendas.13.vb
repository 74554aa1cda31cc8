' Runs the point-of-sale form's startup, title-bar buttons, product grid editing and the discount
' and surcharge boxes. On load it reads configuration keys 630 and 655 through the shared DataView
' dv, filtering it with RowFilter. A key that is missing is inserted with the value "0". It then
' may show the cash-closing form when the user still has a register open. Grid handlers keep
' dtProduto filled with the last product clicked and record the clicked row in qRowSelecionada,
' where 99999 means no row. The discount box reads that value to choose between one row and every
' row. Most handlers end by re-enabling the one-shot Timer1, which puts focus back on the product
' entry box.
Imports Cadastro.BLL
Imports ChamaBoleto.BLL
Imports Key.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Financeiro.BLL
Imports ImportarNFe.BLL
Imports NFe.Classes
Imports NFe.Classes.Informacoes.EvenTos.Resposta
Imports NFe_Servicos.BLL
Imports NFeServicos.Dados
Imports System.IO.Compression
Imports Vendas.Dados
Imports Key.Dados
Imports rel_vendas.Dados
Imports Financeiro.Dados
Imports Key.DTO
Imports Solar.Core
Imports Compras.BLL
Imports Key.EmpresaBLL
Imports NFe.Classes.Informacoes.Cobranca
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer
Partial Public Class frmPontoDeVendas
    Inherits System.Windows.Forms.Form

#Region "Form Load / Unload"
    Private Sub frmPontoDeVendas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Turning this off lets controls be changed from other threads without the runtime raising
        ' InvalidOperationException.
        CheckForIllegalCrossThreadCalls = False

        ChecarPermissaoUsuarioModulo()
        CarregaConfiguracoes()
        lblUsuario.Text += usuario.NUsuario.ToString()

        Label24.Text = lblUsuario.Text

        Try
            Dim oVer As Version = My.Application.Info.Version
            ' Adds the logged company's CGC and Fant to the version text; if building that string
            ' throws, the Catch shows only the version.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            oVer = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try

        fade_in()
        Maximizar()
        VerificaDadosDataGridProdutosVenda()
        PFormataGridView()
        Padrao()
        LIBERANUMERO()

        ' Timer1 fires once: its Tick handler disables it, focuses txtNProd and clears TopMost.
        Timer1.Enabled = True
        jaExecuteiele = False
        ' 99999 is the "no row selected" sentinel that txtVDesc_Leave tests to spread a discount
        ' over all rows.
        qRowSelecionada = 99999

        ' dv is filtered in place, so after this block its RowFilter is still "CHAVE = 630" until
        ' the next key is read.
        filtro = "CHAVE = 630"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' Only the exact text "1" turns on the historical-balance mode; any other stored value
            ' leaves it off.
            If dv.Item(0).Row.Item("Dados").ToString = "1" Then
                usarSaldoHistoricodeCaixa = True
            Else
                usarSaldoHistoricodeCaixa = False
            End If
        Else
            Try

                Try
                    ' The key is missing, so it is created with value "0". A False return or an
                    ' IncluirKey_SysExceptions is only reported to the user, and loading
                    ' continues.
                    _IncluirKey_SysBo = New IncluirKey_SysBo()
                    Dim Retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(630 _
                                                                                , "NÃO USAR ABERTURA E FECHAMENTO DE CAIXA, UTILIZAR SALDO HISTÓRICO" _
                                                                                , "0" _
                                                                                , False)

                    If Retorno = False Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 630", "NÃO USAR ABERTURA E FECHAMENTO DE CAIXA, UTILIZAR SALDO HISTÓRICO" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If

                Catch ex As IncluirKey_SysExceptions
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try

            ' Matches the "0" just inserted, so the historical mode stays off whether or not the
            ' insert succeeded.
            usarSaldoHistoricodeCaixa = False
        End If

        ' Defaults to False, so the flag stays off when key 655 is missing or cannot be created.
        movimentarestoquemesmoqueachave440seja0 = False

        filtro = "CHAVE = 655"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' CBool accepts numeric text, so "0" gives False and any other number gives True; text
            ' that is neither numeric nor True/False throws here, outside any Try.
            movimentarestoquemesmoqueachave440seja0 = CBool(dv.Item(0).Row.Item("Dados").ToString)
        Else
            Try
                Try
                    _IncluirKey_SysBo = New IncluirKey_SysBo()

                    Dim Retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(655 _
                                                                                , "FORÇAR MOVIMENTO DE ESTOQUE MESMO QUE A CHAVE 440 SEJA = 0 E MESMO QUE QUALQUER OUTRA CONFIGURAÇÃO COI/PRODUTO APONTE PARA NÃO MOVIMENTO." _
                                                                                , "0" _
                                                                                , False)

                    If Retorno = False Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 655", "FORÇAR MOVIMENTO DE ESTOQUE MESMO QUE A CHAVE 440 SEJA = 0 E MESMO QUE QUALQUER OUTRA CONFIGURAÇÃO COI/PRODUTO APONTE PARA NÃO MOVIMENTO." & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    Else
                        movimentarestoquemesmoqueachave440seja0 = False
                    End If

                Catch ex As IncluirKey_SysExceptions
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If


        Try
            ' Register checks run only when a register code is set. They are skipped when key 630
            ' selected the historical-balance mode.
            If codigoCaixa > 0 Then
                ' Abertura de Caixa
                'Perguntar se usará o Saldo Histórico de Caixas ou não	Chave chave 630 do sistema usar = 1 não usar = 0 (Nullo)
                If Not usarSaldoHistoricodeCaixa Then
                    Dim dtintConsulta As New DataTable

                    _VerificaCaixasAbertoUsuario = New VerificaCaixasAbertoUsuarioBo()
                    ' Any row returned means this register still has an open session, so the
                    ' closing form is shown modally before the sale screen is used.
                    dtintConsulta = _VerificaCaixasAbertoUsuario.VerificaCaixasAbertoUsuarioBo(codigoCaixa, Nothing)

                    If dtintConsulta.Rows.Count > 0 Then
                        Dim f As New View.Financeiro.frmFecharCaixas()
                        ' dt_uninfeEmpresaSelecionada is assigned on the class itself, not on the
                        ' instance f, so it is shared by every frmFecharCaixas.
                        View.Financeiro.frmFecharCaixas.dt_uninfeEmpresaSelecionada = View.Fiscal.frmPontoDeVendas.dt_uninfeEmpresaSelecionada

                        f.dtConfigGeral = dtConfigGeral
                        f._pathApp = _pathApp
                        f.executavelUninfe = executavelUninfe
                        f.permissaoUsuario = permissaoUsuario
                        f.usuario = usuario

                        f.DadosEmpresaLogada = DadosEmpresaLogada

                        f.LinhaConexao = LinhaConexao

                        f.ShowInTaskbar = True
                        f.codigoCaixa = codigoCaixa
                        ' deHoje is set to True so the closing form is opened for the current day.
                        f.deHoje = True
                        f.ShowDialog()
                    End If

                    ' Called whether or not the closing form was shown.
                    VerificaCaixaAberto()
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _VerificaCaixasAbertoUsuario = Nothing
            GC.Collect()
        End Try
    End Sub
#End Region

#Region "Barra Titulo"
    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        ' Resets the sale screen and then reloads configuration.
        Padrao()
        CarregaConfiguracoes()
    End Sub
    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click, Button1.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click, Button2.Click
        Me.Close()
    End Sub
#End Region

    Private Sub picBusca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBusca.Click
        ' Tag "b" means barcode/reference search, and a click switches it to "d" (description
        ' search) with autocomplete on. Any other tag switches back to "b" with autocomplete off.
        If picBusca.Tag Is "b" Then
            picBusca.Tag = "d"
            picBusca.Image = My.Resources.hashtag
            txtNProd.Focus()
            txtBuscaProdutos.LigarAutoComplete = True
        Else
            picBusca.Tag = "b"
            picBusca.Image = My.Resources.barcode
            txtNProd.Focus()
            txtBuscaProdutos.LigarAutoComplete = False
        End If
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling first makes the timer act once per enable; handlers below set Enabled = True
        ' to get focus back to txtNProd after a dialog or edit.
        Timer1.Enabled = False
        txtNProd.Focus()
        Me.TopMost = False
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' Shows the wait message and closes it right away.
        Wait.BLL.Wait.Show("Por favor Aguarde !!!")
        Wait.BLL.Wait.Close()
    End Sub

    Private Sub picBusca_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBusca.MouseHover
        Dim t As String

        ' Builds the tooltip from the same Tag value the click handler toggles, so the text
        ' follows the current search mode.
        If picBusca.Tag Is "b" Then
            t = "O Sistema usará como filtro o código de barras (referência) do produto" & vbCrLf
        Else
            t = "O Sistema usará como filtro a descrição (nome) do produto" & vbCrLf
        End If

        t &= "Recurso controlado pela chave 62 de configurações." & vbCrLf
        t &= "---------------------------------------------------" & vbCrLf
        ToolTip1.SetToolTip(picBusca, t)
    End Sub

    Private Sub dgvProdutos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellClick
        ' e.RowIndex = O índice baseado em zero da linha ou -1 se o cabeçalho é selecionada.
        ' e.columnIndex = O índice baseado em zero da coluna ou -1 se o cabeçalho é selecionada.

        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow() AndAlso e.ColumnIndex >= 0 Then

            ' Remembered for txtVDesc_Leave, which then applies a typed discount to this row alone
            ' instead of all rows.
            qRowSelecionada = e.RowIndex


            Try
                '' buscar dados do produto pra preencher o label;
                Dim _produtoID As Integer
                _produtoID = CInt(dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value.ToString)

                Dim _ObterRelacaoProdutos_2Bo As New ObterRelacaoProdutos_2Bo()
                ' Reloads dtProduto by the row's CProd; CellEndEdit later compares prices against
                ' this table, so it always reflects the last clicked row.
                dtProduto = _ObterRelacaoProdutos_2Bo.ObterRelacaoProdutos(
                    LinhaConexao, "", Val(_produtoID), "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)

                _ObterRelacaoProdutos_2Bo = Nothing
                GC.Collect()

            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                GC.Collect()
            End Try

            ' If the lookup threw, dtProduto still holds the previous product's data.
            If dtProduto.Rows.Count > 0 Then
                lblNProd.Text = dtProduto.Rows(0)("Nprod").ToString
                ' Physical and fiscal stock of the clicked product, formatted with 2 decimals.
                lblFisico.Text = FormatNumber(isNumero(dtProduto.Rows(0)("Fisico").ToString), 2)
                lblFiscal.Text = FormatNumber(isNumero(dtProduto.Rows(0)("Fiscal").ToString), 2)
            Else
                lblNProd.Text = "Informe o nome ou o código do produto."
            End If

            ' Column 10 holds the trash icon; clicking it asks for confirmation and then removes
            ' the row.
            If e.ColumnIndex = 10 Then
                If Not dgvProdutos.CurrentRow.IsNewRow Then

                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Produto ?", 5, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                    Select Case frmModalGlobal.DialogResult
                        ' Answering No leaves the grid untouched and returns focus to the form.
                        Case Windows.Forms.DialogResult.No
                            Me.Select()
                            Exit Sub
                    End Select

                    dgvProdutos.Rows.RemoveAt(dgvProdutos.CurrentRow.Index)

                    dgvProdutos.Refresh()

                    'Exclusão de um item do Produto
                    recalculaGrid()

                    If isNumero(txtVTotal.Text.Trim) <= 0 Then Padrao()

                    Timer1.Enabled = True
                Else
                    frmModalGlobal = New MetroMessageBox("Não vamos prosseguir.", "Só é possível excluir um item de um documento NOVO que contenha produtos.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Timer1.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub ddgvProdutos_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseLeave
        ' Hover effect: leaving column 10 restores the black trash icon that CellMouseEnter
        ' swapped for the red one.
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow() AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 10 Then
                dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
            End If
        End If
    End Sub

    Private Sub dgvProdutos_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseEnter
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow() AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 10 Then
                dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
            End If
        End If
    End Sub

    Private Sub dgvProdutos_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles dgvProdutos.PreviewKeyDown
        If e.KeyData = Keys.Enter Then
            ' Enter moves the current cell to column 1 of the next row instead of the grid's
            ' default Enter handling.
            Dim parameter = dgvProdutos.CurrentCell.RowIndex

            dgvProdutos.CurrentCell = dgvProdutos(1, parameter + 1)
        End If
    End Sub

    Private Sub dgvProdutos_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellEndEdit
        Try
            ' Normalizes the row's text: quantity to 4 decimals, unit price to 10. Line total =
            ' vUnCom × qCOM − vDesc + vOutro, rounded to 2 decimals. Example: 3 × 2.50 − 0.50 +
            ' 0.00 = 7.00.
            dgvProdutos.Rows(e.RowIndex).Cells("qCOM").Value = FormatNumber(isNumero(dgvProdutos.Rows(e.RowIndex).Cells("qCOM").Value.ToString), 4)
            dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value = FormatNumber(isNumero(dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value.ToString), 10)
            dgvProdutos.Rows(e.RowIndex).Cells("vProd").Value = FormatNumber(isNumero(dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value.ToString) * isNumero(dgvProdutos.Rows(e.RowIndex).Cells("qCOM").Value.ToString) - isNumero(dgvProdutos.Rows(e.RowIndex).Cells("vDesc").Value.ToString) + isNumero(dgvProdutos.Rows(e.RowIndex).Cells("vOutro").Value.ToString), 2)

            If dtProduto.Rows.Count > 0 Then
                ' Column 5 is the unit price and column 4 the quantity. Either edit copies price
                ' and quantity into vUnTrib and qTrib, so the taxable values follow the sale
                ' values.
                If e.ColumnIndex = 5 OrElse e.ColumnIndex = 4 Then
                    If e.ColumnIndex = 5 Then 'VUnCom ' qCOm
                        ' Only users with Permis03 are offered saving a changed price as the
                        ' product's new selling price, and only when it differs from Venda in
                        ' dtProduto.
                        If permissaoUsuario.Rows(0).Item("Permis03") Then
                            If isNumero(dtProduto.Rows(0)("Venda").ToString) <> isNumero(dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value.ToString) Then

                                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja que o valor digitado nesta linha se torne o novo valor deste Produto ?", 5, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()

                                Select Case frmModalGlobal.DialogResult
                                    Case Windows.Forms.DialogResult.No
                                        dgvProdutos.Rows(e.RowIndex).Cells("vUnTrib").Value = isNumero(dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value.ToString)
                                        dgvProdutos.Rows(e.RowIndex).Cells("qTrib").Value = CDbl(isNumero(dgvProdutos.Rows(e.RowIndex).Cells("qCOM").Value.ToString))

                                        Me.Select()

                                        recalculaGrid()

                                        Timer1.Enabled = True
                                        ' Exit Try still runs the Finally below, so recalculaGrid
                                        ' runs twice on this path.
                                        Exit Try
                                End Select

                                ' Saves only CProd and Venda from the row. On success dtProduto is
                                ' reloaded so later comparisons use the new price.
                                _AlterarProduto = New AlterarProdutoBo()
                                _produto = New Key.Entidades.PRODUTO()

                                Try
                                    Dim _CProd As Integer = CInt(Val(dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value.ToString))

                                    _produto.CProd = _CProd
                                    _produto.Venda = CDbl(isNumero(dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value.ToString))

                                    _AlterarProduto._PRODUTO = _produto
                                    Dim Retorno As Boolean = _AlterarProduto.AlterarProduto()

                                    If Retorno = True Then
                                        frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Produto alterado com Sucesso !!!", 0, 0, "", "", False, False, "")
                                        frmModalGlobal.ShowDialog()

                                        Dim _ObterRelacaoProdutos_2Bo As New ObterRelacaoProdutos_2Bo()
                                        dtProduto = _ObterRelacaoProdutos_2Bo.ObterRelacaoProdutos(
                                            LinhaConexao, "", Val(_CProd), "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)

                                        _ObterRelacaoProdutos_2Bo = Nothing
                                        GC.Collect()

                                        dgvProdutos.Rows(e.RowIndex).Cells("qTrib").Value = CDbl(isNumero(dgvProdutos.Rows(e.RowIndex).Cells("qCOM").Value.ToString()))
                                        ' vUnTrib takes the saved Venda value, not the formatted
                                        ' cell text.
                                        dgvProdutos.Rows(e.RowIndex).Cells("vUnTrib").Value = _produto.Venda

                                    End If

                                Catch ex As Exception
                                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()
                                Finally
                                    _AlterarProduto = Nothing
                                    _produto = Nothing
                                    GC.Collect()
                                End Try
                            Else
                                dgvProdutos.Rows(e.RowIndex).Cells("vUnTrib").Value = isNumero(dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value.ToString)
                                dgvProdutos.Rows(e.RowIndex).Cells("qTrib").Value = CDbl(isNumero(dgvProdutos.Rows(e.RowIndex).Cells("qCOM").Value.ToString))
                            End If
                        Else
                            dgvProdutos.Rows(e.RowIndex).Cells("vUnTrib").Value = isNumero(dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value.ToString)
                            dgvProdutos.Rows(e.RowIndex).Cells("qTrib").Value = CDbl(isNumero(dgvProdutos.Rows(e.RowIndex).Cells("qCOM").Value.ToString))
                        End If
                    ElseIf e.ColumnIndex = 4 Then 'como não pode vender ao preço do custo não havia, pelo menos até hoje atualização
                        dgvProdutos.Rows(e.RowIndex).Cells("vUnTrib").Value = isNumero(dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value.ToString)
                        dgvProdutos.Rows(e.RowIndex).Cells("qTrib").Value = CDbl(isNumero(dgvProdutos.Rows(e.RowIndex).Cells("qCOM").Value.ToString))
                    End If
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on every path, including errors and Exit Try, so totals always match the grid.
            recalculaGrid()
        End Try

        Timer1.Enabled = True
    End Sub

    Private Sub txtVDesc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVDesc.KeyPress
        ' Lets through digits, control keys, "%", comma (Chr 44) and period (Chr 46); any other
        ' key is swallowed.
        If Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            If CStr(e.KeyChar) <> "%" AndAlso CStr(e.KeyChar) <> Chr(44) AndAlso CStr(e.KeyChar) <> Chr(46) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtVDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVDesc.KeyDown
        If e.KeyCode = 13 Then
            ' A trailing "%" means a percentage. Percent gets that text and the subtotal, and its
            ' result replaces the text as a money value before the 2-decimal format.
            If ExtencaoSolar.Right(txtVDesc.Text.Trim, 1) = "%" Then
                txtVDesc.Text = FormatNumber(Percent(txtVDesc.Text.Trim, isNumero(txtSubTotal.Text.Trim)), 2)
            End If

            txtVDesc.Text = FormatNumber(isNumero(txtVDesc.Text.Trim), 2)

            Timer1.Enabled = True
        End If
    End Sub


    Private Sub txtVDesc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVDesc.Leave
        If dgvProdutos.RowCount > 0 Then
            If Not blPesquisando Then
                If txtVDesc.Text <> "" Then
                    ' With no row selected, the discount is turned into a rate of the subtotal and
                    ' applied to each row. Example: subtotal 200.00 and discount 20.00 give 10%,
                    ' so a row with vProd 50.00 gets vDesc 5.00.
                    If qRowSelecionada = 99999 Then
                        ' The subtotal must be positive, which keeps the rate division from
                        ' dividing by zero.
                        If isNumero(txtSubTotal.Text.Trim) > 0 Then
                            Dim ValorDesconto As Double = 0
                            ValorDesconto = (isNumero(txtVDesc.Text) / isNumero(txtSubTotal.Text)) * 100

                            With dgvProdutos
                                For x = 0 To dgvProdutos.RowCount - 1
                                    Dim DescontoRateado As Double = (isNumero(.Rows(x).Cells("vProd").Value.ToString) * ValorDesconto) / 100
                                    .Rows(x).Cells("vDEsc").Value = FormatNumber(DescontoRateado, 2)
                                Next
                            End With
                        End If
                    Else
                        Dim DescontoRateado As Double = 0

                        ' With a row selected, a "%" entry is converted to an amount and written
                        ' whole into that row. A plain amount gives the row only its share in
                        ' proportion to its vProd.
                        If ExtencaoSolar.Right(txtVDesc.Text.Trim, 1) = "%" Then
                            txtVDesc.Text = FormatNumber(Percent(txtVDesc.Text.Trim, isNumero(txtSubTotal.Text.Trim)), 2)
                            dgvProdutos.Rows(qRowSelecionada).Cells("vDesc").Value = FormatNumber(txtVDesc.Text, 2)
                        Else
                            Dim ValorDesconto As Double = 0
                            ValorDesconto = (isNumero(txtVDesc.Text) / isNumero(txtSubTotal.Text)) * 100

                            DescontoRateado = (isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vProd").Value.ToString) * ValorDesconto) / 100
                            dgvProdutos.Rows(qRowSelecionada).Cells("vDesc").Value = FormatNumber(DescontoRateado, 2)
                        End If
                    End If

                    ' Rebuilds totals from the row discounts just written.
                    recalculaGrid()
                End If
            End If
        End If
    End Sub

    Private Sub txtVDesc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVDesc.Enter
        ' Selecting all lets the next keystroke replace the old value.
        txtVDesc.SelectAll()
    End Sub


    Private Sub txtVOutro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVOutro.KeyDown
        If e.KeyCode = 13 Then
            ' Same "%" conversion as the discount box: Percent gets the text and the subtotal, and
            ' the result becomes the surcharge amount.
            If ExtencaoSolar.Right(txtVOutro.Text.Trim, 1) = "%" Then
                txtVOutro.Text = FormatNumber(Percent(txtVOutro.Text.Trim, isNumero(txtSubTotal.Text.Trim)), 2)
            End If

            txtVOutro.Text = FormatNumber(isNumero(txtVOutro.Text.Trim), 2)

            Timer1.Enabled = True
        End If
    End Sub

    Private Sub txtVOutro_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVOutro.KeyPress
        ' Same key filter as the discount box: digits, control keys, "%", comma and period only.
        If Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            If CStr(e.KeyChar) <> "%" AndAlso CStr(e.KeyChar) <> Chr(44) AndAlso CStr(e.KeyChar) <> Chr(46) Then
                e.Handled = True
            End If
        End If
    End Sub
End Class
