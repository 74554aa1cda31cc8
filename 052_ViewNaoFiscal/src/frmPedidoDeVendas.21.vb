' Fills rows of the sales-order product grid dgvProdutos with product data through one of three
' paths: codes picked in the product search form oFormProduto, grouped items held in dtProdutoA,
' or the current row filled from the product already loaded in dtProduto. On the first two paths,
' DadosDoProduto is called once per product, and the code then reads row 0 of dtProduto and the
' form strings sLblCustoTT, sLucroLiq and sValorTT into each row. Form flags decide which path
' runs: the btnNovo and btnEditar tags, queroVermaisInformacoescomoessa, VouusarAgrupados and
' jaExecuteiele. The last two of these also keep the grouped-items question and the
' document-number generation from repeating.
#Region "Imports"

#End Region

Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar

Imports Key.Logica39.KeyLog03.AppLog
Imports View.Funcoes.frmModalGlobal
Imports View.Reports
Imports View.Estilo.MsgBox
Imports Key.Enumerador
Imports System.Data.SqlClient
Imports Key.BLL.SqlHelper
Imports View.Tooltip
Imports View.Utilitarios
Imports View.Connection
Imports VIew.Cadastros
Imports View.BLL.BLLGenerica_e_Conexao
Imports Financeiro.BLL.FinanceiroBLL
Imports Solar.Core
Imports Solar.Core.SolarDataBase
Imports View.Fiscal

Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form

