' Loads a saved sales document from the dsDadosDocumento DataSet into the quote form so it can be
' viewed, edited or deleted. ObterResultadoLinhaSelecionada reads the tables in a fixed order:
' Detalhes for the COI, Pessoa for the customer and its status icons, Detalhes again for seller,
' cost center, date and notes, ES_PRODUTOS for the item grid and totals, and PARCELAS for a new
' frmRecebimento that holds the installments. Any exception along the way, including those raised
' for missing customer or detail data, is shown in a modal box. The Finally block then switches
' the toolbar to view mode when a document number was loaded.
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL
Partial Public Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the whole form from dsDadosDocumento, which must already hold the Detalhes, Pessoa,
    ''' ES_PRODUTOS and PARCELAS tables. It leaves blPesquisando set so the rest of the form treats
    ''' the data as a looked-up document.
    ''' </summary>
    Public Sub ObterResultadoLinhaSelecionada()
        ' These first calls work on whatever the grid held before the load. They are repeated at
        ' the end once the new items are in place.
        Call TotalizaItem()

        Call VerificaDadosDataGridProdutosVenda()

        Me.btnNovo.Enabled = True
        Me.btnEditar.Enabled = False
        Me.btnExcluir.Enabled = False

        Dim _ds As DataSet = dsDadosDocumento
        Try

            ' Row 0 of Detalhes is read here, before the count check further down. An empty
            ' Detalhes table therefore raises at this point and lands in the Catch.
            Me.cboCOi.Text = _ds.Tables("Detalhes").Rows(0)("CCoi").ToString.Trim
            Call RelacaoCOI(_ds.Tables("Detalhes").Rows(0)("CCoi").ToString.Trim, "")

            If _ds.Tables("Pessoa").Rows.Count > 0 Then

                _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo()
                _Pessoa = New Key.Entidades.Pessoa()
                _Cliente = New Key.Entidades.Cliente()
                _Funcionario = New Key.Entidades.Funcionario()
                _Fornecedor = New Key.Entidades.Fornecedor()
                _Pessoa.IdClifor = _ds.Tables("Pessoa").Rows(0)("CClifor").ToString()
                _ObterRelacaoPessoas._Pessoa = _Pessoa
                _ObterRelacaoPessoas._Cliente = _Cliente
                _ObterRelacaoPessoas._Funcionario = _Funcionario
                _ObterRelacaoPessoas._Fornecedor = _Fornecedor
                Me.dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

                ' An empty result is fatal only when the document carries a positive customer id.
                ' Otherwise loading goes on with no customer data and no indicator icons.
                If Me.dtPessoa.Rows.Count = 0 Then
                    If _Pessoa.IdClifor > 0 Then
                        Throw New Vendas.BLL.ObterDadosDocumentoExceptions("Não conseguimos obter os dados da Pessoa envolvida neste documento" & vbNewLine & "Não será possível prosseguir com sua consulta.")
                    End If
                Else

                    ' The four indicator icons are first reset to their black "p" state. The
                    ' checks below then recolour only those that apply, so icons from a previously
                    ' loaded customer do not carry over.
                    Me.picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                    Me.picFazendaCliente.Tag = "p"

                    Me.picObsdoCliente.Image = My.Resources.detalhes128Preto
                    Me.picObsdoCliente.Tag = "p"

                    Me.picFaturarAcima.Image = My.Resources.faturarAcimade128preto
                    Me.picFaturarAcima.Tag = "p"

                    Me.picVIp.Image = My.Resources.vip128Preto
                    Me.picVIp.Tag = "p"

                    Dim dtPessoa As DataTable = Me.dtPessoa

                    If dtPessoa.Rows.Count > 0 Then

                        Dim nClifopr As String = dtPessoa.Rows(0)("NClifor").ToString.Trim.ToUpper

                        ' If the name stored on the document matches the registered name, the box
                        ' shows the code (passed through ZeroFill at width 5), two spaces and the
                        ' name. Otherwise it shows the document's own upper-cased name.
                        If _ds.Tables(0).Rows(0)("NCLIFOR").ToString.Trim.ToUpper = nClifopr Then
                            Me.txtCClifor.Text = ExtencaoSolar.ZeroFill(dtPessoa.Rows(0)("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0)("NClifor").ToString
                        Else
                            Me.txtCClifor.Text = _ds.Tables(0).Rows(0)("NCLIFOR").ToString.Trim.ToUpper
                        End If

                        ' Customers whose code contains "CONSUMIDOR" skip every indicator check
                        ' below and keep the black defaults.
                        If Not dtPessoa.Rows(0)("CClifor").ToString.Contains("CONSUMIDOR") Then


                            ' Val turns a blank or non-numeric clOCAL into 0, so the location
                            ' lookup runs only for a real positive location code.
                            If dtPessoa.Rows.Count > 0 AndAlso CInt(Val(_ds.Tables("Detalhes").Rows(0)("clOCAL"))) > 0 Then

                                _LocalCliente = New Cadastro.BLL.ObterLocalClienteBo()

                                dtLocalCliente = _LocalCliente.ObterLocaisCliente(dtPessoa.Rows(0)("CClifor").ToString, "", CInt(Val(_ds.Tables("Detalhes").Rows(0)("clOCAL"))), "", "", "")

                                ' The lookup object is released and a collection forced right
                                ' after use. Only the returned table is kept.
                                _LocalCliente = Nothing
                                GC.Collect()

                                If dtLocalCliente.Rows.Count > 0 Then

                                    cLocal = dtLocalCliente.Rows(0)("CLocal").ToString

                                    Me.picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
                                    Me.picFazendaCliente.Tag = "a"
                                End If
                            End If


                            ' The billing-address icon turns green only when both street and
                            ' district are filled.
                            If dtPessoa.Rows(0)("EndCob").ToString <> "" AndAlso dtPessoa.Rows(0)("BairCob").ToString <> "" Then

                                Me.picEnderecoCobranca.Image = My.Resources.cobranca128Verde
                                Me.picEnderecoCobranca.Tag = "a"

                            End If

                            If dtPessoa.Rows(0)("Obs").ToString <> "" Then

                                Me.picObsdoCliente.Image = My.Resources.detalhes128Verde
                                Me.picObsdoCliente.Tag = "v"

                            End If

                            ' Any positive result from isNumero on FatuAcimaDE marks the customer
                            ' red ("vv") for the billing-above limit.
                            If ExtencaoSolar.isNumero(CType(dtPessoa.Rows(0)("FatuAcimaDE").ToString, String)) > 0 Then

                                Me.picFaturarAcima.Image = My.Resources.faturarAcimade128Vermelho
                                Me.picFaturarAcima.Tag = "vv"

                            End If

                            If dtPessoa.Rows(0)("Conc").ToString <> "" Then

                                Dim conc As String = dtPessoa.Rows(0)("Conc").ToString

                                ' Only the codes A, B and C recolour the VIP icon. Any other value
                                ' keeps the black "p" default set above.
                                Select Case conc
                                    Case "A" 'VIP
                                        Me.picVIp.Image = My.Resources.vip128Azul
                                        Me.picVIp.Tag = "a"
                                    Case "B" 'SDD
                                        Me.picVIp.Image = My.Resources.vip128Verde
                                        Me.picVIp.Tag = "v"
                                    Case "C" 'NORMAL
                                        Me.picVIp.Image = My.Resources.vip128Vermelho
                                        Me.picVIp.Tag = "vv"
                                End Select

                            End If

                            ' Lock is used directly as a Boolean. A DBNull here raises a
                            ' conversion error that ends in the Catch.
                            If dtPessoa.Rows(0)("Lock") Then
                                Me.picStatus.Image = My.Resources.StatusBloqueado128
                                Me.picStatus.Tag = "vv"
                            End If
                        End If

                    End If
                End If
            Else
                Throw New Vendas.BLL.ObterDadosDocumentoExceptions("Não conseguimos obter os dados da Pessoa envolvida neste documento" & vbNewLine & "Não será possível prosseguir com sua consulta.")
            End If

            ' A synthetic Enter key event is used to run the seller-lookup logic of
            ' txtCVend_KeyDown, as if the user had typed the code and pressed Enter.
            Dim e As New KeyEventArgs(Keys.Enter)

            If _ds.Tables("Detalhes").Rows.Count > 0 Then


                Me.txtCVend.Text = _ds.Tables("Detalhes").Rows(0)("CVend").ToString()
                ' Val drops leading zeros, so a stored "00012" becomes "12" before the lookup.
                Me.txtCVend.Text = Val(Me.txtCVend.Text)
                txtCVend_KeyDown(Nothing, e)

                ' FindString returns -1 when no entry starts with the zero-filled cost center.
                ' Assigning -1 then leaves the combo with no selection.
                Dim iii As Integer = Me.cboCCusto.FindString(_ds.Tables("Detalhes").Rows(0)("CCusto").ToString.ZeroFill(5))
                Me.cboCCusto.SelectedIndex = iii
                ' FormatDateTime keeps only the short date, so any time part of DEmis is dropped.
                Me.dtEmissao.Value = FormatDateTime(CDate(_ds.Tables("Detalhes").Rows(0)("DEmis").ToString()), DateFormat.ShortDate)
                Me.txtDoc.Text = _ds.Tables("Detalhes").Rows(0)("Doc").ToString()

                If _ds.Tables("Detalhes").Rows(0)("Obs").ToString <> "" OrElse _ds.Tables("Detalhes").Rows(0)("ObsTrib").ToString <> "" Then

                    ' The general and tax notes are joined with a single space into one box.
                    Me.txtObsDiversas_1.Text = _ds.Tables("Detalhes").Rows(0)("Obs").ToString & " " & _ds.Tables("Detalhes").Rows(0)("ObsTrib").ToString

                End If

            Else
                Throw New Vendas.BLL.ObterDadosDocumentoExceptions("Não conseguimos obter os dados dos Detalhes deste documento" & vbNewLine & "Não será possível prosseguir com sua consulta.")
            End If

            'ITENS 
            Dim vTot As Decimal = 0.0
            Dim vTotProd As Decimal = 0.0
            Dim vOutro As Decimal = 0.0
            Dim vDescT As Decimal = 0.0

            ' The item table is emptied and the grid unbound before the grid reference is swapped
            ' to dgvProdutosTMP. The new grid starts with no data source.
            Me.dtProdutosDGV.Clear()
            Me.dgvProdutos.DataSource = Nothing
            Me.dgvProdutos = Me.dgvProdutosTMP

            ' Clearing rows can fail while a grid is still bound, so any error here is ignored.
            Try
                Me.dgvProdutos.Rows.Clear()
            Catch ex As Exception
            End Try

            Me.dgvProdutos.Refresh()

            ' The bar's maximum equals the item count, so one PerformStep per item fills it
            ' exactly once.
            Me.Pb.Maximum = _ds.Tables("ES_PRODUTOS").Rows.Count
            Me.Pb.Value = 0
            Me.Pb.Minimum = 0
            Me.Pb.DisplayFormat = "{0}% Aguarde... Carregando Itens do Documento.. !!!"
            Me.Pb.Visible = True

            For Each r As DataRow In _ds.Tables("ES_PRODUTOS").Rows
                rowNew = Me.dtProdutosDGV.NewRow


                rowNew("CProd") = r("CProd").ToString()
                rowNew("ID") = r("ID").ToString()
                rowNew("Ref") = r("Ref").ToString()
                rowNew("NCM") = r("SFiscalP").ToString()
                rowNew("NProd") = r("NProd").ToString()
                rowNew("UN") = r("UN").ToString()
                ' Quantity is kept with 4 decimals, unit price with 10 and line total with 2,
                ' matching the precision the grid shows.
                rowNew("qCOM") = FormatNumber(r("Quant").ToString, 4)

                rowNew("vUnCom") = FormatNumber(r("VUn1").ToString(), 10)
                rowNew("vProd") = FormatNumber(r("VTot").ToString(), 2)

                rowNew("Tipo") = r("TPMERC").ToString()

                Dim vtotP As Double = 0.0


                Try
                    ' The formatted line total is parsed back. It goes to TProd for goods (Tipo
                    ' "M") and to TServ for anything else. A parse failure leaves both columns
                    ' unset.
                    vtotP = CDbl(rowNew("vProd"))
                    If rowNew("Tipo").ToString.Trim = "M" Then
                        rowNew("TProd") = FormatNumber(vtotP, 2)
                    Else
                        rowNew("TServ") = FormatNumber(vtotP, 2)
                    End If

                Catch ex As Exception

                End Try


                Try

                    ' If any of the three values fails to format, all three columns are zeroed,
                    ' including any already set.
                    rowNew("CUSTO") = FormatNumber(r("BCICMSST").ToString, 4)
                    rowNew("LUCRO") = FormatNumber(r("AICMSST").ToString, 10)
                    rowNew("FEDERAIS") = FormatNumber(r("VICMSST").ToString, 2)


                Catch ex As Exception

                    rowNew("CUSTO") = 0
                    rowNew("LUCRO") = 0
                    rowNew("FEDERAIS") = 0

                End Try

                vTot += FormatNumber(r("VTot").ToString(), 2)
                ' A non-numeric ADesc counts as 0 both in the row and in the discount total.
                rowNew("vDesc") = FormatNumber(If(IsNumeric(r("ADesc").ToString()), CDbl(r("ADesc").ToString()), 0), 2)
                vDescT += FormatNumber(If(IsNumeric(r("ADesc").ToString()), CDbl(r("ADesc").ToString()), 0), 2)


                rowNew("vOutro") = FormatNumber(If(IsNumeric(r("VOUTRO").ToString()), CDbl(r("VOUTRO").ToString()), 0), 2)
                vOutro += FormatNumber(If(IsNumeric(r("VOUTRO").ToString()), CDbl(r("VOUTRO").ToString()), 0), 2)

                rowNew("MI") = FormatNumber(If(IsNumeric(r("MI").ToString()), CDbl(r("MI").ToString()), 0), 2)

                rowNew("CMC") = FormatNumber(If(IsNumeric(r("CUN").ToString()), CDbl(r("CUN").ToString()), 0), 2)

                ' The product total also treats a non-numeric VTot as 0. It is the figure shown in
                ' txtVTotal and used for the subtotal.
                vTotProd += FormatNumber(If(IsNumeric(r("VTot").ToString()), CDbl(r("VTot").ToString()), 0), 2)

                Me.dtProdutosDGV.Rows.Add(rowNew)
                ' AcceptChanges leaves each loaded row in the Unchanged state, so freshly loaded
                ' items do not show as pending edits.
                Me.dtProdutosDGV.AcceptChanges()

                ' Resets the bar if it has already reached its maximum, so PerformStep never
                ' pushes it past the end.
                If Me.Pb.Value = Me.Pb.Maximum Then Me.Pb.Value = 0

                Me.Pb.PerformStep()

            Next

            ' The grid is rebound only after all rows are added, so it is not redrawn once per
            ' item.
            Me.dgvProdutos.DataSource = Me.dtProdutosDGV

            Me.Pb.Value = 0
            Me.Pb.Visible = False


            Me.txtVTotal.Text = FormatNumber(vTotProd, 2)
            Me.txtvDescT.Text = FormatNumber(vDescT, 2)
            Me.txtvOutroT.Text = FormatNumber(vOutro, 2)

            ' Subtotal is products minus discounts plus other charges, e.g. 100.00 - 5.00 + 2.00 =
            ' 97.00.
            Me.txtSubTotal.Text = FormatNumber((vTotProd - vDescT) + vOutro, 2)


            'PARCELAS.

            oFormRecebimento.Dispose()

            ' A new payment form is built for each load. temDados stays False until installments
            ' from PARCELAS have been copied into it.
            oFormRecebimento = New View.Fiscal.frmRecebimento
            oFormRecebimento.temDados = False
            oFormRecebimento.txtTotal.Text = FormatNumber(Me.txtVTotal.Text, 2)
            oFormRecebimento.oDtPessoa = Me.dtPessoa
            oFormRecebimento.oDtCoi = Me.dtCOI

            Dim dgp As DataGridView = oFormRecebimento.dgParcelas

            If _ds.Tables("PARCELAS").Rows.Count > 0 Then

                ' Payment method, alias and day value come from the Detalhes row, not from
                ' PARCELAS.
                oFormRecebimento.txtCParc.Text = _ds.Tables("Detalhes").Rows(0)("Forma").ToString()
                oFormRecebimento.valorAlias = _ds.Tables("Detalhes").Rows(0)("Alias").ToString()
                oFormRecebimento.valorDias = _ds.Tables("Detalhes").Rows(0)("ValorAlias").ToString()

                Dim iRow As Integer

                For Each r As DataRow In _ds.Tables("PARCELAS").Rows


                    If _ds.Tables("PARCELAS").Rows.Count > 0 Then

                        iRow = dgp.Rows.Add

                        dgp.Rows(iRow).Cells("Documento").Value = Me.txtDoc.Text.Trim

                        Dim dtE As String = Me.dtEmissao.Value

                        ' The day count runs from the emission date shown on the form to the due
                        ' date. A due date 30 days after emission gives 30.
                        Dim difD As Integer = DateDiff("d", dtE, FormatDateTime(CDate(r("DVenc").ToString()), DateFormat.ShortDate))

                        dgp.Rows(iRow).Cells("Vencimento").Value = FormatDateTime(CDate(r("DVenc").ToString()), DateFormat.ShortDate)
                        dgp.Rows(iRow).Cells("Dias").Value = difD
                        dgp.Rows(iRow).Cells("Valor").Value = FormatNumber(r("Valor").ToString(), 2)


                        ' The installment number is taken from Doc: the text before the first "-"
                        ' is removed wherever it occurs. The remainder goes through
                        ' PegaNUmerodeumaString and is then passed to ZeroFill at width 3.
                        Dim s() As String = Split(r("Doc").ToString(), "-")

                        Dim tempN As String = s(LBound(s))

                        tempN = r("Doc").ToString().Replace(tempN, "")

                        tempN = PegaNUmerodeumaString(tempN)

                        dgp.Rows(iRow).Cells("Parcela").Value = ZeroFill(tempN.ToString, 3)

                        ' Installments due after the emission date are labelled Crediário. Those
                        ' due on or before it are labelled Dinheiro.
                        If difD > 0 Then

                            dgp.Rows(iRow).Cells("Tipo").Value = "Crediário"
                        Else


                            dgp.Rows(iRow).Cells("Tipo").Value = "Dinheiro"

                        End If
                    Else
                        Exit For
                    End If


                Next

                ' The installment count is the number of PARCELAS rows. TotalizaParcela then sums
                ' the grid just filled before temDados marks the form as holding data.
                oFormRecebimento.txtNParc.Text = _ds.Tables("PARCELAS").Rows.Count
                oFormRecebimento.TotalizaParcela()

                oFormRecebimento.temDados = True
            End If

            dgp = Nothing

            ' Validation and totals run again now that the grid holds the loaded items.
            Call VerificaDadosDataGridProdutosVenda() 'Valida os Produtos
            Call TotalizaItem()

            blPesquisando = True

        Catch ex As Exception
            ' Any failure, including the ObterDadosDocumentoExceptions raised above, stops the
            ' load where it was. Whatever was already filled stays on screen.
            Me.Pb.Value = 0
            Me.Pb.Visible = False
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally

            ' The progress bar is hidden whether or not the load succeeded.
            Me.Pb.Value = 0
            Me.Pb.Visible = False

            ' A filled document number switches the form to view mode. Novo is disabled and
            ' Editar, Excluir and Imprimir are enabled, reversing the button states set at the
            ' start.
            If Me.txtDoc.Text.Trim <> "" Then
                Me.TabControl1.SelectedIndex = 0
                blPesquisando = True
                Me.btnPesquisar.Tag = "sim"
                Me.btnNovo.Tag = "nao"
                Me.btnEditar.Tag = "nao"
                Me.btnExcluir.Tag = "nao"
                Me.btnNovo.Enabled = False
                Me.btnEditar.Enabled = True
                Me.btnExcluir.Enabled = True
                Me.btnImprimir.Enabled = True
            End If

        End Try

    End Sub

End Class
