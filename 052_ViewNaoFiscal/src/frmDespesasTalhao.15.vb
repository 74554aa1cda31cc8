' Adds sale items to the dgvProdutos grid in one of three ways, after first handing edit mode over
' to AdicionarProdutoNoGrid2: from the product codes held in oFormProduto.listaProdutosDoCaralho,
' from the grouped rows of dtProdutoA, or as a single product already loaded in dtProduto. For the
' first two, each product is loaded through DadosDoProduto into row 0 of dtProduto, and the grid
' cells are filled from that row. The single-product path calls no loader, so dtProduto must
' already hold the product. Form-level flags (queroVermaisInformacoescomoessa, VouusarAgrupados,
' jaExecuteiele) carry choices between calls. The method ends by closing the Wait screen and,
' once, requesting a new document code.
Imports System.Data.SqlClient
Imports Vendas.BLL.Pedido
Imports Financeiro.BLL
Imports ChamaBoleto.BLL
Imports Cadastro.BLL
Imports Solar.Core
Imports System.Net.Mail
Imports Key.BLL
Imports Key.LOG
Imports EmailUnidanfe.BLL
Imports Key.EmpresaBLL
Imports GENERIC.BLL
Imports Extensoes.StringExtencao
Imports RPT.Vendas.Generic
Imports Solar.Core.Cor
Imports Wait.BLL
Imports Key.StringE
Imports View.Fiscal
Imports Extencoes_Solar.Solar.Extencao
Imports View.Financeiro.Clientes