#Region "METODOS E RPTPDV"

    ''' <summary>
    ''' When apenasaddLinhavazia is True and no product selection list is pending, only a blank
    ''' editable row is appended and the method returns early. Otherwise rows are filled with
    ''' product data. In edit mode the call is delegated to AdicionarProdutoNoGrid2 with the same
    ''' flag.
    ''' </summary>
    Public Sub AdicionarProdutoNoGrid(Optional ByVal apenasaddLinhavazia As Boolean = True)
        Dim x As Integer
        ' Leaves the grid untouched unless the form is in new or edit mode, as shown by the Tag
        ' strings of btnNovo and btnEditar.
        If Me.btnNovo.Tag Is "nao" Then
            If Me.btnEditar.Tag Is "nao" Then
                Exit Sub
            End If
        End If
        ' In edit mode all the work goes to AdicionarProdutoNoGrid2, so nothing below runs.
        If Me.btnEditar.Tag Is "sim" Then
            AdicionarProdutoNoGrid2(apenasaddLinhavazia)
            Exit Sub
        End If
        ' True only when oFormProduto exists and its selection list has at least one code. This
        ' sends control to the multi-add path further down.
        Dim ExisteListadeProdutosDoCaralho As Boolean = False
        If Not oFormProduto Is Nothing Then
            If oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                ExisteListadeProdutosDoCaralho = True
            End If
        End If
        If Not ExisteListadeProdutosDoCaralho Then
            ' Once the grouped-items question has been asked, it is not asked again.
            ' VouusarAgrupados keeps the earlier answer and is reset to False only when dtProdutoA
            ' is missing or has no rows.
            If queroVermaisInformacoescomoessa Then
                If dtProdutoA Is Nothing Then
                    VouusarAgrupados = False
                Else
                    If dtProdutoA.Rows.Count = 0 Then
                        VouusarAgrupados = False
                    End If
                End If
            Else
                ' When grouped items exist, the user is asked whether to load them with their
                ' grouped quantities. A Yes answer sets VouusarAgrupados; any other answer leaves
                ' it as it was.
                If dtProdutoA.Rows.Count > 0 Then
                    Dim msgbox As DialogResult
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer que o Sistema use os Itens Agrupados no grid de Venda e suas Respectivas quantidades de Agrupamento ?", BotaoMsgBox._Imagens._Pergunta)
                    ' The flag is set before the dialog opens, so later calls skip the question
                    ' whatever the answer was.
                    queroVermaisInformacoescomoessa = True
                    frmModalGlobal.ShowDialog()
                    msgbox = frmModalGlobal.DialogResult
                    If msgbox = Windows.Forms.DialogResult.Yes Then
                        VouusarAgrupados = True
                    End If
                End If
            End If
            ' The blank row gets focus on the column index held in coluna and opens for editing.
            ' The early exit also skips the wait-window close and the document-number step at the
            ' end.
            If apenasaddLinhavazia Then
                x = dgvProdutos.Rows.Add
                dgvProdutos.Focus()
                dgvProdutos.CurrentCell = dgvProdutos.Item(coluna, x)
                dgvProdutos.BeginEdit(False)
                ' TotalizaItem runs only when adicioneiNovaLinha is True once
                ' VerificaDadosDataGridProdutosVenda has run.
                VerificaDadosDataGridProdutosVenda()
                If adicioneiNovaLinha Then
                    TotalizaItem()
                End If
                Exit Sub
            End If
        End If

        If ExisteListadeProdutosDoCaralho Then
            Dim codcaralho2 As String
            Dim cprodcaralho As Integer
            ' Each selected code gets a new row. After the loop, x holds the index of the last row
            ' added, which the cleanup loop below spares.
            For Each codcaralho2 In oFormProduto.listaProdutosDoCaralho
                x = dgvProdutos.Rows.Add
                dgvProdutos.Rows(x).Cells("ID").Value = 0
                ' The string code is converted implicitly to Integer for DadosDoProduto. The lines
                ' after it read row 0 of dtProduto, so they depend on dtProduto holding this
                ' product once the call returns.
                cprodcaralho = codcaralho2.ToString
                DadosDoProduto(cprodcaralho, False)
                ' When AEspec is true, the description and unit stay editable on this row;
                ' otherwise both are locked.
                If Not CBool(dtProduto.Rows(0).Item("AEspec").ToString) Then
                    dgvProdutos.Rows(x).Cells("NProd").ReadOnly = True
                    dgvProdutos.Rows(x).Cells("UN").ReadOnly = True
                Else
                    dgvProdutos.Rows(x).Cells("NProd").ReadOnly = False
                    dgvProdutos.Rows(x).Cells("UN").ReadOnly = False
                End If
                dgvProdutos.Rows(x).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(x).Cells("NCM").Value = dtProduto.Rows(0).Item("NCM").ToString.Trim
                dgvProdutos.Rows(x).Cells("CMC").Value = FormatNumber(dtProduto.Rows(0).Item("CMC").ToString.Trim.isNumero, 2)
                ' CProd and CProdX receive the same padded product code.
                dgvProdutos.Rows(x).Cells("CProd").Value = dtProduto.Rows(0).Item("CProd").ToString.Trim.ZeroFill(5)
                dgvProdutos.Rows(x).Cells("CProdX").Value = dtProduto.Rows(0).Item("CProd").ToString.Trim.ZeroFill(5)
                dgvProdutos.Rows(x).Cells("Ref").Value = dtProduto.Rows(0).Item("Ref").ToString.Trim
                dgvProdutos.Rows(x).Cells("NProd").Value = dtProduto.Rows(0).Item("NProd").ToString
                dgvProdutos.Rows(x).Cells("UN").Value = dtProduto.Rows(0).Item("UN").ToString
                ' The sale price falls back to 0 when Venda is not numeric. It is shown with 9
                ' decimals, so the unit price keeps its precision while totals use 2.
                dgvProdutos.Rows(x).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0).Item("Venda").ToString), CDbl(dtProduto.Rows(0).Item("Venda").ToString), 0), 9)
                dgvProdutos.Rows(x).Cells("Tipo").Value = dtProduto.Rows(0).Item("Tipo").ToString
                ' If any of these cells is still empty (Nothing), calling ToString on its value
                ' throws, and the Catch writes the defaults instead: quantity 1, and 0 for
                ' discount, other charges and MI. The Try only succeeds when every cell already
                ' holds a value.
                Try
                    dgvProdutos.Rows(x).Cells("QCOM").Value = FormatNumber(dgvProdutos.Rows(x).Cells("QCOM").Value.ToString.isNumero, 6)
                    dgvProdutos.Rows(x).Cells("vDesc").Value = FormatNumber(dgvProdutos.Rows(x).Cells("vDesc").Value.ToString.isNumero, 2)
                    dgvProdutos.Rows(x).Cells("vOutro").Value = FormatNumber(dgvProdutos.Rows(x).Cells("vOutro").Value.ToString.isNumero, 2)
                    dgvProdutos.Rows(x).Cells("MI").Value = FormatNumber(dgvProdutos.Rows(x).Cells("MI").Value.ToString.isNumero, 2)
                Catch ex As Exception
                    ' txtQuant is raised from 0 to 1 here, but this branch writes a quantity of 1
                    ' directly rather than using txtQuant.
                    If txtQuant = 0 Then
                        txtQuant = 1
                    End If
                    dgvProdutos.Rows(x).Cells("QCOM").Value = FormatNumber(1, 6)
                    dgvProdutos.Rows(x).Cells("vDesc").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(x).Cells("vOutro").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(x).Cells("MI").Value = FormatNumber(0, 2)
                End Try
                ' Whether the unit price can be edited follows the Permis24 column in the first
                ' row of permissaoUsuario.
                If permissaoUsuario.Rows(0).Item("Permis24") Then
                    dgvProdutos.Rows(x).Cells("vUnCom").ReadOnly = False
                Else
                    dgvProdutos.Rows(x).Cells("vUnCom").ReadOnly = True
                End If

                Dim vProd As Double = 0
                Try
                    ' The line value is quantity times unit price. For example, 3 × 12.5 gives
                    ' 37.50, which goes to TProd when Tipo is "M" and to TServ otherwise. Any
                    ' failure is swallowed, and those cells keep whatever they held.
                    vProd = dgvProdutos.Rows(x).Cells("qCOM").Value.ToString.isNumero * dgvProdutos.Rows(x).Cells("vUnCom").Value.ToString.isNumero
                    dgvProdutos.Rows(x).Cells("vProd").Value = FormatNumber(vProd, 2)

                    If dtProduto.Rows(0).Item("Tipo").ToString.Trim = "M" Then
                        dgvProdutos.Rows(x).Cells("TProd").Value = FormatNumber(vProd, 2)
                    Else
                        dgvProdutos.Rows(x).Cells("TServ").Value = FormatNumber(vProd, 2)
                    End If
                Catch ex As Exception
                End Try

                ' The zeros written first are overwritten right away from the form strings. Each
                ' string becomes 0 when it is not numeric, so a missing cost never leaves the cell
                ' blank.
                dgvProdutos.Rows(x).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(x).Cells("LUCRO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(x).Cells("FEDERAIS").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(x).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
                dgvProdutos.Rows(x).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
                dgvProdutos.Rows(x).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)
                dgvProdutos.Rows(x).Cells("Tipo").Value = dtProduto.Rows(0).Item("Tipo").ToString.Trim
            Next

            dgvProdutos.Refresh()
            Dim i As Integer
            ' Removes rows whose CProd cell is empty so that stray blank rows do not remain among
            ' the filled ones. The last row added (x) is never removed by this loop.
            For i = 0 To dgvProdutos.RowCount - 1
                If Not x = i Then
                    If dgvProdutos.Rows(i).Cells("CProd").Value Is Nothing Then
                        dgvProdutos.Rows.RemoveAt(i)
                        dgvProdutos.Refresh()
                    End If
                End If

            Next
            ' Margins are recalculated row by row and stop at the first row without a positive
            ' product code. Rows after such a row are not recalculated.
            For i = 0 To dgvProdutos.RowCount - 1
                If dgvProdutos.Rows(i).Cells("CProd").Value IsNot Nothing AndAlso Val(dgvProdutos.Rows(i).Cells("CProd").Value.ToString) > 0 Then
                    Margem_Lucro_Unitaria(dgvProdutos, i)
                Else
                    Exit For
                End If
            Next
            ' Clearing the list and releasing oFormProduto keeps the next call from adding the
            ' same selection again. Any error during this step is ignored.
            Try
                oFormProduto.listaProdutosDoCaralho.Clear()
                oFormProduto = Nothing
            Catch ex As Exception
            End Try
        Else
            ' On the grouped path, each row of dtProdutoA becomes one grid row, loaded through
            ' DadosDoProduto with that row's CProd.
            If VouusarAgrupados Then
                Dim dr1 As DataRow
                For Each dr1 In dtProdutoA.Rows

                    x = dgvProdutos.Rows.Add
                    dgvProdutos.Rows(x).Cells("ID").Value = 0
                    ' CProd is read as text and converted implicitly to Integer. A non-numeric
                    ' value would raise an error here.
                    Dim cprod As Integer = dr1("CProd").ToString
                    DadosDoProduto(cprod, False)
                    If Not CBool(dtProduto.Rows(0).Item("AEspec").ToString) Then
                        dgvProdutos.Rows(x).Cells("NProd").ReadOnly = True
                        dgvProdutos.Rows(x).Cells("UN").ReadOnly = True
                    Else
                        dgvProdutos.Rows(x).Cells("NProd").ReadOnly = False
                        dgvProdutos.Rows(x).Cells("UN").ReadOnly = False
                    End If
                    dgvProdutos.Rows(x).Cells("CUSTO").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(x).Cells("NCM").Value = dtProduto.Rows(0).Item("NCM").ToString.Trim
                    dgvProdutos.Rows(x).Cells("CMC").Value = FormatNumber(dtProduto.Rows(0).Item("CMC").ToString.Trim.isNumero, 2)
                    dgvProdutos.Rows(x).Cells("CProd").Value = dtProduto.Rows(0).Item("CProd").ToString.Trim.ZeroFill(5)
                    dgvProdutos.Rows(x).Cells("CProdX").Value = dtProduto.Rows(0).Item("CProd").ToString.Trim.ZeroFill(5)
                    dgvProdutos.Rows(x).Cells("Ref").Value = dtProduto.Rows(0).Item("Ref").ToString.Trim
                    dgvProdutos.Rows(x).Cells("NProd").Value = dtProduto.Rows(0).Item("NProd").ToString
                    dgvProdutos.Rows(x).Cells("UN").Value = dtProduto.Rows(0).Item("UN").ToString
                    dgvProdutos.Rows(x).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0).Item("Venda").ToString), CDbl(dtProduto.Rows(0).Item("Venda").ToString), 0), 9)
                    dgvProdutos.Rows(x).Cells("Tipo").Value = dtProduto.Rows(0).Item("Tipo").ToString
                    Try
                        dgvProdutos.Rows(x).Cells("QCOM").Value = FormatNumber(dgvProdutos.Rows(x).Cells("QCOM").Value.ToString.isNumero, 6)
                        dgvProdutos.Rows(x).Cells("vDesc").Value = FormatNumber(dgvProdutos.Rows(x).Cells("vDesc").Value.ToString.isNumero, 2)
                        dgvProdutos.Rows(x).Cells("vOutro").Value = FormatNumber(dgvProdutos.Rows(x).Cells("vOutro").Value.ToString.isNumero, 2)
                        dgvProdutos.Rows(x).Cells("MI").Value = FormatNumber(dgvProdutos.Rows(x).Cells("MI").Value.ToString.isNumero, 2)
                    Catch ex As Exception
                        If txtQuant = 0 Then
                            txtQuant = 1
                        End If
                        ' In the fallback, the quantity comes from the group's Quant column
                        ' instead of 1, so each item keeps its grouped quantity.
                        dgvProdutos.Rows(x).Cells("QCOM").Value = FormatNumber(dr1("Quant").ToString, 6)
                        dgvProdutos.Rows(x).Cells("vDesc").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(x).Cells("vOutro").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(x).Cells("MI").Value = FormatNumber(0, 2)
                    End Try
                    If permissaoUsuario.Rows(0).Item("Permis24") Then
                        dgvProdutos.Rows(x).Cells("vUnCom").ReadOnly = False
                    Else
                        dgvProdutos.Rows(x).Cells("vUnCom").ReadOnly = True
                    End If

                    Dim vProd As Double = 0
                    Try
                        vProd = dgvProdutos.Rows(x).Cells("qCOM").Value.ToString.isNumero * dgvProdutos.Rows(x).Cells("vUnCom").Value.ToString.isNumero
                        dgvProdutos.Rows(x).Cells("vProd").Value = FormatNumber(vProd, 2)

                        If dtProduto.Rows(0).Item("Tipo").ToString.Trim = "M" Then
                            dgvProdutos.Rows(x).Cells("TProd").Value = FormatNumber(vProd, 2)
                        Else
                            dgvProdutos.Rows(x).Cells("TServ").Value = FormatNumber(vProd, 2)
                        End If
                    Catch ex As Exception
                    End Try

                    dgvProdutos.Rows(x).Cells("CUSTO").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(x).Cells("LUCRO").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(x).Cells("FEDERAIS").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(x).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
                    dgvProdutos.Rows(x).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
                    dgvProdutos.Rows(x).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)
                    dgvProdutos.Rows(x).Cells("Tipo").Value = dtProduto.Rows(0).Item("Tipo").ToString.Trim

                Next
                dgvProdutos.Refresh()
                ' Same margin pass as on the selection path. It also stops at the first row whose
                ' CProd is not a positive number.
                For i As Integer = 0 To dgvProdutos.RowCount - 1
                    If Val(dgvProdutos.Rows(i).Cells("CProd").Value.ToString) > 0 Then
                        Margem_Lucro_Unitaria(dgvProdutos, i)
                    Else
                        Exit For
                    End If
                Next
            Else
                ' With no selection and no grouped items, the current grid row is filled from
                ' whatever dtProduto already holds. DadosDoProduto is not called on this path, so
                ' the product must have been loaded before this call.
                x = dgvProdutos.CurrentCell.RowIndex
                dgvProdutos.Rows(x).Cells("ID").Value = 0
                If Not CBool(dtProduto.Rows(0).Item("AEspec").ToString) Then
                    dgvProdutos.Rows(x).Cells("NProd").ReadOnly = True
                    dgvProdutos.Rows(x).Cells("UN").ReadOnly = True
                Else
                    dgvProdutos.Rows(x).Cells("NProd").ReadOnly = False
                    dgvProdutos.Rows(x).Cells("UN").ReadOnly = False
                End If
                dgvProdutos.Rows(x).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(x).Cells("NCM").Value = dtProduto.Rows(0).Item("NCM").ToString.Trim
                dgvProdutos.Rows(x).Cells("CMC").Value = FormatNumber(dtProduto.Rows(0).Item("CMC").ToString.Trim.isNumero, 2)
                dgvProdutos.Rows(x).Cells("CProd").Value = dtProduto.Rows(0).Item("CProd").ToString.Trim.ZeroFill(5)
                dgvProdutos.Rows(x).Cells("CProdX").Value = dtProduto.Rows(0).Item("CProd").ToString.Trim.ZeroFill(5)
                dgvProdutos.Rows(x).Cells("Ref").Value = dtProduto.Rows(0).Item("Ref").ToString.Trim
                dgvProdutos.Rows(x).Cells("NProd").Value = dtProduto.Rows(0).Item("NProd").ToString
                dgvProdutos.Rows(x).Cells("UN").Value = dtProduto.Rows(0).Item("UN").ToString
                dgvProdutos.Rows(x).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0).Item("Venda").ToString), CDbl(dtProduto.Rows(0).Item("Venda").ToString), 0), 9)
                dgvProdutos.Rows(x).Cells("Tipo").Value = dtProduto.Rows(0).Item("Tipo").ToString
                Try
                    dgvProdutos.Rows(x).Cells("QCOM").Value = FormatNumber(dgvProdutos.Rows(x).Cells("QCOM").Value.ToString.isNumero, 6)
                    dgvProdutos.Rows(x).Cells("vDesc").Value = FormatNumber(dgvProdutos.Rows(x).Cells("vDesc").Value.ToString.isNumero, 2)
                    dgvProdutos.Rows(x).Cells("vOutro").Value = FormatNumber(dgvProdutos.Rows(x).Cells("vOutro").Value.ToString.isNumero, 2)
                    dgvProdutos.Rows(x).Cells("MI").Value = FormatNumber(dgvProdutos.Rows(x).Cells("MI").Value.ToString.isNumero, 2)
                Catch ex As Exception
                    If txtQuant = 0 Then
                        txtQuant = 1
                    End If
                    ' The fallback quantity here is txtQuant, which has just been raised to at
                    ' least 1.
                    dgvProdutos.Rows(x).Cells("QCOM").Value = FormatNumber(txtQuant, 6)
                    dgvProdutos.Rows(x).Cells("vDesc").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(x).Cells("vOutro").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(x).Cells("MI").Value = FormatNumber(0, 2)
                End Try
                If permissaoUsuario.Rows(0).Item("Permis24") Then
                    dgvProdutos.Rows(x).Cells("vUnCom").ReadOnly = False
                Else
                    dgvProdutos.Rows(x).Cells("vUnCom").ReadOnly = True
                End If

                Dim vProd As Double = 0
                Try
                    vProd = dgvProdutos.Rows(x).Cells("qCOM").Value.ToString.isNumero * dgvProdutos.Rows(x).Cells("vUnCom").Value.ToString.isNumero
                    dgvProdutos.Rows(x).Cells("vProd").Value = FormatNumber(vProd, 2)

                    If dtProduto.Rows(0).Item("Tipo").ToString.Trim = "M" Then
                        dgvProdutos.Rows(x).Cells("TProd").Value = FormatNumber(vProd, 2)
                    Else
                        dgvProdutos.Rows(x).Cells("TServ").Value = FormatNumber(vProd, 2)
                    End If
                Catch ex As Exception

                End Try

                dgvProdutos.Rows(x).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(x).Cells("LUCRO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(x).Cells("FEDERAIS").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(x).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
                dgvProdutos.Rows(x).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
                dgvProdutos.Rows(x).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)
                dgvProdutos.Rows(x).Cells("Tipo").Value = dtProduto.Rows(0).Item("Tipo").ToString.Trim
            End If
        End If

        ' Closes the wait window on every path that reaches the end, including the three filling
        ' paths.
        Wait.BLL.Wait.Close()
        ' A new document number is generated only when the document box is empty, dtCOI has rows
        ' and jaExecuteiele is still False. Setting the flag afterwards keeps later calls from
        ' generating another number.
        If DirectCast(txtDoc, TextBox).Text.Trim = "" Then
            If dtCOI.Rows.Count > 0 Then
                If jaExecuteiele = False Then
                    NovoCodigoDoc()
                    jaExecuteiele = True
                End If
            End If
        End If


    End Sub


#End Region


End Class
