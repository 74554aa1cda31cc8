' Computes a per-unit profit margin for rows of the product grid and handles that grid's click,
' focus and mouse events. It also styles the dgNFProcessos grid and shows its row count.
' Margem_Lucro_Unitaria is the entry point: it makes sure the shared dtProduto table holds the
' row's product through DadosDoProduto, then picks a formula by formuladePreco and writes the MI,
' CUSTO, LUCRO and FEDERAIS cells. Clicking a row reloads dtProduto and fills the detail text
' boxes from it, so the margin methods and the detail boxes both depend on that shared table and
' on dtCOI row 0. Deleting a row and leaving the grid both recompute totals through TotalizaItem.
Imports System.Data.SqlClient
Imports Cadastro.BLL
Imports Key.Entidades
Imports View.Fiscal
Imports View.Relatorios
Imports Vendas.BLL
Imports Solar.Core
Imports Financeiro.BLL
Imports Key.BLL
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class FrmRequisicao
    Inherits Form

    ''' <summary>
    ''' Fills the MI, CUSTO, LUCRO and FEDERAIS cells of one row using AlterarPrecoVenda_SebraeBo,
    ''' and is reached from Margem_Lucro_Unitaria when formuladePreco is 2. A currentRow of 0 means
    ''' the grid's current row, so row 0 is used only when it is the current row.
    ''' </summary>
    Public Sub Marge_Lucro_Unitaria_SEBRAE(dgv As DataGridView, Optional currentRow As Integer = 0)
        If currentRow = 0 Then currentRow = dgvProdutos.CurrentRow.Index
        If dgv.Rows(currentRow).Cells("vUnCOM").Value Is Nothing Then Exit Sub
        ' Any exception, such as a missing cell or an empty dtCOI, is swallowed, and the row keeps
        ' whatever cells were already written.
        Try
            ' dtProduto is reloaded only when it is empty or holds a different product than the
            ' row's CProd, so repeated calls for the same product reuse the loaded row.
            If dtProduto.Rows.Count = 0 OrElse CInt(dgv.Rows(currentRow).Cells("CProd").Value) <> CInt(dtProduto.Rows(0)("CProd")) Then
                DadosDoProduto(CInt(dgv.Rows(currentRow).Cells("CProd").Value), False, "")
            End If
            Dim valorUnitario As Double = 0
            ' Division binds first, so the discount is spread over the quantity: vUnCOM 10, vDesc
            ' 4, qCom 2 and vOutro 1 give 10 - 2 + 1 = 9.
            valorUnitario = isNumero(dgv.Rows(currentRow).Cells("vUnCOM").Value.ToString) - isNumero(dgv.Rows(currentRow).Cells("vDesc").Value.ToString) / isNumero(dgv.Rows(currentRow).Cells("qCom").Value.ToString) + isNumero(dgv.Rows(currentRow).Cells("vOutro").Value.ToString)
            ' A row with no positive quantity or unit value leaves its margin cells untouched.
            If isNumero(dgv.Rows(currentRow).Cells("qCOM").Value.ToString) <= 0 Then Exit Sub
            If valorUnitario <= 0 Then Exit Sub

            ' When dtCOI row 0 has Devol, Diverso or Transf set, MI is shown as 0.00 and the cost,
            ' profit and tax cells are left as they were.
            If CBool(dtCOI.Rows(0)("Devol")) OrElse CBool(dtCOI.Rows(0)("Diverso")) OrElse CBool(dtCOI.Rows(0)("Transf")) Then
                vMI = CDbl(FormatNumber(0, 2))
                dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
                Exit Sub
            End If

            ' The shared margin fields are rounded to two decimals in place, so any code that
            ' reads them afterwards sees the rounded values.
            dblMAV = CDbl(FormatNumber(dblMAV, 2))
            dblMAP = CDbl(FormatNumber(dblMAP, 2))
            dblMin = CDbl(FormatNumber(dblMin, 2))
            dblMPromo = CDbl(FormatNumber(dblMPromo, 2))

            Dim precoReferencia As Double = 0
            Dim margemReferencia As Double = 0
            ' TravarMargemMinimaPromocao values 1 to 4 choose which product price column and
            ' matching margin are the reference; any other value leaves both at 0.
            If TravarMargemMinimaPromocao = 1 Then
                precoReferencia = CDbl(dtProduto.Rows(0)("VVista").ToString)
                margemReferencia = CDbl(FormatNumber(dblMAV, 2))
            ElseIf TravarMargemMinimaPromocao = 2 Then
                precoReferencia = CDbl(dtProduto.Rows(0)("VMinimo").ToString)
                margemReferencia = CDbl(FormatNumber(dblMin, 2))
            ElseIf TravarMargemMinimaPromocao = 3 Then
                precoReferencia = CDbl(dtProduto.Rows(0)("Venda").ToString)
                margemReferencia = CDbl(FormatNumber(dblMAP, 2))
            ElseIf TravarMargemMinimaPromocao = 4 Then
                precoReferencia = CDbl(dtProduto.Rows(0)("VPromo").ToString)
                margemReferencia = CDbl(FormatNumber(dblMPromo, 2))
            End If

            Dim sebrae As New AlterarPrecoVenda_SebraeBo
            ' Cost and purchase ICMS are rounded to two decimals, and any non-numeric column falls
            ' back to 0.
            sebrae.CMC = CDbl(FormatNumber(If(IsNumeric(dtProduto.Rows(0)("CMC").ToString), CDbl(dtProduto.Rows(0)("CMC").ToString), 0), 2))
            sebrae.ICMSC = CDbl(FormatNumber(If(IsNumeric(dtProduto.Rows(0)("AICMSC").ToString), CDbl(dtProduto.Rows(0)("AICMSC").ToString), 0), 2))
            sebrae.ICMSD = If(IsNumeric(dtProduto.Rows(0)("AICMSD").ToString), CDbl(dtProduto.Rows(0)("AICMSD").ToString), 0)
            sebrae.FEDERAIS = isNumero(dtProduto.Rows(0)("AIF").ToString)
            sebrae.OUTROS = isNumero(dtProduto.Rows(0)("AOutro").ToString)
            sebrae.COMISSAO = isNumero(dtProduto.Rows(0)("AComis").ToString)
            sebrae.VALOR_PRAZO = valorUnitario
            vMI = 0
            ' The margin is computed from the per-unit value; the object's CMC, LUCRO_PRA and
            ' FEDERAIS are then copied into the shared label fields before being formatted into
            ' the row.
            vMI = sebrae.ObterMargemdoItem(valorUnitario)
            vMI = CDbl(FormatNumber(vMI, 2))
            sLblCustoTT = sebrae.CMC
            sLucroLiq = sebrae.LUCRO_PRA
            sValorTT = sebrae.FEDERAIS
            dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
            dgv.Rows(currentRow).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
            dgv.Rows(currentRow).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
            dgv.Rows(currentRow).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Entry point for a row's margin. It loads the row's product if needed, then zeroes the margin
    ''' cells when Tipo is S. It hands off to the SEBRAE or NORLEREL routine when formuladePreco is
    ''' 2 or 3, and otherwise computes the margin with ObterMargemDeLucroBo.
    ''' </summary>
    Public Sub Margem_Lucro_Unitaria(dgv As DataGridView, Optional currentRow As Integer = 0)
        If currentRow = 0 Then currentRow = dgvProdutos.CurrentRow.Index
        If dgv.Rows(currentRow).Cells("vUnCOM").Value Is Nothing Then Exit Sub
        Dim valorUnitario As Double
        Dim margemBo As ObterMargemDeLucroBo
        Try
            If dtProduto.Rows.Count = 0 OrElse CInt(dgv.Rows(currentRow).Cells("CProd").Value) <> CInt(dtProduto.Rows(0)("CProd")) Then
                ' A failed product load ends the method, because the steps below read dtProduto
                ' row 0.
                Try
                    DadosDoProduto(CInt(dgv.Rows(currentRow).Cells("CProd").Value), False, "")
                Catch ex As Exception
                    Exit Sub
                End Try
            End If
        Catch ex As Exception
        End Try

        If dtProduto.Rows(0)("Tipo").ToString = "S" Then
            dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(0, 2)
            dgv.Rows(currentRow).Cells("CUSTO").Value = 0
            dgv.Rows(currentRow).Cells("LUCRO").Value = FormatNumber(0, 2)
            dgv.Rows(currentRow).Cells("FEDERAIS").Value = FormatNumber(0, 2)
        Else
            Select Case formuladePreco
                Case 2
                    ' The delegated routines receive dgvProdutos rather than the dgv argument, and
                    ' this method ends once they return.
                    Marge_Lucro_Unitaria_SEBRAE(dgvProdutos, currentRow)
                    Exit Sub
                Case 3
                    Margem_Lucro_Unitaria_NORLEREL(dgvProdutos, currentRow)
                    Exit Sub
            End Select

            ' dblCusto and vMI are shared fields. They are reset here so that a zero-margin path
            ' does not carry over the previous row's values.
            dblCusto = 0
            vMI = 0
            If CBool(dtCOI.Rows(0)("Devol")) OrElse CBool(dtCOI.Rows(0)("Diverso")) OrElse CBool(dtCOI.Rows(0)("Transf")) Then
                vMI = CDbl(FormatNumber(0, 2))
                dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
            Else
                If dtProduto Is Nothing Then Exit Sub
                If dtProduto.Rows.Count = 0 Then Exit Sub
                valorUnitario = 0
                ' Same per-unit value as the SEBRAE routine: the discount is divided by the
                ' quantity before the other terms are combined.
                valorUnitario = isNumero(dgv.Rows(currentRow).Cells("vUnCOM").Value.ToString) - isNumero(dgv.Rows(currentRow).Cells("vDesc").Value.ToString) / isNumero(dgv.Rows(currentRow).Cells("qCom").Value.ToString) + isNumero(dgv.Rows(currentRow).Cells("vOutro").Value.ToString)
                If isNumero(dgv.Rows(currentRow).Cells("qCOM").Value.ToString) <= 0 Then Exit Sub
                If valorUnitario <= 0 Then Exit Sub

                margemBo = New ObterMargemDeLucroBo
                ' With quantidade set to 1 and total set to the unit value, the calculation is per
                ' unit; tax type 1 and in-state are fixed inputs.
                margemBo.TIPO_TRIBUTAACAO = 1
                margemBo.FORAESTADO = False
                margemBo.quantidade = 1
                margemBo.CUSTO = CDbl(FormatNumber(If(IsNumeric(dtProduto.Rows(0)("CMC").ToString), CDbl(dtProduto.Rows(0)("CMC").ToString), 0), 2))
                margemBo.total = valorUnitario
                dblCusto = margemBo.CUSTO
                margemBo.b5291DE = CDbl(FormatNumber(If(IsNumeric(dtProduto.Rows(0)("ART").ToString), CDbl(dtProduto.Rows(0)("ART").ToString), 0), 2))
                ' Both b5291 inputs take the product's ART value, rounded to two decimals.
                margemBo.b5291FE = margemBo.b5291DE
                margemBo.FABRICA = If(IsNumeric(dtProduto.Rows(0)("Fabrica").ToString), CDbl(dtProduto.Rows(0)("Fabrica").ToString), 0)
                margemBo.ICMSC = If(IsNumeric(dtProduto.Rows(0)("AICMSC").ToString), CDbl(dtProduto.Rows(0)("AICMSC").ToString), 0)
                margemBo.ICMSD = If(IsNumeric(dtProduto.Rows(0)("AICMSD").ToString), CDbl(dtProduto.Rows(0)("AICMSD").ToString), 0)
                margemBo.FEDERAIS = isNumero(dtProduto.Rows(0)("AIF").ToString)
                margemBo.COMISSAO = isNumero(dtProduto.Rows(0)("AComis").ToString)
                ' Federal taxes are grouped before CALCULA_ML runs, and CALCULA_ML then exposes
                ' MARGEM_DE_LUCRO, VALOR_LUCRO and VALOR_FEDERAIS for the cells below.
                margemBo.AGRUPA_FEDERAIS()
                margemBo.CALCULA_ML()
                vMI = margemBo.MARGEM_DE_LUCRO
                sLblCustoTT = margemBo.CUSTO
                sLucroLiq = margemBo.VALOR_LUCRO
                sValorTT = margemBo.VALOR_FEDERAIS
                dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
                dgv.Rows(currentRow).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
                dgv.Rows(currentRow).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
                dgv.Rows(currentRow).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies header, cell, alternating-row and row-header styles to dgNFProcessos, and turns off
    ''' column auto-generation so only the designed columns appear. GridColor is assigned twice, and
    ''' the later value, Silver, is the one that stays.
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

    ''' <summary>
    ''' Shows the empty-result label when dgNFProcessos has no rows; otherwise it hides the label
    ''' and writes the row count.
    ''' </summary>
    Public Sub VerificaGrid()

        If dgNFProcessos.Rows.Count = 0 Then
            lblMensagemProcessos.Visible = True
            lblRegistros.Text = "Registros Encontrados : 0 "
        Else
            lblMensagemProcessos.Visible = False
            lblRegistros.Text = "Registros Encontrados : " & dgNFProcessos.Rows.Count
        End If

    End Sub

    ''' <summary>
    ''' Double-clicking column 5 of a real row opens frmPrecosProdutosVendidos modally for that
    ''' row's CProd, passing it the configuration, paths, user, permissions and connection.
    ''' dt_uninfeEmpresaSelecionada is set on the form class itself, not on the instance.
    ''' </summary>
    Private Sub dgvProdutos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellDoubleClick
        Dim fr As Fiscal.frmPrecosProdutosVendidos
        Try
            If (e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow) AndAlso e.ColumnIndex >= 0 Then
                If e.ColumnIndex = 5 Then
                    Try
                        fr.Dispose()
                        fr = Nothing
                    Catch ex As Exception
                    End Try
                    fr = New Fiscal.frmPrecosProdutosVendidos
                    Fiscal.frmPrecosProdutosVendidos.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    fr.dtConfigGeral = dtConfigGeral
                    fr._pathApp = _pathApp
                    fr.executavelUninfe = executavelUninfe
                    fr.permissaoUsuario = permissaoUsuario
                    fr.usuario = usuario
                    fr._CProd = CInt(dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value)
                    fr.DadosEmpresaLogada = DadosEmpresaLogada
                    fr.LinhaConexao = LinhaConexao
                    fr.ShowInTaskbar = True
                    ' The customer code is passed only when the text box holds a positive number.
                    If Val(txtCClifor.Text.Trim) > 0 Then
                        fr.oCCLifor = CInt(Val(txtCClifor.Text.Trim))
                    End If
                    ' The wait indicator is closed before ShowDialog blocks this handler.
                    Wait.BLL.Wait.Close()
                    fr.ShowDialog()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clicking a real row stores its index and replaces dtProduto with an empty table. For columns
    ''' 0 and 2 to 7 it loads that row's product by CProd, and for column 10 it deletes the row
    ''' after confirmation. The detail boxes are then cleared and filled from dtProduto if it has a
    ''' row, so a click on any other column leaves them blank.
    ''' </summary>
    Private Sub dgvProdutos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellClick
        If (e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow) AndAlso e.ColumnIndex >= 0 Then

            qRowSelecionada = e.RowIndex
            dtProduto = Nothing
            dtProduto = New DataTable
            If Not (e.ColumnIndex <> 0 AndAlso e.ColumnIndex <> 2 AndAlso e.ColumnIndex <> 3 AndAlso e.ColumnIndex <>
   4 AndAlso e.ColumnIndex <> 5 AndAlso e.ColumnIndex <> 6) OrElse e.ColumnIndex = 7 Then
                toEditandoaCelula = True

                If dtProduto.Rows.Count = 0 Then
                    Dim Codigo As Integer = 0
                    Dim Ref As String = ""
                    ' A conversion error is swallowed and leaves Codigo at 0 for the load.
                    Try
                        If e.ColumnIndex <> 1 Then
                            Codigo = CInt(dgvProdutos.Rows(qRowSelecionada).Cells("CProd").Value.ToString.Trim)
                        ElseIf e.ColumnIndex = 1 Then
                            Ref = dgvProdutos.Rows(qRowSelecionada).Cells("Ref").Value.ToString.Trim
                        End If
                    Catch ex As Exception
                    End Try
                    DadosDoProduto(Codigo, False, Ref)

                End If

            End If

            If e.ColumnIndex = 10 Then
                If Not dgvProdutos.CurrentRow.IsNewRow Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Produto ?", 5, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    ' Only an explicit No cancels the deletion, and focus goes back to the form.
                    If frmModalGlobal.DialogResult = DialogResult.No Then
                        Me.Select()
                        Exit Sub
                    End If

                    ' After the row is removed, totals and the grid data are checked again and
                    ' timer tm2 is started.
                    dgvProdutos.Rows.RemoveAt(dgvProdutos.CurrentRow.Index)
                    dgvProdutos.Refresh()
                    TotalizaItem()
                    VerificaDadosDataGridProdutosVenda()
                    tm2.Enabled = True
                End If

            End If

            txtOriginal_.Text = ""
            txtObs_.Text = ""
            txtFiscal_.Text = FormatNumber(0, 8)
            txtFisico_.Text = FormatNumber(0, 8)
            txtFabrica.Text = FormatNumber(0, 2)
            If dtProduto.Rows.Count > 0 Then
                txtOriginal_.Text = dtProduto.Rows(0)("Original").ToString.Trim
                txtObs_.Text = dtProduto.Rows(0)("Obs").ToString.Trim
                ' Fiscal and Fisico are shown with eight decimals, and Fabrica with two.
                txtFiscal_.Text = FormatNumber(dtProduto.Rows(0)("Fiscal").ToString.Trim, 8)
                txtFisico_.Text = FormatNumber(dtProduto.Rows(0)("Fisico").ToString.Trim, 8)
                txtFabrica.Text = FormatNumber(isNumero(dtProduto.Rows(0)("Fabrica").ToString), 2)
            End If
        End If
    End Sub

    Private Sub dgvProdutos_Enter(sender As Object, e As EventArgs) Handles dgvProdutos.Enter
        ' tonoGrid tells other code whether focus is inside the product grid; the Leave handler
        ' clears it.
        tonoGrid = True
    End Sub

    Private Sub dgvProdutos_Leave(sender As Object, e As EventArgs) Handles dgvProdutos.Leave
        ' With an empty grid the method returns before clearing tonoGrid, so the flag keeps its
        ' value.
        If dgvProdutos.Rows.Count = 0 Then Exit Sub
        Try
            tonoGrid = False
            ' Totals are recomputed when the current row differs from linhaTotalizada, or when the
            ' subtotal text reads 0,00 in comma-decimal form.
            If linhaTotalizada <> dgvProdutos.CurrentCell.RowIndex OrElse txtSubTotal.Text.Trim = "0,00" Then
                TotalizaItem()
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' When the pointer leaves a column 10 cell of a real row, that cell's value is reset to the
    ''' lixeira16Preto resource image.
    ''' </summary>
    Private Sub dgvProdutos_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseLeave
        If (e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow) AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 10 Then
                dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
            End If
        End If
    End Sub

End Class
