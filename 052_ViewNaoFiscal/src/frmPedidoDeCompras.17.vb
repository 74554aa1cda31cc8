' Part of the purchase order form: works out the unit profit margin of a product grid row and
' writes it, with cost, profit and federal values, into the row's MI, CUSTO, LUCRO and FEDERAIS
' cells. It also styles and counts the processes grid and handles clicks, focus and mouse events
' on the product grid. Margem_Lucro_Unitaria is the entry point, and formuladePreco decides
' whether it calculates itself or hands off to the SEBRAE or NORLEREL routine. The routines share
' state held by the form: dtProduto holds the one product row loaded by DadosDoProduto, dtCOI
' carries the operation flags Devol, Diverso and Transf, and results pass through vMI,
' sLblCustoTT, sLucroLiq and sValorTT. A cell click loads the clicked product into dtProduto,
' fills the detail boxes from it, and can delete the row after confirmation.
Imports System.Windows.Forms
Imports Vendas.BLL
Imports Key.BLL.PlanodePagoBo
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports RPT.Vendas.Generic
Imports Loguin.BLL
Imports Solar.Core
Imports Key.BLL
Imports Cadastro.BLL
Imports Key.LOG
Imports Key.BLL.FormasdePagamentoBo
Imports View.Cadastros
Imports Key.BLL.GERARTABELABo
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.Entidades.LoginEntidade
Imports Solar.Form.Base
Imports View.Fiscal
Imports Wait.BLL
Imports Extencoes_Solar
Imports GENERIC.BLL.GenericBo
Imports ChamaBoleto.BLL

