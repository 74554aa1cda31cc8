' Loads a saved document held in dsDadosDocumento into the requisition form. It fills the detail
' fields, the customer text and status icons, the product grid with its totals, and a fresh
' receipt form with its installment rows. It reads the tables "Detalhes", "Pessoa", "ES_PRODUTOS"
' and "PARCELAS" from that dataset, looks up the person through ObterRelacaoClientesBo and the
' delivery location through ObterLocalClienteBo, and calls TotalizaItem and
' VerificaDadosDataGridProdutosVenda both before and after loading. Any exception is shown in a
' MetroMessageBox. The Finally block then puts the buttons in edit/delete mode whenever txtDoc
' ended up non-empty, so dsDadosDocumento and oFormRecebimento must be set before this is called.
Imports View.Fiscal
Imports Cadastro.BLL
Imports Key.Entidades
Imports Vendas.BLL
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class FrmRequisicao
    Inherits System.Windows.Forms.Form

    Sub ObterResultadoLinhaSelecionada()

        ' These run here against the grid as it was before loading, and run again near the end
        ' once the new items are in place.
        TotalizaItem()
        VerificaDadosDataGridProdutosVenda()
        With Me
            ' This is the starting button state; the Finally block reverses it when a document
            ' number was loaded.
            .btnNovo.Enabled = True
            .btnEditar.Enabled = False
            .btnExcluir.Enabled = False

            Dim DrDados As DataSet
            DrDados = Me.dsDadosDocumento

            Try

                'Detalhes
                .cboCOi.Text = DrDados.Tables("Detalhes").Rows(0).Item("CCoi").ToString.Trim
                ' Row 0 of Detalhes is read here, before the row-count check further down. So an
                ' empty Detalhes table ends in the Catch with an index error, not with the
                ' specific message further down.
                RelacaoCOI(DrDados.Tables("Detalhes").Rows(0).Item("CCoi").ToString.Trim)
                'Pessoas

                If DrDados.Tables("Pessoa").Rows.Count > 0 Then
                    'Obter Dados Com Relacaop as Pessoas
                    _ObterRelacaoPessoas = New ObterRelacaoClientesBo
                    ' Fresh entity objects are handed to the lookup object on every load. Only
                    ' IdClifor is set, and the CType of the CClifor text throws if that text is
                    ' not numeric.
                    _Pessoa = New Pessoa
                    _Cliente = New Cliente
                    _Funcionario = New Funcionario
                    _Fornecedor = New Fornecedor

                    _Pessoa.IdClifor = CType(DrDados.Tables("Pessoa").Rows(0).Item("CClifor").ToString, Integer)
                    _ObterRelacaoPessoas._Pessoa = _Pessoa
                    _ObterRelacaoPessoas._Cliente = _Cliente
                    _ObterRelacaoPessoas._Funcionario = _Funcionario
                    _ObterRelacaoPessoas._Fornecedor = _Fornecedor

                    dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes()

                    ' An empty lookup only raises an error when the id is positive. With an id of
                    ' 0 the load goes on with an empty dtPessoa, and that empty table is later
                    ' passed to the receipt form.
                    If dtPessoa.Rows.Count = 0 Then
                        If _Pessoa.IdClifor > 0 Then
                            Throw New ObterDadosDocumentoExceptions("Não conseguimos obter os dados da Pessoa envolvida neste documento" & Chr(13) & Chr(10) & "Não será possível prosseguir com sua consulta.")
                        End If
                    Else
                        ' Every icon is first reset to black with tag "p". The tags record the
                        ' colour shown: "p" black, "v" green, "a" blue, "vv" red.
                        .picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                        .picFazendaCliente.Tag = "p"
                        .picObsdoCliente.Image = My.Resources.detalhes128Preto
                        .picObsdoCliente.Tag = "p"
                        .picFaturarAcima.Image = My.Resources.faturarAcimade128preto
                        .picFaturarAcima.Tag = "p"
                        .picVIp.Image = My.Resources.vip128Preto
                        .picVIp.Tag = "p"

                        If dtPessoa.Rows.Count > 0 Then
                            Dim Mensagem As String
                            Mensagem = dtPessoa.Rows(0).Item("NClifor").ToString.Trim().ToUpper
                            ' Compares the name stored in the dataset's first table with the
                            ' looked-up name, ignoring case and spaces. If they match, code 42
                            ' with name ANA is shown as "00042  ANA"; otherwise the stored name is
                            ' shown in upper case.
                            If DrDados.Tables(0).Rows(0).Item("NCLIFOR").ToString.Trim().ToUpper = Mensagem Then
                                .txtCClifor.Text = dtPessoa.Rows(0).Item("CClifor").ToString.ZeroFill(5) & "  " & dtPessoa.Rows(0).Item("NClifor").ToString
                            Else
                                .txtCClifor.Text = DrDados.Tables(0).Rows(0).Item("NCLIFOR").ToString.Trim().ToUpper
                            End If


                            If Not dtPessoa.Rows(0).Item("CClifor").ToString.Contains("CONSUMIDOR") Then
                                If dtPessoa.Rows.Count > 0 Then
                                    ' Val reads only the leading number, so "3" and "3x" both give
                                    ' 3, while an empty or non-numeric clOCAL gives 0 and skips
                                    ' the location lookup.
                                    If CInt(Val(DrDados.Tables("Detalhes").Rows(0).Item("clOCAL"))) > 0 Then
                                        'Local de entrega
                                        _LocalCliente = New ObterLocalClienteBo
                                        dtLocalCliente = _LocalCliente.ObterLocaisCliente(CType(dtPessoa.Rows(0).Item("CClifor").ToString, Integer), , Val(DrDados.Tables("Detalhes").Rows(0).Item("clOCAL")))

                                        ' Row 0 is read before the Rows.Count test below. That
                                        ' test therefore only decides the icon colour once a row
                                        ' has been found.
                                        cLocal = CType(dtLocalCliente.Rows(0).Item("CLocal").ToString, Integer)

                                        _LocalCliente = Nothing
                                        GC.Collect()
                                        'Se o Cliente soliita o vLocal da entreg Põe Verde

                                        If dtLocalCliente.Rows.Count > 0 Then
                                            .picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
                                            .picFazendaCliente.Tag = "v"
                                        End If
                                    End If
                                End If
                                ' The billing icon turns green only when both address and
                                ' neighbourhood are present. It, like picStatus, is not reset at
                                ' the start, so otherwise it keeps whatever it showed before.
                                If dtPessoa.Rows(0).Item("EndCob").ToString <> "" AndAlso dtPessoa.Rows(0).Item("BairCob").ToString <> "" Then
                                    .picEnderecoCobranca.Image = My.Resources.cobranca128Verde
                                    .picEnderecoCobranca.Tag = "v"
                                End If

                                If dtPessoa.Rows(0).Item("Obs").ToString <> "" Then
                                    .picObsdoCliente.Image = My.Resources.detalhes128Verde
                                    .picObsdoCliente.Tag = "v"
                                End If
                                ' A positive isNumero result for FatuAcimaDE turns this icon red.
                                If isNumero(dtPessoa.Rows(0).Item("FatuAcimaDE").ToString) > 0 Then
                                    .picFaturarAcima.Image = My.Resources.faturarAcimade128Vermelho
                                    .picFaturarAcima.Tag = "vv"
                                End If
                                If dtPessoa.Rows(0).Item("Conc").ToString <> "" Then
                                    ' Class A shows blue, B green and C red. Any other value
                                    ' leaves the black "p" icon set above.
                                    Select Case dtPessoa.Rows(0).Item("Conc").ToString
                                        Case Is = "A"
                                            .picVIp.Image = My.Resources.vip128Azul
                                            .picVIp.Tag = "a"
                                        Case Is = "B"
                                            .picVIp.Image = My.Resources.vip128Verde
                                            .picVIp.Tag = "v"
                                        Case Is = "C"
                                            .picVIp.Image = My.Resources.vip128Vermelho
                                            .picVIp.Tag = "vv"
                                    End Select
                                End If
                                ' The Lock value is cast straight to Boolean, so a null value here
                                ' ends in the Catch.
                                If CType(dtPessoa.Rows(0).Item("Lock"), Boolean) Then
                                    .picStatus.Image = My.Resources.StatusBloqueado128
                                    .picStatus.Tag = "vv"
                                End If
                            End If
                        End If

                    End If

                Else
                    ' An empty Pessoa table always stops the load with this message.
                    Dim Mensagem As String
                    Mensagem = "Não conseguimos obter os dados da Pessoa envolvida neste documento" & Chr(13) & Chr(10) & "Não será possível prosseguir com sua consulta."
                    Throw New ObterDadosDocumentoExceptions(Mensagem)
                End If

                ' A synthetic Enter key is used to call txtCVend_KeyDown directly, so the seller
                ' lookup runs as if the user had typed the code and pressed Enter.
                Dim myTab As New KeyEventArgs(Keys.Enter)
                If DrDados.Tables("Detalhes").Rows.Count > 0 Then
                    .txtCVend.Text = DrDados.Tables("Detalhes").Rows(0).Item("CVend").ToString
                    ' Val drops leading zeros, so a stored "007" is shown as "7" before the key
                    ' handler runs.
                    .txtCVend.Text = Val(.txtCVend.Text)
                    txtCVend_KeyDown(Nothing, myTab)

                    Dim index As Integer

                    ' The cost centre is searched by its five-digit zero-filled code. FindString
                    ' returns -1 when nothing matches, which leaves the combo with no selection.
                    index = .cboCCusto.FindString(DrDados.Tables("Detalhes").Rows(0).Item("CCusto").ToString.ZeroFill(5))
                    .cboCCusto.SelectedIndex = index

                    ' FormatDateTime yields the short date text, which is converted back into a
                    ' Date. The emission date therefore loses any time part.
                    .dtEmissao.Value = FormatDateTime(CDate(DrDados.Tables("Detalhes").Rows(0).Item("DEmis").ToString), DateFormat.ShortDate)

                    .txtDoc.Text = DrDados.Tables("Detalhes").Rows(0).Item("Doc").ToString

                    'Observação
                    If DrDados.Tables("Detalhes").Rows(0).Item("Obs").ToString <> "" OrElse DrDados.Tables("Detalhes").Rows(0).Item("ObsTrib").ToString <> "" Then
                        ' The observation form is built only when either note exists, and both
                        ' notes are joined with one space.
                        oFormOBS = New frmObservacao
                        oFormOBS.temDados = True
                        oFormOBS.txtObsDiversas.Text = DrDados.Tables("Detalhes").Rows(0).Item("Obs").ToString & " " & DrDados.Tables("Detalhes").Rows(0).Item("ObsTrib").ToString
                    End If

                Else
                    Dim Mensagem As String
                    Mensagem = "Não conseguimos obter os dados dos Detalhes deste documento" & Chr(13) & Chr(10) & "Não será possível prosseguir com sua consulta."
                    Throw New ObterDadosDocumentoExceptions(Mensagem)
                End If

                'Obter Totais
                Dim mdbl_TotalProd As Decimal = 0.00, mdbl_TotalBasePisCofins As Decimal = 0.00
                Dim vPis As Decimal = 0.00, vOutro As Decimal = 0.00

                ' The backing table is emptied and unbound, and the grid reference is pointed at
                ' dgvProdutosTMP. Any error from clearing its rows is ignored.
                dtProdutosDGV.Clear()
                .dgvProdutos.DataSource = Nothing
                .dgvProdutos = dgvProdutosTMP
                Try
                    .dgvProdutos.Rows.Clear()
                Catch ex As Exception

                End Try


                .dgvProdutos.Refresh()

                ' The progress bar counts one step per item row.
                .Pb.Maximum = DrDados.Tables("ES_PRODUTOS").Rows.Count
                .Pb.Value = 0
                .Pb.Minimum = 0
                .Pb.DisplayFormat = "{0}% Aguarde... Carregando Itens do Documento.. !!!"
                .Pb.Visible = True

                For Each rowItemDoc As DataRow In DrDados.Tables("ES_PRODUTOS").Rows
                    rowNew = dtProdutosDGV.NewRow
                    rowNew.Item("CProd") = rowItemDoc.Item("CProd").ToString
                    rowNew.Item("ID") = rowItemDoc.Item("ID").ToString
                    rowNew.Item("Ref") = rowItemDoc.Item("Ref").ToString
                    rowNew.Item("NCM") = rowItemDoc.Item("SFiscalP").ToString
                    rowNew.Item("NProd") = rowItemDoc.Item("NProd").ToString
                    rowNew.Item("UN") = rowItemDoc.Item("UN").ToString
                    ' Quantity is formatted to 4 decimals, unit price to 10 and line total to 2.
                    ' The grid table receives these formatted texts.
                    rowNew.Item("qCOM") = FormatNumber(rowItemDoc.Item("Quant").ToString, 4)
                    rowNew.Item("vUnCom") = FormatNumber(rowItemDoc.Item("VUn1").ToString, 10)
                    rowNew.Item("vProd") = FormatNumber(rowItemDoc.Item("VTot").ToString, 2)
                    rowNew.Item("Tipo") = rowItemDoc.Item("TPMERC").ToString
                    Dim Somar As Double = 0
                    Try
                        ' The formatted line total is converted back to a number. Items of type
                        ' "M" fill TProd and all others fill TServ; if the conversion fails,
                        ' neither is filled.
                        Somar = CType(rowNew.Item("vProd"), Double)
                        If rowNew.Item("Tipo").ToString.Trim = "M" Then
                            rowNew.Item("TProd") = FormatNumber(Somar, 2)
                        Else
                            rowNew.Item("TServ") = FormatNumber(Somar, 2)
                        End If
                    Catch ex As Exception

                    End Try
                    Try
                        ' If any of the three values cannot be formatted, all three columns are
                        ' set to 0.
                        rowNew.Item("CUSTO") = FormatNumber(rowItemDoc.Item("BCICMSST").ToString, 4)
                        rowNew.Item("LUCRO") = FormatNumber(rowItemDoc.Item("AICMSST").ToString, 10)
                        rowNew.Item("FEDERAIS") = FormatNumber(rowItemDoc.Item("VICMSST").ToString, 2)
                    Catch ex As Exception
                        rowNew.Item("CUSTO") = 0
                        rowNew.Item("LUCRO") = 0
                        rowNew.Item("FEDERAIS") = 0
                    End Try
                    vPis += CDec(FormatNumber(rowItemDoc.Item("VTot").ToString, 2))

                    ' Non-numeric discount, other and cost values count as 0. The discount sum
                    ' kept in mdbl_TotalBasePisCofins is what txtvDescT shows.
                    rowNew.Item("vDesc") = FormatNumber(If(IsNumeric(rowItemDoc.Item("ADesc").ToString), CType(rowItemDoc.Item("ADesc").ToString, Double), 0), 2)
                    mdbl_TotalBasePisCofins += CDec(FormatNumber(If(IsNumeric(rowItemDoc.Item("ADesc").ToString), CType(rowItemDoc.Item("ADesc").ToString, Double), 0), 2))

                    rowNew.Item("vOutro") = FormatNumber(If(IsNumeric(rowItemDoc.Item("VOUTRO").ToString), CType(rowItemDoc.Item("VOUTRO").ToString, Double), 0), 2)
                    vOutro += CDec(FormatNumber(If(IsNumeric(rowItemDoc.Item("VOUTRO").ToString), CType(rowItemDoc.Item("VOUTRO").ToString, Double), 0), 2))
                    rowNew.Item("MI") = FormatNumber(If(IsNumeric(rowItemDoc.Item("MI").ToString), CType(rowItemDoc.Item("MI").ToString, Double), 0), 2)
                    rowNew.Item("CMC") = FormatNumber(If(IsNumeric(rowItemDoc.Item("CUN").ToString), CType(rowItemDoc.Item("CUN").ToString, Double), 0), 2)

                    mdbl_TotalProd += CDec(FormatNumber(If(IsNumeric(rowItemDoc.Item("VTot").ToString), CType(rowItemDoc.Item("VTot").ToString, Double), 0), 2))

                    dtProdutosDGV.Rows.Add(rowNew)
                    ' Changes are accepted after each row, so the grid table holds no pending
                    ' additions.
                    dtProdutosDGV.AcceptChanges()


                    ' The bar is wrapped back to 0 when it is already full, so PerformStep never
                    ' goes past Maximum.
                    If .Pb.Value = .Pb.Maximum Then
                        .Pb.Value = 0
                    End If
                    .Pb.PerformStep()

                Next
                .dgvProdutos.DataSource = dtProdutosDGV
                .Pb.Value = 0
                .Pb.Visible = False

                .txtVTotal.Text = FormatNumber(mdbl_TotalProd, 2)
                .txtvDescT.Text = FormatNumber(mdbl_TotalBasePisCofins, 2)
                .txtvOutroT.Text = FormatNumber(vOutro, 2)
                ' Subtotal is total minus discounts plus other charges: 100.00 − 10.00 + 5.00
                ' gives 95.00.
                .txtSubTotal.Text = FormatNumber((mdbl_TotalProd - mdbl_TotalBasePisCofins) + vOutro, 2)


                ' The previous receipt form is disposed and replaced. A null oFormRecebimento here
                ' raises an error that ends in the Catch.
                oFormRecebimento.Dispose()
                oFormRecebimento = New frmRecebimento
                oFormRecebimento.temDados = False

                ' The receipt total is taken from the gross product total, not from the subtotal.
                oFormRecebimento.txtTotal.Text = FormatNumber(.txtVTotal.Text, 2)
                oFormRecebimento.oDtPessoa = dtPessoa
                oFormRecebimento.oDtCoi = Me.dtCOI

                Dim dgParcelas As DataGridView
                dgParcelas = oFormRecebimento.dgParcelas


                If DrDados.Tables("PARCELAS").Rows.Count > 0 Then
                    ' Payment form, alias and alias value come from the document details and are
                    ' set only when installments exist.
                    oFormRecebimento.txtCParc.Text = DrDados.Tables("Detalhes").Rows(0).Item("Forma").ToString
                    oFormRecebimento.valorAlias = DrDados.Tables("Detalhes").Rows(0).Item("Alias").ToString
                    oFormRecebimento.valorDias = DrDados.Tables("Detalhes").Rows(0).Item("ValorAlias").ToString

                    Dim iIndex As Integer
                    For Each dr As DataRow In DrDados.Tables("PARCELAS").Rows
                        If DrDados.Tables("PARCELAS").Rows.Count > 0 Then

                            iIndex = dgParcelas.Rows.Add()
                            dgParcelas.Rows(iIndex).Cells("Documento").Value = .txtDoc.Text.Trim()

                            Dim freq As String, prazoDias As Integer
                            ' Days are counted from the emission date to the due date, so a due
                            ' date 30 days after emission gives 30.
                            freq = CType(.dtEmissao.Value, String)
                            prazoDias = DateDiff("d", freq, FormatDateTime(CDate(dr.Item("DVenc").ToString), DateFormat.ShortDate))

                            dgParcelas.Rows(iIndex).Cells("Vencimento").Value = FormatDateTime(CDate(dr.Item("DVenc").ToString), DateFormat.ShortDate)
                            dgParcelas.Rows(iIndex).Cells("Dias").Value = prazoDias

                            dgParcelas.Rows(iIndex).Cells("Valor").Value = FormatNumber(dr.Item("Valor").ToString, 2)

                            Dim Array() As String
                            Dim Var As String
                            ' The text before the first "-" is removed everywhere in Doc. For
                            ' "1234-2" this leaves "-2", which goes to PegaNUmerodeumaString, and
                            ' the result is zero-filled to three characters.
                            Array = Split(dr.Item("Doc").ToString, "-")
                            Var = Array(LBound(Array))
                            Var = dr.Item("Doc").ToString.Replace(Var, "")

                            Var = PegaNUmerodeumaString(Var)
                            dgParcelas.Rows(iIndex).Cells("Parcela").Value = Var.ToString.ZeroFill(3)

                            ' A positive term is labelled "Crediário", while zero or a past due
                            ' date is labelled "Dinheiro".
                            If prazoDias > 0 Then
                                dgParcelas.Rows(iIndex).Cells("Tipo").Value = "Crediário"
                            Else
                                dgParcelas.Rows(iIndex).Cells("Tipo").Value = "Dinheiro"
                            End If

                        Else

                            Exit For
                        End If

                    Next

                    ' The receipt form gets the installment count, totals its installments, and is
                    ' marked as holding data, but only when installments were loaded.
                    oFormRecebimento.txtNParc.Text = DrDados.Tables("PARCELAS").Rows.Count
                    oFormRecebimento.TotalizaParcela()
                    oFormRecebimento.temDados = True

                End If
                dgParcelas = Nothing

                ' Totals and grid checks run again now that the item rows are loaded.
                VerificaDadosDataGridProdutosVenda()
                TotalizaItem()

                blPesquisando = True

            Catch ex As Exception
                .Pb.Value = 0
                .Pb.Visible = False
                ' After the message, Exit Sub still runs the Finally block.
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.enumTypeMessageBox.Exclamation)
                frmModalGlobal.ShowDialog()
                Exit Sub
            Finally

                .Pb.Value = 0
                .Pb.Visible = False
                ' This runs after success and after errors alike. Whenever a document number was
                ' filled in, it moves to the first tab and enables edit, delete and print while
                ' disabling new.
                If .txtDoc.Text.Trim <> "" Then
                    .TabControl1.SelectedIndex = 0
                    blPesquisando = True
                    .btnPesquisar.Tag = "sim"
                    .btnNovo.Tag = "nao"
                    .btnEditar.Tag = "nao"
                    .btnExcluir.Tag = "nao"

                    .btnNovo.Enabled = False
                    .btnEditar.Enabled = True
                    .btnExcluir.Enabled = True
                    .btnImprimir.Enabled = True

                End If
            End Try
        End With
    End Sub

End Class
