' Computes the per-unit profit margin of each product line in the sales quote grid and handles
' clicks, focus and mouse events on that grid. Both margin routines first make sure `dtProduto`
' holds the row's product, loading it through `DadosDoProduto` when needed. They then derive a net
' unit price and write the margin, cost, profit and federal-tax columns back into the row.
' `Margem_Lucro_Unitaria` is the entry point: it picks the SEBRAE routine, the NORLEREL routine or
' its own calculation based on `formuladePreco`. The grid's click handler also clears and reloads
' `dtProduto`, so the margin routines and the detail text boxes read the product data that the
' last click selected.
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Entidades
Imports Key.BLL
Imports System.Data.OleDb
Imports System.Data
Imports System.Math
Imports Vendas.BLL
Imports Solar.Core
Imports StringDeConecao.Dados
Imports Wait.BLL
Imports Loguin.Entidades
Imports Key.LOG
Imports Key.EmpresaBLL
Imports System.Windows.Forms
Imports View.Fiscal
Imports Solar.Form.Base

Partial Public Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form

#Region "Metodos - Margem de Lucro NORLEREL PR"

    ''' <summary>
    ''' Calculates the margin with the SEBRAE pricing object and writes MI, CUSTO, LUCRO and
    ''' FEDERAIS into the given row; it is reached from Margem_Lucro_Unitaria when formuladePreco is
    ''' 2.
    ''' </summary>
    Public Sub Marge_Lucro_Unitaria_SEBRAE(dgv As DataGridView, Optional currentRow As Integer = 0)
        ' A value of 0 is taken to mean "not supplied", so row 0 cannot be requested explicitly.
        ' The current row is read from dgvProdutos, not from the dgv argument.
        If currentRow = 0 Then
            currentRow = dgvProdutos.CurrentRow.Index
        End If
        If dgv.Rows(currentRow).Cells("vUnCOM").Value Is Nothing Then
            Exit Sub
        End If
        ' Any exception is swallowed by the empty Catch at the end, leaving the row's cells
        ' unchanged or partly written.
        Try
            ' The product is reloaded only when no product is cached or the cached CProd differs
            ' from the row's, so repeated calls for the same row do not hit DadosDoProduto again.
            If dtProduto.Rows.Count = 0 Then
                Call DadosDoProduto(CInt(dgv.Rows(currentRow).Cells("CProd").Value), False, "")
            Else
                If CInt(dgv.Rows(currentRow).Cells("CProd").Value) = CInt(dtProduto.Rows(0)("CProd")) Then
                Else
                    Call DadosDoProduto(CInt(dgv.Rows(currentRow).Cells("CProd").Value), False, "")
                End If
            End If
            Dim Valor_item As Double = 0
            ' Because of operator precedence, only the discount is divided by the quantity.
            ' Example: vUnCOM 10, vDesc 4, qCom 2, vOutro 1 gives 10 - 4/2 + 1 = 9.
            Valor_item = (isNumero(dgv.Rows(currentRow).Cells("vUnCOM").Value.ToString) - (isNumero(dgv.Rows(currentRow).Cells("vDesc").Value.ToString)) / isNumero(dgv.Rows(currentRow).Cells("qCom").Value.ToString)) + isNumero(dgv.Rows(currentRow).Cells("vOutro").Value.ToString)
            ' The quantity is checked only after the division above has already been evaluated.
            If isNumero(dgv.Rows(currentRow).Cells("qCOM").Value.ToString) <= 0 Then
                Exit Sub
            End If
            If Valor_item <= 0 Then
                Exit Sub
            End If

            ' Rows flagged as return (Devol) or miscellaneous (Diverso) in the first dtCOI row, or
            ' as transfer (Transf), get a margin of 0,00 and no further calculation.
            If Not (CBool(dtCOI.Rows(0)("Devol")) = False AndAlso CBool(dtCOI.Rows(0)("Diverso")) = False) OrElse CBool(dtCOI.Rows(0)("Transf")) = True Then
                vMI = FormatNumber(0, 2)
                dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
                Exit Sub
            End If
            'verifica se deve travar o desconto aplicado pelo vendedor
            '1-Valor a vista
            '2-Valor minimo
            '3-Valor a prazo
            '4-Valor a Vista promo
            dblMAV = FormatNumber(dblMAV, 2)
            dblMAP = FormatNumber(dblMAP, 2)
            dblMin = FormatNumber(dblMin, 2)
            dblMPromo = FormatNumber(dblMPromo, 2)


            Dim dblValorSemDescontoPNF As Double = 0
            Dim dbMargemSemDescontoPNF As Double = 0

            If TravarMargemMinimaPromocao = 1 Then
                dblValorSemDescontoPNF = CDbl(dtProduto.Rows(0)("VVista").ToString)
                dbMargemSemDescontoPNF = FormatNumber(dblMAV, 2)
            ElseIf TravarMargemMinimaPromocao = 2 Then
                dblValorSemDescontoPNF = CDbl(dtProduto.Rows(0)("VMinimo").ToString)
                dbMargemSemDescontoPNF = FormatNumber(dblMin, 2)
            ElseIf TravarMargemMinimaPromocao = 3 Then
                dblValorSemDescontoPNF = CDbl(dtProduto.Rows(0)("Venda").ToString)
                dbMargemSemDescontoPNF = FormatNumber(dblMAP, 2)
            ElseIf TravarMargemMinimaPromocao = 4 Then
                dblValorSemDescontoPNF = CDbl(dtProduto.Rows(0)("VPromo").ToString)
                dbMargemSemDescontoPNF = FormatNumber(dblMPromo, 2)
            End If
            Dim cl As New AlterarPrecoVenda_SebraeBo

            ' Cost and ICMS credit are rounded to 2 decimals, and non-numeric text becomes 0. The
            ' ICMS debit is kept unrounded.
            cl.CMC = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("CMC").ToString), CDbl(dtProduto.Rows(0)("CMC").ToString), 0), 2)

            cl.ICMSC = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("AICMSC").ToString), CDbl(dtProduto.Rows(0)("AICMSC").ToString), 0), 2)

            cl.ICMSD = If(IsNumeric(dtProduto.Rows(0)("AICMSD").ToString), CDbl(dtProduto.Rows(0)("AICMSD").ToString), 0)

            cl.FEDERAIS = isNumero(dtProduto.Rows(0)("AIF").ToString)
            cl.OUTROS = isNumero(dtProduto.Rows(0)("AOutro").ToString)
            cl.COMISSAO = isNumero(dtProduto.Rows(0)("AComis").ToString)
            ' The per-unit net price from above serves both as the pricing object's term price and
            ' as the argument to ObterMargemdoItem.
            cl.VALOR_PRAZO = Valor_item

            vMI = 0
            vMI = cl.ObterMargemdoItem(Valor_item)

            vMI = FormatNumber(vMI, 2)

            ' The pricing object's results go through the form-level fields sLblCustoTT, sLucroLiq
            ' and sValorTT before they reach the grid. Any non-numeric value is written as 0,00.
            sLblCustoTT = cl.CMC
            sLucroLiq = cl.LUCRO_PRA
            sValorTT = cl.FEDERAIS

            dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)

            dgv.Rows(currentRow).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
            dgv.Rows(currentRow).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
            dgv.Rows(currentRow).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Entry point for a row's margin. Service products get zeros, formuladePreco 2 or 3 delegates
    ''' to the specialised routines, and otherwise the margin is computed here with
    ''' ObterMargemDeLucroBo.
    ''' </summary>
    Public Sub Margem_Lucro_Unitaria(dgv As DataGridView, Optional currentRow As Integer = 0)
