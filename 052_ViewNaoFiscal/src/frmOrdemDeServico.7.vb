' Loads a saved document, held in the dsDadosDocumento DataSet (tables Detalhes, Pessoa,
' ES_PRODUTOS and PARCELAS), into the service-order form for viewing. The person is looked up and
' status icons are set, then header fields are filled and the products grid is rebuilt with its
' totals. A fresh frmRecebimento is then preloaded with the document's installments.
' dsDadosDocumento must be filled before ObterResultadoLinhaSelecionada runs. Any exception,
' including ObterDadosDocumentoExceptions, is shown in a MetroMessageBox, and the Finally block
' switches the buttons to view mode only when a document number was loaded.
Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports Key.EmpresaBLL
Imports System.Windows.Forms.DataVisualization.Charting
Imports Extencoes_Solar.Solar.Extencao
Imports System.Threading.Thread
Imports System.Data.SqlClient
Imports Cadastro.BLL
Imports Vendas.BLL
Imports Solar.Core
Imports View.Fiscal

Partial Public Class frmOrdemDeServico
    Inherits Form

    ''' <summary>
    ''' Fills the form from dsDadosDocumento, first resetting the grid and buttons to their
    ''' new-document state. Every lookup below takes its key from row 0 of Detalhes or Pessoa. Any
    ''' failure jumps to the Catch, so the remaining fields stay as they were before the failure.
    ''' </summary>
    Public Sub ObterResultadoLinhaSelecionada()
        dgvProdutos.DataSource = Nothing
        btnPesquisar.Tag = "sim"
        TotalizaItem(False)
        VerificaDadosDataGridProdutosVenda()
        btnNovo.Enabled = True
        btnEditar.Enabled = False
        btnExcluir.Enabled = False
        btnImprimir.Enabled = False
        dsDadosDocumento = dsDadosDocumento

        Try


            ' The COI code from row 0 of Detalhes is shown and passed to RelacaoCOI. CInt throws
            ' on a non-numeric code, which ends the load through the outer Catch.
            cboCOi.Text = dsDadosDocumento.Tables("Detalhes").Rows(0)("CCoi").ToString.Trim
            RelacaoCOI(CInt(dsDadosDocumento.Tables("Detalhes").Rows(0)("CCoi").ToString.Trim))

            ' A document with no Pessoa row is rejected at the Else branch below.
            If dsDadosDocumento.Tables("Pessoa").Rows.Count > 0 Then
                _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo
                _Pessoa = New Pessoa
                _Cliente = New Cliente
                _Funcionario = New Funcionario
                _Fornecedor = New Fornecedor
                _Pessoa.IdClifor = dsDadosDocumento.Tables("Pessoa").Rows(0)("CClifor").ToString
                _ObterRelacaoPessoas._Pessoa = _Pessoa
                _ObterRelacaoPessoas._Cliente = _Cliente
                _ObterRelacaoPessoas._Funcionario = _Funcionario
                _ObterRelacaoPessoas._Fornecedor = _Fornecedor
                ' The person id is passed through the _Pessoa instance attached to the business
                ' object, not through the call's arguments.
                dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

                ' An empty lookup is only an error when the document names a real person (IdClifor
                ' > 0). With IdClifor 0 the load goes on with no icons changed.
                If dtPessoa.Rows.Count = 0 Then
                    If _Pessoa.IdClifor > 0 Then
                        Throw New ObterDadosDocumentoExceptions("Não conseguimos obter os dados da Pessoa envolvida neste documento" & vbNewLine & "Não será possível prosseguir com sua consulta.")
                    End If

                Else
                    'SETAR ICONES
                    picVeiculosClientes.Image = My.Resources.car_insurance
                    ' Each icon is first reset to its default black image with Tag "p". The checks
                    ' below then override it, so flags from a previously loaded person do not
                    ' carry over.
                    picVeiculosClientes.Tag = "p"
                    picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                    picFazendaCliente.Tag = "p"

                    picObsdoCliente.Image = My.Resources.detalhes128Preto
                    picObsdoCliente.Tag = "p"

                    picFaturarAcima.Image = My.Resources.faturarAcimade128preto
                    picFaturarAcima.Tag = "p"
                    picVIp.Image = My.Resources.vip128Preto
                    picVIp.Tag = "p"

                    If dtPessoa.Rows.Count > 0 Then
                        txtCClifor.Text = ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0).Item("NClifor").ToString
                        ' Skips the local, billing, observation, vehicle, billing-limit, VIP and
                        ' lock checks when the CClifor text contains "CONSUMIDOR".
                        If Not dtPessoa.Rows(0).Item("CClifor").ToString.Contains("CONSUMIDOR") Then
                            Try
                                If dtPessoa.Rows.Count > 0 Then
                                    ' Val turns an empty or non-numeric clOCAL into 0, which skips
                                    ' the local lookup. Any failure inside this Try is swallowed,
                                    ' so cLocal keeps its earlier value.
                                    If CInt(Val(dsDadosDocumento.Tables("Detalhes").Rows(0)("clOCAL"))) > 0 Then
                                        _LocalCliente = New Cadastro.BLL.ObterLocalClienteBo
                                        dtLocalCliente = _LocalCliente.ObterLocaisCliente(dtPessoa.Rows(0)("CClifor").ToString, "", Val(dsDadosDocumento.Tables("Detalhes").Rows(0)("clOCAL")), "", "", "")

                                        ' cLocal keeps the local code and is used later to filter
                                        ' the vehicle lookup.
                                        cLocal = CInt(dtLocalCliente.Rows(0)("CLocal").ToString)
                                        _LocalCliente = Nothing
                                        GC.Collect()

                                        ' The farm icon changes only when the lookup returned at
                                        ' least one local.
                                        If dtLocalCliente.Rows.Count > 0 Then
                                            picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
                                            picFazendaCliente.Tag = "a"
                                        End If
                                    End If
                                End If
                            Catch ex As Exception

                            End Try

                            ' The billing-address icon turns green only when both the street
                            ' (EndCob) and the district (BairCob) are filled.
                            If dtPessoa.Rows(0).Item("EndCob").ToString <> "" AndAlso dtPessoa.Rows(0).Item("BairCob").ToString <> "" Then
                                picEnderecoCobranca.Image = My.Resources.cobranca128Verde
                                picEnderecoCobranca.Tag = "a"
                            End If

                            If dtPessoa.Rows(0).Item("Obs").ToString <> "" Then
                                picObsdoCliente.Image = My.Resources.detalhes128Verde
                                picObsdoCliente.Tag = "v"
                            End If

                            Dim _ObterVeiculosClienteBo As New Cadastro.BLL.ObterVeiculosClienteBo
                            _Local = New CLI_LOCAL
                            _Veiculo = New CLI_VEIC

                            ' The vehicle code comes from the document's CIndic column. The
                            ' business object receives the person, local and vehicle as instances,
                            ' not as arguments.
                            _Veiculo.CVeic = CInt(dsDadosDocumento.Tables("Detalhes").Rows(0)("CIndic").ToString.Trim)
                            _Local.CLocal = cLocal
                            _ObterVeiculosClienteBo._Pessoa = _Pessoa
                            _ObterVeiculosClienteBo._Cli_Local = _Local
                            _ObterVeiculosClienteBo._Cli_Veic = _Veiculo

                            dtVeiculos = _ObterVeiculosClienteBo.ObterVeiculosCliente()

                            ' Only the image changes here; picVeiculosClientes.Tag stays "p".
                            If dtVeiculos IsNot Nothing Then
                                If dtVeiculos.Rows.Count > 0 Then
                                    picVeiculosClientes.Image = My.Resources.car_insurance__1_
                                End If
                            End If

                            ' A numeric FatuAcimaDE above zero marks the billing-limit icon red
                            ' with Tag "vv".
                            If CDbl(ExtencaoSolar.isNumero(dtPessoa.Rows(0).Item("FatuAcimaDE").ToString)) > 0 Then
                                picFaturarAcima.Image = My.Resources.faturarAcimade128Vermelho
                                picFaturarAcima.Tag = "vv"
                            End If

                            If dtPessoa.Rows(0).Item("Conc").ToString <> "" Then
                                ' Conc values A, B and C choose blue, green or red VIP icons with
                                ' Tags "a", "v" and "vv". Any other value leaves the black
                                ' default.
                                Select Case dtPessoa.Rows(0).Item("Conc").ToString
                                    Case Is = "A"
                                        picVIp.Image = My.Resources.vip128Azul
                                        picVIp.Tag = "a"
                                    Case Is = "B"
                                        picVIp.Image = My.Resources.vip128Verde
                                        picVIp.Tag = "v"
                                    Case Is = "C"
                                        picVIp.Image = My.Resources.vip128Vermelho
                                        picVIp.Tag = "vv"
                                End Select

                            End If

                            ' The Lock column is used directly as a Boolean condition to show the
                            ' blocked status.
                            If dtPessoa.Rows(0).Item("Lock") Then
                                picStatus.Image = My.Resources.StatusBloqueado128
                                picStatus.Tag = "vv"
                            End If
                        End If
                    End If
                End If
            Else

                Throw New ObterDadosDocumentoExceptions("Não conseguimos obter os dados da Pessoa envolvida neste documento" & vbNewLine & "Não será possível prosseguir com sua consulta.")
            End If


            ' A synthetic Enter key is passed to txtCVend_KeyDown so the seller code runs through
            ' the same handling as typed input.
            Dim eSender As New KeyEventArgs(Keys.Enter)
            If dsDadosDocumento.Tables("Detalhes").Rows.Count > 0 Then
                txtCVend.Text = dsDadosDocumento.Tables("Detalhes").Rows(0)("CVend").ToString
                ' Val normalises the stored seller code, so "007" becomes "7" before the key
                ' handler sees it.
                txtCVend.Text = Val(txtCVend.Text)
                txtCVend_KeyDown(Nothing, eSender)
                indexX = CInt(dsDadosDocumento.Tables("Detalhes").Rows(0)("CCusto").ToString)
                ' DEmis is formatted as a short date before being assigned to the date picker.
                dtEmissao.Value = FormatDateTime(dsDadosDocumento.Tables("Detalhes").Rows(0)("DEmis").ToString, DateFormat.ShortDate)
                txtDoc.Text = dsDadosDocumento.Tables("Detalhes").Rows(0)("Doc").ToString
                ' Obs and ObsTrib are joined with a space when either is present. If only ObsTrib
                ' is filled, the text starts with a space.
                If dsDadosDocumento.Tables("Detalhes").Rows(0)("Obs").ToString <> "" OrElse dsDadosDocumento.Tables("Detalhes").Rows(0)("ObsTrib").ToString <> "" Then
                    txtObsDiversas_1.Text = dsDadosDocumento.Tables("Detalhes").Rows(0)("Obs").ToString & " " & dsDadosDocumento.Tables("Detalhes").Rows(0)("ObsTrib").ToString
                End If

            Else
                Throw New ObterDadosDocumentoExceptions("Não conseguimos obter os dados dos Detalhes deste documento" & vbNewLine & "Não será possível prosseguir com sua consulta.")
            End If

            Dim TotItens As Decimal = 0
            Dim TotalGeral As Decimal = 0
            Dim totalOutros As Decimal = 0
            Dim TotalDesc As Decimal = 0

            'cria tabea com dados dos produtos.
            dtProdutosDGV.Clear()
            dgvProdutos.DataSource = Nothing
            ' From here dgvProdutos refers to the grid held in dgvProdutosTMP, and it is that grid
            ' that gets cleared and bound below.
            dgvProdutos = dgvProdutosTMP
            Try
                dgvProdutos.Rows.Clear()
            Catch ex As Exception

            End Try

            dgvProdutos.Refresh()
            ' The progress bar maximum is the number of product rows, so it advances one step per
            ' item.
            Pb.Maximum = dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count
            Pb.Value = 0
            Pb.Minimum = 0
            Pb.DisplayFormat = "{0}% Aguarde... Carregando Itens do Documento.. !!!"
            Pb.Visible = True
            ' Each ES_PRODUTOS row is copied into dtProdutosDGV under the grid's column names:
            ' SFiscalP to NCM, Quant to qCOM, VUn1 to vUnCom, VTot to vProd and TPMERC to Tipo.
            For Each r As DataRow In dsDadosDocumento.Tables("ES_PRODUTOS").Rows

                rowNew = dtProdutosDGV.NewRow

                rowNew.Item("CProd") = r("CProd").ToString
                rowNew.Item("ID") = r("ID").ToString

                rowNew.Item("Ref") = r("Ref").ToString
                rowNew.Item("NCM") = r("SFiscalP").ToString
                rowNew.Item("NProd") = r("NProd").ToString
                rowNew.Item("UN") = r("UN").ToString
                ' FormatNumber rounds to 4, 10 and 2 decimals and stores formatted strings, not
                ' raw numbers.
                rowNew.Item("qCOM") = FormatNumber(r("Quant").ToString, 4)
                rowNew.Item("vUnCom") = FormatNumber(r("VUn1").ToString, 10)
                rowNew.Item("vProd") = FormatNumber(r("VTot").ToString, 2)

                ' qCOM_BK keeps a second copy of the loaded quantity alongside qCOM.
                rowNew.Item("qCOM_BK") = FormatNumber(r("Quant").ToString, 4)
                rowNew.Item("Tipo") = r("TPMERC").ToString

                Dim Total As Double = 0

                Try
                    Total = CDbl(rowNew("vProd"))
                    ' Type "M" puts the line total in the TProd column; any other type puts it in
                    ' TServ. A non-numeric vProd leaves both columns empty.
                    If rowNew.Item("Tipo").ToString.Trim = "M" Then
                        rowNew.Item("TProd") = FormatNumber(Total, 2)
                    Else
                        rowNew.Item("TServ") = FormatNumber(Total, 2)
                    End If

                Catch ex As Exception

                End Try
                rowNew.Item("ctec") = r("CFunc").ToString

                ' If any of the three ST columns is missing or not numeric, all three report
                ' fields become 0, including any already set in this Try.
                Try
                    'cria campos para usar no futuro relatorio
                    rowNew.Item("CUSTO") = FormatNumber(r("BCICMSST").ToString, 4)
                    rowNew.Item("LUCRO") = FormatNumber(r("AICMSST").ToString, 10)
                    rowNew.Item("FEDERAIS") = FormatNumber(r("VICMSST").ToString, 2)
                Catch ex As Exception
                    rowNew.Item("CUSTO") = 0
                    rowNew.Item("LUCRO") = 0
                    rowNew.Item("FEDERAIS") = 0
                End Try

                TotItens = TotItens + CDec(FormatNumber(r("VTot").ToString, 2))

                ' A non-numeric discount counts as 0. For example, ADesc "abc" gives vDesc 0.00
                ' and adds nothing to TotalDesc.
                rowNew.Item("vDesc") = FormatNumber(If(IsNumeric(r("ADesc").ToString), CDbl(r("ADesc").ToString), 0), 2)
                TotalDesc = TotalDesc + CDec(FormatNumber(If(IsNumeric(r("ADesc").ToString), CDbl(r("ADesc").ToString), 0), 2))
                rowNew.Item("vOutro") = FormatNumber(If(IsNumeric(r("VOUTRO").ToString), CDbl(r("VOUTRO").ToString), 0), 2)
                totalOutros = totalOutros + CDec(FormatNumber(If(IsNumeric(r("VOUTRO").ToString), CDbl(r("VOUTRO").ToString), 0), 2))
                rowNew.Item("MI") = FormatNumber(If(IsNumeric(r("MI").ToString), CDbl(r("MI").ToString), 0), 2)
                rowNew.Item("CMC") = FormatNumber(If(IsNumeric(r("CUN").ToString), CDbl(r("CUN").ToString), 0), 2)
                ' TotalGeral adds the rounded VTot of each item and treats a non-numeric value as
                ' 0.
                TotalGeral = TotalGeral + CDec(FormatNumber(If(IsNumeric(r("VTot").ToString), CDbl(r("VTot").ToString), 0), 2))
                dtProdutosDGV.Rows.Add(rowNew)

                ' AcceptChanges marks the new row as unchanged, so the table carries no pending
                ' additions once loading ends.
                dtProdutosDGV.AcceptChanges()

                ' The bar is reset whenever it reaches its maximum, so PerformStep never runs on a
                ' full bar.
                If Pb.Value = Pb.Maximum Then Pb.Value = 0
                Pb.PerformStep()
            Next


            ' The grid is bound only after all rows are built, which avoids repainting it on every
            ' insert.
            dgvProdutos.DataSource = dtProdutosDGV
            Pb.Value = 0
            Pb.Visible = False

            txtVTotal.Text = FormatNumber(TotalGeral, 2)
            txtvDescT.Text = FormatNumber(TotalDesc, 2)
            txtvOutroT.Text = FormatNumber(totalOutros, 2)
            ' The subtotal is the gross total minus discounts plus other charges. For example,
            ' 100.00 − 10.00 + 5.00 gives 95.00.
            txtSubTotal.Text = FormatNumber(TotalGeral - TotalDesc + totalOutros, 2)
            ' The previous receipt form is disposed and a new one created, so installments from an
            ' earlier document cannot remain. temDados stays False until installments are loaded.
            oFormRecebimento.Dispose()
            oFormRecebimento = New frmRecebimento
            oFormRecebimento.temDados = False
            oFormRecebimento.txtTotal.Text = FormatNumber(txtVTotal.Text, 2)
            oFormRecebimento.oDtPessoa = dtPessoa
            oFormRecebimento.oDtCoi = dtCOI

            With oFormRecebimento.dgParcelas
                If dsDadosDocumento.Tables("PARCELAS").Rows.Count > 0 Then
                    ' Payment form, alias and alias value are copied from Detalhes only when the
                    ' document has installments.
                    oFormRecebimento.txtCParc.Text = dsDadosDocumento.Tables("Detalhes").Rows(0)("Forma").ToString
                    oFormRecebimento.valorAlias = dsDadosDocumento.Tables("Detalhes").Rows(0)("Alias").ToString
                    oFormRecebimento.valorDias = dsDadosDocumento.Tables("Detalhes").Rows(0)("ValorAlias").ToString
                    For Each r As DataRow In dsDadosDocumento.Tables("PARCELAS").Rows
                        If dsDadosDocumento.Tables("PARCELAS").Rows.Count > 0 Then

                            ' Rows.Add returns the index of the new row, which is used to fill its
                            ' cells.
                            Dim RowN As Integer = .Rows.Add()

                            .Rows(RowN).Cells("Documento").Value = txtDoc.Text.Trim
                            Dim dVencimentoDesdodia As String = dtEmissao.Value

                            ' Days from emission to due date. A due date ten days after emission
                            ' gives 10 and the type "Crediário". A due date on or before emission
                            ' gives 0 or less and the type "Dinheiro".
                            Dim ValorDiasVecimento As Integer = DateDiff("d", dVencimentoDesdodia, FormatDateTime(r("DVenc").ToString, DateFormat.ShortDate))
                            .Rows(RowN).Cells("Vencimento").Value = FormatDateTime(r("DVenc").ToString, DateFormat.ShortDate)
                            .Rows(RowN).Cells("Dias").Value = ValorDiasVecimento
                            .Rows(RowN).Cells("Valor").Value = FormatNumber(r("Valor").ToString, 2)
                            ' The installment number is taken from Doc by removing the text before
                            ' the first hyphen. For example, "123-2" leaves "-2", which is passed
                            ' to PegaNUmerodeumaString.
                            Dim partesDoc As String() = Split(r("Doc").ToString, "-")
                            Dim str As String = partesDoc(LBound(partesDoc))
                            str = r("Doc").ToString.Replace(str, "")

                            str = PegaNUmerodeumaString(str)

                            .Rows(RowN).Cells("Parcela").Value = ZeroFill(str.ToString, 3)

                            If ValorDiasVecimento > 0 Then
                                .Rows(RowN).Cells("Tipo").Value = "Crediário"
                            Else
                                .Rows(RowN).Cells("Tipo").Value = "Dinheiro"
                            End If
                        Else
                            Exit For
                        End If
                    Next
                    ' The installment count shown is the row count of PARCELAS, after which the
                    ' receipt form totals its grid and is flagged as holding data.
                    oFormRecebimento.txtNParc.Text = dsDadosDocumento.Tables("PARCELAS").Rows.Count
                    oFormRecebimento.TotalizaParcela()
                    oFormRecebimento.temDados = True
                End If
            End With
            cboTipoOS.Enabled = False
            ' Loaded documents are shown with the order type fixed at index 1 and locked.
            cboTipoOS.SelectedIndex = 1
            VerificaDadosDataGridProdutosVenda()
            TotalizaItem(False)
            blPesquisando = True

        Catch ex As Exception
            ' The progress bar is hidden before the modal error so it does not stay visible behind
            ' the message.
            Pb.Value = 0
            Pb.Visible = False
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Pb.Value = 0
            Pb.Visible = False

            ' txtDoc is only filled after the Detalhes checks pass. A load that fails earlier
            ' therefore keeps btnNovo enabled and the edit, delete and print buttons disabled.
            If Not txtDoc.Text.Trim = "" Then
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
