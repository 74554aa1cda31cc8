' Loads a previously saved non-fiscal sale document back into the point-of-sale form. A
' consultation dialog lets the user pick the document and hands back a DataSet. The click handler
' then fills the form from its tables: "Pessoa" drives the customer line and indicator icons,
' "Detalhes" the header fields, "ES_PRODUTOS" the product grid and tax totals, and "PARCELAS" a
' new receipt form. Results are kept in form fields shared with the rest of the partial class,
' such as dsDadosDocumento, dtPessoa, dtProduto, cLocal, oFormRecebimento and blPesquisando. The
' grid is cleared and recalculated before loading and checked and recalculated again once it is
' filled.
Imports System.Drawing.Printing
Imports System.Threading
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports View.Fiscal
Imports Key.Entidades
Imports Wait.BLL


Partial Public Class frmPontodeVendasNaoFiscal

    ''' <summary>
    ''' Every failure after the dialog closes, including the ObterDadosDocumentoExceptions thrown
    ''' here for missing customer or header data, lands in the single Catch and is shown to the user
    ''' as a modal error message.
    ''' </summary>
    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        blJaperguntei = False

        ' The Tag is set to "sim" before the dialog opens and is not set back anywhere in this
        ' method.
        Me.btnPesquisar.Tag = "sim"

        Dim oFormd As New View.NaoFiscal.frmConsultaPDVNaoFiscal

        ' The company table goes to the dialog's type rather than to the oFormd instance, so the
        ' value is shared by every instance of the consultation form.
        View.NaoFiscal.frmConsultaPDVNaoFiscal.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

        ' The dialog receives the same configuration, paths, user, permissions, company and
        ' connection string as this form.
        oFormd.dtConfigGeral = dtConfigGeral
        oFormd._pathApp = _pathApp
        oFormd.executavelUninfe = executavelUninfe

        oFormd.permissaoUsuario = permissaoUsuario
        oFormd.usuario = usuario
        oFormd.DadosEmpresaLogada = DadosEmpresaLogada
        oFormd.LinhaConexao = LinhaConexao

        oFormd.ShowInTaskbar = True
        ' ShowDialog blocks until the user closes the consultation; the chosen document comes back
        ' through oFormd.dsDadosDocumento.
        oFormd.ShowDialog()

        ' The grid is emptied before the result is checked, so even a cancelled search leaves an
        ' empty, recalculated product grid.
        Me.dgvProdutos.Rows.Clear()
        Me.dgvProdutos.Refresh()

        Call VerificaDadosDataGridProdutosVenda()
        recalculaGrid()

        ' Nothing means no document was chosen; the method ends with the form already cleared.
        If oFormd.dsDadosDocumento Is Nothing Then
            Exit Sub
        Else

            ' If any of the named tables is missing, Tables(name) returns Nothing and the first
            ' access throws, which the Catch then reports.
            Me.dsDadosDocumento = oFormd.dsDadosDocumento
            Try
                ' An empty "Pessoa" table goes to the Else branch below, which throws and aborts
                ' the load.
                If Me.dsDadosDocumento.Tables("Pessoa").Rows.Count > 0 Then

                    ' New, empty entities are created on each search. The only document value
                    ' given to the lookup is _Pessoa.IdClifor; the call's own filter arguments are
                    ' empty strings and Nothing.
                    _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo

                    Me._Pessoa = New Key.Entidades.Pessoa
                    Me._Cliente = New Key.Entidades.Cliente
                    Me._Funcionario = New Key.Entidades.Funcionario
                    Me._Fornecedor = New Key.Entidades.Fornecedor

                    Me._Pessoa.IdClifor = Me.dsDadosDocumento.Tables("Pessoa").Rows(0).Item("CClifor").ToString

                    Me._ObterRelacaoPessoas._Pessoa = Me._Pessoa
                    Me._ObterRelacaoPessoas._Cliente = Me._Cliente
                    Me._ObterRelacaoPessoas._Funcionario = Me._Funcionario
                    Me._ObterRelacaoPessoas._Fornecedor = Me._Fornecedor

                    dtPessoa = Me._ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
                    If Me.dtPessoa.Rows.Count = 0 Then
                        ' With no matching customer, the load is aborted only when the document
                        ' names a customer code above zero; a code of zero continues with no
                        ' customer shown.
                        If Me._Pessoa.IdClifor > 0 Then
                            Throw New Vendas.BLL.ObterDadosDocumentoExceptions("Não conseguimos obter os dados da Pessoa envolvida neste documento" & vbNewLine & "Não será possível prosseguir com sua consulta.")

                        End If
                    Else

                        ' Four indicators are put back to their black "p" state first, so icons
                        ' from the previously loaded customer do not carry over.
                        Me.picFazendaCliente.Image = Global.View.NaoFiscal.My.Resources.Resources.FazendaCliente128Preto : Me.picFazendaCliente.Tag = "p"
                        Me.picObsdoCliente.Image = Global.View.NaoFiscal.My.Resources.Resources.detalhes128Preto : Me.picObsdoCliente.Tag = "p"
                        Me.picFaturarAcima.Image = Global.View.NaoFiscal.My.Resources.Resources.faturarAcimade128preto : Me.picFaturarAcima.Tag = "p"
                        Me.picVIp.Image = Global.View.NaoFiscal.My.Resources.Resources.vip128Preto : Me.picVIp.Tag = "p"

                        If Me.dtPessoa.Rows.Count > 0 Then

                            ' Shows the customer code passed through ZeroFill with width 5,
                            ' followed by two spaces and the name.
                            Me.txtCClifor.Text = ZeroFill(Me.dtPessoa.Rows(0).Item("CClifor").ToString, 5) & "  " & Me.dtPessoa.Rows(0).Item("NClifor").ToString

                            ' When the customer code contains "CONSUMIDOR", the local, billing,
                            ' notes, billing-limit, grade and lock indicators are all skipped.
                            If Not Me.dtPessoa.Rows(0).Item("CClifor").ToString.Contains("CONSUMIDOR") Then

                                If Me.dtPessoa.Rows.Count > 0 Then
                                    ' Val turns the local code into a number before CInt: "12"
                                    ' gives 12, "12abc" also gives 12, and "abc" or an empty value
                                    ' gives 0, which skips the local lookup.
                                    If CInt(Val(Me.dsDadosDocumento.Tables("Detalhes").Rows(0).Item("clOCAL"))) > 0 Then
                                        Me._LocalCliente = New Cadastro.BLL.ObterLocalClienteBo

                                        Me.dtLocalCliente = Me._LocalCliente.ObterLocaisCliente(Me.dtPessoa.Rows(0).Item("CClifor").ToString, "", CInt(Val(Me.dsDadosDocumento.Tables("Detalhes").Rows(0).Item("clOCAL"))), "", "", "")

                                        If Me.dtLocalCliente.Rows.Count > 0 Then
                                            ' cLocal changes only when a local is found; otherwise
                                            ' it keeps whatever value it held before.
                                            Me.cLocal = Me.dtLocalCliente.Rows(0).Item("CLocal").ToString
                                        End If
                                        Me._LocalCliente = Nothing
                                        GC.Collect()

                                        If Me.dtLocalCliente.Rows.Count > 0 Then
                                            ' The farm icon turns to its "v" state only when the
                                            ' lookup returned at least one local.
                                            Me.picFazendaCliente.Image = Global.View.NaoFiscal.My.Resources.Resources.FazendaCliente128Vende : Me.picFazendaCliente.Tag = "v"
                                        End If
                                    End If

                                End If

                                ' The billing icon needs both the street and the neighbourhood to
                                ' be non-empty; And evaluates both sides.
                                If Me.dtPessoa.Rows(0).Item("EndCob").ToString <> "" And Me.dtPessoa.Rows(0).Item("BairCob").ToString <> "" Then
                                    Me.picEnderecoCobranca.Image = Global.View.NaoFiscal.My.Resources.Resources.cobranca128Verde : Me.picEnderecoCobranca.Tag = "v"
                                End If

                                If Me.dtPessoa.Rows(0).Item("Obs").ToString <> "" Then
                                    Me.picObsdoCliente.Image = Global.View.NaoFiscal.My.Resources.Resources.detalhes128Verde : Me.picObsdoCliente.Tag = "v"
                                End If

                                ' The billing-limit icon turns red ("vv") whenever isNumero
                                ' returns more than zero for FatuAcimaDE.
                                If isNumero(Me.dtPessoa.Rows(0).Item("FatuAcimaDE").ToString) > 0 Then
                                    Me.picFaturarAcima.Image = Global.View.NaoFiscal.My.Resources.Resources.faturarAcimade128Vermelho : Me.picFaturarAcima.Tag = "vv"
                                End If

                                If Me.dtPessoa.Rows(0).Item("Conc").ToString <> "" Then
                                    ' Grades map to icon and tag pairs: A is blue "a", B is green
                                    ' "v" and C is red "vv". Any other grade keeps the black icon
                                    ' set above.
                                    Select Case Me.dtPessoa.Rows(0).Item("Conc").ToString
                                        Case "A"
                                            Me.picVIp.Image = Global.View.NaoFiscal.My.Resources.Resources.vip128Azul : Me.picVIp.Tag = "a"
                                        Case "B"
                                            Me.picVIp.Image = Global.View.NaoFiscal.My.Resources.Resources.vip128Verde : Me.picVIp.Tag = "v"
                                        Case "C"
                                            Me.picVIp.Image = Global.View.NaoFiscal.My.Resources.Resources.vip128Vermelho : Me.picVIp.Tag = "vv"
                                    End Select
                                End If


                                ' CBool on a DBNull Lock value throws InvalidCastException, which
                                ' aborts the load through the Catch. The status icon changes only
                                ' for a locked customer.
                                If CBool(Me.dtPessoa.Rows(0).Item("Lock")) Then
                                    Me.picStatus.Image = Global.View.NaoFiscal.My.Resources.Resources.StatusBloqueado128
                                    Me.picStatus.Tag = "vv"
                                End If

                            End If
                        End If



                    End If

                Else
                    Throw New Vendas.BLL.ObterDadosDocumentoExceptions("Não conseguimos obter os dados da Pessoa envolvida neste documento" & vbNewLine & "Não será possível prosseguir com sua consulta.")

                End If

                If dsDadosDocumento.Tables("Detalhes").Rows.Count > 0 Then
                    ' FindString returns -1 when no item starts with the zero-filled cost-centre
                    ' code, and assigning -1 leaves the combo with no selection.
                    Dim i As Integer = Me.cboCCusto.FindString(ZeroFill(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCusto").ToString, 5))
                    Me.cboCCusto.SelectedIndex = i
                    ' The emission date is stored as a short-date string; the installment loop
                    ' later measures each due date against it.
                    Me.dtEmissao = FormatDateTime(CDate(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("DEmis").ToString), DateFormat.ShortDate)
                    Me.txtDoc.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Doc").ToString

                    ' Either note being present is enough. The two notes are joined with one
                    ' space, so a single note gets a trailing or leading space.
                    If dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Obs").ToString <> "" Or dsDadosDocumento.Tables("Detalhes").Rows(0).Item("ObsTrib").ToString <> "" Then
                        Me.txtObsDiversas.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Obs").ToString & " " & dsDadosDocumento.Tables("Detalhes").Rows(0).Item("ObsTrib").ToString
                    End If

                Else
                    Throw New Vendas.BLL.ObterDadosDocumentoExceptions("Não conseguimos obter os dados dos Detalhes deste documento" & vbNewLine & "Não será possível prosseguir com sua consulta.")

                End If

                ' Running totals for the document. Each one adds the same 2-decimal value shown in
                ' the matching cell, so the sums agree with the visible grid.
                Dim BCICMS As Decimal = 0
                Dim VICMS As Decimal = 0
                Dim BCICMSST As Decimal = 0

                Dim BCIPI As Decimal = 0
                Dim VIPI As Decimal = 0
                Dim VICMSST As Decimal = 0
                Dim VTotProduto As Decimal = 0
                Dim VFrete As Decimal = 0
                Dim VDesc As Decimal = 0
                Dim VSeg As Decimal = 0
                Dim VOutro As Decimal = 0
                Dim VTotal As Decimal = 0

                ' The wait window is closed both after a successful load and in Finally, so an
                ' exception does not leave it open.
                Wait.BLL.Wait.Show("Carregando Itens do Documento..")

                ' Each document item adds one grid row, and the cells are filled from both the
                ' item row and the product register.
                For Each dr As DataRow In dsDadosDocumento.Tables("ES_PRODUTOS").Rows
                    With dgvProdutos
                        Dim i As Integer = .Rows.Add

                        .Rows(i).Cells("cProd").Value = dr("CProd").ToString()

                        Dim obtProd As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
                        ' The product register is queried once per item by its numeric code.
                        ' Rows(0) of the result is read below without a check, so a product
                        ' missing from the register raises an exception and the remaining items
                        ' are not loaded.
                        dtProduto = obtProd.ObterRelacaoProdutos(LinhaConexao, "", CInt(Val(dr("CProd").ToString)), "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                        obtProd = Nothing
                        GC.Collect()

                        .Rows(i).Cells("ID").Value = dr("ID").ToString()
                        .Rows(i).Cells("Ref").Value = dr("Ref").ToString()
                        .Rows(i).Cells("NCM").Value = dr("SFiscalP").ToString()
                        .Rows(i).Cells("NProd").Value = dr("NProd").ToString()
                        .Rows(i).Cells("UN").Value = dr("UN").ToString()
                        ' Quantity is shown with 4 decimals, unit price with 10 and line total
                        ' with 2.
                        .Rows(i).Cells("qCOM").Value = FormatNumber(dr("Quant").ToString, 4)
                        .Rows(i).Cells("vUnCom").Value = FormatNumber(dr("VUn1").ToString, 10)
                        .Rows(i).Cells("vProd").Value = FormatNumber(dr("VTot").ToString, 2)

                        ' The total adds the rounded line value: items of 10.004 and 5.338 add
                        ' 0.00-rounded values 10.00 and 5.34, giving 15.34.
                        VTotProduto = VTotProduto + CDec(FormatNumber(dr("VTot").ToString, 2))

                        .Rows(i).Cells("CST").Value = dr("CST").ToString()
                        .Rows(i).Cells("CFOP").Value = dr("CCFOP").ToString()

                        ' The taxable quantity and unit cells are filled only when isNumero
                        ' reports a value above zero for QTRIB; otherwise they stay empty.
                        If isNumero(dr("QTRIB").ToString) > 0 Then
                            .Rows(i).Cells("Qtrib").Value = FormatNumber(If(IsNumeric(dr("QTRIB").ToString()), CDbl(dr("QTRIB").ToString()), 0), 4)
                            .Rows(i).Cells("VUnTrib").Value = FormatNumber(If(IsNumeric(dr("VUNTRIB").ToString()), CDbl(dr("VUNTRIB").ToString()), 0), 10)

                        End If

                        ' These four cells come from the product register, not the document:
                        ' RETVD, CprodForn, Espe and CBarra.
                        .Rows(i).Cells("CEST").Value = dtProduto.Rows(0).Item("RETVD").ToString
                        .Rows(i).Cells("ANP").Value = dtProduto.Rows(0).Item("CprodForn").ToString
                        .Rows(i).Cells("cEANTrib").Value = dtProduto.Rows(0).Item("Espe").ToString
                        .Rows(i).Cells("cEAN").Value = dtProduto.Rows(0).Item("CBarra").ToString
                        .Rows(i).Cells("uTrib").Value = dr("UN").ToString
                        .Rows(i).Cells("vFrete").Value = If(IsNumeric(dr("vFrete").ToString), FormatNumber(dr("vFrete").ToString, 2), 0)

                        ' VFrete is assigned rather than added, so after the loop it holds only
                        ' the last item's freight.
                        VFrete = If(IsNumeric(dr("vFrete").ToString), CDbl(dr("vFrete").ToString), 0)

                        .Rows(i).Cells("vDesc").Value = FormatNumber(If(IsNumeric(dr("ADesc").ToString()), CDbl(dr("ADesc").ToString), 0), 2)

                        ' VDesc, VSeg and VOutro accumulate per item, but none of them enters
                        ' VTotal in this method.
                        VDesc += CDec(FormatNumber(If(IsNumeric(dr("ADesc").ToString()), CDbl(dr("ADesc").ToString), 0), 2))

                        .Rows(i).Cells("vSeg").Value = FormatNumber(If(IsNumeric(dr("VSEGURO").ToString), CDbl(dr("VSEGURO").ToString), 0), 2)

                        VSeg += CDec(FormatNumber(If(IsNumeric(dr("VSEGURO").ToString), CDbl(dr("VSEGURO").ToString), 0), 2))

                        .Rows(i).Cells("vOutro").Value = FormatNumber(If(IsNumeric(dr("VOUTRO").ToString), CDbl(dr("VOUTRO").ToString), 0), 2)

                        VOutro += CDec(FormatNumber(If(IsNumeric(dr("VOUTRO").ToString), CDbl(dr("VOUTRO").ToString), 0), 2))

                        .Rows(i).Cells("MI").Value = FormatNumber(If(IsNumeric(dr("MI").ToString()), CDbl(dr("MI").ToString()), 0), 2)
                        ' The MI value read from the document is overwritten a few lines below
                        ' with the fixed text "0,00".
                        .Rows(i).Cells("CMC").Value = FormatNumber(If(IsNumeric(dr("CUN").ToString()), CDbl(dr("CUN").ToString()), 0), 2)

                        ' Margem de Incrementro
                        .Rows(i).Cells("MI").Value = "0,00"

                        ' Every loaded item gets indTot "1", and cEnq is fixed at "999" further
                        ' down.
                        .Rows(i).Cells("indTot").Value = "1"
                        'vTotTrib
                        .Rows(i).Cells("vTotTrib").Value = dtProduto.Rows(0).Item("RETVD").ToString
                        ' The origin cell uses ORIG_MERC from the product register. The document's
                        ' Origem1 goes into a separate cell at the end of the row.
                        .Rows(i).Cells("orig").Value = dtProduto.Rows(0).Item("ORIG_MERC").ToString

                        '--------------------ICMS-------------------
                        .Rows(i).Cells("vBC").Value = FormatNumber(If(IsNumeric(dr("BCICMS").ToString), CDbl(dr("BCICMS").ToString()), 0), 2)
                        ' Only the ICMS base, ICMS value and ICMS ST base and value are
                        ' accumulated; rates and pRedBC are shown per row only.
                        BCICMS += CDec(FormatNumber(If(IsNumeric(dr("BCICMS").ToString), CDbl(dr("BCICMS").ToString()), 0), 2))
                        .Rows(i).Cells("pICMS").Value = FormatNumber(If(IsNumeric(dr("AICMS").ToString), CDbl(dr("AICMS").ToString), 0), 2)
                        .Rows(i).Cells("vBCST").Value = FormatNumber(If(IsNumeric(dr("BCICMSST").ToString), CDbl(dr("BCICMSST").ToString), 0), 2)
                        BCICMSST += CDec(FormatNumber(If(IsNumeric(dr("BCICMSST").ToString), CDbl(dr("BCICMSST").ToString), 0), 2))
                        .Rows(i).Cells("vICMS").Value = FormatNumber(If(IsNumeric(dr("VICMS").ToString), CDbl(dr("VICMS").ToString), 0), 2)
                        VICMS += CDec(FormatNumber(If(IsNumeric(dr("VICMS").ToString), CDbl(dr("VICMS").ToString), 0), 2))
                        .Rows(i).Cells("pICMSST").Value = FormatNumber(If(IsNumeric(dr("AICMSST").ToString), CDbl(dr("AICMSST").ToString), 0), 2)
                        .Rows(i).Cells("vICMSST").Value = FormatNumber(If(IsNumeric(dr("VICMSST").ToString), CDbl(dr("VICMSST").ToString), 0), 2)
                        VICMSST += CDec(FormatNumber(If(IsNumeric(dr("VICMSST").ToString), CDbl(dr("VICMSST").ToString), 0), 2))
                        .Rows(i).Cells("pRedBC").Value = FormatNumber(If(IsNumeric(dr("PRBCICMS").ToString), CDbl(dr("PRBCICMS").ToString()), 0), 2)
                        .Rows(i).Cells("pRedBCST").Value = 0
                        '---------------------------------------------

                        .Rows(i).Cells("cEnq").Value = "999"
                        '-----------------------IPI--------------------
                        .Rows(i).Cells("vBCIPI").Value = FormatNumber(If(IsNumeric(dr("BCIPI").ToString), CDbl(dr("BCIPI").ToString()), 0), 2)
                        ' The IPI base and value are accumulated, and VIPI later enters VTotal.
                        BCIPI += CDec(FormatNumber(If(IsNumeric(dr("BCIPI").ToString), CDbl(dr("BCIPI").ToString()), 0), 2))
                        .Rows(i).Cells("pIPI").Value = FormatNumber(If(IsNumeric(dr("AIPI").ToString), CDbl(dr("AIPI").ToString()), 0), 2)
                        .Rows(i).Cells("vIPI").Value = FormatNumber(If(IsNumeric(dr("VIPI").ToString), CDbl(dr("VIPI").ToString()), 0), 2)
                        VIPI += CDec(FormatNumber(If(IsNumeric(dr("VIPI").ToString), CDbl(dr("VIPI").ToString()), 0), 2))
                        '----------------------------------------------

                        .Rows(i).Cells("qUnid").Value = "0"
                        .Rows(i).Cells("vUnid").Value = "0"
                        .Rows(i).Cells("CSTCOFINS").Value = dr("CSTCOFINS").ToString()
                        ' The document's CST values written here are immediately replaced by the
                        ' register's values: the register's CSTPIS goes into the CSTCOFINS cell
                        ' and its CSTCOFINS into the CSTPIs cell.
                        .Rows(i).Cells("CSTPIs").Value = dr("CSTPIS").ToString()

                        ' DADOS dos CSTS do Cadastro do PRdouto
                        .Rows(i).Cells("CSTCOFINS").Value = dtProduto.Rows(0).Item("CSTPIS").ToString
                        .Rows(i).Cells("CSTPIs").Value = dtProduto.Rows(0).Item("CSTCOFINS").ToString

                        ' Cost, profit and federal-tax cells are reset to zero for loaded items.
                        .Rows(i).Cells("CUSTO").Value = FormatNumber(0, 2)
                        .Rows(i).Cells("LUCRO").Value = FormatNumber(0, 2)
                        .Rows(i).Cells("FEDERAIS").Value = FormatNumber(0, 2)

                        '-----------------------PIS------------------------
                        .Rows(i).Cells("vBCPis").Value = FormatNumber(If(IsNumeric(dr("VTot").ToString()), CDbl(dr("VTot").ToString), 0), 2)
                        .Rows(i).Cells("pPis").Value = FormatNumber(0, 2)
                        .Rows(i).Cells("VPis").Value = FormatNumber(0, 2)
                        '--------------------------------------------------

                        '-----------------------COFINS---------------------
                        .Rows(i).Cells("vBCCOFINS").Value = FormatNumber(If(IsNumeric(dr("VTot").ToString), CDbl(dr("VTot").ToString), 0), 2)
                        .Rows(i).Cells("pCOFINS").Value = FormatNumber(0, 2)
                        .Rows(i).Cells("vCOFINS").Value = FormatNumber(0, 2)
                        '--------------------------------------------------


                        VTotal = CDec(FormatNumber(VTotProduto + VIPI + VICMSST, 2))

                        'FECEP
                        .Rows(i).Cells("vBCUFDest").Value = FormatNumber(0, 2)
                        ' The interstate and destination-state fields are all zero for loaded
                        ' items.
                        .Rows(i).Cells("pFCPUFDest").Value = FormatNumber(0, 2)
                        .Rows(i).Cells("pICMSUFDest").Value = FormatNumber(0, 2)
                        .Rows(i).Cells("pICMSInter").Value = FormatNumber(0, 2)

                        .Rows(i).Cells("pICMSInterPart").Value = FormatNumber(0, 2)
                        .Rows(i).Cells("vFCPUFDest").Value = FormatNumber(0, 2)
                        .Rows(i).Cells("vICMSUFRemet").Value = FormatNumber(0, 2)
                        .Rows(i).Cells("Origem1").Value = dr("Origem1").ToString

                    End With
                Next


                ' VTotal is recomputed on each pass as products plus IPI plus ICMS ST: 100.00 +
                ' 5.00 + 2.50 shows 107.50. With no items it stays 0.
                txtVTotal.Text = FormatNumber(VTotal, 2)

                ' With no installments, no receipt form is created. With more than one, an
                ' installment grid is built; with exactly one, its value goes into the receipt
                ' form's other-payment box.
                If Me.dsDadosDocumento.Tables("PARCELAS").Rows.Count > 0 Then
                    If Me.dsDadosDocumento.Tables("PARCELAS").Rows.Count > 1 Then

                        ' A new receipt form and a new installment form are created on every
                        ' search, replacing the ones from any earlier document.
                        Me.oFormRecebimento = New frmRecebimentoPDV
                        Me.oFormRecebimento.oFormParcelas = New frmRecebimento

                        With Me.oFormRecebimento.oFormParcelas.dgParcelas

                            If Me.dsDadosDocumento.Tables("PARCELAS").Rows.Count > 0 Then
                                ' Payment form, alias and alias value are taken from the header
                                ' row; valorDias receives the ValorAlias column.
                                Me.oFormRecebimento.oFormParcelas.txtCParc.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Forma").ToString
                                Me.oFormRecebimento.oFormParcelas.valorAlias = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Alias").ToString
                                Me.oFormRecebimento.oFormParcelas.valorDias = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("ValorAlias").ToString


                                For Each dr As DataRow In Me.dsDadosDocumento.Tables("PARCELAS").Rows
                                    Dim i As Integer
                                    If Me.dsDadosDocumento.Tables("PARCELAS").Rows.Count > 0 Then
                                        i = .Rows.Add
                                        .Rows(i).Cells("Documento").Value = txtDoc.Text.Trim

                                        Dim menor As String = Me.dtEmissao
                                        Dim maior As String = FormatDateTime(CDate(dr("DVenc").ToString), DateFormat.ShortDate)
                                        ' Days run from the stored emission date to the due date,
                                        ' so a due date 30 days after emission gives 30.
                                        Dim dias As Integer = DateDiff("d", menor, maior)

                                        .Rows(i).Cells("Vencimento").Value = FormatDateTime(CDate(dr("DVenc").ToString), DateFormat.ShortDate)
                                        .Rows(i).Cells("Dias").Value = dias
                                        .Rows(i).Cells("Valor").Value = FormatNumber(dr("Valor").ToString, 2)

                                        Dim str() = Split(dr("Doc").ToString, "-")
                                        ' The first "-"-separated piece of Doc is removed from the
                                        ' whole text: "1234-3" leaves "-3". Replace removes every
                                        ' occurrence, so "12-12" leaves only "-".
                                        Dim par As String = str(LBound(str))

                                        par = dr("Doc").ToString.Replace(par, "")
                                        par = PegaNUmerodeumaString(par)
                                        ' Whatever PegaNUmerodeumaString returns for the remainder
                                        ' is zero-filled to width 2.
                                        .Rows(i).Cells("Parcela").Value = ZeroFill(par.ToString, 2)

                                        ' Any due date after emission makes the installment
                                        ' "Crediário"; a due date on or before emission makes it
                                        ' "Dinheiro".
                                        If dias > 0 Then
                                            .Rows(i).Cells("Tipo").Value = "Crediário"
                                        Else
                                            .Rows(i).Cells("Tipo").Value = "Dinheiro"
                                        End If
                                    Else
                                        Exit For
                                    End If

                                Next
                                ' The installment count goes into txtNParc, and temDados marks the
                                ' installment form as already filled.
                                Me.oFormRecebimento.oFormParcelas.txtNParc.Text = dsDadosDocumento.Tables("PARCELAS").Rows.Count
                                Me.oFormRecebimento.oFormParcelas.temDados = True

                                ' The receipt form gets a reference to the same grid object, so
                                ' both forms read the same installment rows.
                                Me.oFormRecebimento.dgParcelas = Me.oFormRecebimento.oFormParcelas.dgParcelas

                            End If
                        End With

                    Else

                        Me.oFormRecebimento = New frmRecebimentoPDV

                        For Each dr As DataRow In Me.dsDadosDocumento.Tables("PARCELAS").Rows
                            If Me.dsDadosDocumento.Tables("PARCELAS").Rows.Count > 0 Then
                                ' The single installment's formatted value is appended to
                                ' txtOutros on the newly created receipt form.
                                Me.oFormRecebimento.txtOutros.Text &= FormatNumber(dr("Valor").ToString, 2)
                            Else
                                Exit For
                            End If
                        Next
                    End If
                End If

                Me.txtCCoi.Text = Me.dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCoi").ToString.Trim

                ' The trimmed COI code from the header row is displayed and passed to RelacaoCOI
                ' with the flags True and False.
                Call RelacaoCOI(Me.dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCoi").ToString.Trim, True, False)

                ' The same verification and recalculation run before loading now run again over
                ' the filled grid.
                Call VerificaDadosDataGridProdutosVenda()
                Call recalculaGrid()

                ' blPesquisando becomes True only after a complete load; an exception anywhere
                ' above leaves it unchanged.
                blPesquisando = True

                Wait.BLL.Wait.Close()

            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                Wait.BLL.Wait.Close()
            End Try
        End If
    End Sub



End Class