Partial Public Class frmPedidoDeCompras
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Any exception inside the Try is swallowed, so on failure the row's margin cells keep their
  ''' earlier values.
  ''' </summary>
  Public Sub Marge_Lucro_Unitaria_SEBRAE(dgv As DataGridView, Optional currentRow As Integer = 0)
    ' A currentRow of 0 means "use the current row", and that index is read from dgvProdutos, not
    ' from dgv. Row 0 is therefore only reached while it is the current row.
    If currentRow = 0 Then currentRow = Me.dgvProdutos.CurrentRow.Index
    If dgv.Rows(currentRow).Cells("vUnCOM").Value Is Nothing Then Return
    Try
      ' dtProduto caches a single product and is reloaded only when it is empty or its CProd
      ' differs from the row's CProd.
      If dtProduto.Rows.Count = 0 OrElse Not CInt(dgv.Rows(currentRow).Cells("CProd").Value) = CInt(dtProduto.Rows(0).Item("CProd")) Then
        DadosDoProduto(CInt(dgv.Rows(currentRow).Cells("CProd").Value), False, "")
      End If
      Dim vUnCOM As Double = 0
      ' Net unit price: the row's total discount is spread over the quantity. For example, vUnCOM
      ' 10, vDesc 6, qCom 3 and vOutro 0.5 give 10 - 2 + 0.5 = 8.5. The quantity check comes only
      ' after this division.
      vUnCOM = isNumero(dgv.Rows(currentRow).Cells("vUnCOM").Value.ToString) - (isNumero(dgv.Rows(currentRow).Cells("vDesc").Value.ToString) / isNumero(dgv.Rows(currentRow).Cells("qCom").Value.ToString)) + isNumero(dgv.Rows(currentRow).Cells("vOutro").Value.ToString)

      If isNumero(dgv.Rows(currentRow).Cells("qCOM").Value.ToString) <= 0 Then Return
      If vUnCOM <= 0 Then Return

      ' A margin is made only when Devol, Diverso and Transf are all False. Any of them set gives
      ' MI 0, and CUSTO, LUCRO and FEDERAIS are left untouched.
      If Not (CBool(dtCOI.Rows(0).Item("Devol")) = False AndAlso CBool(dtCOI.Rows(0).Item("Diverso")) = False) OrElse CBool(dtCOI.Rows(0).Item("Transf")) = True Then
        '   * NÇO GERA MARGEM DE LUCRO
        vMI = FormatNumber(0, 2)
        dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
      Else
        '   * GERA MARGEM DE LUCRO
        ' CALCULO UNITARIO
        dblMAV = FormatNumber(dblMAV, 2)
        dblMAP = FormatNumber(dblMAP, 2)
        dblMin = FormatNumber(dblMin, 2)
        dblMPromo = FormatNumber(dblMPromo, 2)
        Dim MargemEscolhida As Double = 0
        Dim preco As Double = 0
        If TravarMargemMinimaPromocao = 1 Then
          MargemEscolhida = dtProduto.Rows(0).Item("VVista").ToString
          preco = FormatNumber(dblMAV, 2)
        ElseIf TravarMargemMinimaPromocao = 2 Then
          MargemEscolhida = dtProduto.Rows(0).Item("VMinimo").ToString
          preco = FormatNumber(dblMin, 2)
        ElseIf TravarMargemMinimaPromocao = 3 Then
          MargemEscolhida = dtProduto.Rows(0).Item("Venda").ToString
          preco = FormatNumber(dblMAP, 2)
        ElseIf TravarMargemMinimaPromocao = 4 Then
          MargemEscolhida = dtProduto.Rows(0).Item("VPromo").ToString
          preco = FormatNumber(dblMPromo, 2)
        End If
        ' CMC and AICMSC are rounded to 2 places and AICMSD is not; a non-numeric value becomes 0.
        ' The margin comes from ObterMargemdoItem, given the net unit price.
        Dim CAL As New AlterarPrecoVenda_SebraeBo
        CAL.CMC = FormatNumber(If(IsNumeric(dtProduto.Rows(0).Item("CMC").ToString), CDbl(dtProduto.Rows(0).Item("CMC").ToString), 0), 2)
        CAL.ICMSC = FormatNumber(If(IsNumeric(dtProduto.Rows(0).Item("AICMSC").ToString), CDbl(dtProduto.Rows(0).Item("AICMSC").ToString), 0), 2)
        CAL.ICMSD = If(IsNumeric(dtProduto.Rows(0).Item("AICMSD").ToString), CDbl(dtProduto.Rows(0).Item("AICMSD").ToString), 0)
        CAL.FEDERAIS = isNumero(dtProduto.Rows(0).Item("AIF").ToString)
        CAL.OUTROS = isNumero(dtProduto.Rows(0).Item("AOutro").ToString)
        CAL.COMISSAO = isNumero(dtProduto.Rows(0).Item("AComis").ToString)
        CAL.VALOR_PRAZO = vUnCOM
        vMI = 0
        vMI = CAL.ObterMargemdoItem(vUnCOM)
        vMI = FormatNumber(vMI, 2)
        ' Here sValorTT takes CAL.FEDERAIS, the property loaded from AIF, whereas the general path
        ' uses VALOR_FEDERAIS.
        sLblCustoTT = CAL.CMC
        sLucroLiq = CAL.LUCRO_PRA
        sValorTT = CAL.FEDERAIS
        dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
        dgv.Rows(currentRow).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), sLblCustoTT, 0), 2)
        dgv.Rows(currentRow).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), sLucroLiq, 0), 2)
        dgv.Rows(currentRow).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), sValorTT, 0), 2)
      End If

    Catch ex As Exception

    End Try

  End Sub

  ''' <summary>
  ''' Entry point for one row's margin. It loads the product if needed, zeros service items, hands
  ''' formulas 2 and 3 to their own routines, and otherwise calculates with ObterMargemDeLucroBo.
  ''' </summary>
  Public Sub Margem_Lucro_Unitaria(dgv As DataGridView, Optional currentRow As Integer = 0)
    If currentRow = 0 Then currentRow = Me.dgvProdutos.CurrentRow.Index
    If dgv.Rows(currentRow).Cells("vUnCOM").Value Is Nothing Then Return
    Try
      ' If DadosDoProduto throws, the method returns without touching the grid. Other errors in
      ' this check, such as a CProd that cannot be converted, are swallowed, and the method goes
      ' on with whatever dtProduto already holds.
      If dtProduto.Rows.Count = 0 OrElse Not CInt(dgv.Rows(currentRow).Cells("CProd").Value) = CInt(dtProduto.Rows(0).Item("CProd")) Then
        Try
          DadosDoProduto(CInt(dgv.Rows(currentRow).Cells("CProd").Value), False, "")
        Catch ex As Exception
          Return
        End Try
      End If
    Catch ex As Exception

    End Try

    ' Products of Tipo "S" get zero margin, cost, profit and federal values with no calculation.
    If dtProduto.Rows(0).Item("Tipo").ToString = "S" Then
      dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(0, 2)
      dgv.Rows(currentRow).Cells("CUSTO").Value = 0
      dgv.Rows(currentRow).Cells("LUCRO").Value = FormatNumber(0, 2)
      dgv.Rows(currentRow).Cells("FEDERAIS").Value = FormatNumber(0, 2)
    Else
      If formuladePreco = 2 Then
        ' The SEBRAE and NORLEREL formulas write into dgvProdutos, and this method ends after them.
        Marge_Lucro_Unitaria_SEBRAE(dgvProdutos, currentRow)
        Return
      End If
      If formuladePreco = 3 Then
        Margem_Lucro_Unitaria_NORLEREL(dgvProdutos, currentRow)
        Return
      End If
      ' Both are reset so that a row on which no margin is made does not keep the previous
      ' product's values. dblCusto stays 0 in that case.
      dblCusto = 0
      vMI = 0
      ' Same operation rule as in the SEBRAE routine: only the MI cell is cleared here.
      If Not (CBool(dtCOI.Rows(0).Item("Devol")) = False AndAlso CBool(dtCOI.Rows(0).Item("Diverso")) = False) OrElse CBool(dtCOI.Rows(0).Item("Transf")) = True Then
        '   * NÇO GERA MARGEM DE LUCRO
        vMI = FormatNumber(0, 2)

        dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)

      Else
        '   * GERA MARGEM DE LUCRO
        ' CALCULO UNITARIO
        If dtProduto Is Nothing Then Return
        If dtProduto.Rows.Count = 0 Then Return
        Dim vUnCOM As Double = 0
        vUnCOM = isNumero(dgv.Rows(currentRow).Cells("vUnCOM").Value.ToString) - (isNumero(dgv.Rows(currentRow).Cells("vDesc").Value.ToString) / isNumero(dgv.Rows(currentRow).Cells("qCom").Value.ToString)) + isNumero(dgv.Rows(currentRow).Cells("vOutro").Value.ToString)

        If isNumero(dgv.Rows(currentRow).Cells("qCOM").Value.ToString) <= 0 Then Return
        If vUnCOM <= 0 Then Return

        ' The calculator is set up for a single unit: quantity 1, with the net unit price as the
        ' total, tax type 1 and FORAESTADO False. b5291DE and b5291FE both take ART. After all
        ' inputs are set, AGRUPA_FEDERAIS and then CALCULA_ML are called, and the results are read
        ' only after that.
        Dim CAL As New ObterMargemDeLucroBo
        CAL.TIPO_TRIBUTAACAO = 1
        CAL.FORAESTADO = False
        CAL.quantidade = 1
        CAL.CUSTO = FormatNumber(If(IsNumeric(dtProduto.Rows(0).Item("CMC").ToString), CDbl(dtProduto.Rows(0).Item("CMC").ToString), 0), 2)
        CAL.total = vUnCOM
        ' dblCusto keeps the rounded product cost in a form field after the calculation.
        dblCusto = CAL.CUSTO
        CAL.b5291DE = FormatNumber(If(IsNumeric(dtProduto.Rows(0).Item("ART").ToString), CDbl(dtProduto.Rows(0).Item("ART").ToString), 0), 2)
        CAL.b5291FE = CAL.b5291DE
        CAL.FABRICA = If(IsNumeric(dtProduto.Rows(0).Item("Fabrica").ToString), CDbl(dtProduto.Rows(0).Item("Fabrica").ToString), 0)
        CAL.ICMSC = If(IsNumeric(dtProduto.Rows(0).Item("AICMSC").ToString), CDbl(dtProduto.Rows(0).Item("AICMSC").ToString), 0)
        CAL.ICMSD = If(IsNumeric(dtProduto.Rows(0).Item("AICMSD").ToString), CDbl(dtProduto.Rows(0).Item("AICMSD").ToString), 0)
        CAL.FEDERAIS = isNumero(dtProduto.Rows(0).Item("AIF").ToString)
        CAL.COMISSAO = isNumero(dtProduto.Rows(0).Item("AComis").ToString)
        CAL.AGRUPA_FEDERAIS()
        CAL.CALCULA_ML()

        vMI = CAL.MARGEM_DE_LUCRO
        sLblCustoTT = CAL.CUSTO
        sLucroLiq = CAL.VALOR_LUCRO
        sValorTT = CAL.VALOR_FEDERAIS

        dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
        dgv.Rows(currentRow).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), sLblCustoTT, 0), 2)
        dgv.Rows(currentRow).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), sLucroLiq, 0), 2)
        dgv.Rows(currentRow).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), sValorTT, 0), 2)

      End If
    End If


  End Sub

