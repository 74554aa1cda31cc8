' Holds one validation step of the sales-order form that decides whether the current order may go
' ahead. It walks the product grid and looks up each product's stock record through the
' product-relation business object. It refuses the order with a modal message when fiscal or
' physical stock cannot cover a line's quantity, and can also warn when stock would fall near the
' product's configured minimum. After the stock pass it clears the payment form's data flag when
' that form's total no longer matches the order total, and it requires a chosen customer and
' internal operation. The result is a Boolean, with MotivoBloqueio carrying the reason when no
' dialog was shown, while the progress bar Pb tracks the row loop.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Cadastro.DTO
Imports Vendas.DTO
Imports View.Fiscal
Imports VIew.Cadastros
Imports View.Financeiro.frmCondicao_de_Pagamento
Imports CrystalDecisions
Imports Solar.Core
Imports API.Pagamento
Imports Extencoes_Solar.Solar.Extencao


Partial Public Class frmPedidoDeVendas
    Inherits Form



    ''' <summary>
    ''' Returns False to block the order. When it blocks without a dialog, the reason is left in
    ''' MotivoBloqueio. When a dialog has already explained the problem, MotivoBloqueio is cleared
    ''' to "". Stock checks run first, then the customer and internal-operation checks.
    ''' </summary>
    Private Function VerificaRestricoes_1() As Boolean
        ' oRetorno starts as True and no line assigns it again, so every path that reaches the
        ' final Return yields True.
        Dim oRetorno As Boolean = True
        Try
            ' An empty grid blocks at once, before any stock lookup or progress-bar work.
            If dgvProdutos.RowCount = 0 Then
                MotivoBloqueio = "Não Existem produtos na sua Operação."
                Return False
            End If
            If Me.UsarBloqueioDeEstoqueNegativo = 1 Then '1 bloqueia operação 2 alerta quando estoque é menor que quantidade minima
                ' The per-row stock loop runs only when btnPesquisar.Tag matches the "nao" string;
                ' otherwise no stock is checked at all.
                If Me.btnPesquisar.Tag Is "nao" Then
                    Dim odtm As New DataTable
                    ' Maximum equals the row count, so one PerformStep per checked row fills the
                    ' bar, and the display format shows that as a percentage.
                    Pb.Maximum = dgvProdutos.Rows.Count
                    Pb.Value = 0
                    Pb.Minimum = 0
                    Pb.DisplayFormat = "{0}% Aguarde !!! Verificando se existe alguma restrição com o Documento."
                    Pb.Visible = True
                    ' Stock is checked only when the chosen internal operation, the first row of
                    ' dtCOI, moves fiscal or physical stock and its Tipo is "S".
                    If (CBool(dtCOI.Rows(0)("Fiscal")) OrElse CBool(dtCOI.Rows(0)("Fisico"))) AndAlso dtCOI.Rows(0)("Tipo").ToString = "S" Then
                        For i = 0 To dgvProdutos.RowCount - 1
                            ' Scanning stops at the first row with no product code. Per the Else
                            ' further down, it also stops at the first code that is zero or
                            ' negative, so rows after such a row are never checked.
                            If dgvProdutos.Rows(i).Cells("CProd").Value Is Nothing Then Exit For
                            If CInt(dgvProdutos.Rows(i).Cells("CProd").Value.ToString) > 0 Then
                                Try
                                    Dim oRelacao As Cadastro.BLL.ObterRelacaoProdutos_2Bo
                                    oRelacao = New Cadastro.BLL.ObterRelacaoProdutos_2Bo
                                    Dim CProd As Integer
                                    CProd = CInt(dgvProdutos.Rows(i).Cells("CProd").Value.ToString)
                                    ' The product's stock record is looked up by product code
                                    ' alone, and only the first returned row is used below.
                                    odtm = oRelacao.ObterRelacaoProdutos(Me.LinhaConexao, "", CProd, "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)

                                    oRelacao = Nothing
                                    GC.Collect()
                                    If odtm.Rows.Count > 0 Then
                                        ' A product whose own Tipo is "S" ends the whole method
                                        ' with True, so later rows and the customer and operation
                                        ' checks further down are not reached.
                                        If odtm.Rows(0)("Tipo").ToString = "S" Then Return True
                                        ' A true NEstoque means the product is not
                                        ' stock-controlled, so none of the quantity comparisons
                                        ' apply to it.
                                        If Not CBool(odtm.Rows(0)("NEstoque")) Then
                                            ' Blocks when the operation moves fiscal stock and the
                                            ' product's numeric Fiscal balance is below the line
                                            ' quantity. A non-numeric QCom counts as 0, so it
                                            ' never triggers the block. Example: Fiscal 5 and QCom
                                            ' 8 give 5 < 8, and the order is refused.
                                            If CBool(dtCOI.Rows(0)("Fiscal")) AndAlso IsNumeric(odtm.Rows(0)("Fiscal").ToString) AndAlso (If(IsNumeric(odtm.Rows(0)("Fiscal").ToString), CDbl(odtm.Rows(0)("Fiscal").ToString), 0)) < (If(IsNumeric(dgvProdutos.Rows(i).Cells("QCom").Value.ToString), CDbl(dgvProdutos.Rows(i).Cells("QCom").Value.ToString), 0)) Then
                                                frmModalGlobal = New MetroMessageBox("Estoque Fiscal Insuficiente para o produto da linha : " & i + 1, "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbNewLine & "E o produto : " & CInt(dgvProdutos.Rows(i).Cells("CProd").Value.ToString()) & "-" & dgvProdutos.Rows(i).Cells("NProd").Value.ToString() & " , tem : " & odtm.Rows(0)("Fiscal").ToString() & "" & vbNewLine & ", e você está tentando baixar : " & dgvProdutos.Rows(i).Cells("QCom").Value.ToString() & "" & vbNewLine & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                ' The progress bar is hidden before the modal so it
                                                ' does not stay on screen. MotivoBloqueio is emptied
                                                ' because the dialog already gave the reason.
                                                Pb.Value = 0
                                                Pb.Visible = False
                                                frmModalGlobal.ShowDialog()
                                                MotivoBloqueio = ""
                                                Return False
                                            End If
                                            ' The same rule applies to physical stock using the
                                            ' Fisico column. When the operation moves both
                                            ' balances, both checks run and the fiscal shortage is
                                            ' reported first.
                                            If CBool(dtCOI.Rows(0)("Fisico")) AndAlso IsNumeric(odtm.Rows(0)("Fisico").ToString) AndAlso (If(IsNumeric(odtm.Rows(0)("Fisico").ToString), CDbl(odtm.Rows(0)("Fisico").ToString), 0)) < (If(IsNumeric(dgvProdutos.Rows(i).Cells("QCom").Value.ToString), CDbl(dgvProdutos.Rows(i).Cells("QCom").Value.ToString), 0)) Then
                                                frmModalGlobal = New MetroMessageBox("Estoque Físico Insuficiente para o produto da linha : " & i + 1, "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbNewLine & "E o produto : " & CInt(dgvProdutos.Rows(i).Cells("CProd").Value.ToString()) & "-" & dgvProdutos.Rows(i).Cells("NProd").Value.ToString() & " , tem : " & odtm.Rows(0)("Fisico").ToString() & "" & vbNewLine & ", e você está tentando baixar : " & dgvProdutos.Rows(i).Cells("QCom").Value.ToString() & "" & vbNewLine & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                Pb.Value = 0
                                                Pb.Visible = False
                                                frmModalGlobal.ShowDialog()
                                                MotivoBloqueio = ""
                                                Return False
                                            End If
                                            ' The minimum-stock rule only warns: the dialog is
                                            ' shown and the loop continues, with no Return. It
                                            ' applies only when QMinimo is above 1, so minimums of
                                            ' 0 or 1 are ignored, and it compares the stock left
                                            ' after this line. Example: Fisico 10, QCom 4 and
                                            ' QMinimo 6 leave 6, and 6 <= 6 raises the warning.
                                            If bloqueioestoqueminimo Then
                                                If IsNumeric(odtm.Rows(0)("Fisico").ToString) Then
                                                    If isNumero(odtm.Rows(0)("QMinimo").ToString) > 1 Then
                                                        ' The remaining stock is the current Fisico balance
                                                        ' minus this line's quantity, with QCom read through
                                                        ' isNumero.
                                                        Dim estoquefisico As Double = CDbl(odtm.Rows(0)("Fisico").ToString) - isNumero(dgvProdutos.Rows(i).Cells("QCom").Value.ToString)
                                                        If estoquefisico <= isNumero(odtm.Rows(0)("QMinimo").ToString) Then
                                                            frmModalGlobal = New MetroMessageBox("O Sistema foi configurado para alertar quando o estoque físico atual do produto estiver próximo ao MÍNIMO definido em cadastro de produtos, neste caso o produto da linha : " & i + 1, CInt(dgvProdutos.Rows(i).Cells("CProd").Value.ToString()) & "-" & dgvProdutos.Rows(i).Cells("NProd").Value.ToString() & " , tem : " & estoquefisico & "" & vbNewLine & ", somado ao que está tentando vender, e o estoque mínimo estipulado para bloqueio é : " & CStr(isNumero(odtm.Rows(0)("QMinimo").ToString())) & "" & vbNewLine & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                            frmModalGlobal.ShowDialog()
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    Else
                                        ' This branch runs when the stock lookup returned no row.
                                        ' It then calls ObterIDparaLinha with the product code,
                                        ' the trimmed issue date and the line's ID cell, and reads
                                        ' produtoIDEs right after that call.
                                        If Not CBool(odtm.Rows(0)("NEstoque")) Then
                                            Call ObterIDparaLinha(dgvProdutos.Rows(i).Cells("CProd").Value, dtEmissao.Text.Trim, dgvProdutos.Rows(i).Cells("ID").Value)
                                            If produtoIDEs.Rows.Count > 0 Then 'fiz isso aqui para não dor simulador
                                                Dim tipoIDE As String = produtoIDEs.Rows(0)("Tipo").ToString
                                                ' quantIDE is added to the stock balance in both
                                                ' comparisons below, so the quantity in that record
                                                ' counts as available for this line. Example: Fiscal
                                                ' 3 plus quantIDE 2 gives 5, which covers QCom 4,
                                                ' whereas the plain check would refuse it.
                                                Dim quantIDE As Double = CDbl(produtoIDEs.Rows(0)("Quant").ToString)

                                                ' This is the fiscal shortage test with quantIDE
                                                ' included. The message still shows the bare Fiscal
                                                ' column, not the sum that was compared.
                                                If CBool(dtCOI.Rows(0)("Fiscal")) AndAlso IsNumeric(odtm.Rows(0)("Fiscal").ToString) AndAlso If(IsNumeric(odtm.Rows(0)("Fiscal").ToString), CDbl(odtm.Rows(0)("Fiscal").ToString) + quantIDE, 0) < (If(IsNumeric(dgvProdutos.Rows(i).Cells("QCom").Value.ToString), CDbl(dgvProdutos.Rows(i).Cells("QCom").Value.ToString), 0)) Then
                                                    frmModalGlobal = New MetroMessageBox("Estoque Fiscal Insuficiente para o produto da linha : " & i + 1, "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbNewLine & "E o produto : " & CInt(dgvProdutos.Rows(i).Cells("CProd").Value.ToString()) & "-" & dgvProdutos.Rows(i).Cells("NProd").Value.ToString() & " , tem : " & odtm.Rows(0)("Fiscal").ToString() & "" & vbNewLine & ", e você está tentando baixar : " & dgvProdutos.Rows(i).Cells("QCom").Value.ToString() & "" & vbNewLine & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                    Pb.Value = 0
                                                    Pb.Visible = False
                                                    frmModalGlobal.ShowDialog()
                                                    MotivoBloqueio = ""
                                                    Return False
                                                End If
                                                ' This is the physical counterpart, which adds
                                                ' quantIDE to Fisico before comparing it with the
                                                ' line quantity.
                                                If CBool(dtCOI.Rows(0)("Fisico")) AndAlso IsNumeric(odtm.Rows(0)("Fisico").ToString) AndAlso If(IsNumeric(odtm.Rows(0)("Fisico").ToString), CDbl(odtm.Rows(0)("Fisico").ToString) + quantIDE, 0) < (If(IsNumeric(dgvProdutos.Rows(i).Cells("QCom").Value.ToString), CDbl(dgvProdutos.Rows(i).Cells("QCom").Value.ToString), 0)) Then
                                                    frmModalGlobal = New MetroMessageBox("Estoque Físico Insuficiente para o produto da linha : " & i + 1, "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbNewLine & "E o produto : " & CInt(dgvProdutos.Rows(i).Cells("CProd").Value.ToString()) & "-" & dgvProdutos.Rows(i).Cells("NProd").Value.ToString() & " , tem : " & odtm.Rows(0)("Fisico").ToString() & "" & vbNewLine & ", e você está tentando baixar : " & dgvProdutos.Rows(i).Cells("QCom").Value.ToString() & "" & vbNewLine & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                    Pb.Value = 0
                                                    Pb.Visible = False
                                                    frmModalGlobal.ShowDialog()
                                                    MotivoBloqueio = ""
                                                    Return False
                                                End If
                                            Else
                                                ' Without a produtoIDEs row, the plain fiscal,
                                                ' physical and minimum-stock checks run exactly as
                                                ' in the branch above.
                                                If Not CBool(odtm.Rows(0)("NEstoque")) Then
                                                    If CBool(dtCOI.Rows(0)("Fiscal")) AndAlso IsNumeric(odtm.Rows(0)("Fiscal").ToString) AndAlso (If(IsNumeric(odtm.Rows(0)("Fiscal").ToString), CDbl(odtm.Rows(0)("Fiscal").ToString), 0)) < (If(IsNumeric(dgvProdutos.Rows(i).Cells("QCom").Value.ToString), CDbl(dgvProdutos.Rows(i).Cells("QCom").Value.ToString), 0)) Then
                                                        frmModalGlobal = New MetroMessageBox("Estoque Fiscal Insuficiente para o produto da linha : " & i + 1, "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbNewLine & "E o produto : " & CInt(dgvProdutos.Rows(i).Cells("CProd").Value.ToString()) & "-" & dgvProdutos.Rows(i).Cells("NProd").Value.ToString() & " , tem : " & odtm.Rows(0)("Fiscal").ToString() & "" & vbNewLine & ", e você está tentando baixar : " & dgvProdutos.Rows(i).Cells("QCom").Value.ToString() & "" & vbNewLine & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                        Pb.Value = 0
                                                        Pb.Visible = False
                                                        frmModalGlobal.ShowDialog()
                                                        MotivoBloqueio = ""
                                                        Return False
                                                    End If
                                                    If CBool(dtCOI.Rows(0)("Fisico")) AndAlso IsNumeric(odtm.Rows(0)("Fisico").ToString) AndAlso (If(IsNumeric(odtm.Rows(0)("Fisico").ToString), CDbl(odtm.Rows(0)("Fisico").ToString), 0)) < (If(IsNumeric(dgvProdutos.Rows(i).Cells("QCom").Value.ToString), CDbl(dgvProdutos.Rows(i).Cells("QCom").Value.ToString), 0)) Then
                                                        frmModalGlobal = New MetroMessageBox("Estoque Físico Insuficiente para o produto da linha : " & i + 1, "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbNewLine & "E o produto : " & CInt(dgvProdutos.Rows(i).Cells("CProd").Value.ToString()) & "-" & dgvProdutos.Rows(i).Cells("NProd").Value.ToString() & " , tem : " & odtm.Rows(0)("Fisico").ToString() & "" & vbNewLine & ", e você está tentando baixar : " & dgvProdutos.Rows(i).Cells("QCom").Value.ToString() & "" & vbNewLine & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                        Pb.Value = 0
                                                        Pb.Visible = False
                                                        frmModalGlobal.ShowDialog()
                                                        MotivoBloqueio = ""
                                                        Return False
                                                    End If
                                                    If bloqueioestoqueminimo Then
                                                        If IsNumeric(odtm.Rows(0)("Fisico").ToString) Then
                                                            If isNumero(odtm.Rows(0)("QMinimo").ToString) > 1 Then
                                                                Dim estoquefisico As Double = CDbl(odtm.Rows(0)("Fisico").ToString) - isNumero(dgvProdutos.Rows(i).Cells("QCom").Value.ToString)
                                                                If estoquefisico <= isNumero(odtm.Rows(0)("QMinimo").ToString) Then
                                                                    frmModalGlobal = New MetroMessageBox("O Sistema foi configurado para alertar quando o estoque físico atual do produto estiver próximo ao MÍNIMO definido em cadastro de produtos, neste caso o produto da linha : " & i + 1, CInt(dgvProdutos.Rows(i).Cells("CProd").Value.ToString()) & "-" & dgvProdutos.Rows(i).Cells("NProd").Value.ToString() & " , tem : " & estoquefisico & "" & vbNewLine & ", somado ao que está tentando vender, e o estoque mínimo estipulado para bloqueio é : " & CStr(isNumero(odtm.Rows(0)("QMinimo").ToString())) & "" & vbNewLine & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                                    frmModalGlobal.ShowDialog()
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                Catch ex As Exception
                                    ' Any exception while checking a row blocks the order and
                                    ' records the exception message in MotivoBloqueio instead of
                                    ' showing a dialog.
                                    Pb.Value = 0
                                    Pb.Visible = False
                                    MotivoBloqueio = "Tivemos um problema não esperado : " & ex.Message
                                    Return False
                                Finally
                                    ' This runs on every exit from the row's Try, including the
                                    ' Return paths above.
                                    GC.Collect()
                                End Try
                            Else
                                ' A product code of zero or less ends the scan; rows after it are
                                ' not checked.
                                Exit For
                            End If
                            ' The bar wraps back to zero once it is full, then advances one step
                            ' for the row just checked.
                            If Pb.Value = Pb.Maximum Then Pb.Value = 0
                            Pb.PerformStep()
                        Next
                    End If
                End If

            End If


            ' Hides the progress bar once the stock section ends without returning.
            Pb.Value = 0
            Pb.Visible = False

            ' A previously filled payment form stays marked as having data only while its total
            ' equals the order total. Both totals are trimmed texts read through isNumero.
            ' Example: a payment total of 100 against an order total of 120 sets temDados to
            ' False.
            If Me.oFormRecebimento.temDados Then
                If isNumero(oFormRecebimento.txtTotal.Text.Trim) <> isNumero(txtVTotal.Text.Trim) Then
                    oFormRecebimento.temDados = False
                End If
            End If

            ' These checks run only after the stock loop, so a missing customer is reported only
            ' when no stock rule has already blocked the order.
            If dtPessoa.Rows.Count = 0 Then
                Pb.Value = 0
                Pb.Visible = False
                MotivoBloqueio = "Você ainda não escolheu para QUEM VAI fazer esta operação."
                Return False
            End If
            ' Without an internal operation, the operation flags used by the stock rules are
            ' unavailable, so the order is blocked with that reason.
            If dtCOI.Rows.Count = 0 Then
                Pb.Value = 0
                Pb.Visible = False
                MotivoBloqueio = "Você primeiro precisa escolher uma operação interna para prosseguir."
                Return False
            End If
            ' The customer's state starts from the main record's uf. A Tag of "a" on the farm
            ' picture replaces it with the farm location's UF when dtLocalCliente has a row.
            ' Otherwise, "a" on the billing-address picture replaces it with UFCob. The farm check
            ' is made first, so it wins when both are set.
            Dim ufCliente As String
            ufCliente = dtPessoa.Rows(0)("uf").TRIM
            If picFazendaCliente.Tag = "a" Then
                If dtLocalCliente.Rows.Count > 0 Then
                    ufCliente = dtLocalCliente.Rows(0)("CLI_LOCAL.UF").TRIM
                End If
            ElseIf picEnderecoCobranca.Tag = "a" Then
                ufCliente = dtPessoa.Rows(0)("UFCob").TRIM
            End If
        Catch ex As Exception
            ' Errors outside the per-row Try are shown in a dialog and kept in MotivoBloqueio.
            ' Execution then continues to the common exit below instead of returning here.
            Pb.Value = 0
            Pb.Visible = False
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            MotivoBloqueio = ex.Message
            frmModalGlobal.ShowDialog()
        End Try
        ' The bar is hidden again here so it also disappears after the outer Catch path.
        Pb.Value = 0
        Pb.Visible = False

        ' Only paths that never hit an explicit Return False arrive here, and they all yield
        ' oRetorno's initial True.
        Return oRetorno
    End Function


End Class
