' Loads an already fetched sales document from dsDadosDocumento into the sales-order form, reading
' its Detalhes, Pessoa, ES_PRODUTOS and PARCELAS tables. The party row is looked up again through
' ObterRelacaoClientesBo, and its flags drive a set of status icons whose Tag codes record the
' state shown. The product rows are copied into dtProdutosDGV, which is rebound to the grid, and
' the running sums fill the total boxes. The installments go into a new frmRecebimento instance.
' Any exception ends up in one modal message, and the Finally block switches the buttons to
' viewing mode only when a document number is present.
Imports Cadastro.BLL
Imports Key.Entidades
Imports Key.Entidades.ValueObject
Imports Vendas.BLL
Imports Solar.Core
Imports Key.BLL
Imports Key.LOG
Imports Financeiro.BLL
Imports View.Fiscal
Imports Key.EmpresaBLL
Imports Produto.BLL
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports ChamaBoleto.BLL
Imports EmailUnidanfe.BLL
Imports Wait.BLL
Imports View.Cadastros
Imports Loguin.BLL
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' dsDadosDocumento, dtProdutosDGV (with its columns) and dgvProdutosTMP must be ready before
    ''' this is called, because every step reads from them.
    ''' </summary>
    Public Sub ObterResultadoLinhaSelecionada()

        ' TotalizaItem and VerificaDadosDataGridProdutosVenda run here and again after the grid is
        ' rebuilt, so the totals and grid state always match the newly loaded items.
        TotalizaItem()
        VerificaDadosDataGridProdutosVenda()


        ' These values put the buttons in new-document mode; the Finally block reverses them only
        ' if txtDoc ends up holding a document number.
        btnNovo.Enabled = True
        btnEditar.Enabled = False
        btnExcluir.Enabled = False

        dsDadosDocumento = dsDadosDocumento


        Try


            ' Row 0 of Detalhes is read before the count check further down, so an empty Detalhes
            ' table fails here and the Catch shows the generic exception text.
            cboCOi.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCoi").ToString.Trim
            RelacaoCOI(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCoi").ToString.Trim)
            If dsDadosDocumento.Tables("Pessoa").Rows.Count > 0 Then

                ' Fresh Pessoa, Cliente, Funcionario and Fornecedor objects are attached to the
                ' business object, with only IdClifor filled, before the lookup runs with empty
                ' filter arguments.
                _ObterRelacaoPessoas = New ObterRelacaoClientesBo
                _Pessoa = New Pessoa
                _Cliente = New Cliente
                _Funcionario = New Funcionario
                _Fornecedor = New Fornecedor
                _Pessoa.IdClifor = dsDadosDocumento.Tables("Pessoa").Rows(0).Item("CClifor").ToString
                _ObterRelacaoPessoas._Pessoa = _Pessoa
                _ObterRelacaoPessoas._Cliente = _Cliente
                _ObterRelacaoPessoas._Funcionario = _Funcionario
                _ObterRelacaoPessoas._Fornecedor = _Fornecedor
                dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
                ' An empty lookup result is an error only when IdClifor is positive; with an id of
                ' 0 the method goes on and the icons keep their current images.
                If dtPessoa.Rows.Count = 0 Then
                    If _Pessoa.IdClifor > 0 Then
                        Throw New ObterDadosDocumentoExceptions("Não conseguimos obter os dados da Pessoa envolvida neste documento" & vbCrLf & "Não será possível prosseguir com sua consulta.")
                    End If
                Else


                    ' Each icon is reset to its black image with Tag "p" first, so a colour from a
                    ' previously loaded client does not carry over when this client lacks that
                    ' flag.
                    picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                    picFazendaCliente.Tag = "p"
                    picObsdoCliente.Image = My.Resources.detalhes128Preto
                    picObsdoCliente.Tag = "p"
                    picFaturarAcima.Image = My.Resources.faturarAcimade128preto
                    picFaturarAcima.Tag = "p"
                    picVIp.Image = My.Resources.vip128Preto
                    picVIp.Tag = "p"

                    If dtPessoa.Rows.Count > 0 Then
                        ' The code is passed through ZeroFill with width 5, followed by two spaces
                        ' and the name, so code 42 becomes "00042  " plus the name.
                        txtCClifor.Text = ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0).Item("NClifor").ToString
                        ' The badge checks below are skipped when the client code text contains
                        ' "CONSUMIDOR".
                        If Not dtPessoa.Rows(0).Item("CClifor").ToString.Contains("CONSUMIDOR") Then
                            If dtPessoa.Rows.Count > 0 Then
                                ' Val followed by CInt turns an empty or non-numeric clOCAL into
                                ' 0, and a value of 0 skips the location lookup.
                                If CInt(Val(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("clOCAL"))) > 0 Then
                                    _LocalCliente = New ObterLocalClienteBo
                                    dtLocalCliente = _LocalCliente.ObterLocaisCliente(dtPessoa.Rows(0).Item("CClifor").ToString, "", CInt(Val(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("clOCAL"))), "", "", "")
                                    _LocalCliente = Nothing
                                    GC.Collect()

                                    ' cLocal and the green farm icon are set only when the
                                    ' location query returns a row.
                                    If dtLocalCliente.Rows.Count > 0 Then
                                        cLocal = dtLocalCliente.Rows(0).Item("CLocal").ToString
                                        picFazendaCliente.Image = Global.View.NaoFiscal.My.Resources.FazendaCliente128Vende
                                        picFazendaCliente.Tag = "a"
                                    End If
                                End If

                            End If
                            ' The billing icon changes only when both the billing street and the
                            ' district are non-empty.
                            If dtPessoa.Rows(0).Item("EndCob").ToString <> "" AndAlso dtPessoa.Rows(0).Item("BairCob").ToString <> "" Then
                                picEnderecoCobranca.Image = Global.View.NaoFiscal.My.Resources.cobranca128Verde
                                picEnderecoCobranca.Tag = "a"
                            End If
                            If dtPessoa.Rows(0).Item("Obs").ToString <> "" Then
                                picObsdoCliente.Image = Global.View.NaoFiscal.My.Resources.detalhes128Verde
                                picObsdoCliente.Tag = "v"
                            End If
                            ' The icon turns red when ExtencaoSolar.isNumero returns a value above
                            ' zero for FatuAcimaDE.
                            If ExtencaoSolar.isNumero(dtPessoa.Rows(0).Item("FatuAcimaDE").ToString) > 0 Then
                                picFaturarAcima.Image = Global.View.NaoFiscal.My.Resources.faturarAcimade128Vermelho
                                picFaturarAcima.Tag = "vv"
                            End If
                            If dtPessoa.Rows(0).Item("Conc").ToString <> "" Then

                                ' Only the values A, B and C change the icon; any other value
                                ' leaves the black default with Tag "p".
                                Select Case dtPessoa.Rows(0).Item("Conc").ToString
                                    Case "A"
                                        picVIp.Image = Global.View.NaoFiscal.My.Resources.vip128Azul
                                        picVIp.Tag = "a"
                                    Case "B"
                                        picVIp.Image = Global.View.NaoFiscal.My.Resources.vip128Verde
                                        picVIp.Tag = "v"
                                    Case "C"
                                        picVIp.Image = Global.View.NaoFiscal.My.Resources.vip128Vermelho
                                        picVIp.Tag = "vv"
                                End Select
                            End If

                            ' CBool on a DBNull Lock value throws, and that sends control to the
                            ' outer Catch.
                            If CBool(dtPessoa.Rows(0).Item("Lock")) = True Then
                                picStatus.Image = Global.View.NaoFiscal.My.Resources.StatusBloqueado128
                                picStatus.Tag = "vv"
                            End If
                        End If
                    End If
                End If

            Else
                ' A Pessoa table with no rows ends the load before the header fields are filled.
                Throw New ObterDadosDocumentoExceptions("Não conseguimos obter os dados da Pessoa envolvida neste documento" & vbCrLf & "Não será possível prosseguir com sua consulta.")
            End If

            ' A synthetic Enter key event lets the existing vendor KeyDown handler run its lookup,
            ' with Nothing as sender.
            Dim ev As New KeyEventArgs(Keys.Enter)
            Dim index As Integer
            If dsDadosDocumento.Tables("Detalhes").Rows.Count > 0 Then
                txtCVend.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CVend").ToString

                ' Val drops leading zeros, so "007" becomes 7 before the handler uses it.
                txtCVend.Text = Val(txtCVend.Text)
                txtCVend_KeyDown(Nothing, ev)


                ' FindString returns -1 when no item starts with the padded cost-centre code, and
                ' setting that index clears the selection.
                index = cboCCusto.FindString(ZeroFill(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCusto").ToString, 5))
                cboCCusto.SelectedIndex = index

                ' The short-date string is implicitly converted back to a Date for the picker.
                dtEmissao.Value = FormatDateTime(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("DEmis").ToString, vbShortDate)
                txtDoc.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Doc").ToString
                ' Obs and ObsTrib are joined with a space, and the box is only written when at
                ' least one of them has text, so otherwise its previous content stays.
                If dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Obs").ToString <> "" OrElse dsDadosDocumento.Tables("Detalhes").Rows(0).Item("ObsTrib").ToString <> "" Then
                    txtObsDiversas_1.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Obs").ToString & " " & dsDadosDocumento.Tables("Detalhes").Rows(0).Item("ObsTrib").ToString
                End If

            Else
                Throw New ObterDadosDocumentoExceptions("Não conseguimos obter os dados dos Detalhes deste documento" & vbCrLf & "Não será possível prosseguir com sua consulta.")
            End If


            'Produtos

            Dim vProd As Decimal = 0
            Dim vTotal As Decimal = 0


            Dim outros As Decimal = 0
            Dim vDesc As Decimal = 0


            ' The bound table is emptied, then the grid is unbound and pointed at dgvProdutosTMP
            ' before rows are cleared; any error from Rows.Clear is ignored.
            dtProdutosDGV.Clear()


            dgvProdutos.DataSource = Nothing
            dgvProdutos = dgvProdutosTMP
            Try
                dgvProdutos.Rows.Clear()

            Catch ex As Exception

            End Try
            dgvProdutos.Refresh()
            ' The progress bar counts one step per item row. It wraps back to 0 if it is already
            ' at the maximum before stepping.
            Pb.Maximum = dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count
            Pb.Value = 0
            Pb.Minimum = 0
            Pb.DisplayFormat = "{0}% Aguarde... Carregando Itens do Documento.. !!!"
            Pb.Visible = True
            For Each dtRowProdutos As DataRow In dsDadosDocumento.Tables("ES_PRODUTOS").Rows

                rowNew = dtProdutosDGV.NewRow
                rowNew.Item("CProd") = dtRowProdutos("CProd").ToString
                rowNew.Item("ID") = dtRowProdutos("ID").ToString
                rowNew.Item("Ref") = dtRowProdutos("Ref").ToString
                rowNew.Item("NCM") = dtRowProdutos("SFiscalP").ToString
                rowNew.Item("NProd") = dtRowProdutos("NProd").ToString
                rowNew.Item("UN") = dtRowProdutos("UN").ToString
                ' Quantity, unit price and line total are kept as formatted strings with 4, 10 and
                ' 2 decimals.
                rowNew.Item("qCOM") = FormatNumber(dtRowProdutos("Quant").ToString, 4)
                rowNew.Item("vUnCom") = FormatNumber(dtRowProdutos("VUn1").ToString, 10)
                rowNew.Item("vProd") = FormatNumber(dtRowProdutos("VTot").ToString, 2)
                rowNew.Item("Tipo") = dtRowProdutos("TPMERC").ToString
                Dim PV As Double = 0
                Try
                    ' Type "M" puts the line total in TProd and any other type puts it in TServ; a
                    ' conversion failure leaves both empty without stopping the loop.
                    PV = rowNew.Item("vProd")
                    If rowNew.Item("Tipo").ToString.Trim = "M" Then
                        rowNew.Item("TProd") = FormatNumber(PV, 2)
                    Else
                        rowNew.Item("TServ") = FormatNumber(PV, 2)
                    End If

                Catch ex As Exception

                End Try

                Try
                    ' If any of the three source values fails to format, all three of CUSTO, LUCRO
                    ' and FEDERAIS are set to 0 together.
                    rowNew.Item("CUSTO") = FormatNumber(dtRowProdutos("BCICMSST").ToString, 4)
                    rowNew.Item("LUCRO") = FormatNumber(dtRowProdutos("AICMSST").ToString, 10)
                    rowNew.Item("FEDERAIS") = FormatNumber(dtRowProdutos("VICMSST").ToString, 2)
                Catch exw As Exception
                    rowNew.Item("CUSTO") = 0
                    rowNew.Item("LUCRO") = 0
                    rowNew.Item("FEDERAIS") = 0
                End Try


                vProd = vProd + CDec(FormatNumber(dtRowProdutos("VTot").ToString, 2))


                ' A non-numeric ADesc, VOUTRO, MI or CUN counts as 0, both in the row and in the
                ' running sums.
                rowNew.Item("vDesc") = FormatNumber(If(IsNumeric(dtRowProdutos("ADesc").ToString) = True, dtRowProdutos("ADesc").ToString, 0), 2)
                vDesc = vDesc + CDec(FormatNumber(If(IsNumeric(dtRowProdutos("ADesc").ToString) = True, dtRowProdutos("ADesc").ToString, 0), 2))

                rowNew.Item("vOutro") = FormatNumber(If(IsNumeric(dtRowProdutos("VOUTRO").ToString) = True, dtRowProdutos("VOUTRO").ToString, 0), 2)
                outros = outros + CDec(FormatNumber(If(IsNumeric(dtRowProdutos("VOUTRO").ToString) = True, dtRowProdutos("VOUTRO").ToString, 0), 2))

                rowNew.Item("MI") = FormatNumber(If(IsNumeric(dtRowProdutos("MI").ToString) = True, dtRowProdutos("MI").ToString, 0), 2)

                rowNew.Item("CMC") = FormatNumber(If(IsNumeric(dtRowProdutos("CUN").ToString) = True, dtRowProdutos("CUN").ToString, 0), 2)

                ' Each line total is rounded to 2 decimals before it is summed. For example, lines
                ' of 100,00 and 50,00 with discounts of 5,00 and other charges of 2,00 give a
                ' subtotal of 147,00.
                vTotal = vTotal + CDec(FormatNumber(If(IsNumeric(dtRowProdutos("VTot").ToString) = True, dtRowProdutos("VTot").ToString, 0), 2))


                dtProdutosDGV.Rows.Add(rowNew)
                ' AcceptChanges after each Add leaves every loaded row unchanged, so later edits
                ' are the only pending changes.
                dtProdutosDGV.AcceptChanges()

                If Pb.Value = Pb.Maximum Then
                    Pb.Value = 0
                End If
                Pb.PerformStep()
            Next

            ' The table is bound only after the loop, so the grid is not redrawn for each row.
            dgvProdutos.DataSource = dtProdutosDGV
            Pb.Value = 0
            Pb.Visible = False

            txtVTotal.Text = FormatNumber(vTotal, 2)
            txtvDescT.Text = FormatNumber(vDesc, 2)
            txtvOutroT.Text = FormatNumber(outros, 2)
            txtSubTotal.Text = FormatNumber(vTotal - vDesc + outros, 2)


            'PARCELAS
            oFormRecebimento.Dispose()
            ' A new receipt form is built for every load, and temDados stays False until its
            ' installment grid has been filled.
            oFormRecebimento = New frmRecebimento
            oFormRecebimento.temDados = False
            oFormRecebimento.txtTotal.Text = FormatNumber(txtVTotal.Text, 2)
            oFormRecebimento.oDtPessoa = dtPessoa
            oFormRecebimento.oDtCoi = dtCOI
            With oFormRecebimento.dgParcelas
                If dsDadosDocumento.Tables("PARCELAS").Rows.Count > 0 Then


                    ' Forma, Alias and ValorAlias are copied only when the document has
                    ' installments.
                    oFormRecebimento.txtCParc.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Forma").ToString
                    oFormRecebimento.valorAlias = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Alias").ToString
                    oFormRecebimento.valorDias = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("ValorAlias").ToString

                    For Each row As DataRow In dsDadosDocumento.Tables("PARCELAS").Rows
                        If dsDadosDocumento.Tables("PARCELAS").Rows.Count > 0 Then
                            ' Rows.Add returns the index of the new row, and the cells below are
                            ' filled through that index.
                            Dim i As Integer = .Rows.Add


                            .Rows(i).Cells("Documento").Value = txtDoc.Text.Trim
                            Dim resp As String = dtEmissao.Value
                            ' Dias is the day count from the emission date to DVenc, so a due date
                            ' 30 days after emission gives 30.
                            Dim dias As Integer = DateDiff("d", resp, FormatDateTime(row("DVenc").ToString, vbShortDate))

                            .Rows(i).Cells("Vencimento").Value = FormatDateTime(row("DVenc").ToString, vbShortDate)
                            .Rows(i).Cells("Dias").Value = dias
                            .Rows(i).Cells("Valor").Value = FormatNumber(row("Valor").ToString, 2)
                            ' The text before the first "-" is removed from Doc (every occurrence
                            ' of it), and PegaNUmerodeumaString is applied to what is left. For
                            ' example, "123-2" leaves "-2", and the result is padded to 3 digits.
                            Dim result = Split(row("Doc").ToString, "-")
                            Dim str As String = result(LBound(result))
                            'Remove Sping.
                            str = row("Doc").ToString.Replace(str, "")
                            str = PegaNUmerodeumaString(str)
                            .Rows(i).Cells("Parcela").Value = ZeroFill(str.ToString, 3)

                            ' A positive day count marks the installment as "Crediário"; zero or a
                            ' negative count marks it as "Dinheiro".
                            If dias > 0 Then
                                .Rows(i).Cells("Tipo").Value = "Crediário"
                            Else
                                .Rows(i).Cells("Tipo").Value = "Dinheiro"
                            End If
                        Else
                            Exit For
                        End If
                    Next

                    ' The installment count is written before TotalizaParcela runs, and temDados
                    ' is set True only after that.
                    oFormRecebimento.txtNParc.Text = dsDadosDocumento.Tables("PARCELAS").Rows.Count
                    oFormRecebimento.TotalizaParcela()
                    oFormRecebimento.temDados = True
                End If

            End With

            VerificaDadosDataGridProdutosVenda()
            TotalizaItem()

            blPesquisando = True

        Catch ex As Exception
            ' The message box shows ex.Message, so the Portuguese texts of the
            ' ObterDadosDocumentoExceptions thrown above reach the user as written.
            Pb.Value = 0
            Pb.Visible = False
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Pb.Value = 0
            Pb.Visible = False
            'LIBERA A EXIBIÇÃO
            If txtDoc.Text.Trim <> "" Then
                ' The view-mode switch depends only on txtDoc having text, so it also runs after a
                ' failure that happens once txtDoc has been filled.
                TabControl1.SelectedIndex = 0
                blPesquisando = True
                btnPesquisar.Tag = "sim"
                btnNovo.Tag = "nao"
                btnEditar.Tag = "nao"
                btnExcluir.Tag = "nao"
                btnNovo.Enabled = False
                btnEditar.Enabled = True
                btnExcluir.Enabled = True
                btnImprimir.Enabled = True
            End If
        End Try


    End Sub


End Class