#Region "MARGEM"


        ' As in the SEBRAE routine, 0 means "use dgvProdutos' current row".
        If currentRow = 0 Then
            currentRow = dgvProdutos.CurrentRow.Index
        End If
        If dgv.Rows(currentRow).Cells("vUnCOM").Value Is Nothing Then
            Exit Sub
        End If

        Try
            If dtProduto.Rows.Count = 0 Then
                ' A failed product lookup ends the method silently instead of computing with stale
                ' product data.
                Try
                    Call DadosDoProduto(CInt(dgv.Rows(currentRow).Cells("CProd").Value), False, "")
                Catch ex As Exception
                    Exit Sub
                End Try
            Else
                If CInt(dgv.Rows(currentRow).Cells("CProd").Value) = CInt(dtProduto.Rows(0)("CProd")) Then
                Else
                    Try
                        Call DadosDoProduto(CInt(dgv.Rows(currentRow).Cells("CProd").Value), False, "")
                    Catch ex As Exception
                        Exit Sub
                    End Try

                End If
            End If

        Catch ex As Exception

        End Try
        ' Type "S" items have no margin, so all four result cells are zeroed. CUSTO is set to a
        ' plain 0, while the other cells get a formatted 0,00.
        If dtProduto.Rows(0)("Tipo").ToString = "S" Then
            dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(0, 2)
            dgv.Rows(currentRow).Cells("CUSTO").Value = 0
            dgv.Rows(currentRow).Cells("LUCRO").Value = FormatNumber(0, 2)
            dgv.Rows(currentRow).Cells("FEDERAIS").Value = FormatNumber(0, 2)
            Exit Sub
        Else
            ' formuladePreco 2 uses the SEBRAE calculation, 3 uses NORLEREL, and any other value
            ' falls through to the standard calculation below.
            If formuladePreco = 2 Then
                ' Both delegations pass dgvProdutos rather than dgv, so the specialised routines
                ' always write to the products grid.
                Marge_Lucro_Unitaria_SEBRAE(dgvProdutos, currentRow)
                Exit Sub
            ElseIf formuladePreco = 3 Then
                Margem_Lucro_Unitaria_NORLEREL(dgvProdutos, currentRow)
                Exit Sub
            End If


            ' dblCusto and vMI are form-level fields. They are reset here so that a return or
            ' transfer row does not keep the previous row's values.
            dblCusto = 0
            vMI = 0

            If Not (CBool(dtCOI.Rows(0)("Devol")) = False AndAlso CBool(dtCOI.Rows(0)("Diverso")) = False) OrElse CBool(dtCOI.Rows(0)("Transf")) = True Then
                vMI = FormatNumber(0, 2)
                dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
                Exit Sub
            End If
        End If


        If dtProduto Is Nothing Then
            Exit Sub
        End If
        If dtProduto.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim valorItem As Double = 0
        ' Same net unit price as in the SEBRAE routine: vUnCOM minus the discount per unit, plus
        ' vOutro.
        valorItem = (isNumero(dgv.Rows(currentRow).Cells("vUnCOM").Value.ToString) - (isNumero(dgv.Rows(currentRow).Cells("vDesc").Value.ToString)) / isNumero(dgv.Rows(currentRow).Cells("qCom").Value.ToString)) + isNumero(dgv.Rows(currentRow).Cells("vOutro").Value.ToString)
        If isNumero(dgv.Rows(currentRow).Cells("qCOM").Value.ToString) <= 0 Then
            Exit Sub
        End If

        If valorItem <= 0 Then
            Exit Sub
        End If

        ' The calculator is given a quantity of 1 and the per-unit price as total, so every result
        ' it reports is per unit.
        Dim key As New ObterMargemDeLucroBo
        key.TIPO_TRIBUTAACAO = 1

        key.FORAESTADO = False
        key.quantidade = 1
        key.CUSTO = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("CMC").ToString), CDbl(dtProduto.Rows(0)("CMC").ToString), 0), 2)
        key.total = valorItem
        ' dblCusto keeps the rounded product cost in a form-level field for use outside this
        ' method.
        dblCusto = key.CUSTO

        ' The same ART value is supplied for both b5291DE and b5291FE.
        key.b5291DE = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("ART").ToString), CDbl(dtProduto.Rows(0)("ART").ToString), 0), 2)
        key.b5291FE = key.b5291DE
        key.FABRICA = If(IsNumeric(dtProduto.Rows(0)("Fabrica").ToString), CDbl(dtProduto.Rows(0)("Fabrica").ToString), 0)
        key.ICMSC = If(IsNumeric(dtProduto.Rows(0)("AICMSC").ToString), CDbl(dtProduto.Rows(0)("AICMSC").ToString), 0)
        key.ICMSD = If(IsNumeric(dtProduto.Rows(0)("AICMSD").ToString), CDbl(dtProduto.Rows(0)("AICMSD").ToString), 0)
        key.FEDERAIS = isNumero(dtProduto.Rows(0)("AIF").ToString)
        key.COMISSAO = isNumero(dtProduto.Rows(0)("AComis").ToString)
        ' AGRUPA_FEDERAIS and CALCULA_ML are called in this order before any result property is
        ' read.
        key.AGRUPA_FEDERAIS()
        key.CALCULA_ML()
        vMI = key.MARGEM_DE_LUCRO
        sLblCustoTT = key.CUSTO
        sLucroLiq = key.VALOR_LUCRO
        sValorTT = key.VALOR_FEDERAIS
        dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
        dgv.Rows(currentRow).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
        dgv.Rows(currentRow).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
        dgv.Rows(currentRow).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)
