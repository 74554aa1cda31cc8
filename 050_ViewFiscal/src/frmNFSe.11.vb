' Handles the service-item grid and the grid of processed documents on the NFS-e form. Item entry
' fields are reset and totalled from the rows of dgvProdutos, and the trash column lets the user
' delete a row after confirming, which then recomputes the totals. Clicking a processed document
' loads it, enables or disables buttons by its status text and, on the Situacao column, runs a
' status query through an NFSeSollemex instance. The two public financial helpers post cash and
' received entries through BLL objects and write a log line only when the insert succeeds.
' Form-level fields such as retorno, frmModalGlobal and _NFSeSollemex are shared by all these
' routines.
Imports Key.Entidades
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao
Imports System.Drawing.Image
Imports Vendas.BLL
Imports Solar.Fiscal
Imports Key.BLL

Partial Public Class frmNFSe
    Inherits System.Windows.Forms.Form

    '/*------------------------------Controles------------------------------------
    ' Nome        : LimpaCamposProduto
    ' Objetivo    : Limpar os Campos de Itens da Nota
    '---------------------------------------------------------------------------*/
    Public Sub LimpaCamposProduto()
        ' Quantity defaults to one and the money fields to zero, written with a comma decimal
        ' separator; txtValorIss is set to empty text rather than "0,00".
        txtQuant.Text = "1,00"
        txtCProd.Text = ""
        txtNProd.Text = ""
        txtValor.Text = "0,00"
        txtVTotProd.Text = "0,00"
        txtvDesc.Text = "0,00"
        txtDeducoes.Text = "0,00"
        txtValorPis.Text = "0,00"
        txtValorCofins.Text = "0,00"
        txtValorInss.Text = "0,00"
        txtValorIr.Text = "0,00"
        txtValorCsll.Text = "0,00"
        txtAliquota.Text = "0,00"
        txtValorIss.Text = ""
    End Sub

    '/*------------------------------Controles------------------------------------
    ' Nome        : TotalizaItem
    ' Objetivo    : Totalizar os Campos de Itens da Nota
    '---------------------------------------------------------------------------*/
    Public Sub TotalizaItem()
        ' The displayed totals are reset first, so a grid with no rows ends up showing zero totals
        ' instead of stale values.
        txtVTotal.Text = "0,00"
        txtTotalRetencoes.Text = "0,00"

        Dim _qVTotal As Double = 0.0

        ' These form-level accumulators are zeroed on every call and keep the new sums after the
        ' method returns, so they are only current after TotalizaItem has run since the last
        ' change to the grid rows.
        otxtValorPis = 0
        otxtValorCofins = 0
        otxtValorInss = 0
        otxtValorIr = 0
        otxtValorCsll = 0
        otxtValorDeducoes = 0
        oTotalDescontos = 0

        Dim r As Integer = 0
        If dgvProdutos.RowCount > 0 Then
            With dgvProdutos
                For r = 0 To dgvProdutos.RowCount - 1
                    ' Every row must hold a value in each of these named columns, because
                    ' Value.ToString is called before isNumero converts the text to a number.
                    _qVTotal += isNumero(.Rows(r).Cells("subTotal").Value.ToString)
                    otxtValorPis += isNumero(.Rows(r).Cells("ValorPis").Value.ToString)
                    otxtValorCofins += isNumero(.Rows(r).Cells("ValorCofins").Value.ToString)
                    otxtValorInss += isNumero(.Rows(r).Cells("ValorInss").Value.ToString)
                    otxtValorIr += isNumero(.Rows(r).Cells("ValorIr").Value.ToString)
                    otxtValorCsll += isNumero(.Rows(r).Cells("ValorCsll").Value.ToString)
                    otxtValorDeducoes += isNumero(.Rows(r).Cells("ValorDeducoes").Value.ToString)
                    oTotalDescontos += isNumero(.Rows(r).Cells("DescontoIncondicionado").Value.ToString)

                    ' A positive form-wide ISSQN rate overwrites the Aliquota cell of every row; a
                    ' zero or negative rate leaves each row's own rate as it is.
                    If AliquotaISSQN > 0 Then
                        .Rows(r).Cells("Aliquota").Value = AliquotaISSQN
                    End If
                Next
            End With

        End If
        ' With two rows whose subTotal is 100 and 50, _qVTotal is 150 and FormatNumber writes it
        ' with two decimals in the current culture's format.
        txtVTotal.Text = FormatNumber(_qVTotal, 2)

        ' Retentions are only PIS, COFINS, INSS, IR and CSLL; deductions and unconditional
        ' discounts are summed above but kept out of this total. For example, 0.65 + 3.00 + 0 +
        ' 1.50 + 1.00 gives 6.15.
        txtTotalRetencoes.Text = FormatNumber((otxtValorPis + otxtValorCofins + otxtValorInss + otxtValorIr + otxtValorCsll), 2)
    End Sub

    ''' <summary>
    ''' Column 15 is the delete icon column: leaving a cell puts back the black trash icon, and
    ''' entering one shows the red icon. The header row (RowIndex -1) and the new-row placeholder
    ''' are skipped.
    ''' </summary>
    Private Sub dgvProdutos_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseLeave
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow Then
            If e.ColumnIndex < 0 Then
                Return
            ElseIf e.ColumnIndex = 15 Then
                dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
            End If

        End If
    End Sub

    Private Sub dgvProdutos_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseEnter
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow Then
            If e.ColumnIndex < 0 Then
                Return
            ElseIf e.ColumnIndex = 15 Then
                dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
            End If
        End If
    End Sub

    ''' <summary>
    ''' qRowSelecionada is recorded for a click on any column of a real row. Deletion only happens
    ''' when the click is on column 15.
    ''' </summary>
    Private Sub dgvProdutos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellClick
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow Then
            If e.ColumnIndex < 0 Then Return
            qRowSelecionada = e.RowIndex
            If e.ColumnIndex = 15 Then
                If Not dgvProdutos.CurrentRow.IsNewRow Then
                    ' Only a No answer cancels; any other dialog result goes on to remove the row.
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Produto ?", 5)
                    frmModalGlobal.ShowDialog()
                    If frmModalGlobal.DialogResult = System.Windows.Forms.DialogResult.No Then
                        Me.Select()
                        Return
                    End If

                    ' The row that is removed is the grid's CurrentRow, not the row indicated by
                    ' e.RowIndex.
                    dgvProdutos.Rows.RemoveAt(dgvProdutos.CurrentRow.Index)
                    dgvProdutos.Refresh()
                    ' The totals are recomputed right after the removal so that they only cover
                    ' the rows that remain.
                    TotalizaItem()
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Você tem Opção.", "Deseja limpar os dados do produto excluido da tela ?", 5)
                    frmModalGlobal.ShowDialog()
                    ' Answering No keeps the deleted item's data in the entry fields. Tm2 is
                    ' enabled on both paths.
                    If frmModalGlobal.DialogResult = System.Windows.Forms.DialogResult.No Then
                        Tm2.Enabled = True
                        Me.Select()
                        Return
                    End If
                    LimpaCamposProduto()
                    Tm2.Enabled = True
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' AutoGenerateColumns is False, so binding data to dgNFProcessos shows only the columns
    ''' defined in the designer. GridColor is assigned twice, and the later Silver value is the one
    ''' that takes effect.
    ''' </summary>
    Private Sub PFormataGridView()
        With dgNFProcessos
            ' Tamanho, posição
            .AutoGenerateColumns = False

            Dim _estilo As New DataGridViewCellStyle

            ' Cabeçalho
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

            .GridColor = Color.Blue

            ' Linhas
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver
            ' Cabeçalho de linhas
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

        End With
    End Sub

    ''' <summary>
    ''' Applies the same header, row and alternating-row styling to the items grid dgvProdutos,
    ''' again with generated columns turned off.
    ''' </summary>
    Private Sub PFormataGridViewProdutos()
        With dgvProdutos
            .AutoGenerateColumns = False

            Dim _estilo As New DataGridViewCellStyle
            ' Cabeçalho
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

            .GridColor = Color.Blue

            ' Linhas
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver

            ' Cabeçalho de linhas
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

        End With
    End Sub

    ''' <summary>
    ''' When dgNFProcessos has no rows, the empty-result label is shown; otherwise it is hidden and
    ''' the row count is displayed.
    ''' </summary>
    Private Sub VerificaDadosDataGrid()
        If dgNFProcessos.RowCount = 0 Then
            lblMensagem.Visible = True
            lblResult.Text = "Registros Encontrados : 0"
        Else
            lblMensagem.Visible = False
            lblResult.Text = "Registros Encontrados : " & dgNFProcessos.RowCount
        End If
    End Sub

    ''' <summary>
    ''' Draws a 1-based row number in each row header, left-padded with zeros to the digit count of
    ''' RowCount. With 150 rows, row index 6 is drawn as "007".
    ''' </summary>
    Private Sub dgNFProcessos_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgNFProcessos.RowPostPaint
        Try
            Dim _strRowNumber As String = (e.RowIndex + 1).ToString()

            While _strRowNumber.Length < dgNFProcessos.RowCount.ToString.Length

                _strRowNumber = "0" & _strRowNumber

            End While

            Dim _size As SizeF = e.Graphics.MeasureString(_strRowNumber, Me.Font)

            ' The header is widened to the text width plus 20 pixels whenever the number needs
            ' more room, and it is never narrowed back. Any painting exception is swallowed, so a
            ' failure here never interrupts the grid's paint.
            If dgNFProcessos.RowHeadersWidth < CInt(_size.Width + 20) Then

                dgNFProcessos.RowHeadersWidth = CInt((_size.Width + 20))

            End If

            Dim _brush As Brush = SystemBrushes.ControlText
            ' The number starts 15 pixels into the row and is centred vertically at Y + (row
            ' height - text height) / 2.
            e.Graphics.DrawString(_strRowNumber, Me.Font, _brush, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - _size.Height) / 2))

        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Only the StatusNFe column is styled: text that contains AUTORIZADO, ignoring case and
    ''' surrounding spaces, is painted lime green, and any other status is painted red.
    ''' </summary>
    Private Sub dgNFProcessos_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgNFProcessos.CellFormatting
        Try
            If e.ColumnIndex = dgNFProcessos.Columns("StatusNFe").Index Then
                Dim _valor As DataGridViewCell = dgNFProcessos.Rows(e.RowIndex).Cells(e.ColumnIndex)
                Dim status As String = dgNFProcessos.Rows(e.RowIndex).Cells("StatusNFe").Value.ToString
                If status.Trim.ToUpper.Contains("AUTORIZADO") Then
                    e.CellStyle.ForeColor = Color.LimeGreen
                Else
                    e.CellStyle.ForeColor = Color.Red
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' The state is reset before the row index is checked, so even a click on the header clears
    ''' dtServicosNota and disables the action buttons.
    ''' </summary>
    Private Sub dvDocumentos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgNFProcessos.CellClick
        Try
            dtServicosNota = Nothing
            dtServicosNota = New DataTable
            btnPesquisar.Tag = "sim"
            btnNovo.Tag = "nao"
            btnRepetir.Tag = "nao"
            btnNovo.Enabled = False
            btnImprimir.Enabled = False
            btnRepetir.Enabled = False
            btnExcluir.Enabled = False
            btnCancelado.Visible = False

            btnNovo.Text = "&Novo"
            If e.RowIndex >= 0 AndAlso Not dgNFProcessos.Rows(e.RowIndex).IsNewRow Then
                If e.ColumnIndex < 0 Then Return
                Dim Status As String = ""
                Status = dgNFProcessos.Rows(e.RowIndex).Cells("StatusNFe").Value.ToString
                ' With no RPS on screen, the selected row is loaded directly. Otherwise the user
                ' is asked first: Yes clears the screen through btnLimpar_Click and then loads the
                ' row, and any other answer keeps the current data. The button setup below runs in
                ' both cases.
                If txtRPS.Text.Trim = "" Then

                    Call ObterDadosLinhaSelecionada(e.RowIndex)
                Else

                    frmModalGlobal = New Solar.Core.MetroMessageBox("A Escolha é sua !!!", "Deseja Limpar o resultado da consulta alterior.?", 5)
                    frmModalGlobal.ShowDialog()
                    If frmModalGlobal.DialogResult = System.Windows.Forms.DialogResult.Yes Then
                        Call btnLimpar_Click(Nothing, Nothing)
                        Call ObterDadosLinhaSelecionada(e.RowIndex)
                    Else
                        'nao faz nada.
                    End If
                End If

                ' These buttons are enabled by default and the status checks below override them.
                ' Because the CANCELA block runs last, a status such as "CANCELADO" ends with
                ' print enabled, btnCancelado visible, btnPbs, Button6 and btnParcelamento
                ' disabled, and Button1 left enabled.
                btnPbs.Enabled = True
                btnParcelamento.Enabled = True
                Button6.Enabled = True
                Button1.Enabled = True

                If Status.Trim.ToUpper.Contains("AUTORIZADO") Then
                    btnImprimir.Enabled = True
                    btnExcluir.Enabled = True
                    btnRepetir.Enabled = True
                    Button1.Enabled = False
                    btnPbs.Enabled = False
                    Button6.Enabled = False
                    btnParcelamento.Enabled = False
                End If

                If Status.Trim.ToUpper.Contains("CANCELA") Then
                    btnCancelado.Visible = True
                    btnImprimir.Enabled = True
                    btnPbs.Enabled = False
                    Button6.Enabled = False
                    btnParcelamento.Enabled = False
                End If

                If Status.Trim.ToUpper.Contains("DIGITA") OrElse Status.Trim.Trim = "" Then
                    btnNovo.Tag = "nao"
                End If

                ' The seller data is reloaded when it has not been loaded, when the seller code is
                ' blank, or when the number taken from its first five characters is not positive.
                ' OrElse short-circuits, so CDbl only runs on non-blank text, and
                ' DadosDOVendedorConfig is the fallback when the reload still finds no rows.
                If dtVendedor.Rows.Count = 0 OrElse txtCVend.Text.Trim = "" OrElse CDbl(PegaNUmerodeumaString((ExtencaoSolar.Left(txtCVend.Text.ToString, 5)))) <= 0 Then 'carrego o cadastro do vendedor
                    RelacaoVendedor(CType(usuario, Loguin.Entidades.IntCClifor).CCLifor)
                    If dtVendedor.Rows.Count = 0 Then
                        DadosDOVendedorConfig()
                    End If
                End If

                ' The status query only runs for a click on the Situacao column, and only for a
                ' document that already has an NFS-e number in txtNF.
                If e.ColumnIndex = dgNFProcessos.Columns("Situacao").Index Then

                    Try

                        If txtNF.Text.Trim <> "" Then

                            ' Efetua a consulta da NFSE
                            Wait.BLL.Wait.Show("Aguarde.... Iniciando consulta.")
                            _NFSeSollemex = New NFSeSollemex
                            ' This is assigned through the class name, so the value is shared by
                            ' every NFSeSollemex instance, not only this one. It must be set before
                            ' GerarConsultaPorFaixa runs.
                            NFSeSollemex.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                            _NFSeSollemex.dtConfigGeral = dtConfigGeral
                            _NFSeSollemex._pathApp = _pathApp
                            _NFSeSollemex.executavelUninfe = executavelUninfe
                            _NFSeSollemex.permissaoUsuario = permissaoUsuario
                            _NFSeSollemex.usuario = usuario
                            _NFSeSollemex.DadosEmpresaLogada = DadosEmpresaLogada
                            _NFSeSollemex.LinhaConexao = LinhaConexao

                            ' The second argument is inverted from the checkbox: when "keep file
                            ' in return folder" is checked, False is passed. The number is taken
                            ' from the digits of txtNF, and nnTempo supplies the wait time as an
                            ' integer.
                            retorno = _NFSeSollemex.GerarConsultaPorFaixa(PegaNUmerodeumaString(txtNF.Text.Trim), IIf(chkManterArquivoPastaRetorno.Checked, False, True), Convert.ToInt32(nnTempo.Value))

                            ' Both outcomes close the wait window and then show the text in
                            ' erroRetorno; only the title and the box type differ.
                            If retorno Then
                                Wait.BLL.Wait.Close()
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", _NFSeSollemex.erroRetorno)
                                frmModalGlobal.ShowDialog()
                            Else
                                Wait.BLL.Wait.Close()
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Ocorreu um problema.", _NFSeSollemex.erroRetorno, 6)
                                frmModalGlobal.ShowDialog()
                            End If
                        Else
                            ' This exception is caught by the local Catch, which closes the wait
                            ' window and shows the message together with the NF number.
                            Throw New Exception("Este Documento deve ter sito Gravado como NFS-e em sua base de dados para que consiga efetuar uma consulta de sua situação.")
                        End If
                    Catch ex As Exception
                        Wait.BLL.Wait.Close()
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Não conseguimos verificar se a NFS-e : . " & txtNF.Text.Trim & " já está autorizada." & vbNewLine & _
                                                                        "Reporte o problema ao Suporte.", ex.Message, 6)
                        frmModalGlobal.ShowDialog()
                    Finally
                        ' After this, _NFSeSollemex is Nothing. Code that reads it later, such as
                        ' AlterarDetalesVenda, sees Nothing unless the field is assigned again.
                        _NFSeSollemex = Nothing
                        GC.Collect()
                    End Try
                End If

                ' Switching to the second tab, enabling the panel and starting Tm2 happen for
                ' every click on a valid row, even when the user declined to load it.
                tabNF.SelectedIndex = 1
                pnCadastros.Enabled = True
                Tm2.Enabled = True
            End If
        Catch ex As Exception
            ' The outer handler also closes the wait window, covering failures raised outside the
            ' inner query block.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the sale from the current _NFSeSollemex through AlterarStatusDaVenda and hands it to
    ''' a new AlterarDetalhesVendaBo. Because retorno is a shared field reset to False first, any
    ''' exception makes the function return False after showing the error.
    ''' </summary>
    Public Function AlterarDetalesVenda() As Boolean
        retorno = False
        Try
            _VENDA = AlterarStatusDaVenda(_NFSeSollemex)

            _AlterarDetalhesVenda = New AlterarDetalhesVendaBo
            _AlterarDetalhesVenda._Venda = _VENDA

            retorno = _AlterarDetalhesVenda.AlterarDetalhesVenda
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Inserts a cash entry through AdicionarCX_CAIXABo. Only AdicionarCX_CAIXAExceptions is caught
    ''' here, so any other exception propagates to the caller after the Finally block has run.
    ''' </summary>
    Public Sub AdicionarMovimentoCaixa(_oCX_CAIXA As CX_CAIXA)
        Dim retornoCX_CAIXA As Boolean = False

        Try

            _AdicionarCX_CAIXA = New Global.Financeiro.BLL.AdicionarCX_CAIXABo

            _CX_CAIXA = _oCX_CAIXA
            _AdicionarCX_CAIXA._CX_CAIXA = _CX_CAIXA

            retornoCX_CAIXA = _AdicionarCX_CAIXA.AdicionarCX_CAIXA

            If Not retornoCX_CAIXA Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento : " & " " & _CX_CAIXA.Doc & " para esta operação.", 2)
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As Global.Financeiro.BLL.AdicionarCX_CAIXAExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally

            ' A log line is written only when the insert returned True, whether or not a message
            ' was shown.
            If retornoCX_CAIXA = True Then
                _log = New Key.LOG.KeyLog

                ' The log key combines the user code, the user name and today's short date passed
                ' through PreparaStringNFe; the message records the document, the user, the
                ' Windows account name and the full timestamp, separated by pipes.
                Dim _Chave As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(System.DateTime.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu Caixa Venda pela Operação Documento : " & txtDOC.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(System.DateTime.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, _Chave)
                _log = Nothing
            End If

            ' Both fields are cleared in every case, so _CX_CAIXA is Nothing once this method
            ' returns.
            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing

            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors AdicionarMovimentoCaixa for received-payment entries: it inserts through
    ''' AdicionarCX_RECEBIDASBo, catches only that BLL's exception type, logs only on success and
    ''' clears its fields in Finally.
    ''' </summary>
    Public Sub AdicionoCX_RECEIDAS(_oCX_RECEBIDAS As CX_RECEBIDAS)
        Dim retornoCX_RECEBIDAS As Boolean = False

        Try

            _AdicionarCX_RECEBIDAS = New Global.Financeiro.BLL.AdicionarCX_RECEBIDASBo

            _CX_RECEBIDAS = _oCX_RECEBIDAS
            _AdicionarCX_RECEBIDAS._CX_RECEBIDAS = _CX_RECEBIDAS

            retornoCX_RECEBIDAS = _AdicionarCX_RECEBIDAS.AdicionarCX_RECEBIDAS

            If retornoCX_RECEBIDAS = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Contas Recebidas do Documento : " & " " & _CX_CAIXA.Doc & " para esta operação.", 2)
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As Global.Financeiro.BLL.AdicionarCX_RECEBIDASExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally

            If retornoCX_RECEBIDAS = True Then

                _log = New Key.LOG.KeyLog

                Dim _Chave As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(System.DateTime.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu Contas Recebidas pela Operação Documento : " & txtDOC.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(System.DateTime.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, _Chave)
                _log = Nothing

            End If

            ' _CX_RECEBIDAS and its BLL object are released on every path, so neither one keeps a
            ' reference to the inserted entry after the call.
            _AdicionarCX_RECEBIDAS = Nothing
            _CX_RECEBIDAS = Nothing

            GC.Collect()
        End Try
    End Sub


End Class
