' Shared routines for the sales-order form that fill a product grid row's margin, cost, profit and
' federal-tax cells, style and check the process grid, and handle clicks and focus on the product
' grid. Margem_Lucro_Unitaria is the entry point for margins: it reloads the cached product row in
' dtProduto when the row's product code differs, then hands off to the SEBRAE, NORLEREL or default
' calculation depending on formuladePreco. Clicking a product cell replaces dtProduto through
' DadosDoProduto, so the margin routines and the lower detail panel read the same cached product.
' Results also go into form-level fields (vMI, dblCusto, sLblCustoTT, sLucroLiq, sValorTT) that
' other code on the form can read.
Imports Cadastro.BLL
Imports Solar.Core
Imports View.Fiscal
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form


#Region "Rotinas Compartilhadas Entre as Telas"

    ''' <summary>
    ''' Gets the margin by loading the row's net unit price and the cached product's cost and tax
    ''' rates into AlterarPrecoVenda_SebraeBo and calling ObterMargemdoItem, then writes MI, CUSTO,
    ''' LUCRO and FEDERAIS into the row.
    ''' </summary>
    Public Sub Marge_Lucro_Unitaria_SEBRAE(dgv As DataGridView, Optional currentRow As Integer = 0)
        ' Passing 0, or omitting the argument, means the current row of dgvProdutos is used, even
        ' when a different grid is passed in dgv.
        If currentRow = 0 Then
            currentRow = dgvProdutos.CurrentRow.Index
        End If

        ' A row with no unit price is left untouched.
        If dgv.Rows(currentRow).Cells("vUnCOM").Value Is Nothing Then
            Exit Sub
        End If

        Try
            ' dtProduto caches one product; it is reloaded only when empty or when its first row's
            ' CProd differs from this row's code.
            If dtProduto.Rows.Count = 0 OrElse CInt(dgv.Rows(currentRow).Cells("CProd").Value) <> CInt(dtProduto.Rows(0).Item("CProd")) Then
                DadosDoProduto(dgv.Rows(currentRow).Cells("CProd").Value)
            End If


            Dim dblValorFinal As Double = 0
            ' Net unit price is unit price minus the per-unit share of the line discount plus
            ' other charges, e.g. 10 - (4 / 2) + 1 = 9.
            dblValorFinal = (dgv.Rows(currentRow).Cells("vUnCOM").Value.ToString.isNumero - (dgv.Rows(currentRow).Cells("vDesc").Value.ToString.isNumero / dgv.Rows(currentRow).Cells("qCom").Value.ToString.isNumero) + dgv.Rows(currentRow).Cells("vOutro").Value.ToString.isNumero)

            ' Rows with zero or negative quantity, or a net price of zero or less, keep their
            ' previous margin cells.
            If dgv.Rows(currentRow).Cells("qCOM").Value.ToString.isNumero <= 0 Then Exit Sub
            If dblValorFinal <= 0 Then Exit Sub


            ' The condition reduces to Devol Or Diverso Or Transf; for returns, miscellaneous or
            ' transfer operations the margin is shown as 0,00 and nothing else is calculated.
            If Not (Not CBool(dtCOI.Rows(0).Item("Devol")) AndAlso Not CBool(dtCOI.Rows(0).Item("Diverso"))) OrElse CBool(dtCOI.Rows(0).Item("Transf")) Then
                vMI = FormatNumber(0, 2)
                dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
                Exit Sub
            End If

            ' FormatNumber returns text, so assigning it back to the Double fields rounds each
            ' stored margin to two decimals.
            dblMAV = FormatNumber(dblMAV, 2)
            dblMAP = FormatNumber(dblMAP, 2)
            dblMin = FormatNumber(dblMin, 2)
            dblMPromo = FormatNumber(dblMPromo, 2)

            Dim dblValorComparacaoEnviar As Double = 0
            Dim dblValordeMArgemMinimaEnviar As Double = 0 'margem de lucro base par verificar se o preco e menor que o da margem de lucro
            If TravarMargemMinimaPromocao = 1 Then
                dblValorComparacaoEnviar = dtProduto.Rows(0).Item("VVista").ToString
                dblValordeMArgemMinimaEnviar = FormatNumber(dblMAV, 2)
            ElseIf TravarMargemMinimaPromocao = 2 Then
                dblValorComparacaoEnviar = dtProduto.Rows(0).Item("VMinimo").ToString
                dblValordeMArgemMinimaEnviar = FormatNumber(dblMin, 2)
            ElseIf TravarMargemMinimaPromocao = 3 Then
                dblValorComparacaoEnviar = dtProduto.Rows(0).Item("Venda").ToString
                dblValordeMArgemMinimaEnviar = FormatNumber(dblMAP, 2)
            ElseIf TravarMargemMinimaPromocao = 4 Then
                dblValorComparacaoEnviar = dtProduto.Rows(0).Item("VPromo").ToString
                dblValordeMArgemMinimaEnviar = FormatNumber(dblMPromo, 2)
            End If

            Dim Sebraeenv As New AlterarPrecoVenda_SebraeBo

            ' Non-numeric cost or ICMS values from the product row become 0 instead of failing the
            ' conversion.
            Sebraeenv.CMC = FormatNumber(If(IsNumeric(dtProduto.Rows(0).Item("CMC").ToString), CDbl(dtProduto.Rows(0).Item("CMC").ToString), 0), 2)
            Sebraeenv.ICMSC = FormatNumber(If(IsNumeric(dtProduto.Rows(0).Item("AICMSC").ToString), CDbl(dtProduto.Rows(0).Item("AICMSC").ToString), 0), 2)

            Sebraeenv.ICMSD = If(IsNumeric(dtProduto.Rows(0).Item("AICMSD").ToString), CDbl(dtProduto.Rows(0).Item("AICMSD").ToString), 0)

            Sebraeenv.FEDERAIS = dtProduto.Rows(0).Item("AIF").ToString.isNumero
            Sebraeenv.OUTROS = dtProduto.Rows(0).Item("AOutro").ToString.isNumero
            Sebraeenv.COMISSAO = dtProduto.Rows(0).Item("AComis").ToString.isNumero

            Sebraeenv.VALOR_PRAZO = dblValorFinal

            vMI = 0

            ' The item margin comes back from the business object; cost, profit and federal values
            ' are read from its properties afterwards.
            vMI = Sebraeenv.ObterMargemdoItem(dblValorFinal)

            vMI = FormatNumber(vMI, 2)

            sLblCustoTT = Sebraeenv.CMC
            sLucroLiq = Sebraeenv.LUCRO_PRA
            sValorTT = Sebraeenv.FEDERAIS

            dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
            ' Any non-numeric result is written as 0,00 so the grid cells always hold formatted
            ' numbers; an exception anywhere above ends the method silently, leaving earlier cells
            ' as they were.
            dgv.Rows(currentRow).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT) = True, sLblCustoTT, 0), 2)
            dgv.Rows(currentRow).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq) = True, sLucroLiq, 0), 2)
            dgv.Rows(currentRow).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT) = True, sValorTT, 0), 2)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches the row's margin calculation: services get zeros, formuladePreco 2 and 3 go to
    ''' the SEBRAE and NORLEREL routines, and every other value uses ObterMargemDeLucroBo here.
    ''' </summary>
    Public Sub Margem_Lucro_Unitaria(dgv As DataGridView, Optional currentRow As Integer = 0)
        ''ATENCAO ULTIMA FUNCAO CUSTO REAL
        Dim ML As ObterMargemDeLucroBo

        If currentRow = 0 Then
            currentRow = dgvProdutos.CurrentRow.Index
        End If

        If dgv.Rows(currentRow).Cells("vUnCOM").Value Is Nothing Then
            Exit Sub
        End If

        Try
            If dtProduto.Rows.Count = 0 OrElse CInt(dgv.Rows(currentRow).Cells("CProd").Value) <> CInt(dtProduto.Rows(0).Item("CProd")) Then
                ' If the product cannot be loaded the method stops before touching the row, since
                ' every later step reads dtProduto.
                Try
                    DadosDoProduto(dgv.Rows(currentRow).Cells("CProd").Value)
                Catch ex As Exception
                    Exit Sub
                End Try
            End If

        Catch ex As Exception
        End Try


        ' Products of type "S" carry no cost or margin, so all four result cells are zeroed.
        If dtProduto.Rows(0).Item("Tipo").ToString = "S" Then

            dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(0, 2)
            dgv.Rows(currentRow).Cells("CUSTO").Value = 0
            dgv.Rows(currentRow).Cells("LUCRO").Value = FormatNumber(0, 2)
            dgv.Rows(currentRow).Cells("FEDERAIS").Value = FormatNumber(0, 2)
            Exit Sub
        End If

        ' Both alternative formulas receive dgvProdutos rather than dgv, so they always write to
        ' the product grid.
        If formuladePreco = 2 Then
            Marge_Lucro_Unitaria_SEBRAE(dgvProdutos, currentRow)

            Exit Sub
        ElseIf formuladePreco = 3 Then
            Margem_Lucro_Unitaria_NORLEREL(dgvProdutos, currentRow)
            Exit Sub

        End If

        ' The form-level cost and margin are cleared first so an early exit below does not leave
        ' the previous row's values in them.
        dblCusto = 0
        vMI = 0

        ' Same operation-type rule as the SEBRAE routine: returns, miscellaneous and transfer
        ' operations show a zero margin.
        If Not (Not CBool(dtCOI.Rows(0).Item("Devol")) AndAlso Not CBool(dtCOI.Rows(0).Item("Diverso"))) OrElse CBool(dtCOI.Rows(0).Item("Transf")) Then
            vMI = FormatNumber(0, 2)
            dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
            Exit Sub
        End If

        If dtProduto Is Nothing Then
            Exit Sub
        End If

        If dtProduto.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim dblValorFinal As Double = 0

        ' Same net unit price formula as above, e.g. unit 10, discount 4 on quantity 2, other 1
        ' gives 9.
        dblValorFinal = (dgv.Rows(currentRow).Cells("vUnCOM").Value.ToString.isNumero - (dgv.Rows(currentRow).Cells("vDesc").Value.ToString.isNumero / dgv.Rows(currentRow).Cells("qCom").Value.ToString.isNumero) + dgv.Rows(currentRow).Cells("vOutro").Value.ToString.isNumero)

        If dgv.Rows(currentRow).Cells("qCOM").Value.ToString.isNumero <= 0 Then Exit Sub
        If dblValorFinal <= 0 Then Exit Sub

        ' The calculation is always for a single unit with tax type 1 and an in-state sale; total
        ' is the net unit price from the row.
        ML = New ObterMargemDeLucroBo
        ML.TIPO_TRIBUTAACAO = 1
        ML.FORAESTADO = False
        ML.quantidade = 1
        ML.CUSTO = FormatNumber(If(IsNumeric(dtProduto.Rows(0).Item("CMC").ToString) = True, CDbl(dtProduto.Rows(0).Item("CMC").ToString), 0), 2)
        ML.total = dblValorFinal

        ' The rounded cost is kept in dblCusto for use by other form code.
        dblCusto = ML.CUSTO

        ' The ART value from the product row fills both b5291DE and b5291FE.
        ML.b5291DE = FormatNumber(If(IsNumeric(dtProduto.Rows(0).Item("ART").ToString), CDbl(dtProduto.Rows(0).Item("ART").ToString), 0), 2)
        ML.b5291FE = ML.b5291DE

        ML.FABRICA = If(IsNumeric(dtProduto.Rows(0).Item("Fabrica").ToString), CDbl(dtProduto.Rows(0).Item("Fabrica").ToString), 0)

        ML.ICMSC = If(IsNumeric(dtProduto.Rows(0).Item("AICMSC").ToString), CDbl(dtProduto.Rows(0).Item("AICMSC").ToString), 0)
        ML.ICMSD = If(IsNumeric(dtProduto.Rows(0).Item("AICMSD").ToString), CDbl(dtProduto.Rows(0).Item("AICMSD").ToString), 0)

        ML.FEDERAIS = dtProduto.Rows(0).Item("AIF").ToString.isNumero
        ML.COMISSAO = dtProduto.Rows(0).Item("AComis").ToString.isNumero


        ' Federal taxes are grouped before the margin is calculated; the outputs are read only
        ' after both calls.
        ML.AGRUPA_FEDERAIS()
        ML.CALCULA_ML()

        vMI = ML.MARGEM_DE_LUCRO
        sLblCustoTT = ML.CUSTO
        sLucroLiq = ML.VALOR_LUCRO
        sValorTT = ML.VALOR_FEDERAIS


        ' Non-numeric cost, profit or federal values are shown as 0,00.
        dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
        dgv.Rows(currentRow).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT) = True, sLblCustoTT, 0), 2)
        dgv.Rows(currentRow).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq) = True, sLucroLiq, 0), 2)
        dgv.Rows(currentRow).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT) = True, sValorTT, 0), 2)


    End Sub
#End Region


    Private Sub PFormataGridViewP()
        ' Styles the process grid; AutoGenerateColumns is off so only the columns defined on the
        ' grid are shown when data is bound.
        With dgNFProcessos
            'COR DE FUNDO DEPOIS COR DA LINHA DEPOIS A FOTNE DEPOIS COR DA FONTE

            .AutoGenerateColumns = False

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                ' FontStyle.Bold Or FontStyle.Bold is simply bold.
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold Or FontStyle.Bold)
            End With
            ' This colour is replaced later by Silver, which is the grid colour that ends up
            ' shown.
            .GridColor = Color.Blue

            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold Or FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black

            .RowsDefaultCellStyle.BackColor = Color.White
            ' Rows alternate between white and the system inactive-caption gradient colour.
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            'Cabeçalho do Registro de linha

            .GridColor = Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold Or FontStyle.Bold)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Updates the empty-list message and record count, then sets each document row's upload icon
    ''' according to whether its file exists.
    ''' </summary>
    Public Sub VerificaGrid()
        If dgNFProcessos.Rows.Count = 0 Then
            lblMensagemProcessos.Visible = True
            lblRegistros.Text = "Registros Encontrados : 0 "
        Else
            lblMensagemProcessos.Visible = False
            lblRegistros.Text = "Registros Encontrados : " & dgNFProcessos.Rows.Count

            ' Only rows with a Doc1 value are checked; a row whose path cell is empty or
            ' unreadable raises inside the Try and keeps its current icon.
            For i As Integer = 0 To dgNFProcessos.RowCount - 1
                If Not dgNFProcessos.Rows(i).Cells("Doc1").Value Is Nothing Then
                    Try
                        Dim O = dgNFProcessos.Rows(i).Cells("CaminProt").Value.ToString
                        If Not System.IO.File.Exists(O) Then
                            ' _16v marks a missing file at the CaminProt path and _16d an existing
                            ' one.
                            dgNFProcessos.Rows(i).Cells("upload").Value = My.Resources._16v
                        Else
                            dgNFProcessos.Rows(i).Cells("upload").Value = My.Resources._16d
                        End If
                    Catch ex As Exception

                    End Try
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' A double-click on column 5 of a real row opens the price dialog for that row's product.
    ''' </summary>
    Private Sub dgvProdutos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellDoubleClick
        Dim FormPrecosLoja As frmPrecosProdutosVendidos = Nothing
        Try
            If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
                If e.ColumnIndex = 5 Then

                    Try
                        FormPrecosLoja.Dispose()
                        FormPrecosLoja = Nothing
                    Catch ex As Exception
                    End Try

                    ' The dialog gets the form's configuration, connection, user and permissions,
                    ' plus the clicked product's code.
                    FormPrecosLoja = New frmPrecosProdutosVendidos
                    '...jogo os valores Nescessarios para tela
                    frmPrecosProdutosVendidos.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    FormPrecosLoja.dtConfigGeral = dtConfigGeral
                    FormPrecosLoja._pathApp = _pathApp
                    FormPrecosLoja.executavelUninfe = executavelUninfe
                    FormPrecosLoja.permissaoUsuario = permissaoUsuario
                    FormPrecosLoja.usuario = usuario
                    FormPrecosLoja._CProd = dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value

                    FormPrecosLoja.DadosEmpresaLogada = DadosEmpresaLogada
                    FormPrecosLoja.LinhaConexao = LinhaConexao

                    FormPrecosLoja.ShowInTaskbar = True
                    ' The client code is passed only when the client box holds a positive number.
                    If Val(txtCClifor.Text.Trim) > 0 Then
                        FormPrecosLoja.oCCLifor = Val(txtCClifor.Text.Trim)
                    End If

                    'fecha a tela de processamento
                    Wait.BLL.Wait.Close()

                    ' The wait screen is closed first so it does not stay over the modal price
                    ' dialog.
                    FormPrecosLoja.ShowDialog()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handles clicks on the product grid: loads the clicked product for editing columns, confirms
    ''' and deletes a row from column 10, and refreshes the lower detail panel.
    ''' </summary>
    Private Sub dgvProdutos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellClick

        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            qRowSelecionada = e.RowIndex
            ' The cache is replaced with an empty table, so a product is loaded only for the
            ' listed columns and the panel below shows defaults for any other column.
            dtProduto = Nothing
            dtProduto = New DataTable

            ' Columns 0 and 2 to 7 mark the cell as being edited and load the product by its code.
            If e.ColumnIndex = 0 OrElse e.ColumnIndex = 2 OrElse e.ColumnIndex = 3 OrElse e.ColumnIndex = 4 OrElse e.ColumnIndex = 5 OrElse e.ColumnIndex = 6 OrElse e.ColumnIndex = 7 Then
                toEditandoaCelula = True

                If dtProduto.Rows.Count = 0 Then
                    Dim cp As Integer = 0
                    Dim refe As String = ""

                    Try
                        If e.ColumnIndex <> 1 Then
                            ' The trimmed code text is converted to Integer; if the cell is empty
                            ' or not a number the exception is swallowed and code 0 is used.
                            cp = dgvProdutos.Rows(qRowSelecionada).Cells("CProd").Value.ToString.Trim
                        ElseIf e.ColumnIndex = 1 Then
                            refe = dgvProdutos.Rows(qRowSelecionada).Cells("Ref").Value.ToString.Trim
                        End If

                    Catch ex As Exception
                    End Try

                    DadosDoProduto(cp, , refe)
                End If
            End If

            ' Column 10 deletes the current row only after the user answers Yes; No returns focus
            ' to the form and leaves the grid unchanged.
            If e.ColumnIndex = 10 Then
                If Not dgvProdutos.CurrentRow.IsNewRow Then
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Produto ?", MetroMessageBoxButtons.YesNo, MetroMessageBoxIcon.Exclamation)
                    frmModalGlobal.ShowDialog()
                    Select Case frmModalGlobal.DialogResult
                        Case Windows.Forms.DialogResult.Yes

                        Case Windows.Forms.DialogResult.No
                            Me.Select()
                            Exit Sub
                    End Select

                    ' After removal the totals are recomputed, the remaining grid data is checked
                    ' and timer tm2 is started.
                    dgvProdutos.Rows.RemoveAt(dgvProdutos.CurrentRow.Index)
                    dgvProdutos.Refresh()
                    TotalizaItem()
                    VerificaDadosDataGridProdutosVenda()
                    tm2.Enabled = True

                End If

            End If

            '**ABRE NO PAINEL DE BAIXO ************************************************************

            txtOriginal_.Text = ""
            txtObs_.Text = ""
            txtFiscal_.Text = FormatNumber(0, 8)
            txtFisico_.Text = FormatNumber(0, 8)
            txtFabrica.Text = FormatNumber(0, 8)


            ' The panel fields are cleared first and filled only when a product was loaded by this
            ' click.
            If dtProduto.Rows.Count > 0 Then
                txtOriginal_.Text = dtProduto.Rows(0).Item("Original").ToString.Trim
                txtObs_.Text = dtProduto.Rows(0).Item("Obs").ToString.Trim
                txtFiscal_.Text = FormatNumber(dtProduto.Rows(0).Item("Fiscal").ToString.Trim, 8)
                txtFisico_.Text = FormatNumber(dtProduto.Rows(0).Item("Fisico").ToString.Trim, 8)

                ' Fiscal and physical stock show eight decimals, the factory value two.
                txtFabrica.Text = FormatNumber(dtProduto.Rows(0).Item("Fabrica").ToString.isNumero, 2)
            End If
        End If
    End Sub

    Private Sub dgvProdutos_Enter(sender As Object, e As EventArgs) Handles dgvProdutos.Enter
        ' tonoGrid tells the rest of the form that focus is in the product grid.
        tonoGrid = True
    End Sub

    Private Sub dgvProdutos_Leave(sender As Object, e As EventArgs) Handles dgvProdutos.Leave
        ' An empty grid is ignored; otherwise leaving the grid clears the flag and may retotal.
        If dgvProdutos.Rows.Count = 0 Then Exit Sub

        Try
            tonoGrid = False 'para limpar buscha de produtos

            'totaliza
            If linhaTotalizada <> dgvProdutos.CurrentCell.RowIndex OrElse txtSubTotal.Text.Trim = "0,00" Then
                ' Totals are recomputed only when the current row is not the last one totalled or
                ' the subtotal still reads 0,00; an exception such as having no current cell is
                ' swallowed.
                TotalizaItem()
            End If

        Catch ex As Exception
        End Try

    End Sub

End Class
