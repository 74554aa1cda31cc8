' Loads an already saved purchase document, held in dsDadosDocumento, back into the form for
' viewing. It reads the "Detalhes", "Pessoa", "ES_PRODUTOS" and "PARCELAS" tables in that order.
' From them it fills the header fields and the customer indicator icons, rebuilds the product grid
' through dtProdutosDGV while summing totals, and recreates oFormRecebimento with the installment
' rows. Any failure is reported in a modal message box. The Finally block then puts the buttons
' into view mode whenever a document number was loaded.
Imports Vendas.BLL
Imports Key.BLL
Imports Key.LOG
Imports Loguin.Entidades
Imports Key.Entidades
Imports Loguin.BLL
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Cadastro.BLL
Imports ChamaBoleto.BLL
Imports View.Fiscal
Imports View.Cadastros
Imports StringDeConecao.ConexaoAdmsCrystal
Imports RPT.Vendas.Generic
Imports Key.EmpresaBLL
Imports Wait.BLL
Imports Solar.Core

Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form

#Region "Métodos"
    ''' <summary>
    ''' Expects dsDadosDocumento to be filled with tables named "Detalhes", "Pessoa", "ES_PRODUTOS"
    ''' and "PARCELAS", each read from row 0 where a single record is meant. Errors are thrown as
    ''' ObterDadosDocumentoExceptions or raised by conversions, and the Catch turns them into a
    ''' message instead of letting them leave the method.
    ''' </summary>
    Public Sub ObterResultadoLinhaSelecionada()
        ' Totals and grid checks run here before loading and again after the grid and installments
        ' are rebuilt, in the opposite order.
        Me.TotalizaItem()
        Me.VerificaDadosDataGridProdutosVenda()

        ' This button state holds only if the load fails before txtDoc is filled; otherwise the
        ' Finally block overrides it.
        Me.btnNovo.Enabled = True
        Me.btnEditar.Enabled = False
        Me.btnExcluir.Enabled = False

        dsDadosDocumento = dsDadosDocumento

        Try


            ''''DETALHES DO DOCUMENTO
            Me.cboCOi.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCoi").ToString.Trim
            ' CInt fails on an empty or non-numeric CCoi, which sends control straight to the
            ' Catch.
            Me.RelacaoCOI(CInt(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCoi").ToString.Trim))
            ' An empty Pessoa table aborts the load with the exception at the Else branch.
            If dsDadosDocumento.Tables("Pessoa").Rows.Count > 0 Then
                ' A fresh lookup object is built for every load, and IdClifor is the only value
                ' set on the objects handed to it; the three string and Nothing arguments are
                ' passed empty.
                _ObterRelacaoPessoas = New ObterRelacaoClientesBo()
                _Pessoa = New Pessoa
                _Cliente = New Cliente
                _Funcionario = New Funcionario
                _Fornecedor = New Fornecedor
                _Pessoa.IdClifor = CInt(dsDadosDocumento.Tables("Pessoa").Rows(0).Item("CClifor").ToString)
                _ObterRelacaoPessoas._Pessoa = _Pessoa
                _ObterRelacaoPessoas._Cliente = _Cliente
                _ObterRelacaoPessoas._Funcionario = _Funcionario
                _ObterRelacaoPessoas._Fornecedor = _Fornecedor
                dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

                ' No person found is an error only when the document names a positive customer
                ' code; with a code of zero or less the load continues with an empty dtPessoa.
                If dtPessoa.Rows.Count = 0 Then
                    If _Pessoa.IdClifor > 0 Then
                        Throw New ObterDadosDocumentoExceptions("Não conseguimos obter os dados da Pessoa envolvida neste documento" & vbNewLine & "Não será possível prosseguir com sua consulta.")
                    End If
                Else
                    ' All four indicator icons are first reset to their black image with Tag "p",
                    ' so flags from a previously viewed customer do not carry over.
                    Me.picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                    Me.picFazendaCliente.Tag = "p"
                    Me.picObsdoCliente.Image = My.Resources.detalhes128Preto
                    Me.picObsdoCliente.Tag = "p"
                    Me.picFaturarAcima.Image = My.Resources.faturarAcimade128preto
                    Me.picFaturarAcima.Tag = "p"
                    Me.picVIp.Image = My.Resources.vip128Preto
                    Me.picVIp.Tag = "p"

                    If dtPessoa.Rows.Count > 0 Then


                        ' Shows the customer code padded by ZeroFill to width 5, then two spaces,
                        ' then the customer name.
                        Me.txtCClifor.Text = ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0).Item("NClifor").ToString
                        ' When the customer code contains "CONSUMIDOR", the location, address,
                        ' notes, billing, rating and lock indicators are all skipped and stay in
                        ' their reset state.
                        If dtPessoa.Rows(0).Item("CClifor").ToString.Contains("CONSUMIDOR") = False Then
                            If dtPessoa.Rows.Count > 0 Then
                                ' Val turns a missing or non-numeric clOCAL into 0, which skips
                                ' the location lookup.
                                If CInt(Val(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("clOCAL"))) > 0 Then

                                    _LocalCliente = New ObterLocalClienteBo
                                    ' The lookup object is dropped and a garbage collection is
                                    ' forced right after the single query.
                                    dtLocalCliente = _LocalCliente.ObterLocaisCliente(CInt(dtPessoa.Rows(0).Item("CClifor").ToString), "", Val(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("clOCAL")), "", "", "")
                                    _LocalCliente = Nothing
                                    GC.Collect()
                                    If dtLocalCliente.Rows.Count > 0 Then
                                        ' cLocal keeps the customer location of the document, and
                                        ' the farm icon switches to the "v" state.
                                        cLocal = CInt(dtLocalCliente.Rows(0).Item("CLocal").ToString)

                                        Me.picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
                                        Me.picFazendaCliente.Tag = "v"
                                    End If
                                End If
                            End If
                            '*** OBSERVAÇÕES Obter Relação pre-setada **
                            If dtPessoa.Rows(0).Item("EndCob").ToString <> "" AndAlso
                        dtPessoa.Rows(0).Item("BairCob").ToString <> "" Then
                                ' The billing-address icon turns green only when both the street
                                ' and the district are filled.
                                Me.picEnderecoCobranca.Image = My.Resources.cobranca128Verde
                                Me.picEnderecoCobranca.Tag = "v"
                            End If
                            If dtPessoa.Rows(0).Item("Obs").ToString <> "" Then
                                Me.picObsdoCliente.Image = My.Resources.detalhes128Verde
                                Me.picObsdoCliente.Tag = "v"
                            End If
                            ' A positive value from isNumero on FatuAcimaDE marks the
                            ' billing-limit icon red with Tag "vv".
                            If isNumero(dtPessoa.Rows(0).Item("FatuAcimaDE").ToString) > 0 Then
                                Me.picFaturarAcima.Image = My.Resources.faturarAcimade128Vermelho
                                Me.picFaturarAcima.Tag = "vv"
                            End If

                            ' Rating "A" gives blue/"a", "B" green/"v" and "C" red/"vv"; any other
                            ' value keeps the black "p" icon.
                            If dtPessoa.Rows(0).Item("Conc").ToString <> "" Then
                                Select Case dtPessoa.Rows(0).Item("Conc").ToString
                                    Case "A"
                                        Me.picVIp.Image = My.Resources.vip128Azul
                                        Me.picVIp.Tag = "a"
                                    Case "B"
                                        Me.picVIp.Image = My.Resources.vip128Verde
                                        Me.picVIp.Tag = "v"
                                    Case "C"
                                        Me.picVIp.Image = My.Resources.vip128Vermelho
                                        Me.picVIp.Tag = "vv"
                                End Select
                            End If

                            ' CBool fails on a null Lock value, which would end up in the Catch.
                            If CBool(dtPessoa.Rows(0).Item("Lock")) Then
                                Me.picStatus.Image = My.Resources.StatusBloqueado128
                                Me.picStatus.Tag = "vv"
                            End If

                        End If
                    End If
                End If
            Else
                ' Reached when the Pessoa table has no rows at all.
                Throw New ObterDadosDocumentoExceptions("Não conseguimos obter os dados da Pessoa envolvida neste documento" & vbNewLine & "Não será possível prosseguir com sua consulta.")
            End If
            ' A synthetic Return key event is passed to txtCVend_KeyDown so the seller code is
            ' resolved as if the user had typed it and pressed Enter.
            Dim e As System.Windows.Forms.KeyEventArgs
            e = New System.Windows.Forms.KeyEventArgs(Keys.Return)


            If dsDadosDocumento.Tables("Detalhes").Rows.Count > 0 Then
                Me.txtCVend.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CVend").ToString
                ' Val strips leading zeros, so a stored "007" becomes "7" before the key handler
                ' runs.
                Me.txtCVend.Text = Val(Me.txtCVend.Text)
                Me.txtCVend_KeyDown(Nothing, e)
                ' The cost center is searched by its code zero-filled to 5 places; FindString
                ' returns -1 when nothing matches, which leaves the combo box with no selection.
                Dim nIndex As Integer = Me.cboCCusto.FindString(ZeroFill(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCusto").ToString, 5))
                Me.cboCCusto.SelectedIndex = nIndex
                ' The date is parsed, formatted as a short date string and converted back to a
                ' Date for the picker.
                Me.dtEmissao.Value = FormatDateTime(CDate(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("DEmis").ToString), DateFormat.ShortDate)
                Me.txtDoc.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Doc").ToString

                ' The observation form is created only when Obs or ObsTrib has text, and both are
                ' joined with a single space.
                If dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Obs").ToString <> "" OrElse dsDadosDocumento.Tables("Detalhes").Rows(0).Item("ObsTrib").ToString <> "" Then
                    oFormOBS = New frmObservacao
                    oFormOBS.temDados = True
                    oFormOBS.txtObsDiversas.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Obs").ToString & " " & dsDadosDocumento.Tables("Detalhes").Rows(0).Item("ObsTrib").ToString
                End If
            Else
                Throw New ObterDadosDocumentoExceptions("Não conseguimos obter os dados dos Detalhes deste documento" & vbNewLine & "Não será possível prosseguir com sua consulta.")
            End If

            ' CUSTOTOTAL feeds the displayed total and subtotal; vDesconto and vOutros are summed
            ' per item from ADesc and VOUTRO.
            Dim vTotal, CUSTOTOTAL, vOutros, vDesconto As Decimal
            vTotal = 0
            CUSTOTOTAL = 0
            vOutros = 0
            vDesconto = 0

            ' The table is emptied and the grid unbound before dgvProdutos is pointed at
            ' dgvProdutosTMP; any exception from clearing its rows is ignored.
            Me.dtProdutosDGV.Clear()
            Me.dgvProdutos.DataSource = Nothing
            dgvProdutos = dgvProdutosTMP
            Try
                Me.dgvProdutos.Rows.Clear()
            Catch ex As Exception

            End Try

            Me.dgvProdutos.Refresh()

            ' The progress bar counts one step per product row.
            Me.Pb.Maximum = dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count
            Me.Pb.Value = 0
            Me.Pb.Minimum = 0
            Me.Pb.DisplayFormat = "{0}% Aguarde... Carregando Itens do Documento.. !!!"

            Me.Pb.Visible = True

            ' Each ES_PRODUTOS row is copied into dtProdutosDGV under the grid's column names, for
            ' example SFiscalP into NCM. Quant is kept to 4 decimals, VUn1 to 10 and VTot to 2.
            For Each dtEsProdutos As DataRow In dsDadosDocumento.Tables("ES_PRODUTOS").Rows
                rowNew = dtProdutosDGV.NewRow
                rowNew.Item("CProd") = dtEsProdutos.Item("CProd").ToString
                rowNew.Item("ID") = dtEsProdutos.Item("ID").ToString
                rowNew.Item("Ref") = dtEsProdutos.Item("Ref").ToString

                rowNew.Item("NCM") = dtEsProdutos.Item("SFiscalP").ToString
                rowNew.Item("NProd") = dtEsProdutos.Item("NProd").ToString
                rowNew.Item("UN") = dtEsProdutos.Item("UN").ToString
                rowNew.Item("qCOM") = FormatNumber(dtEsProdutos.Item("Quant").ToString, 4)
                rowNew.Item("vUnCom") = FormatNumber(dtEsProdutos.Item("VUn1").ToString, 10)
                rowNew.Item("vProd") = FormatNumber(dtEsProdutos.Item("VTot").ToString, 2)

                rowNew.Item("Tipo") = dtEsProdutos.Item("TPMERC").ToString

                ' Item type "M" puts the value into TProd, and any other type puts it into TServ;
                ' a conversion error leaves both empty.
                Dim valor As Double = 0
                Try
                    valor = rowNew.Item("vProd")
                    If rowNew.Item("Tipo").ToString.Trim = "M" Then
                        rowNew.Item("TProd") = FormatNumber(valor, 2)
                    Else
                        rowNew.Item("TServ") = FormatNumber(valor, 2)
                    End If
                Catch ex As Exception

                End Try
                ' CUSTO, LUCRO and FEDERAIS are read from the BCICMSST, AICMSST and VICMSST
                ' columns, and a failure on any one of them sets all three to 0.
                Try
                    rowNew.Item("CUSTO") = FormatNumber(dtEsProdutos.Item("BCICMSST").ToString, 4)
                    rowNew.Item("LUCRO") = FormatNumber(dtEsProdutos.Item("AICMSST").ToString, 10)
                    rowNew.Item("FEDERAIS") = FormatNumber(dtEsProdutos.Item("VICMSST").ToString, 2)
                Catch ex As Exception
                    rowNew.Item("CUSTO") = 0
                    rowNew.Item("LUCRO") = 0
                    rowNew.Item("FEDERAIS") = 0
                End Try

                vTotal = vTotal + CDec(FormatNumber(dtEsProdutos.Item("VTot").ToString, 2))

                ' A non-numeric ADesc counts as a discount of 0, both in the row and in the
                ' running vDesconto.
                rowNew.Item("vDesc") = FormatNumber(If(IsNumeric(dtEsProdutos.Item("ADesc").ToString) = True, CDbl(dtEsProdutos.Item("ADesc").ToString), 0), 2)
                vDesconto = vDesconto + CDec(FormatNumber(If(IsNumeric(dtEsProdutos.Item("ADesc").ToString) = True, CDbl(dtEsProdutos.Item("ADesc").ToString), 0), 2))

                rowNew.Item("vOutro") = FormatNumber(If(IsNumeric(dtEsProdutos.Item("VOUTRO").ToString) = True, CDbl(dtEsProdutos.Item("VOUTRO").ToString), 0), 2)
                vOutros = vOutros + CDec(FormatNumber(If(IsNumeric(dtEsProdutos.Item("VOUTRO").ToString) = True, CDbl(dtEsProdutos.Item("VOUTRO").ToString), 0), 2))

                rowNew.Item("MI") = FormatNumber(If(IsNumeric(dtEsProdutos.Item("MI").ToString) = True, CDbl(dtEsProdutos.Item("MI").ToString), 0), 2)
                rowNew.Item("CMC") = FormatNumber(If(IsNumeric(dtEsProdutos.Item("CUN").ToString) = True, CDbl(dtEsProdutos.Item("CUN").ToString), 0), 2)
                ' CUSTOTOTAL adds each VTot rounded to 2 decimals, so the displayed total is the
                ' sum of rounded item values.
                CUSTOTOTAL = CUSTOTOTAL + CDec(FormatNumber(If(IsNumeric(dtEsProdutos.Item("VTot").ToString) = True, CDbl(dtEsProdutos.Item("VTot").ToString), 0), 2))

                dtProdutosDGV.Rows.Add(rowNew)
                ' AcceptChanges marks each added row as unchanged, so the loaded items do not look
                ' like pending edits.
                dtProdutosDGV.AcceptChanges()

                ' The bar is wrapped back to 0 when already full, so a step never runs past the
                ' maximum.
                If Pb.Value = Pb.Maximum Then
                    Pb.Value = 0
                End If

                Pb.PerformStep()
            Next
            ' The grid is bound only after every row is added, so it is not redrawn row by row.
            Me.dgvProdutos.DataSource = dtProdutosDGV
            Me.Pb.Value = 0
            Me.Pb.Visible = False

            Me.txtVTotal.Text = FormatNumber(CUSTOTOTAL, 2)
            Me.txtvDescT.Text = FormatNumber(vDesconto, 2)
            Me.txtvOutroT.Text = FormatNumber(vOutros, 2)

            'SUBTOTAL
            Me.txtSubTotal.Text = FormatNumber(CUSTOTOTAL - vDesconto + vOutros, 2)
            ' The previous receipt form is disposed and replaced. It receives the document total,
            ' the person table and the COI table, with temDados False until installments are
            ' loaded.
            oFormRecebimento.Dispose()
            oFormRecebimento = New frmRecebimento
            oFormRecebimento.temDados = False
            oFormRecebimento.txtTotal.Text = FormatNumber(Me.txtVTotal.Text, 2)
            oFormRecebimento.oDtPessoa = dtPessoa
            oFormRecebimento.oDtCoi = dtCOI
            With oFormRecebimento.dgParcelas
                ' Payment code, alias and day values are copied only when the document has
                ' installments; otherwise the receipt form keeps temDados False.
                If dsDadosDocumento.Tables("PARCELAS").Rows.Count > 0 Then
                    Dim nIndex As Integer
                    oFormRecebimento.txtCParc.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Forma").ToString
                    oFormRecebimento.valorAlias = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Alias").ToString
                    oFormRecebimento.valorDias = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("ValorAlias").ToString

                    For Each dtPARCELAS As DataRow In dsDadosDocumento.Tables("PARCELAS").Rows
                        If dsDadosDocumento.Tables("PARCELAS").Rows.Count > 0 Then


                            ' Each installment becomes a grid row stamped with the document
                            ' number. Dias is the day count from the emission date to its due
                            ' date, so a due date 30 days after emission gives 30.
                            nIndex = .Rows.Add
                            .Rows(nIndex).Cells("Documento").Value = Me.txtDoc.Text.Trim
                            Dim startDate As String = Me.dtEmissao.Value
                            Dim dias As Integer = DateDiff("d", startDate, FormatDateTime(CDate(dtPARCELAS.Item("DVenc").ToString), DateFormat.ShortDate))
                            .Rows(nIndex).Cells("Vencimento").Value = FormatDateTime(CDate(dtPARCELAS.Item("DVenc").ToString), DateFormat.ShortDate)
                            .Rows(nIndex).Cells("Dias").Value = dias
                            .Rows(nIndex).Cells("Valor").Value = FormatNumber(dtPARCELAS.Item("Valor").ToString, 2)
                            ' The installment number is what PegaNUmerodeumaString returns after
                            ' the text of the first "-" segment is removed from Doc, zero-filled
                            ' to 3. For Doc "1234-2" the remainder is "-2".
                            Dim doctosPARCELAS As String() = Split(dtPARCELAS.Item("Doc").ToString, "-")
                            Dim primeiro As String = doctosPARCELAS(LBound(doctosPARCELAS))
                            Dim documento = dtPARCELAS.Item("Doc").ToString.Replace(primeiro, "")
                            documento = PegaNUmerodeumaString(documento)
                            .Rows(nIndex).Cells("Parcela").Value = ZeroFill(documento.ToString, 3)
                            ' A positive day count marks the installment as Crediário; zero or a
                            ' past date marks it as Dinheiro.
                            If dias > 0 Then
                                .Rows(nIndex).Cells("Tipo").Value = "Crediário"
                            Else
                                .Rows(nIndex).Cells("Tipo").Value = "Dinheiro"
                            End If
                        Else
                            Exit For
                        End If
                    Next
                    ' Label formas de pagamento
                    oFormRecebimento.txtNParc.Text = dsDadosDocumento.Tables("PARCELAS").Rows.Count
                    'atualizando recebimentos da venda
                    oFormRecebimento.TotalizaParcela()
                    ' temDados is set only after the rows are added and totalled, marking the
                    ' receipt form as holding loaded data.
                    oFormRecebimento.temDados = True
                End If

            End With
            ''''''''TOTAIS ITEM
            Me.VerificaDadosDataGridProdutosVenda()
            Me.TotalizaItem()

            ' blPesquisando marks the form as showing a looked-up document; the Finally block sets
            ' it again whenever a document number is present.
            blPesquisando = True '''Verificando o processamento !!!
        Catch ex As Exception
            ' The progress bar is hidden before the modal message so it does not stay on screen
            ' behind the error.
            Me.Pb.Value = 0
            Me.Pb.Visible = False
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
        Finally
            ' Runs after both success and failure. If txtDoc received a number, even when a later
            ' step failed, the form switches to the first tab and view mode: Novo is disabled,
            ' Editar, Excluir and Imprimir are enabled, and the tags record that state.
            Me.Pb.Value = 0
            Me.Pb.Visible = False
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
#End Region
End Class
