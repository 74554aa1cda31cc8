' Checks whether the purchase order in frmPedidoDeCompras may go ahead and returns True or False;
' most failures also leave a reason in MotivoBloqueio. It reads form-level state: the dgvProdutos
' grid, the dtCOI operation row, dtPessoa and dtLocalCliente, the receipt form oFormRecebimento
' and the progress bar Pb. The order is: reject an empty grid, then optionally block lines whose
' quantity exceeds fiscal or physical stock, then sync the receipt tab with the document total,
' then require a chosen person and operation. Stock failures show their own dialog and clear
' MotivoBloqueio, while the other checks only set MotivoBloqueio and show nothing.
Imports Solar.Core.SolarPictureBox
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports View.Fiscal
Imports Solar.Core
Imports System.Data.SqlClient
Imports Cadastro.BLL
Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form

    '####################Aba Recebimento.
    'Aqui está o formulário pai

    Private Function VerificaRestricoes_1() As Boolean
        ' Passou is set to False only in the outer Catch; every other failing check returns False
        ' on the spot, so getting to the end with no exception returns True.
        Dim Passou As Boolean = True
        Try

            ' An empty grid fails at once, before the progress bar is set up, so Pb is not touched
            ' on this path.
            If (dgvProdutos.RowCount = 0) Then
                MotivoBloqueio = "Não Existem produtos na sua Operação."

                Return False
            End If

            ' The per-line stock check runs only when UsarBloqueioDeEstoqueNegativo is exactly 1;
            ' any other value skips straight to the receipt and selection checks.
            If (UsarBloqueioDeEstoqueNegativo = 1) Then
                ' The check is further gated on btnPesquisar.Tag compared with the literal "nao"
                ' through Is, which compares object references.
                If btnPesquisar.Tag Is "nao" Then
                    Dim dt As New DataTable

                    ' The bar gets one step per grid row, counting up from 0.
                    Pb.Maximum = dgvProdutos.Rows.Count
                    Pb.Value = 0
                    Pb.Minimum = 0
                    Pb.DisplayFormat = "{0}% Aguarde !!! Verificando se existe alguma restrição com o Documento."
                    Pb.Visible = True
                    ' Stock is compared only for operations whose COI row flags fiscal or physical
                    ' stock and whose Tipo is "S". dtCOI.Rows(0) is read here, before the dtCOI
                    ' row count is checked further down, so an empty dtCOI at this point throws
                    ' into the outer Catch.
                    If ((dtCOI.Rows(0).Item("Fiscal") OrElse dtCOI.Rows(0).Item("Fisico")) AndAlso dtCOI.Rows(0).Item("Tipo").ToString = "S") Then
                        For ix As Integer = 0 To dgvProdutos.RowCount - 1
                            ' The loop ends at the first row with no product code or a code of 0
                            ' or less, so rows after it are not checked. A code that CInt cannot
                            ' convert throws here, outside the per-row Try, and goes to the outer
                            ' Catch.
                            If (dgvProdutos.Rows(ix).Cells("CProd").Value Is Nothing OrElse CInt(dgvProdutos.Rows(ix).Cells("CProd").Value.ToString) <= 0) Then
                                Exit For
                            End If
                            Try

                                Dim bl As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
                                ' Every argument except the product code from CProd is a fixed
                                ' literal or Nothing, and only row 0 of the result is used below.
                                dt = bl.ObterRelacaoProdutos(LinhaConexao, "", CInt(dgvProdutos.Rows(ix).Cells("CProd").Value.ToString), "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                                bl = Nothing
                                GC.Collect()
                                If (dt.Rows.Count > 0) Then
                                    ' A product whose NEstoque column is True skips both stock
                                    ' comparisons and passes.
                                    If (Not CBool(dt.Rows(0).Item("NEstoque"))) Then

                                        If (CBool(dtCOI.Rows(0).Item("Fiscal"))) Then
                                            If (IsNumeric(dt.Rows(0).Item("Fiscal").ToString)) Then
                                                ' A non-numeric QCom counts as 0. Example: fiscal
                                                ' stock "4" and QCom "5" gives 4 < 5, so the line is
                                                ' blocked; with stock "5" the line passes, since the
                                                ' test is strictly less than.
                                                If If(IsNumeric(dt.Rows(0).Item("Fiscal").ToString), CDbl(dt.Rows(0).Item("Fiscal").ToString), 0) < If(IsNumeric(dgvProdutos.Rows(ix).Cells("QCom").Value.ToString), CDbl(dgvProdutos.Rows(ix).Cells("QCom").Value.ToString), 0) Then
                                                    ' The dialog shows the 1-based grid line (ix + 1),
                                                    ' the product code and name, the stock on hand and
                                                    ' the requested quantity.
                                                    frmModalGlobal = New MetroMessageBox("Estoque Fiscal Insuficiente para o produto da linha : " & (ix + 1), "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbNewLine & "E o produto : " & CInt(dgvProdutos.Rows(ix).Cells("CProd").Value.ToString) & "-" & dgvProdutos.Rows(ix).Cells("NProd").Value.ToString & " , tem : " & dt.Rows(0).Item("Fiscal").ToString & vbNewLine & ", e você está tentando baixar : " & dgvProdutos.Rows(ix).Cells("QCom").Value.ToString & vbNewLine & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                    Pb.Value = 0
                                                    Pb.Visible = False
                                                    frmModalGlobal.ShowDialog()
                                                    ' MotivoBloqueio is cleared because the dialog has
                                                    ' already explained the block.
                                                    MotivoBloqueio = ""
                                                    Return False
                                                End If
                                            End If
                                        End If
                                        ' The physical check runs on its own after the fiscal one,
                                        ' so when the COI flags both, a line must pass both to go
                                        ' on.
                                        If (CBool(dtCOI.Rows(0).Item("Fisico"))) Then
                                            If (IsNumeric(dt.Rows(0).Item("Fisico").ToString)) Then
                                                If If(IsNumeric(dt.Rows(0).Item("Fisico").ToString), CDbl(dt.Rows(0).Item("Fisico").ToString), 0) < If(IsNumeric(dgvProdutos.Rows(ix).Cells("QCom").Value.ToString), CDbl(dgvProdutos.Rows(ix).Cells("QCom").Value.ToString), 0) Then
                                                    frmModalGlobal = New MetroMessageBox("Estoque Físico Insuficiente para o produto da linha : " & (ix + 1), "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbNewLine & "E o produto : " & CInt(dgvProdutos.Rows(ix).Cells("CProd").Value.ToString) & "-" & dgvProdutos.Rows(ix).Cells("NProd").Value.ToString & " , tem : " & dt.Rows(0).Item("Fisico").ToString & vbNewLine & ", e você está tentando baixar : " & dgvProdutos.Rows(ix).Cells("QCom").Value.ToString & vbNewLine & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                    Pb.Value = 0
                                                    Pb.Visible = False
                                                    frmModalGlobal.ShowDialog()

                                                    MotivoBloqueio = ""
                                                    Return False
                                                End If
                                            End If
                                        End If

                                    End If
                                Else
                                    'Se ele Não achar o produto. Todos os produtos inseridos no documento já foram validados. Apenas por segurança aqui vamos parar o Sistema de Prosseguir.
                                    If (Not CBool(dt.Rows(0).Item("NEstoque"))) Then
                                        ' Takes the line's product code, the emission date text
                                        ' and the line's ID; produtoIDEs is read right after this
                                        ' call.
                                        ObterIDparaLinha(dgvProdutos.Rows(ix).Cells("CProd").Value, dtEmissao.Text.Trim, dgvProdutos.Rows(ix).Cells("ID").Value)

                                        If (produtoIDEs.Rows.Count > 0) Then
                                            Dim Tipox As String = produtoIDEs.Rows(0).Item("Tipo").ToString
                                            ' Quantx is added to the stock before the comparison,
                                            ' so a quantity already recorded for this line counts
                                            ' as available again.
                                            Dim Quantx As Double = CDbl(produtoIDEs.Rows(0).Item("Quant").ToString)

                                            If (CBool(dtCOI.Rows(0).Item("Fiscal"))) Then
                                                If (IsNumeric(dt.Rows(0).Item("Fiscal").ToString)) Then
                                                    ' Example: stock 3 plus Quantx 5 gives 8, and QCom 7
                                                    ' passes because 8 is not less than 7; QCom 9 would
                                                    ' be blocked.
                                                    If If(IsNumeric(dt.Rows(0).Item("Fiscal").ToString), CDbl(dt.Rows(0).Item("Fiscal").ToString) + Quantx, 0) < If(IsNumeric(dgvProdutos.Rows(ix).Cells("QCom").Value.ToString), CDbl(dgvProdutos.Rows(ix).Cells("QCom").Value.ToString), 0) Then
                                                        frmModalGlobal = New MetroMessageBox("Estoque Fiscal Insuficiente para o produto da linha : " & (ix + 1), "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbNewLine & "E o produto : " & CInt(dgvProdutos.Rows(ix).Cells("CProd").Value.ToString) & "-" & dgvProdutos.Rows(ix).Cells("NProd").Value.ToString & " , tem : " & dt.Rows(0).Item("Fiscal").ToString & vbNewLine & ", e você está tentando baixar : " & dgvProdutos.Rows(ix).Cells("QCom").Value.ToString & vbNewLine & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                        Pb.Value = 0
                                                        Pb.Visible = False
                                                        frmModalGlobal.ShowDialog()
                                                        MotivoBloqueio = ""
                                                        Return False
                                                    End If
                                                End If
                                            End If
                                            If (CBool(dtCOI.Rows(0).Item("Fisico"))) Then
                                                If (IsNumeric(dt.Rows(0).Item("Fisico").ToString)) Then
                                                    If If(IsNumeric(dt.Rows(0).Item("Fisico").ToString), CDbl(dt.Rows(0).Item("Fisico").ToString) + Quantx, 0) < If(IsNumeric(dgvProdutos.Rows(ix).Cells("QCom").Value.ToString), CDbl(dgvProdutos.Rows(ix).Cells("QCom").Value.ToString), 0) Then
                                                        frmModalGlobal = New MetroMessageBox("Estoque Físico Insuficiente para o produto da linha : " & (ix + 1), "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbNewLine & "E o produto : " & CInt(dgvProdutos.Rows(ix).Cells("CProd").Value.ToString) & "-" & dgvProdutos.Rows(ix).Cells("NProd").Value.ToString & " , tem : " & dt.Rows(0).Item("Fisico").ToString & vbNewLine & ", e você está tentando baixar : " & dgvProdutos.Rows(ix).Cells("QCom").Value.ToString & vbNewLine & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                        Pb.Value = 0
                                                        Pb.Visible = False
                                                        frmModalGlobal.ShowDialog()

                                                        MotivoBloqueio = ""
                                                        Return False
                                                    End If
                                                End If
                                            End If
                                        Else
                                            ' With no rows in produtoIDEs, the comparison falls
                                            ' back to the plain stock-against-quantity test used
                                            ' in the first branch.
                                            If (Not CBool(dt.Rows(0).Item("NEstoque"))) Then

                                                If (CBool(dtCOI.Rows(0).Item("Fiscal"))) Then
                                                    If (IsNumeric(dt.Rows(0).Item("Fiscal").ToString)) Then
                                                        If If(IsNumeric(dt.Rows(0).Item("Fiscal").ToString), CDbl(dt.Rows(0).Item("Fiscal").ToString), 0) < If(IsNumeric(dgvProdutos.Rows(ix).Cells("QCom").Value.ToString), CDbl(dgvProdutos.Rows(ix).Cells("QCom").Value.ToString), 0) Then
                                                            frmModalGlobal = New MetroMessageBox("Estoque Fiscal Insuficiente para o produto da linha : " & (ix + 1), "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbNewLine & "E o produto : " & CInt(dgvProdutos.Rows(ix).Cells("CProd").Value.ToString) & "-" & dgvProdutos.Rows(ix).Cells("NProd").Value.ToString & " , tem : " & dt.Rows(0).Item("Fiscal").ToString & vbNewLine & ", e você está tentando baixar : " & dgvProdutos.Rows(ix).Cells("QCom").Value.ToString & vbNewLine & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                            Pb.Value = 0
                                                            Pb.Visible = False
                                                            frmModalGlobal.ShowDialog()
                                                            MotivoBloqueio = ""
                                                            Return False
                                                        End If
                                                    End If
                                                End If
                                                If (CBool(dtCOI.Rows(0).Item("Fisico"))) Then
                                                    If (IsNumeric(dt.Rows(0).Item("Fisico").ToString)) Then
                                                        If If(IsNumeric(dt.Rows(0).Item("Fisico").ToString), CDbl(dt.Rows(0).Item("Fisico").ToString), 0) < If(IsNumeric(dgvProdutos.Rows(ix).Cells("QCom").Value.ToString), CDbl(dgvProdutos.Rows(ix).Cells("QCom").Value.ToString), 0) Then
                                                            frmModalGlobal = New MetroMessageBox("Estoque Físico Insuficiente para o produto da linha : " & (ix + 1), "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbNewLine & "E o produto : " & CInt(dgvProdutos.Rows(ix).Cells("CProd").Value.ToString) & "-" & dgvProdutos.Rows(ix).Cells("NProd").Value.ToString & " , tem : " & dt.Rows(0).Item("Fisico").ToString & vbNewLine & ", e você está tentando baixar : " & dgvProdutos.Rows(ix).Cells("QCom").Value.ToString & vbNewLine & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                            Pb.Value = 0
                                                            Pb.Visible = False
                                                            frmModalGlobal.ShowDialog()

                                                            MotivoBloqueio = ""
                                                            Return False
                                                        End If
                                                    End If
                                                End If

                                            End If
                                        End If
                                    End If
                                End If
                            Catch ex As Exception
                                ' Any exception while looking up or comparing a line stops the
                                ' whole check, with the exception message after a fixed prefix in
                                ' MotivoBloqueio.
                                Pb.Value = 0
                                Pb.Visible = False
                                MotivoBloqueio = "Tivemos um problema não esperado : " & ex.Message
                                Return False
                            Finally
                                ' The Finally block also runs when a Return above leaves the loop
                                ' early.
                                GC.Collect()
                            End Try
                            ' A full bar is wound back to 0 before stepping, so that PerformStep
                            ' starts again from the beginning rather than stepping from a full
                            ' bar.
                            If (Pb.Value = Pb.Maximum) Then
                                Pb.Value = 0
                            End If
                            Pb.PerformStep()
                        Next
                    End If
                End If

            End If

            ' The bar is hidden here whether or not the stock loop ran.
            Pb.Value = 0
            Pb.Visible = False


            ' If the receipt tab holds data but its total no longer equals the document total, its
            ' temDados flag is cleared. Example: receipt total 100,00 against a document total of
            ' 120,00 clears it, and equal totals leave it set.
            If (oFormRecebimento.temDados) Then
                If (isNumero(oFormRecebimento.txtTotal.Text.Trim) <> isNumero(txtVTotal.Text.Trim)) Then
                    oFormRecebimento.temDados = False
                End If
            End If

            ' A person must be chosen; dtPessoa.Rows(0) is read just below, so this check has to
            ' stay ahead of that line.
            If (dtPessoa.Rows.Count = 0) Then
                Pb.Value = 0
                Pb.Visible = False
                MotivoBloqueio = "Você ainda não escolheu para QUEM VAI fazer esta operação."
                Return False
            End If

            'Validar a COI
            If (dtCOI.Rows.Count = 0) Then
                ' The progress bar is reset again on this path because it returns before the
                ' closing reset at the end of the function.
                Pb.Value = 0
                Pb.Visible = False
                MotivoBloqueio = "Você primeiro precisa escolher uma operação interna para prosseguir."
                Return False
            End If

            ' The destination UF starts as the person's uf, and one of the two branches below may
            ' replace it.
            Dim UfDoDest As String = dtPessoa.Rows(0).Item("uf").TRIM()

            ' The farm/location picture takes precedence over the billing one. With the location
            ' chosen but dtLocalCliente empty, the person's UF is kept, and the billing UFCob is
            ' used only when the location is not chosen.
            If (picFazendaCliente.Tag = "a") Then
                ' local

                If (dtLocalCliente.Rows.Count > 0) Then

                    'pegando a UF do Local Escolhido
                    UfDoDest = dtLocalCliente.Rows(0).Item("CLI_LOCAL.UF").TRIM()
                End If
            ElseIf (picEnderecoCobranca.Tag = "a") Then
                ' cobra

                'pegando a UF do Local Escolhido
                UfDoDest = dtPessoa.Rows(0).Item("UFCob").TRIM()
            End If

        Catch ex As Exception
            ' Unlike the stock failures, an unexpected error both shows a dialog and keeps the
            ' message in MotivoBloqueio, then falls through to the end, which returns False.
            Pb.Value = 0
            Pb.Visible = False
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            MotivoBloqueio = ex.Message
            frmModalGlobal.ShowDialog()
            Passou = False
        End Try
        ' This final reset and return run on the normal path and after the outer Catch; the early
        ' Returns above do their own Pb cleanup.
        Pb.Value = 0
        Pb.Visible = False
        Return Passou

    End Function
End Class