#End Region
    End Sub

#End Region

#Region "GRID PROCESSOS"
    ''' <summary>
    ''' Turns off column auto-generation and applies header, cell, alternating-row and row-header
    ''' styles to dgNFProcessos.
    ''' </summary>
    Private Sub PFormataGridViewP()
        With dgNFProcessos
            .AutoGenerateColumns = False

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)

            End With

            ' GridColor is assigned twice, and the later Silver value is the one that stays.
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver

            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)

            End With
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Shows the "no processes" label when dgNFProcessos is empty and updates the record count text
    ''' either way.
    ''' </summary>
    Public Sub VerificaGrid()
        If dgNFProcessos.Rows.Count = 0 Then
            lblMensagemProcessos.Visible = True
            lblRegistros.Text = "Registros Encontrados : 0 "
        Else
            lblMensagemProcessos.Visible = False
            lblRegistros.Text = "Registros Encontrados : " & CStr(dgNFProcessos.Rows.Count)
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking column 5 of a real product row opens the sold-products price form modally
    ''' for that row's CProd. Every error is swallowed.
    ''' </summary>
    Private Sub dgvProdutos_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellDoubleClick
        Try
            If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow Then
                If e.ColumnIndex >= 0 Then
                    If e.ColumnIndex = 5 Then
                        ' FM is Nothing at this point, so the Dispose call throws, and the empty
                        ' Catch absorbs it before a new form is created.
                        Dim FM As View.Fiscal.frmPrecosProdutosVendidos = Nothing
                        Try
                            FM.Dispose()
                            FM = Nothing
                        Catch ex As Exception
                        End Try
                        FM = New View.Fiscal.frmPrecosProdutosVendidos
                        ' dt_uninfeEmpresaSelecionada is assigned through the form's class name,
                        ' not through the FM instance.
                        frmPrecosProdutosVendidos.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                        FM.dtConfigGeral = dtConfigGeral
                        FM._pathApp = _pathApp
                        FM.executavelUninfe = executavelUninfe
                        FM.permissaoUsuario = permissaoUsuario
                        FM.usuario = usuario
                        FM._CProd = CInt(dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value)
                        FM.DadosEmpresaLogada = DadosEmpresaLogada
                        FM.LinhaConexao = LinhaConexao
                        FM.ShowInTaskbar = True

                        ' The customer code is passed only when the text box holds a positive
                        ' number.
                        If Val(txtCClifor.Text.Trim) > 0 Then
                            FM.oCCLifor = CInt(Val(txtCClifor.Text.Trim))
                        End If
                        ' The wait indicator is closed before the modal dialog opens.
                        Wait.BLL.Wait.Close()
                        FM.ShowDialog()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Records the clicked row, reloads its product into dtProduto for the editable columns,
    ''' handles deletion from column 10 and refreshes the product detail text boxes.
    ''' </summary>
    Private Sub dgvProdutos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellClick
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow Then
            If e.ColumnIndex >= 0 Then
                qRowSelecionada = e.RowIndex

                ' dtProduto is replaced with an empty table on every click, so the Rows.Count
                ' check below always passes and the product is reloaded.
                dtProduto = Nothing
                dtProduto = New DataTable

                ' This condition is true for columns 0 and 2 through 7.
                If Not (e.ColumnIndex <> 0 AndAlso e.ColumnIndex <> 2 AndAlso e.ColumnIndex <> 3 AndAlso e.ColumnIndex <> 4 AndAlso e.ColumnIndex <> 5 AndAlso e.ColumnIndex <> 6) OrElse e.ColumnIndex = 7 Then
                    toEditandoaCelula = True

                    If dtProduto.Rows.Count = 0 Then
                        Dim CProd As Integer = 0
                        Dim Ref As String = ""
                        ' If the CProd cell cannot be read as an integer, CProd stays 0 and
                        ' DadosDoProduto is still called with it.
                        Try
                            If e.ColumnIndex <> 1 Then
                                CProd = CInt(dgvProdutos.Rows(qRowSelecionada).Cells("CProd").Value.ToString.Trim)
                            ElseIf e.ColumnIndex = 1 Then
                                Ref = dgvProdutos.Rows(qRowSelecionada).Cells("Ref").Value.ToString.Trim
                            End If
                        Catch ex As Exception
                        End Try

                        DadosDoProduto(CProd, False, Ref)

                    End If
                End If

                ' Column 10 deletes the row, but only after confirmation, and only a No answer
                ' cancels. After the removal the totals and grid state are recalculated and timer
                ' tm2 is started.
                If e.ColumnIndex = 10 Then
                    If Not dgvProdutos.CurrentRow.IsNewRow Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Produto ?", SolarMsgIcon.Question, SolarMsgButons.OkNo, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        If frmModalGlobal.DialogResult = System.Windows.Forms.DialogResult.No Then

                            Me.Select()
                            Exit Sub
                        End If
                        dgvProdutos.Rows.RemoveAt(dgvProdutos.CurrentRow.Index)
                        dgvProdutos.Refresh()
                        TotalizaItem()
                        VerificaDadosDataGridProdutosVenda()
                        tm2.Enabled = True
                    End If
                End If

                ' The detail boxes are reset to blank or zero first, so columns that did not load
                ' a product leave them cleared. Fiscal and Fisico show 8 decimals, Fabrica shows
                ' 2.
                txtOriginal_.Text = ""
                txtObs_.Text = ""
                txtFiscal_.Text = FormatNumber(0, 8)
                txtFisico_.Text = FormatNumber(0, 8)
                txtFabrica.Text = FormatNumber(0, 2)

                If dtProduto.Rows.Count > 0 Then
                    txtOriginal_.Text = dtProduto.Rows(0)("Original").ToString.Trim
                    txtObs_.Text = dtProduto.Rows(0)("Obs").ToString.Trim
                    txtFiscal_.Text = FormatNumber(dtProduto.Rows(0)("Fiscal").ToString.Trim, 8)
                    txtFisico_.Text = FormatNumber(dtProduto.Rows(0)("Fisico").ToString.Trim, 8)
                    txtFabrica.Text = FormatNumber(isNumero(dtProduto.Rows(0)("Fabrica").ToString), 2)
                End If


            End If

        End If
    End Sub

    ''' <summary>
    ''' tonoGrid records whether focus is inside the products grid.
    ''' </summary>
    Private Sub dgvProdutos_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvProdutos.Enter
        tonoGrid = True
    End Sub

    ''' <summary>
    ''' When focus leaves a non-empty grid, the totals are recalculated if the current row is not
    ''' the last totalized row or the subtotal still reads "0,00". A missing current cell throws,
    ''' and the exception is swallowed.
    ''' </summary>
    Private Sub dgvProdutos_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvProdutos.Leave

        If dgvProdutos.Rows.Count = 0 Then
            Exit Sub
        End If


        Try
            tonoGrid = False
            If linhaTotalizada <> dgvProdutos.CurrentCell.RowIndex OrElse txtSubTotal.Text.Trim = "0,00" Then
                TotalizaItem()
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' When the mouse leaves a cell in column 10 of a real row, that cell's image is set back to
    ''' the black trash icon.
    ''' </summary>
    Private Sub dgvProdutos_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseLeave
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow Then
            If e.ColumnIndex >= 0 Then

                If e.ColumnIndex = 10 Then
                    dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
                End If

            End If
        End If
    End Sub

End Class
