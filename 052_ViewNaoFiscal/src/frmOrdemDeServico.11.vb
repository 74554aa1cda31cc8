' Walks the product grid of a service order and, for each row with a positive product code, builds
' a TMP_POS record, may move stock through AtualizarEstoque, and saves the record through
' AdicionarProdutosTMP_POSBo. Whether stock moves depends on the product's Tipo from a per-row
' lookup, the bytEstoq_OSA flag and the first row of dtCOI, whose Tipo chooses entry ("E") or
' exit. Each processed row also writes a log line and advances the progress bar Pb. The first row
' with a missing or non-positive code ends the loop, and Finally hides the bar and clears the
' shared fields.
Imports Key.Entidades.Documentos
Imports Key.BLL
Imports Key.Entidades
Imports Key.Factory
Imports Loguin.Entidades
Imports Loguin.BLL
Imports Cadastro.BLL
Imports Vendas.BLL
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Key.BLL.Documentos
Imports Solar.Mensagens
Imports Solar.Mensagens.Tipos
Imports Solar.Mensagens.Variaveis
Imports Key.LOG
Imports View.Financeiro
Imports ChamaBoleto.BLL
Imports Key.EmpresaBLL
Imports Key.Factory.Documentos
Imports Key.Entidades.DTO
Imports View.Cadastros
Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects LinhaConexao, dtCOI, dtVeiculos and usuario to be set before the call, because each
    ''' is read without a check.
    ''' </summary>
    Public Sub ProdutosDaVenda_TMP_POS()
        ' The maximum is the grid's full row count, so a trailing blank row still counts toward
        ' it.
        Pb.Maximum = dgvProdutos.Rows.Count
        Pb.Value = 0
        Pb.Minimum = 0
        Pb.DisplayFormat = "{0}% Aguarde ... Atualizando estoque dos produtos da operação..."
        Pb.Visible = True
        Dim i As Integer = 0
        Try
            _AdicionarProdutosTMP_POS = New AdicionarProdutosTMP_POSBo

            With dgvProdutos
                For i = 0 To .RowCount - 1
                    Dim c As Integer = 0
                    Try
                        ' A null CProd cell throws here and ends the loop. Val reads leading
                        ' digits, so "12abc" gives 12 and non-numeric text gives 0.
                        c = Val(.Rows(i).Cells("CProd").Value.ToString)
                    Catch ex As Exception
                        Exit For
                    End Try
                    ' Rows whose code is zero or negative end the loop at the Else, so rows after
                    ' them are never processed.
                    If Val(c) > 0 Then
                        _TMP_POS = New TMP_POS

                        _TMP_POS.Doc = txtDoc.Text.Trim

                        _TMP_POS.CProd = .Rows(i).Cells("CProd").Value.ToString
                        With New ObterRelacaoProdutos_2Bo
                            ' Looks the product up by code only. dtProduto.Rows(0) is read below,
                            ' so an unknown code raises an error in the outer Catch, which stops
                            ' all remaining rows.
                            dtProduto = .ObterRelacaoProdutos(LinhaConexao, "", _TMP_POS.CProd, "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                        End With
                        GC.Collect()
                        _TMP_POS.NProd = .Rows(i).Cells("NProd").Value.ToString
                        _TMP_POS.Ref = .Rows(i).Cells("Ref").Value.ToString
                        _TMP_POS.Un = .Rows(i).Cells("UN").Value.ToString

                        _TMP_POS.Quant = .Rows(i).Cells("QCom").Value.ToString.Trim

                        'ESTOQUE

                        If dtProduto.Rows(0)("Tipo").ToString <> "M" Then GoTo movservico


                        ' Only products whose Tipo is "M" reach this point. Other products jump
                        ' straight to movservico and are saved without any stock movement.
                        If bytEstoq_OSA = 1 Then


                            ''verificar as configurações de estoque na tabela COI

                            If dtCOI.Rows(0)("Tipo").ToString = "E" Then


                                ' With the override flag False, the movement is skipped when the
                                ' COI row sets neither Fisico nor Fiscal, or when the product's
                                ' NEstoque text converts to True.
                                If movimentarestoquemesmoqueachave440seja0 = False Then

                                    If Not CBool(dtCOI.Rows(0)("Fisico")) AndAlso Not CBool(dtCOI.Rows(0)("Fiscal")) Then
                                        GoTo Proximoprodutoentrada
                                    End If

                                    If dtProduto.Rows(0)("NEstoque").ToString Then
                                        GoTo Proximoprodutoentrada
                                    End If
                                End If

                                ' Entry passes 0 as the unit value, while exit at 106 passes the
                                ' row's vUnCom.
                                AtualizarEstoque("E", IIf(dtCOI.Rows(0)("Fisico"), True, False),
                                                 IIf(dtCOI.Rows(0)("Fiscal"), True, False),
                                                 .Rows(i).Cells("CProd").Value.ToString,
                                                 .Rows(i).Cells("QCom").Value.ToString,
                                                 dtProduto.Rows(0)("NProd").ToString,
                                                 dtProduto.Rows(0)("Fisico").ToString,
                                                 dtProduto.Rows(0)("Fiscal").ToString, dtProduto, 0, 0, "")

' Skipped products still fall through to movservico, so their TMP_POS record is saved even though
' stock did not move.
Proximoprodutoentrada:
                            Else  'Saida

                                If movimentarestoquemesmoqueachave440seja0 = False Then

                                    If Not CBool(dtCOI.Rows(0)("Fisico")) AndAlso Not CBool(dtCOI.Rows(0)("Fiscal")) Then
                                        GoTo ProximoProdutosaida

                                    End If

                                    If dtProduto.Rows(0)("NEstoque").ToString Then
                                        GoTo ProximoProdutosaida
                                    End If
                                End If
                                AtualizarEstoque("S", IIf(dtCOI.Rows(0)("Fisico"), True, False),
                                     IIf(dtCOI.Rows(0)("Fiscal"), True, False),
                                     .Rows(i).Cells("CProd").Value.ToString,
                                     .Rows(i).Cells("QCom").Value.ToString,
                                     dtProduto.Rows(0)("NProd").ToString,
                                     dtProduto.Rows(0)("Fisico").ToString,
                                     dtProduto.Rows(0)("Fiscal").ToString,
                                     dtProduto, .Rows(i).Cells("vUnCom").Value.ToString.Trim, 0, "")
ProximoProdutosaida:
                            End If
                        End If
movservico:

                        ' VUn1 and VUn2 both come from the same vUnCom cell.
                        _TMP_POS.CUn = isNumero(.Rows(i).Cells("CMC").Value.ToString)
                        _TMP_POS.VUn1 = isNumero(.Rows(i).Cells("vUnCom").Value.ToString.Trim)
                        _TMP_POS.VUn2 = isNumero(.Rows(i).Cells("vUnCom").Value.ToString.Trim)
                        _TMP_POS.VTot = isNumero(.Rows(i).Cells("vProd").Value.ToString.Trim)
                        _TMP_POS.ADesc = isNumero(.Rows(i).Cells("vDesc").Value.ToString.Trim)

                        ' Is compares object references, so this tests whether Tag holds the same
                        ' "sim" string instance.
                        If btnEditar.Tag Is "sim" Then
                            _TMP_POS.chkEdit = True
                        Else
                            _TMP_POS.chkEdit = False
                        End If


                        _TMP_POS.Desab = False
                        _TMP_POS.Atend = 0

                        ' The first vehicle's CVeic is used when it is positive and
                        ' picVeiculosClientes.Tag is "v". For example, CVeic 7 gives CTEC 7 on
                        ' every row. Otherwise the row's own CTec cell is used.
                        If dtVeiculos.Rows.Count > 0 Then
                            If Val(dtVeiculos.Rows(0)("CVeic")) > 0 Then
                                If picVeiculosClientes.Tag Is "v" Then
                                    _TMP_POS.CTEC = Val(dtVeiculos.Rows(0)("CVeic").ToString)
                                Else

                                    _TMP_POS.CTEC = isNumero(.Rows(i).Cells("CTec").Value.ToString)
                                End If
                            Else

                                _TMP_POS.CTEC = isNumero(.Rows(i).Cells("CTec").Value.ToString)
                            End If
                        Else
                            _TMP_POS.CTEC = isNumero(.Rows(i).Cells("CTec").Value.ToString)
                        End If

                        _AdicionarProdutosTMP_POS._ES_PRODUTO = _TMP_POS
                        Dim ret As Boolean = _AdicionarProdutosTMP_POS.AdicionarProdutosTMP_POS
                        ' A failed insert only shows a modal. The loop goes on, and the log line
                        ' below is still written for this row.
                        If ret = False Then
                            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos adicionar o Produto : " & _TMP_POS.CProd & "-" & _TMP_POS.NProd & vbCrLf & "Em sua relação de produtos da Operação na tabela TMP_POS.", 2, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()

                        End If
                        _log = New KeyLog
                        Dim NUsuarioCUsuarioEHora As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)

                        ' i is the zero-based row index, so the first product is logged as "a : 0
                        ' produtos".
                        msgLog = "Incluiu MOVIMENTAÇÃO de Estoque" & _
                        " a : " & i & " produtos, pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        _log.Log(_pathApp & "\LOG\", msgLog, NUsuarioCUsuarioEHora)
                        _log = Nothing
                        dtProduto = Nothing
                        GC.Collect()
                        ' Resets the bar to zero once it is full, so PerformStep never runs past
                        ' the maximum.
                        If Pb.Value = Pb.Maximum Then Pb.Value = 0
                        Pb.PerformStep()
                    Else

                        Exit For
                    End If
                    ' Lets the form repaint between rows so the progress bar updates during the
                    ' loop.
                    Application.DoEvents()
                Next
            End With


        Catch ex As Exception
            ' Any error ends the whole loop at the failing row. Rows handled before it were
            ' already sent to AdicionarProdutosTMP_POS and may have moved stock.
            Pb.Value = 0
            Pb.Visible = False
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Pb.Value = 0
            Pb.Visible = False
            ' These shared fields are cleared whether the loop ends normally, stops early, or
            ' stops on an error.
            _AdicionarProdutosTMP_POS = Nothing
            _TMP_POS = Nothing

            GC.Collect()
        End Try

    End Sub

End Class