#Region "frmProcessos"

  ''' <summary>
  ''' Styles the processes grid. AutoGenerateColumns False keeps data binding from adding columns
  ''' beyond those defined. GridColor is set twice, and Silver, the last value, is the one that
  ''' stays.
  ''' </summary>
  Private Sub PFormataGridViewP()

    With Me.dgNFProcessos
      .AutoGenerateColumns = False
      With .ColumnHeadersDefaultCellStyle
        .Alignment = DataGridViewContentAlignment.MiddleCenter
        .BackColor = Color.SteelBlue
        .ForeColor = Color.White
        .Font = New Font("Segoe UI Semibold", 10.0!, FontStyle.Bold)

      End With
      .GridColor = Color.Blue
      .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10.0!, FontStyle.Bold)
      .DefaultCellStyle.ForeColor = Color.Black
      .RowsDefaultCellStyle.BackColor = Color.White
      .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
      .GridColor = Color.Silver
      'Header dos Registros  RowHeadersDefaultCellStyle
      With .RowHeadersDefaultCellStyle
        .Alignment = DataGridViewContentAlignment.MiddleLeft
        .BackColor = Color.White
        .ForeColor = Color.MediumBlue
        .Font = New Font("Segoe UI Semibold", 10.0!, FontStyle.Bold)

      End With
    End With

  End Sub


  ''' <summary>
  ''' Shows the "no records" label when the processes grid is empty and updates the count text; call
  ''' it after the grid is refilled.
  ''' </summary>
  Public Sub VerificaGrid()
    If Me.dgNFProcessos.Rows.Count = 0 Then
      Me.lblMensagemProcessos.Visible = True
      Me.lblRegistros.Text = "Registros Encontrados : 0 "
    Else
      Me.lblMensagemProcessos.Visible = False
      Me.lblRegistros.Text = "Registros Encontrados : " & Me.dgNFProcessos.Rows.Count

    End If

  End Sub

#End Region


  ''' <summary>
  ''' Double-clicking column 5 opens the price window for the row's CProd as a modal dialog, passing
  ''' it the session, company, connection and user context. Errors are swallowed.
  ''' </summary>
  Private Sub dgvProdutos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellDoubleClick
    Dim fmP As frmPrecosProdutosVendidos = Nothing
    Try
      If e.RowIndex >= 0 AndAlso Me.dgvProdutos.Rows(e.RowIndex).IsNewRow = False AndAlso e.ColumnIndex >= 0 Then
        If e.ColumnIndex = 5 Then ' margem unitária
          Try

            fmP.Dispose()
            fmP = Nothing
          Catch ex As Exception

          End Try
          fmP = New frmPrecosProdutosVendidos()
          frmPrecosProdutosVendidos.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
          fmP.dtConfigGeral = dtConfigGeral
          fmP._pathApp = _pathApp
          fmP.executavelUninfe = Me.executavelUninfe
          fmP.permissaoUsuario = Me.permissaoUsuario
          fmP.usuario = Me.usuario
          fmP._CProd = CInt(Me.dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value)
          fmP.DadosEmpresaLogada = DadosEmpresaLogada
          fmP.LinhaConexao = Me.LinhaConexao
          fmP.ShowInTaskbar = True
          ' The customer code is passed only when txtCClifor holds a positive number.
          If Val(Me.txtCClifor.Text.Trim) > 0 Then
            fmP.oCCLifor = CInt(Val(Me.txtCClifor.Text.Trim))
          End If
          ' The wait indicator is closed before the modal dialog is shown so that it does not stay
          ' on screen behind it.
          Wait.BLL.Wait.Close()
          fmP.ShowDialog()
        End If

      End If

    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Records the clicked row and resets dtProduto to an empty table on every click. DadosDoProduto
  ''' therefore always runs for columns 0 and 2 to 7, while clicks on other columns leave dtProduto
  ''' empty and the detail boxes cleared.
  ''' </summary>
  Private Sub dgvProdutos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellClick
    If e.RowIndex >= 0 AndAlso Me.dgvProdutos.Rows(e.RowIndex).IsNewRow = False AndAlso e.ColumnIndex >= 0 Then

      qRowSelecionada = e.RowIndex
      dtProduto = Nothing
      dtProduto = New DataTable

      If e.ColumnIndex = 0 OrElse e.ColumnIndex = 2 OrElse e.ColumnIndex = 3 OrElse e.ColumnIndex = 4 OrElse e.ColumnIndex = 5 OrElse e.ColumnIndex = 6 OrElse e.ColumnIndex = 7 Then
        toEditandoaCelula = True
        If dtProduto.Rows.Count = 0 Then
          Dim cProd As Integer = 0
          Dim Ref As String = ""
          Try
            If Not e.ColumnIndex = 1 Then
              ' If CProd cannot be converted the error is swallowed, and DadosDoProduto is called
              ' with code 0.
              cProd = CInt(dgvProdutos.Rows(qRowSelecionada).Cells("CProd").Value.ToString.Trim)
            ElseIf e.ColumnIndex = 1 Then
              Ref = dgvProdutos.Rows(qRowSelecionada).Cells("Ref").Value.ToString.Trim
            End If
          Catch ex As Exception

          End Try

          DadosDoProduto(cProd, False, Ref)
        End If

      End If

      ' Column 10 is the delete button. After a removal the totals are recomputed, the grid data
      ' is checked again and timer tm2 is started.
      If e.ColumnIndex = 10 Then ' botão apagar

        If Me.dgvProdutos.CurrentRow.IsNewRow = False Then
          frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Produto ?", 5, 0, "", "", False, False, "")
          frmModalGlobal.ShowDialog()
          ' Only a No answer cancels; focus goes back to the form before returning.
          If frmModalGlobal.DialogResult = DialogResult.No Then
            Me.Select()
            Return
          End If
          Me.dgvProdutos.Rows.RemoveAt(dgvProdutos.CurrentRow.Index)
          dgvProdutos.Refresh()
          TotalizaItem()
          VerificaDadosDataGridProdutosVenda()

          Me.tm2.Enabled = True
        End If
      End If
      ' The detail boxes are cleared first, with 8 decimals for Fiscal and Fisico, and refilled
      ' only if a product row was loaded.
      Me.txtOriginal_.Text = ""
      Me.txtObs_.Text = ""
      Me.txtFiscal_.Text = FormatNumber(0, 8)
      Me.txtFisico_.Text = FormatNumber(0, 8)
      Me.txtFabrica.Text = FormatNumber(0, 8)
      If dtProduto.Rows.Count > 0 Then
        Me.txtOriginal_.Text = dtProduto.Rows(0).Item("Original").ToString.Trim
        Me.txtObs_.Text = dtProduto.Rows(0).Item("Obs").ToString.Trim
        Me.txtFiscal_.Text = FormatNumber(dtProduto.Rows(0).Item("Fiscal").ToString.Trim, 8)
        Me.txtFisico_.Text = FormatNumber(dtProduto.Rows(0).Item("Fisico").ToString.Trim, 8)
        Me.txtFabrica.Text = FormatNumber(isNumero(dtProduto.Rows(0).Item("Fabrica").ToString), 2)
      End If

    End If

  End Sub

  ''' <summary>
  ''' tonoGrid tells other handlers that the product grid has focus.
  ''' </summary>
  Private Sub dgvProdutos_Enter(sender As Object, e As EventArgs) Handles dgvProdutos.Enter
    tonoGrid = True
  End Sub

  ''' <summary>
  ''' Leaving the grid recalculates the totals only when the current row is not the last one
  ''' totalled or the subtotal still shows "0,00". An empty grid skips this, and errors such as a
  ''' missing current cell are swallowed.
  ''' </summary>
  Private Sub dgvProdutos_Leave(sender As Object, e As EventArgs) Handles dgvProdutos.Leave
    If Me.dgvProdutos.Rows.Count = 0 Then
      Return
    End If
    Try
      tonoGrid = False
      If linhaTotalizada <> Me.dgvProdutos.CurrentCell.RowIndex OrElse Me.txtSubTotal.Text.Trim = "0,00" Then
        TotalizaItem()
      End If
    Catch ex As Exception
    End Try

  End Sub

  ''' <summary>
  ''' Puts the black trash icon back in column 10 when the mouse leaves that cell.
  ''' </summary>
  Private Sub dgvProdutos_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseLeave
    If e.RowIndex >= 0 AndAlso Me.dgvProdutos.Rows(e.RowIndex).IsNewRow = False AndAlso e.ColumnIndex >= 0 Then
      If e.ColumnIndex = 10 Then
        Me.dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
      End If
    End If
  End Sub

End Class