Partial Public Class frmDespesasTalhao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' apenasaddLinhavazia only appends an empty row for typing. aplicarmargemagora picks between
    ''' overwriting the current row with margin values and appending a new row without them.
    ''' </summary>
    Public Sub AdicionarProdutoNoGrid(Optional apenasaddLinhavazia As Boolean = True, Optional aplicarmargemagora As Boolean = True)
        ' When both btnNovo and btnEditar have the Tag "nao", the grid is left untouched.
        If btnNovo.Tag Is "nao" AndAlso btnEditar.Tag Is "nao" Then Exit Sub
        If btnEditar.Tag Is "sim" Then
            'em modo de edição e nova inserção
            AdicionarProdutoNoGrid2(apenasaddLinhavazia)
            Exit Sub
        End If


        ' True only when oFormProduto exists and its list holds at least one code; this selects
        ' the list path below and skips the grouping question and the empty-row shortcut.
        Dim estouenacoessemvender As Boolean = False
        If Not oFormProduto Is Nothing Then
            If oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                estouenacoessemvender = True
            End If
        End If


        If Not estouenacoessemvender Then
            If queroVermaisInformacoescomoessa = False Then
                If dtProdutoA.Rows.Count > 0 Then
                    ' Shown only when dtProdutoA has rows. Only a Yes answer sets
                    ' VouusarAgrupados; any other answer leaves it unchanged.
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Quer que o Sistema use os Itens Agrupados no grid de Venda e suas Respectivas quantidades de Agrupamento ?", 5, 0, "", "", False, False, "")
                    ' Set before the dialog opens, so the question is asked once. Later calls take
                    ' the Else branch, which can only clear VouusarAgrupados, and only when
                    ' dtProdutoA is Nothing or empty.
                    queroVermaisInformacoescomoessa = True
                    frmModalGlobal.ShowDialog()

                    Select Case frmModalGlobal.DialogResult
                        Case Windows.Forms.DialogResult.Yes
                            VouusarAgrupados = True

                        Case Else

                    End Select
                End If
            Else
                If dtProdutoA Is Nothing Then
                    VouusarAgrupados = False
                Else
                    If dtProdutoA.Rows.Count = 0 Then
                        VouusarAgrupados = False
                    End If
                End If
            End If
            ' With the default of True, the method stops after adding a blank row, focusing column
            ' coluna and opening the editor, before any product data or the closing
            ' Wait/NovoCodigoDoc steps.
            If apenasaddLinhavazia Then
                Dim i As Integer = dgvProdutos.Rows.Add()
                qLinhaestou = i
                dgvProdutos.Focus()
                dgvProdutos.CurrentCell = dgvProdutos.Item(coluna, i)
                dgvProdutos.BeginEdit(False)
                ' TotalizaItem runs only if adicioneiNovaLinha is True once
                ' VerificaDadosDataGridProdutosVenda has returned.
                VerificaDadosDataGridProdutosVenda()
                If adicioneiNovaLinha Then
                    TotalizaItem(False)
                End If
                Exit Sub
            End If
        End If

        If estouenacoessemvender Then
            Dim i As Integer

            Try
                ' One grid row per code in the list. The Try has no Catch, so a failure here
                ' leaves the method after the empty Finally, skipping the cleanup and Wait.Close
                ' below.
                For Each item As String In oFormProduto.listaProdutosDoCaralho

                    i = dgvProdutos.Rows.Add()
                    dgvProdutos.Rows(i).Cells("ID").Value = 0
                    ' CInt throws on a code that is not numeric, ending the whole loop as
                    ' described above.
                    Dim N As Integer = CInt(item.ToString)
                    ' Every line below reads dtProduto.Rows(0), so the row must hold the product
                    ' loaded by this call.
                    DadosDoProduto(N, False, "")

                    ' When AEspec is False, the name and unit cells are locked. CBool on an empty
                    ' or non-boolean string throws here.
                    If Not CBool(dtProduto.Rows(0)("AEspec").ToString) Then
                        dgvProdutos.Rows(i).Cells("NProd").ReadOnly = True
                        dgvProdutos.Rows(i).Cells("UN").ReadOnly = True
                    Else
                        dgvProdutos.Rows(i).Cells("NProd").ReadOnly = False
                        dgvProdutos.Rows(i).Cells("UN").ReadOnly = False
                    End If
                    dgvProdutos.Rows(i).Cells("CUSTO").Value =
                    FormatNumber(0, 2)
                    dgvProdutos.Rows(i).Cells("NCM").Value = dtProduto.Rows(0)("NCM").ToString.Trim
                    dgvProdutos.Rows(i).Cells("CMC").Value =
                    FormatNumber(isNumero(dtProduto.Rows(0)("CMC").ToString.Trim), 2)
                    dgvProdutos.Rows(i).Cells("CProd").Value = ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                    dgvProdutos.Rows(i).Cells("CProdX").Value = ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                    dgvProdutos.Rows(i).Cells("Ref").Value = dtProduto.Rows(0)("Ref").ToString.Trim
                    dgvProdutos.Rows(i).Cells("NProd").Value = dtProduto.Rows(0)("NProd").ToString
                    dgvProdutos.Rows(i).Cells("UN").Value = dtProduto.Rows(0)("UN").ToString
                    ' A non-numeric Venda becomes 0. The price keeps 4 decimals, e.g. 12.5 is
                    ' shown as 12.5000 in the current culture's format.
                    dgvProdutos.Rows(i).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("Venda").ToString), CDbl(dtProduto.Rows(0)("Venda").ToString), 0), 4)
                    dgvProdutos.Rows(i).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString

                    ' On a row just added, these cells hold Nothing, so ToString throws and the
                    ' Catch writes the defaults. The Try only reformats values that already exist.
                    Try

                        dgvProdutos.Rows(i).Cells("QCOM").Value = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("QCOM").Value.ToString), 6)

                        dgvProdutos.Rows(i).Cells("vDesc").Value = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("vDesc").Value.ToString), 1)
                        dgvProdutos.Rows(i).Cells("vOutro").Value = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("vOutro").Value.ToString), 2)
                        dgvProdutos.Rows(i).Cells("MI").Value = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("MI").Value.ToString), 2)

                    Catch ex As Exception
                        ' txtQuant is raised from 0 to 1 here. The quantity this branch writes is
                        ' the literal 1, not txtQuant.
                        If txtQuant = 0 Then txtQuant = 1

                        dgvProdutos.Rows(i).Cells("QCOM").Value = FormatNumber(1, 6)

                        dgvProdutos.Rows(i).Cells("vDesc").Value = FormatNumber(0, 1)
                        dgvProdutos.Rows(i).Cells("vOutro").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(i).Cells("MI").Value = FormatNumber(0, 2)
                    End Try

                    ' Column Permis24 of the first permission row decides whether the unit price
                    ' stays editable.
                    If CBool(permissaoUsuario.Rows(0)("Permis24")) Then
                        dgvProdutos.Rows(i).Cells("vUnCom").ReadOnly = False
                    Else
                        dgvProdutos.Rows(i).Cells("vUnCom").ReadOnly = True
                    End If

                    ' nt stays 0 if the product below fails, and the Catch then leaves vProd,
                    ' TProd and TServ unwritten.
                    Dim nt As Double = 0
                    Try
                        ' The line value is the product of three cells. If isNumero gives 2, 10.5
                        ' and 1, nt is 21 and vProd shows 21.00.
                        nt = isNumero(dgvProdutos.Rows(i).Cells("qCOM").Value.ToString) *
                             isNumero(dgvProdutos.Rows(i).Cells("vUnCom").Value.ToString) *
                             isNumero(dgvProdutos.Rows(i).Cells("VDesc").Value.ToString)

                        dgvProdutos.Rows(i).Cells("vProd").Value = FormatNumber(nt, 2)

                        ' Only a trimmed Tipo of "M" goes to TProd. Any other value, empty
                        ' included, goes to TServ, and the other column is not written.
                        If dtProduto.Rows(0)("Tipo").ToString.Trim = "M" Then
                            dgvProdutos.Rows(i).Cells("TProd").Value = FormatNumber(nt, 2)
                        Else
                            dgvProdutos.Rows(i).Cells("TServ").Value = FormatNumber(nt, 2)

                        End If
                    Catch ex As Exception

                    End Try
                    ' These zeros are overwritten right away by the values from sLblCustoTT,
                    ' sLucroLiq and sValorTT.
                    dgvProdutos.Rows(i).Cells("CUSTO").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(i).Cells("LUCRO").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(i).Cells("FEDERAIS").Value = FormatNumber(0, 2)


                    ' A form-level string that is not numeric turns into 0.00 rather than raising
                    ' an error.
                    dgvProdutos.Rows(i).Cells("CUSTO").Value =
                        FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
                    dgvProdutos.Rows(i).Cells("LUCRO").Value =
                        FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
                    dgvProdutos.Rows(i).Cells("FEDERAIS").Value =
                        FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)

                    dgvProdutos.Rows(i).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString.Trim
                Next


            Finally

            End Try
            ' Runs after all list items are added. It removes leftover rows with no CProd, such as
            ' the blank typing row, and keeps the last row added.
            dgvProdutos.Refresh()
            '//na ultima linha
            For itemx As Integer = dgvProdutos.RowCount - 1 To 0 Step -1
                ' i is the index of the last row added in the loop above, so that row is never
                ' removed.
                If i <> itemx Then
                    ' The loop walks from the bottom up, so RemoveAt does not shift rows not yet
                    ' checked. With rows 0 to 4, i = 4 and row 2 empty, only row 2 is removed.
                    If dgvProdutos.Rows(itemx).Cells("CProd").Value Is Nothing Then
                        dgvProdutos.Rows.RemoveAt(itemx)
                        dgvProdutos.Refresh()
                    End If
                End If
            Next

            ' Emptying the list and dropping oFormProduto makes the next call return to the
            ' grouped or single paths instead of adding these codes again. Any error here is
            ' ignored.
            Try
                oFormProduto.listaProdutosDoCaralho.Clear()
                oFormProduto = Nothing
            Catch ex As Exception
            End Try

        Else


            ' Uses the Yes answer stored by the question above, or one from an earlier call.
            If VouusarAgrupados Then
                Dim i As Integer

                Try
                    ' Each row of dtProdutoA gives one grid row. Its CProd column is loaded
                    ' through DadosDoProduto, and this Try also has no Catch.
                    For Each item As DataRow In dtProdutoA.Rows 'enumerar dtprodutoA

                        i = dgvProdutos.Rows.Add()
                        dgvProdutos.Rows(i).Cells("ID").Value = 0
                        Dim N As Integer = CInt(item("CProd").ToString)
                        DadosDoProduto(N, False, "")

                        If Not CBool(dtProduto.Rows(0)("AEspec").ToString) Then
                            dgvProdutos.Rows(i).Cells("NProd").ReadOnly = True
                            dgvProdutos.Rows(i).Cells("UN").ReadOnly = True
                        Else
                            dgvProdutos.Rows(i).Cells("NProd").ReadOnly = False
                            dgvProdutos.Rows(i).Cells("UN").ReadOnly = False
                        End If
                        dgvProdutos.Rows(i).Cells("CUSTO").Value =
                        FormatNumber(0, 2)
                        dgvProdutos.Rows(i).Cells("NCM").Value = dtProduto.Rows(0)("NCM").ToString.Trim
                        dgvProdutos.Rows(i).Cells("CMC").Value =
                        FormatNumber(isNumero(dtProduto.Rows(0)("CMC").ToString.Trim), 2)
                        dgvProdutos.Rows(i).Cells("CProd").Value = ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                        dgvProdutos.Rows(i).Cells("CProdX").Value = ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                        dgvProdutos.Rows(i).Cells("ref").Value = dtProduto.Rows(0)("ref").ToString
                        dgvProdutos.Rows(i).Cells("NProd").Value = dtProduto.Rows(0)("NProd").ToString
                        dgvProdutos.Rows(i).Cells("UN").Value = dtProduto.Rows(0)("UN").ToString
                        dgvProdutos.Rows(i).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("Venda").ToString), CDbl(dtProduto.Rows(0)("Venda").ToString), 0), 4)
                        dgvProdutos.Rows(i).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString

                        ' Same Nothing-driven fallback as in the list path, except the quantity
                        ' comes from the grouped row.
                        Try

                            dgvProdutos.Rows(i).Cells("QCOM").Value = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("QCOM").Value.ToString), 6)

                            dgvProdutos.Rows(i).Cells("vDesc").Value = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("vDesc").Value.ToString), 1)
                            dgvProdutos.Rows(i).Cells("vOutro").Value = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("vOutro").Value.ToString), 2)
                            dgvProdutos.Rows(i).Cells("MI").Value = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("MI").Value.ToString), 2)

                        Catch ex As Exception
                            If txtQuant = 0 Then txtQuant = 1

                            ' Quant from dtProdutoA becomes the quantity, e.g. "3" gives 3.000000.
                            ' A non-numeric Quant throws inside this Catch and leaves the method.
                            dgvProdutos.Rows(i).Cells("QCOM").Value =
                                FormatNumber(item("Quant").ToString, 6)
                            dgvProdutos.Rows(i).Cells("vDesc").Value = FormatNumber(0, 1)

                            dgvProdutos.Rows(i).Cells("vOutro").Value = FormatNumber(0, 2)
                            dgvProdutos.Rows(i).Cells("MI").Value = FormatNumber(0, 2)

                        End Try


                        If CBool(permissaoUsuario.Rows(0)("Permis24")) Then
                            dgvProdutos.Rows(i).Cells("vUnCom").ReadOnly = False
                        Else
                            dgvProdutos.Rows(i).Cells("vUnCom").ReadOnly = True
                        End If

                        ' Same line value calculation and TProd/TServ split as in the list path.
                        Dim nt As Double = 0
                        Try
                            nt = isNumero(dgvProdutos.Rows(i).Cells("qCOM").Value.ToString) *
                             isNumero(dgvProdutos.Rows(i).Cells("vUnCom").Value.ToString) *
                             isNumero(dgvProdutos.Rows(i).Cells("VDesc").Value.ToString)

                            dgvProdutos.Rows(i).Cells("vProd").Value = FormatNumber(nt, 2)


                            If dtProduto.Rows(0)("Tipo").ToString.Trim = "M" Then
                                dgvProdutos.Rows(i).Cells("TProd").Value = FormatNumber(nt, 2)
                            Else
                                dgvProdutos.Rows(i).Cells("TServ").Value = FormatNumber(nt, 2)

                            End If
                        Catch ex As Exception

                        End Try

                        ' Zeroed first and then replaced from the form-level cost, profit and tax
                        ' strings, as in the list path.
                        dgvProdutos.Rows(i).Cells("CUSTO").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(i).Cells("LUCRO").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(i).Cells("FEDERAIS").Value = FormatNumber(0, 2)


                        dgvProdutos.Rows(i).Cells("CUSTO").Value =
                        FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
                        dgvProdutos.Rows(i).Cells("LUCRO").Value =
                        FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
                        dgvProdutos.Rows(i).Cells("FEDERAIS").Value =
                        FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)
                        dgvProdutos.Rows(i).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString.Trim
                    Next


                Finally

                End Try
                dgvProdutos.Refresh()
            Else
                '//não tem agrupados!

                Dim I As Integer = -1

                ' False appends a new row. True reuses the row holding the current cell, so
                ' dgvProdutos.CurrentCell must be set at that point.
                If aplicarmargemagora = False Then
                    I = dgvProdutos.Rows.Add()
                Else
                    I = dgvProdutos.CurrentCell.RowIndex
                End If

                ' qLinhaestou records the row just filled, for use elsewhere on the form.
                qLinhaestou = I
                dgvProdutos.Rows(I).Cells("ID").Value = 0
                ' No DadosDoProduto call happens in this branch, so dtProduto must already hold
                ' the product chosen by the caller.
                If Not CBool(dtProduto.Rows(0)("AEspec").ToString) Then
                    dgvProdutos.Rows(I).Cells("NProd").ReadOnly = True
                    dgvProdutos.Rows(I).Cells("UN").ReadOnly = True
                Else
                    dgvProdutos.Rows(I).Cells("NProd").ReadOnly = False
                    dgvProdutos.Rows(I).Cells("UN").ReadOnly = False
                End If
                dgvProdutos.Rows(I).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(I).Cells("NCM").Value = dtProduto.Rows(0)("NCM").ToString.Trim
                dgvProdutos.Rows(I).Cells("CMC").Value = FormatNumber(isNumero(dtProduto.Rows(0)("CMC").ToString.Trim), 2)
                dgvProdutos.Rows(I).Cells("CProd").Value = ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                dgvProdutos.Rows(I).Cells("CProdX").Value = ZeroFill(dtProduto.Rows(0)("CProd").ToString.Trim, 5)
                dgvProdutos.Rows(I).Cells("Ref").Value = dtProduto.Rows(0)("Ref").ToString.Trim
                dgvProdutos.Rows(I).Cells("NProd").Value = dtProduto.Rows(0)("NProd").ToString
                dgvProdutos.Rows(I).Cells("UN").Value = dtProduto.Rows(0)("UN").ToString
                dgvProdutos.Rows(I).Cells("vUnCom").Value =
                    FormatNumber(If(IsNumeric(dtProduto.Rows(0)("Venda").ToString), CDbl(dtProduto.Rows(0)("Venda").ToString), 0), 4)

                dgvProdutos.Rows(I).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString

                ' On a new or still blank row these cells are Nothing, so the Catch below supplies
                ' the defaults.
                Try
                    dgvProdutos.Rows(I).Cells("QCOM").Value = FormatNumber(isNumero(dgvProdutos.Rows(I).Cells("QCOM").Value.ToString), 6)
                    dgvProdutos.Rows(I).Cells("vDesc").Value = FormatNumber(isNumero(dgvProdutos.Rows(I).Cells("vDesc").Value.ToString), 1)
                    dgvProdutos.Rows(I).Cells("vOutro").Value = FormatNumber(isNumero(dgvProdutos.Rows(I).Cells("vOutro").Value.ToString), 2)
                    dgvProdutos.Rows(I).Cells("MI").Value = FormatNumber(isNumero(dgvProdutos.Rows(I).Cells("MI").Value.ToString), 2)

                Catch ex As Exception
                    ' The quantity comes from txtQuant, at least 1: a txtQuant of 0 writes
                    ' 1.000000.
                    If txtQuant = 0 Then txtQuant = 1

                    dgvProdutos.Rows(I).Cells("QCOM").Value =
                        FormatNumber(txtQuant, 6)
                    dgvProdutos.Rows(I).Cells("vDesc").Value = FormatNumber(0, 1)

                    dgvProdutos.Rows(I).Cells("vOutro").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(I).Cells("MI").Value = FormatNumber(0, 2)
                End Try

                ' ctec is reset to 0 only on this single-product path.
                dgvProdutos.Rows(I).Cells("ctec").Value = 0

                If CBool(permissaoUsuario.Rows(0)("Permis24")) Then
                    dgvProdutos.Rows(I).Cells("vUnCom").ReadOnly = False
                Else
                    dgvProdutos.Rows(I).Cells("vUnCom").ReadOnly = True
                End If



                Dim nt As Double = 0
                Try
                    ' The line total follows the same three-cell product, for example 2 × 10.5 × 1
                    ' = 21.00.
                    nt = isNumero(dgvProdutos.Rows(I).Cells("qCOM").Value.ToString) *
                                 isNumero(dgvProdutos.Rows(I).Cells("vUnCom").Value.ToString) *
                                 isNumero(dgvProdutos.Rows(I).Cells("vDesc").Value.ToString)

                    dgvProdutos.Rows(I).Cells("vProd").Value = FormatNumber(nt, 2)
                    If dtProduto.Rows(0)("Tipo").ToString.Trim = "M" Then
                        dgvProdutos.Rows(I).Cells("TProd").Value = FormatNumber(nt, 2)
                    Else
                        dgvProdutos.Rows(I).Cells("TServ").Value = FormatNumber(nt, 2)

                    End If
                Catch ex As Exception

                End Try

                ' These zeros are final when aplicarmargemagora is False, because the block below
                ' is skipped.
                dgvProdutos.Rows(I).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(I).Cells("LUCRO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(I).Cells("FEDERAIS").Value = FormatNumber(0, 2)


                ' Only when the current row is being overwritten do cost, profit and tax get the
                ' form-level values; appended rows keep 0.00.
                If aplicarmargemagora Then
                    dgvProdutos.Rows(I).Cells("CUSTO").Value =
                        FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
                    dgvProdutos.Rows(I).Cells("LUCRO").Value =
                        FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
                    dgvProdutos.Rows(I).Cells("FEDERAIS").Value =
                        FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)
                End If

                dgvProdutos.Rows(I).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString.Trim
            End If
        End If


        ' Reached only by the list, grouped and single paths that finish without an exception. The
        ' early exits above leave the Wait screen open.
        Wait.BLL.Wait.Close()

        ' A new document code is requested only when txtDoc is blank and dtCOI has rows.
        If txtDoc.Text.Trim = "" Then
            If dtCOI.Rows.Count > 0 Then 'caso seja uma ABERTURA DE NOTA
                ' jaExecuteiele keeps NovoCodigoDoc to one run until some other code resets the
                ' flag.
                If jaExecuteiele = False Then
                    NovoCodigoDoc()
                    jaExecuteiele = True
                End If

            End If
        End If

    End Sub

End Class
