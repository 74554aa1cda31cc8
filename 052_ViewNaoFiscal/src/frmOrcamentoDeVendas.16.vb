' Checks whether the sales quote on this form may go ahead. Each check returns True or False and
' puts the reason for a block in the shared MotivoBloqueio field. VerificaRestricoes_1_Conversao
' works from the adjusted product list. When negative-stock blocking is on, it also queries each
' product's physical and fiscal stock through the Cadastro business layer and refuses any
' withdrawal larger than the stock. VerificaRestricoes_1 works from the product grid and hides the
' Pb progress bar on every exit. Both then require a chosen person (dtPessoa) and a chosen
' internal operation (dtCOI).
Imports Solar
Imports Solar.Core
Imports System.ComponentModel.DataAnnotations
Imports System.Data.SqlClient
Partial Public Class frmOrcamentoDeVendas

    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Returns False when a check fails. An empty MotivoBloqueio means the user has already seen a
    ''' modal message, and a non-empty one holds the reason for the caller to show.
    ''' </summary>
    Private Function VerificaRestricoes_1_Conversao() As Boolean
        ' Result flag that starts True and is returned when no check fails before the end.
        Dim e As Boolean = True

        Try
            ' Checks the adjusted product list, not the grid that VerificaRestricoes_1 uses.
            If listaDocsAjustadosES_PRODUTO.Count = 0 Then
                MotivoBloqueio = "Não Existem produtos na sua Operação."

                Return False
            End If

            ' The per-product stock check runs only when the negative-stock block is set to 1 and
            ' the search button's Tag matches "nao".
            If UsarBloqueioDeEstoqueNegativo = 1 Then

                If btnPesquisar.Tag Is "nao" Then
                    Dim DataTabelaTEMP As New DataTable

                    ' Stock is checked only for an operation marked as physical with Tipo "S". The
                    ' Fiscal and Fisico flags of the same operation row then choose which stock
                    ' columns are compared.
                    If CBool(dtCOI.Rows(0).Item("Fisico")) Then
                        If dtCOI.Rows(0).Item("Tipo").ToString = "S" Then
                            ' Visits products in list order and stops at the first failing
                            ' product, so later products are not checked.
                            For Each r As ProdEs In listaDocsAjustadosES_PRODUTO

                                ' A product code of zero or less ends the loop with Exit For, so
                                ' products after it get no stock check.
                                If r.CProd > 0 Then

                                    Try
                                        ''''''''''''''''CONSULTA A FUNÇÃO QUE VERIFICA O ESTOQUE FISICO E FISCAL
                                        Dim blEstoque As New Cadastro.BLL.ObterRelacaoProdutos_2Bo()
                                        ' Asks the business layer for the stock of this single
                                        ' product code, leaving every other filter empty or zero.
                                        ' The column reads below expect at least one row in the
                                        ' result.
                                        DataTabelaTEMP = blEstoque.ObterRelacaoProdutos(LinhaConexao, "",
                                                                                 CInt(r.CProd), "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                                        blEstoque = Nothing
                                        ' The query object is released and a collection is forced
                                        ' after each product, and again in the Finally block.
                                        GC.Collect()
                                        ''''''''''''''''''''''/CONSULTA A FUNÇÃO QUE VERIFICA O ESTOQUE FISICO E FISCAL

                                        If Not CBool(DataTabelaTEMP.Rows(0).Item("NEstoque")) Then

                                            If Not DataTabelaTEMP.Rows.Count > 0 Then
                                                ' ObterIDparaLinha receives the product code, the
                                                ' trimmed emission date text and the line id.
                                                ObterIDparaLinha(CInt(r.CProd), dtEmissao.Text.Trim(), CInt(r.id))
                                            End If

                                            ' In this branch the quantity from produtoIDEs is
                                            ' added to the available stock before the comparison.
                                            ' For example, Fiscal 5 plus Quant 2 gives 7, so
                                            ' withdrawing 6 passes and withdrawing 8 blocks.
                                            If Not DataTabelaTEMP.Rows.Count > 0 AndAlso produtoIDEs.Rows.Count > 0 Then
                                                Dim TipoT As String = produtoIDEs.Rows(0)("Tipo").ToString
                                                Dim QuantT As Double = CDbl(produtoIDEs.Rows(0)("Quant").ToString)

                                                If CBool(dtCOI.Rows(0).Item("Fiscal")) Then
                                                    If IsNumeric(DataTabelaTEMP.Rows(0).Item("Fiscal").ToString()) Then
                                                        ' VB's + between a numeric string and a Double adds
                                                        ' numerically. A non-numeric Retirado counts as 0
                                                        ' and never blocks.
                                                        If (If(IsNumeric(DataTabelaTEMP.Rows(0).Item("Fiscal").ToString()), CDbl(DataTabelaTEMP.Rows(0).Item("Fiscal").ToString() + QuantT), 0)) < (If(IsNumeric(r.Retirado), CDbl(r.Retirado), 0)) Then
                                                            Dim g As String = "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." + vbCrLf + "E o produto : " + CStr(r.CProd) + "-" + (r.NProd) + " , tem : " + DataTabelaTEMP.Rows(0).Item("Fiscal").ToString() + vbCrLf + ", e você está tentando baixar : " + CStr(r.Retirado) + vbCrLf + "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage."

                                                            ' The modal's title includes the product code taken
                                                            ' from the stock query row.
                                                            frmModalGlobal = New MetroMessageBox("Estoque Fiscal Insuficiente para o produto : " + DataTabelaTEMP.Rows(0).Item("CProd").ToString(), g, 6, 0, "", "", False, False, "")

                                                            frmModalGlobal.ShowDialog()

                                                            ' The reason is cleared because the modal has
                                                            ' already told the user. The caller can tell this
                                                            ' block from the others by the empty text.
                                                            MotivoBloqueio = ""

                                                            Return False
                                                        End If
                                                    End If
                                                End If

                                                ' The physical check runs after the fiscal one, so
                                                ' when both columns are short the user sees only the
                                                ' fiscal message.
                                                If CBool(dtCOI.Rows(0).Item("Fisico")) Then
                                                    If IsNumeric(DataTabelaTEMP.Rows(0).Item("Fisico").ToString()) Then
                                                        If (If(IsNumeric(DataTabelaTEMP.Rows(0).Item("Fisico").ToString()), CDbl(DataTabelaTEMP.Rows(0).Item("Fisico").ToString() + QuantT), 0)) < (If(IsNumeric(r.Retirado), CDbl(r.Retirado), 0)) Then
                                                            Dim g As String = "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." + vbCrLf + "E o produto : " + CStr(r.CProd) + "-" + (r.NProd) + " , tem : " + DataTabelaTEMP.Rows(0).Item("Fisico").ToString() + vbCrLf + ", e você está tentando baixar : " + CStr(r.Retirado) + vbCrLf + "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage."

                                                            frmModalGlobal = New MetroMessageBox("Estoque Físico Insuficiente para o produto : " + DataTabelaTEMP.Rows(0).Item("CProd").ToString(), g, 6, 0, "", "", False, False, "")

                                                            frmModalGlobal.ShowDialog()

                                                            MotivoBloqueio = ""

                                                            Return False
                                                        End If
                                                    End If
                                                End If

                                            Else

                                                ' In this branch the stored stock is compared alone.
                                                ' For example, Fisico 3 with Retirado 4 blocks, and
                                                ' Retirado 3 passes because only a strictly smaller
                                                ' stock blocks.
                                                If CBool(dtCOI.Rows(0).Item("Fiscal")) Then
                                                    If IsNumeric(DataTabelaTEMP.Rows(0).Item("Fiscal").ToString()) Then
                                                        If (If(IsNumeric(DataTabelaTEMP.Rows(0).Item("Fiscal").ToString()), CDbl(DataTabelaTEMP.Rows(0).Item("Fiscal").ToString()), 0)) < (If(IsNumeric(r.Retirado), CDbl(r.Retirado), 0)) Then
                                                            Dim g As String = "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." + vbCrLf + "E o produto : " + CStr(r.CProd) + "-" + (r.NProd) + " , tem : " + DataTabelaTEMP.Rows(0).Item("Fiscal").ToString() + vbCrLf + ", e você está tentando baixar : " + CStr(r.Retirado) + vbCrLf + "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage."

                                                            ' Unlike the other branch, this title does not name
                                                            ' the product code, but the message body still names
                                                            ' the product.
                                                            frmModalGlobal = New MetroMessageBox("Estoque Fiscal Insuficiente para o produto.", g, 6, 0, "", "", False, False, "")

                                                            frmModalGlobal.ShowDialog()

                                                            MotivoBloqueio = ""

                                                            Return False
                                                        End If
                                                    End If
                                                End If

                                                ' Same comparison against the physical column,
                                                ' reached only when the fiscal check passed or was
                                                ' not required.
                                                If CBool(dtCOI.Rows(0).Item("Fisico")) Then
                                                    If IsNumeric(DataTabelaTEMP.Rows(0).Item("Fisico").ToString()) Then
                                                        If (If(IsNumeric(DataTabelaTEMP.Rows(0).Item("Fisico").ToString()), CDbl(DataTabelaTEMP.Rows(0).Item("Fisico").ToString()), 0)) < (If(IsNumeric(r.Retirado), CDbl(r.Retirado), 0)) Then

                                                            Dim g As String = "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." + vbCrLf + "E o produto : " + CStr(r.CProd) + "-" + (r.NProd) + " , tem : " + DataTabelaTEMP.Rows(0).Item("Fisico").ToString() + vbCrLf + ", e você está tentando baixar : " + CStr(r.Retirado) + vbCrLf + "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage."

                                                            frmModalGlobal = New MetroMessageBox("Estoque Físico Insuficiente para o produto.", g, 6, 0, "", "", False, False, "")

                                                            frmModalGlobal.ShowDialog()

                                                            MotivoBloqueio = ""

                                                            Return False
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If

                                    Catch ex As Exception
                                        ' Any error while checking one product ends the whole
                                        ' validation with False and puts the exception text in the
                                        ' reason.
                                        MotivoBloqueio = "Tivemos um problema não esperado : " + ex.Message
                                        Return False
                                    Finally
                                        ' Runs on every exit from the per-product block, including
                                        ' the early returns above.
                                        GC.Collect()
                                    End Try
                                Else
                                    Exit For
                                End If
                            Next
                        End If
                    End If
                End If

            End If



            ' Runs after the stock loop, so each product's stock has already been queried before
            ' the missing person is reported.
            If dtPessoa.Rows.Count = 0 Then
                MotivoBloqueio = "Você ainda não escolheu para QUEM VAI fazer esta operação."

                Return False
            End If

            ' Missing internal operation gives False with a reason.
            If dtCOI.Rows.Count = 0 Then
                MotivoBloqueio = "Você primeiro precisa escolher uma operação interna para prosseguir."

                Return False
            End If


            ' The state starts from the person's own UF. It is replaced by the client location's
            ' UF when the farm picture's Tag is "a" and a location row exists, otherwise by the
            ' billing UF when the billing-address picture's Tag is "a".
            Dim UF As String = dtPessoa.Rows(0).Item("uf").TRIM
            If picFazendaCliente.Tag = "a" Then

                If dtLocalCliente.Rows.Count > 0 Then
                    UF = dtLocalCliente.Rows(0).Item("CLI_LOCAL.UF").TRIM
                End If
            ElseIf picEnderecoCobranca.Tag = "a" Then
                UF = dtPessoa.Rows(0).Item("UFCob").TRIM
            End If

        Catch ex As Exception
            ' The outer handler shows the error text in a modal and also stores it in
            ' MotivoBloqueio.
            frmModalGlobal = New MetroMessageBox("Erro.",
                ex.Message, 2, 0, "", "", False, False, "")

            MotivoBloqueio = ex.Message

            frmModalGlobal.ShowDialog()

        End Try

        ' Returns e as it stands when control reaches the end.
        Return e
    End Function
    ''' <summary>
    ''' Grid-based version of the same checks without any stock query: the grid must have rows, and
    ''' a person and an internal operation must be chosen.
    ''' </summary>
    Private Function VerificaRestricoes_1() As Boolean
        Dim e As Boolean = True

        Try
            ' Counts rows in the products grid rather than the adjusted list.
            If dgvProdutos.RowCount = 0 Then
                MotivoBloqueio = "Não Existem produtos na sua Operação."

                Return False
            End If

            ' The progress bar is reset and hidden on every exit path, including each early return
            ' and the error handler.
            Pb.Value = 0
            Pb.Visible = False

            If dtPessoa.Rows.Count = 0 Then
                Pb.Value = 0
                Pb.Visible = False

                MotivoBloqueio = "Você ainda não escolheu para QUEM VAI fazer esta operação."


                Return False
            End If

            ' Missing internal operation gives False with a reason, and the bar is hidden first.
            If dtCOI.Rows.Count = 0 Then
                Pb.Value = 0
                Pb.Visible = False

                MotivoBloqueio = "Você primeiro precisa escolher uma operação interna para prosseguir."


                Return False
            End If

            ' Uses the same state-selection precedence as the conversion check: the client
            ' location first, then the billing address, then the person's own UF.
            Dim UF As String = dtPessoa.Rows(0).Item("uf").TRIM
            If picFazendaCliente.Tag = "a" Then

                If dtLocalCliente.Rows.Count > 0 Then
                    UF = dtLocalCliente.Rows(0).Item("CLI_LOCAL.UF").TRIM
                End If
            ElseIf picEnderecoCobranca.Tag = "a" Then
                UF = dtPessoa.Rows(0).Item("UFCob").TRIM
            End If

        Catch ex As Exception
            Pb.Value = 0
            Pb.Visible = False
            ' Shows the exception in a modal and copies its text into MotivoBloqueio.
            frmModalGlobal = New MetroMessageBox("Erro.",
                ex.Message, 2, 0, "", "", False, False, "")

            MotivoBloqueio = ex.Message
            frmModalGlobal.ShowDialog()

        End Try
        ' Final reset of the bar on the normal path before returning the flag.
        Pb.Value = 0
        Pb.Visible = False
        Return e
    End Function

End Class
