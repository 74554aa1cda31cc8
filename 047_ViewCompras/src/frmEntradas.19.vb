' Loads purchase-entry documents into the entries form, either as a filtered list with grand
' totals or as one full document opened for editing. CarregarEntradas reads filter values from the
' form's text boxes, letting its optional arguments fill in when a box is empty, and queries
' ObterRelacaoComprasBo. In list mode it binds the result and sums document values. In edit mode
' it takes the first matching row and fetches that document's detail tables through
' ObterDadosDocumentoBo. It then fills the header, the GNRE guide fields, the observation, freight
' and installment child forms, and the product grid, whose totals it accumulates row by row.
Imports Vendas.BLL
Imports Solar
Imports Solar.Utilitario
Imports System.Runtime.InteropServices
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Drawing
Imports System.Drawing.Printing
Imports Loguin.Entidades
Imports Loguin.BLL
Imports Key.Entidades
Imports Compras.BLL
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the entries form from the filters. When navariavel is False it shows a wait box and
    ''' rebinds the entries list; when True it opens the first match in the edit tab and ends
    ''' through Exit Sub. numeroNF and serieNF are used only when the matching text box is empty or
    ''' non-positive. oCClifor is overridden by a positive code typed in txtCCLiforNF. tudooo drops
    ''' the date range by passing Nothing dates. TipoNF and id are handed to the query unchanged.
    ''' </summary>
    Sub CarregarEntradas(Optional id As Int32 = 0, Optional navariavel As Boolean = False, Optional numeroNF As String = "", Optional serieNF As String = "", Optional oCClifor As Integer = 0, Optional tudooo As Boolean = False, Optional TipoNF As String = "")


        ' Clears the state of any previously opened document first, so a failed load does not
        ' leave the old product grid, delete button or origin values active.
        Me.dgvProdutos2.DataSource = Nothing
        btnExcluir.Enabled = False

        aOrigem = ""
        origemEntrada = ""
        Me.VerificaDadosGridViewProdutos2()

        If navariavel = False Then

            ' The wait box opens only in list mode, and the Catch and Finally blocks close it only
            ' under the same condition, so the two stay paired.
            Wait.BLL.Wait.Show("Aguarde..." & vbCrLf & "Carregando Documento.")

        End If


        txtGuiaGNRE.Items.Clear()

        ' A new business object is built on every call and set to Nothing in Finally, including
        ' after the early Exit Sub, because Finally always runs.
        _ObterEntradas = New ObterRelacaoComprasBo

        Dim vDoc As Double = 0
        Dim vDocDevol As Double = 0

        Try

            If navariavel = False Then


                ' Only list mode clears and rebinds the grid. In edit mode dgEntradas stays bound
                ' to the earlier table object, and dtEntradas is replaced by the query below, so
                ' the visible list does not change.
                Me.dtEntradas.Clear()
                dgEntradas.DataSource = dtEntradas

            End If
            ' Reads row 0 of the selected-company table. If that table is empty this throws, and
            ' the outer Catch reports it as an unexpected error.
            caminhoPadraoDownload = dt_uninfeEmpresaSelecionada.Rows(0)("PastaDownloadNFeDest").ToString


            Dim vCClifor As Integer = oCClifor
            Dim vSNF As Integer = 0
            Dim vNNF As Integer = 0
            Dim vCCoo As Integer = 0

            Dim vTot As Double = 0
            Dim vRespon As String = ""
            Dim vOrigem As String = ""
            Dim vCChave As String = ""
            Dim vOperacao As String = ""

            ' Takes the first five characters of txtCCLiforNF as a client code. For example "00042
            ' NAME" gives 42, which replaces oCClifor.
            If Val(ExtencaoSolar.Left(Me.txtCCLiforNF.Text.Trim, 5)) > 0 Then
                vCClifor = Val(ExtencaoSolar.Left(Me.txtCCLiforNF.Text.Trim, 5))
            End If

            ' When the box has text but no positive leading code, the whole text is sent as a
            ' search key instead of a client code.
            If Me.txtCCLiforNF.Text.Trim <> "" And Val(vCClifor) <= 0 Then
                vCChave = Me.txtCCLiforNF.Text.Trim
            End If


            ' A positive series typed in txtSNF wins over the serieNF argument. The number block
            ' below follows the same rule with txtNNF and numeroNF.
            If Val(Me.txtSNF.Text.Trim) > 0 OrElse serieNF.Trim <> "" Then
                If Val(Me.txtSNF.Text.Trim) > 0 Then
                    vSNF = Me.txtSNF.Text.Trim
                Else
                    vSNF = Val(serieNF.Trim)
                End If
                If vSNF.ToString.Trim = "" Then
                    vSNF = serieNF.Trim
                End If
            End If

            If Val(Me.txtNNF.Text.Trim) > 0 OrElse numeroNF.Trim <> "" Then
                If Val(Me.txtNNF.Text.Trim) > 0 Then
                    vNNF = Me.txtNNF.Text.Trim
                Else
                    vNNF = Val(numeroNF.Trim)
                End If
                If vNNF.ToString.Trim = "" Then
                    vNNF = numeroNF.Trim
                End If


            End If


            Dim vChaveNfe As String = ""
            ' Val reads only leading digits, so the access key filter is applied only when the
            ' typed key starts with a non-zero numeric value.
            If Val(txtCHaveNF.Text.Trim) > 0 Then
                vChaveNfe = txtCHaveNF.Text.Trim
            End If


            If ExtencaoSolar.isNumero(Me.txtVNF.Text.Trim) > 0 Then
                vTot = ExtencaoSolar.isNumero(Me.txtVNF.Text.Trim)
            End If

            If Me.txtResponsavel.Text.Trim <> "" Then
                vRespon = Me.txtResponsavel.Text.Trim
            End If

            If Me.txtOrigemNF.Text.Trim <> "" Then
                vOrigem = Me.txtOrigemNF.Text.Trim
            End If


            If Me.txtOperacao.Text.Trim <> "" Then
                ' Non-numeric text is kept as typed. Numeric text goes through Val back into the
                ' string, so "05" becomes "5".
                If Not IsNumeric(Me.txtOperacao.Text.Trim) = True Then
                    vOperacao = Me.txtOperacao.Text.Trim

                Else

                    vOperacao = Val(Me.txtOperacao.Text.Trim)

                End If

            End If

            ' Both calls are the same except for the dates. The tudooo call passes Nothing for
            ' both, so the date range is dropped. The argument vNNF = 0 is a Boolean that is True
            ' when no document number was given. cboFiltrarPor index 0 filters on the "Dmov"
            ' column and any other index on "DEmis".
            If tudooo = True Then

                dtEntradas = _ObterEntradas.ObterRelacaoCompras(Nothing, Nothing, ObterRelacaoComprasBo.oQueBuscar.PorData, "", vCClifor, vNNF = 0, vSNF, vNNF, vTot, vChaveNfe, vRespon, vOrigem, id, vCChave, vOperacao, If(Me.cboFiltrarPor.SelectedIndex = 0, "Dmov", "DEmis"), TipoNF)

            Else

                dtEntradas = _ObterEntradas.ObterRelacaoCompras(CDate(FormatDateTime(Me.dtInicio.Value, DateFormat.ShortDate)), CDate(FormatDateTime(Me.dtFim.Value, DateFormat.ShortDate)), ObterRelacaoComprasBo.oQueBuscar.PorData, "", vCClifor, vNNF = 0, vSNF, vNNF, vTot, vChaveNfe, vRespon, vOrigem, id, vCChave, vOperacao, If(Me.cboFiltrarPor.SelectedIndex = 0, "Dmov", "DEmis"), TipoNF)

            End If

            ' The empty-result label is shown when the query returns no rows. In edit mode that
            ' same case raises the exception further down.
            If dtEntradas.Rows.Count > 0 Then

                Me.lblMensagem.Visible = False

            Else

                Me.lblMensagem.Visible = True

            End If

            ' Edit mode always uses only row 0 of the result, so a filter that matches several
            ' entries opens just the first one returned.
            If navariavel Then

                If dtEntradas.Rows.Count > 0 Then

                    _ObterDadosDocumento = New ObterDadosDocumentoBo

                    Try

                        ' The first row's origin, Doc, CClifor and ID, together with the form's
                        ' date range and the same date column, identify the document whose detail
                        ' tables are loaded.
                        origemEntrada = dtEntradas.Rows(0)("Origem").ToString

                        ' Any exception from this call is ignored, and the code continues to read
                        ' dsDadosDocumento afterwards.
                        dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(CDate(FormatDateTime(Me.dtInicio.Value, DateFormat.ShortDate)), CDate(FormatDateTime(Me.dtFim.Value, DateFormat.ShortDate)), dtEntradas.Rows(0)("Doc").ToString, "", "ENTRADA", origemEntrada, False, Val(dtEntradas.Rows(0)("CClifor").ToString.Trim), False, False, dtEntradas.Rows(0)("ID").ToString, If(Me.cboFiltrarPor.SelectedIndex = 0, "Dmov", "DEmis"))

                    Catch ex As Exception

                    End Try


                    ' A non-blank DAR selects the first cboTipo entry. Otherwise the type is
                    ' matched by text, and FindString returns -1 when nothing matches, which
                    ' leaves no item selected.
                    sCaminProt = dsDadosDocumento.Tables("Detalhes").Rows(0)("DAR").ToString

                    If sCaminProt.Trim <> "" Then
                        Me.cboTipo.SelectedIndex = 0
                    Else


                        Dim itemIndex As Integer = cboTipo.FindString((dsDadosDocumento.Tables("Detalhes").Rows(0)("TipoNF").ToString.Trim))
                        'set the selected index to the combo item
                        cboTipo.SelectedIndex = itemIndex

                    End If


                    cboCOi.Text = dsDadosDocumento.Tables("Detalhes").Rows(0)("CCoi").ToString.Trim
                    ' CInt raises an error on a non-numeric CCoi, and that error goes to the outer
                    ' Catch.
                    RelacaoCOI(CInt(dsDadosDocumento.Tables("Detalhes").Rows(0)("CCoi").ToString.Trim), False, True)

                    ' The person lookup gets the document's person only through the IdClifor set
                    ' on _Pessoa and these four assigned objects; the query call itself passes
                    ' empty arguments.
                    If dsDadosDocumento.Tables("Pessoa").Rows.Count > 0 Then


                        _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo

                        _Pessoa = New Pessoa

                        _Cliente = New Cliente
                        _Funcionario = New Funcionario
                        _mFornecedor = New Fornecedor

                        _Pessoa.IdClifor = dsDadosDocumento.Tables("Pessoa").Rows(0)("CClifor").ToString

                        _ObterRelacaoPessoas._Pessoa = _Pessoa
                        _ObterRelacaoPessoas._Cliente = _Cliente
                        _ObterRelacaoPessoas._Funcionario = _Funcionario
                        _ObterRelacaoPessoas._Fornecedor = _mFornecedor


                        dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

                        ' An empty person result stops the load with
                        ' ObterDadosDocumentoExceptions. The outer Catch shows its message in the
                        ' modal box.
                        If Me.dtPessoa.Rows.Count = 0 Then

                            Throw New ObterDadosDocumentoExceptions("Não conseguimos obter os dados da Pessoa envolvida neste documento" & vbCrLf & "Não será possível prosseguir com sua consulta.")

                        End If

                        If dtPessoa.Rows.Count > 0 Then

                            ' Shows the client as the code passed through ZeroFill with width 5,
                            ' then two spaces, then the name.
                            txtCClifor.Text = ExtencaoSolar.ZeroFill(dtPessoa.Rows(0)("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0)("NClifor").ToString

                        End If


                        If dsDadosDocumento.Tables("Detalhes").Rows.Count > 0 Then

                            idEntrada = dsDadosDocumento.Tables("Detalhes").Rows(0)("ID").ToString
                            origemEntrada = dsDadosDocumento.Tables("Detalhes").Rows(0)("Origem").ToString

                            txtDoc.Text = dsDadosDocumento.Tables("Detalhes").Rows(0)("Doc").ToString
                            txtSerie.Text = dsDadosDocumento.Tables("Detalhes").Rows(0)("Serie").ToString

                            sChaveNfe = dsDadosDocumento.Tables("Detalhes").Rows(0)("CHVNFE").ToString

                            txtChaveEditar.Text = sChaveNfe.Trim

                            sCaminProt = dsDadosDocumento.Tables("Detalhes").Rows(0)("DAR").ToString


                            ' NUM_DA holds guide numbers separated by "|". For example "111|222"
                            ' adds two combo items, and the first one is selected.
                            If dsDadosDocumento.Tables("Detalhes").Rows(0)("NUM_DA").ToString.Trim <> "" Then
                                Dim aNumeros As String = dsDadosDocumento.Tables("Detalhes").Rows(0)("NUM_DA").ToString.Trim

                                Dim aResult() As String = aNumeros.Split("|")

                                For Each s As String In aResult


                                    txtGuiaGNRE.Items.Add(s)

                                Next

                                txtGuiaGNRE.SelectedIndex = 0

                                dtPagGNRE.CustomFormat = "dd/MM/yyyy"
                                dtVenciGNRE.CustomFormat = "dd/MM/yyyy"

                                ' When either stored GNRE date fails to convert, both pickers fall
                                ' back to the movement date DMov.
                                Try
                                    dtVenciGNRE.Value = CDate(FormatDateTime(CDate(dsDadosDocumento.Tables("Detalhes").Rows(0)("DT_VCTO").ToString.Trim), DateFormat.ShortDate))
                                    dtPagGNRE.Value = CDate(FormatDateTime(CDate(dsDadosDocumento.Tables("Detalhes").Rows(0)("DT_PGTO").ToString.Trim), DateFormat.ShortDate))

                                Catch ex As Exception

                                    dtVenciGNRE.Value = CDate(FormatDateTime(CDate(dsDadosDocumento.Tables("Detalhes").Rows(0)("DMov").ToString.Trim), DateFormat.ShortDate))
                                    dtPagGNRE.Value = CDate(FormatDateTime(CDate(dsDadosDocumento.Tables("Detalhes").Rows(0)("DMov").ToString.Trim), DateFormat.ShortDate))


                                End Try


                                ' If reading UF_DA throws, the state falls back to the UF of the
                                ' document's person.
                                Try

                                    cboUFGNRE.Text = dsDadosDocumento.Tables("Detalhes").Rows(0)("UF_DA").ToString.Trim

                                Catch ex As Exception

                                    cboUFGNRE.Text = dsDadosDocumento.Tables("Pessoa").Rows(0)("UF").ToString


                                End Try

                                cbtTpGNRE.Text = dsDadosDocumento.Tables("Detalhes").Rows(0)("COD_DA").ToString.Trim

                            Else

                                ' With no guide numbers, a CustomFormat of a single space makes
                                ' both date pickers look blank. The combos are reset to their
                                ' first item.
                                txtGuiaGNRE.Text = ""
                                dtPagGNRE.CustomFormat = " "
                                dtVenciGNRE.CustomFormat = " "
                                cboUFGNRE.Text = ""
                                cbtTpGNRE.Text = ""
                                cboUFGNRE.SelectedIndex = 0
                                cbtTpGNRE.SelectedIndex = 0

                            End If


                            Dim itemIndex As Integer = cboTipo.FindString((dsDadosDocumento.Tables("Detalhes").Rows(0)("TipoNF").ToString.Trim))
                            'set the selected index to the combo item
                            cboTipo.SelectedIndex = itemIndex


                            btnPesquisar.Tag = "sim"
                            btnNovo.Tag = "nao"

                            sCaminProt = dsDadosDocumento.Tables("Detalhes").Rows(0)("DAR").ToString

                            dtMov.Value = CDate(FormatDateTime(CDate(dsDadosDocumento.Tables("Detalhes").Rows(0)("DMov").ToString), DateFormat.ShortDate))
                            dtEmis.CustomFormat = "dd/MM/yyyy"
                            dtEmis.Value = CDate(FormatDateTime(CDate(dsDadosDocumento.Tables("Detalhes").Rows(0)("DEmis").ToString), DateFormat.ShortDate))
                            txtDoc.Text = dsDadosDocumento.Tables("Detalhes").Rows(0)("Doc").ToString
                            aOrigem = dsDadosDocumento.Tables("Detalhes").Rows(0)("Origem").ToString
                            origemEntrada = dsDadosDocumento.Tables("Detalhes").Rows(0)("Origem").ToString


                            Me.lblPosicao.Text = ""
                            Me.lblPosicao.ForeColor = Color.Blue


                            ' The finalization label is set only for movement dates on or after
                            ' the fixed cutoff. It reads CFOP from the list result row, not from
                            ' Detalhes: "9" shows "Não Finalizada" in red, any other non-empty
                            ' value shows "Finalizada" in green, and an empty value leaves the
                            ' label blank.
                            If Not CDate(DateValue(Me.dtMov.Value)) < CDate("07/01/2019") Then

                                If dtEntradas.Rows.Count > 0 Then

                                    If Not String.IsNullOrEmpty(dtEntradas.Rows(0)("CFOP").ToString.Trim) = True Then

                                        If dtEntradas.Rows(0)("CFOP").ToString.Trim = "9" Then

                                            Me.lblPosicao.Text = "Não Finalizada"
                                            Me.lblPosicao.ForeColor = Color.Red

                                        Else

                                            Me.lblPosicao.Text = "Finalizada"
                                            Me.lblPosicao.ForeColor = Color.Green

                                        End If


                                    End If

                                End If

                            End If

                            ' A non-empty observation replaces the observation form. Dispose
                            ' errors are ignored, which covers the case where no previous form
                            ' exists.
                            If dsDadosDocumento.Tables("Detalhes").Rows(0)("Obs").ToString <> "" Then
                                Try
                                    oFormOBS.Dispose()
                                Catch ex As Exception

                                End Try


                                oFormOBS = New frmObservacao

                                oFormOBS.txtObsDiversas.Text = dsDadosDocumento.Tables("Detalhes").Rows(0)("Obs").ToString

                                oFormOBS.temDados = True

                            End If

                            ' Freight rows are looked up by document number alone. A failure in
                            ' the lookup is ignored and leaves TemFrete False, so the freight form
                            ' is marked as having no data.
                            Dim TemFrete As Boolean = False
                            _ObterRelacaoFretes = New ObterRelacaoFretesBo

                            Try
                                _ObterRelacaoFretes = New ObterRelacaoFretesBo

                                dtFrete = _ObterRelacaoFretes.ObterRelacaoFretes(Nothing, Nothing, Nothing, "", txtDoc.Text.Trim, "", "", "", 0, 0, Nothing, Nothing, 0, False)

                                If dtFrete.Rows.Count > 0 Then


                                    TemFrete = True


                                End If


                            Catch ex As Exception

                            Finally
                                _ObterRelacaoFretes = Nothing
                                GC.Collect()
                            End Try


                            Try
                                oFormFrete = Nothing
                                oFormFrete = New oFormFrete
                            Catch ex As Exception

                            End Try

                            oFormFrete.temDados = False

                            If TemFrete Then

                                oFormFrete.dgEntradas.DataSource = dtFrete

                                oFormFrete.temDados = True
                            End If

                        Else

                            Throw New ObterDadosDocumentoExceptions("Não conseguimos obter os dados dos Detalhes deste documento" & vbCrLf & "Não será possível prosseguir com sua consulta.")

                        End If


                        ' A new installment form is built on every load, so rows from a previously
                        ' opened document never remain in dgParcelas.
                        Try

                            oFormParcelas.Dispose()


                        Catch ex As Exception

                        End Try

                        oFormParcelas = New Solar.Form.Base.frmRecebimento
                        oFormParcelas.temDados = False
                        oFormParcelas.toPesquisando = False

                        Dim dgParcelas As DataGridView
                        dgParcelas = oFormParcelas.dgParcelas


                        ' Installments are loaded only when FINANCEIRO has rows. In that case the
                        ' form gets the fixed value 160 as its installment code, and the document
                        ' value VDoc as its total.
                        If dsDadosDocumento.Tables("FINANCEIRO").Rows.Count > 0 Then

                            oFormParcelas.txtCParc.Text = "160"

                            RelacaoParcela(160)

                            oFormParcelas.txtTotal.Text = FormatNumber(CStr(dsDadosDocumento.Tables("Detalhes").Rows(0)("VDoc").ToString), 2)

                            For Each oDR As DataRow In dsDadosDocumento.Tables("FINANCEIRO").Rows


                                If dsDadosDocumento.Tables("FINANCEIRO").Rows.Count > 0 Then

                                    Dim i As Integer
                                    i = dgParcelas.Rows.Add()

                                    dgParcelas.Rows(i).Cells("Documento").Value = txtDoc.Text.Trim
                                    ' Dias counts the days from the emission date to the due date.
                                    ' A due date 30 days later gives 30 and the type "Crediário".
                                    ' A due date on or before the emission date gives "Dinheiro".
                                    Dim DMov As String = dtEmis.Value

                                    Dim Dias As Integer = DateDiff("d", DMov, FormatDateTime(CDate(oDR.Item("DVenc").ToString), DateFormat.ShortDate))

                                    dgParcelas.Rows(i).Cells("Vencimento").Value = FormatDateTime(CDate(oDR.Item("DVenc").ToString), DateFormat.ShortDate)
                                    dgParcelas.Rows(i).Cells("Dias").Value = Dias

                                    dgParcelas.Rows(i).Cells("Valor").Value = FormatNumber(oDR.Item("Valor").ToString, 2)

                                    Dim sPacela As String
                                    ' Derives the installment number from the row's Doc. For
                                    ' "1234-2", the part before the first "-" is "1234". Removing
                                    ' it leaves "-2", which then goes through
                                    ' PegaNUmerodeumaString and ZeroFill with width 3.
                                    Dim aParce() As String = Split(oDR.Item("Doc").ToString, "-")

                                    sPacela = aParce(LBound(aParce))

                                    sPacela = oDR.Item("Doc").ToString.Replace(sPacela, "")


                                    sPacela = ExtencaoSolar.PegaNUmerodeumaString(sPacela)


                                    dgParcelas.Rows(i).Cells("Parcela").Value = ExtencaoSolar.ZeroFill(sPacela.ToString, 3)

                                    If Dias > 0 Then
                                        dgParcelas.Rows(i).Cells("Tipo").Value = "Crediário"
                                    Else
                                        dgParcelas.Rows(i).Cells("Tipo").Value = "Dinheiro"
                                    End If


                                Else

                                    Exit For

                                End If


                            Next


                            ' The installment count comes from the FINANCEIRO row count, not from
                            ' the number of grid rows added.
                            oFormParcelas.txtNParc.Text = dsDadosDocumento.Tables("FINANCEIRO").Rows.Count

                            oFormParcelas.temDados = True
                            oFormParcelas.toPesquisando = True


                        End If

                        dgParcelas = Nothing


                        ' Each ES_PRODUTOS row becomes one row of dtProdutosDGV. Most totals add
                        ' the value after FormatNumber has rounded it to two decimals, so they
                        ' match the sum of the displayed values. For example, 10.004 adds 10.00.
                        Me.dtProdutosDGV.Clear()

                        Dim TotalICMS As Decimal = 0
                        Dim TotalICMSST As Decimal = 0
                        Dim TotalBCST As Decimal = 0
                        Dim TotalBCICMS As Decimal = 0
                        Dim TAII As Decimal = 0
                        Dim TVIPI As Decimal = 0
                        Dim TVPro As Decimal = 0
                        Dim TVFrete As Decimal = 0
                        Dim TVSeg As Decimal = 0
                        Dim TVOutro As Decimal = 0
                        Dim TVDesc As Decimal = 0
                        Dim VTotNF As Decimal = 0
                        Dim TVFreteN As Double = 0
                        Dim TVLucroN As Double = 0
                        Dim TProN As Double = 0

                        For Each oDRP As DataRow In dsDadosDocumento.Tables("ES_PRODUTOS").Rows
                            Pb.Maximum = dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count
                            Pb.Value = 0
                            Pb.Minimum = 0

                            Pb.DisplayFormat = "{0}% Aguarde... Carregando Itens !!!"
                            Pb.Visible = True

                            Dim dg As DataGridView

                            dg = Me.dgvProdutos

                            rowNew = Me.dtProdutosDGV.NewRow

                            rowNew("cProd") = oDRP("CProd").ToString()
                            rowNew("QEmb") = oDRP("QEmb").ToString()
                            rowNew("ID") = oDRP("ID").ToString()
                            rowNew("Ref") = oDRP("Ref").ToString()
                            rowNew("NCM") = oDRP("SFiscalP").ToString
                            rowNew("NProd") = oDRP("NProd").ToString
                            rowNew("UN") = oDRP("UN").ToString
                            rowNew("qCOM") = FormatNumber(oDRP("Quant").ToString, 4)
                            rowNew("vUnCom") = FormatNumber(oDRP("VUn1").ToString, 10)
                            rowNew("vProd") = FormatNumber(oDRP("VTot").ToString, 2)

                            TVPro += CDec(FormatNumber(oDRP("VTot").ToString, 2))


                            ' The products total is recomputed as unit value times package
                            ' quantity times quantity, rounded per row. For example 2.5 × 12 × 4
                            ' adds 120.00. This figure, not VTot, is what txtTprod shows.
                            TProN += CDec(FormatNumber((CDbl(oDRP("VUn1").ToString) * CDbl(oDRP("QEmb").ToString) * CDbl(oDRP("Quant").ToString)), 2))

                            rowNew("CST") = oDRP("CST").ToString
                            rowNew("CFOP") = oDRP("CCFOP").ToString

                            ' The tax quantity and tax unit value are filled only when QTRIB is
                            ' positive; otherwise those columns are left unset.
                            If ExtencaoSolar.isNumero(oDRP("QTRIB").ToString) > 0 Then

                                rowNew("Qtrib") = FormatNumber(If(IsNumeric(oDRP("QTRIB").ToString()), CDbl(oDRP("QTRIB").ToString()), 0), 4)
                                rowNew("VUnTrib") = FormatNumber(If(IsNumeric(oDRP("VUNTRIB").ToString()), CDbl(oDRP("VUNTRIB").ToString()), 0), 10)

                            End If

                            rowNew("CUSTO") = FormatNumber(If(IsNumeric(oDRP("VFRETE2").ToString()), CDbl(oDRP("VFRETE2").ToString()), 0), 4)
                            rowNew("LUCRO") = FormatNumber(If(IsNumeric(oDRP("VICMSST2").ToString()), CDbl(oDRP("VICMSST2").ToString()), 0), 4)

                            ' TVFreteN and TVLucroN read CUSTO and LUCRO at this point, before the
                            ' two columns are reset to zero further down. Moving these lines after
                            ' the reset would make both sums zero.
                            TVFreteN += CDec(If(IsNumeric(rowNew("CUSTO")), CDbl(rowNew("CUSTO")), 0))
                            TVLucroN += CDec(If(IsNumeric(rowNew("LUCRO")), CDbl(rowNew("LUCRO")), 0))

                            rowNew("uTrib") = oDRP("UN").ToString
                            rowNew("vFrete") = If(IsNumeric(oDRP("vFrete").ToString), FormatNumber(oDRP("vFrete").ToString, 2), 0)

                            TVFrete += CDec(If(IsNumeric(oDRP("vFrete").ToString), CDbl(oDRP("vFrete").ToString), 0))

                            ' While the running freight total is still zero or less, the running
                            ' LUCRO sum is added to it. Example: the first row has vFrete 0 and
                            ' VICMSST2 5, so freight becomes 5. A second row with vFrete 0 and
                            ' VICMSST2 3 adds nothing, because freight is already positive.
                            If TVFrete <= 0 Then
                                If TVLucroN > 0 Then


                                    TVFrete += TVLucroN


                                End If

                            End If

                            rowNew("vDesc") = FormatNumber(If(IsNumeric(oDRP("ADesc").ToString), CDbl(oDRP("ADesc").ToString), 0), 2)
                            TVDesc += CDec(FormatNumber(If(IsNumeric(oDRP("ADesc").ToString), CDbl(oDRP("ADesc").ToString), 0), 2))
                            rowNew("vSeg") = FormatNumber(If(IsNumeric(oDRP("VSEGURO").ToString), CDbl(oDRP("VSEGURO").ToString), 0), 2)
                            TVSeg += CDec(FormatNumber(If(IsNumeric(oDRP("VSEGURO").ToString), CDbl(oDRP("VSEGURO").ToString), 0), 2))
                            rowNew("vOutro") = FormatNumber(If(IsNumeric(oDRP("VOUTRO").ToString), CDbl(oDRP("VOUTRO").ToString), 0), 2)
                            TVOutro += CDec(FormatNumber(If(IsNumeric(oDRP("VOUTRO").ToString), CDbl(oDRP("VOUTRO").ToString), 0), 2))
                            rowNew("MI") = FormatNumber(If(IsNumeric(oDRP("MI").ToString), CDbl(oDRP("MI").ToString), 0), 2)
                            rowNew("CMC") = FormatNumber(If(IsNumeric(oDRP("CUN").ToString), CDbl(oDRP("CUN").ToString), 0), 2)
                            rowNew("indTot") = "1"
                            rowNew("vBC") = FormatNumber(If(IsNumeric(oDRP("BCICMS").ToString), CDbl(oDRP("BCICMS").ToString), 0), 2)
                            TotalBCICMS += CDec(FormatNumber(If(IsNumeric(oDRP("BCICMS").ToString), CDbl(oDRP("BCICMS").ToString), 0), 2))
                            rowNew("pICMS") = FormatNumber(If(IsNumeric(oDRP("AICMS").ToString), CDbl(oDRP("AICMS").ToString), 0), 2)

                            rowNew("vBCST") = FormatNumber(If(IsNumeric(oDRP("BCICMSST").ToString), CDbl(oDRP("BCICMSST").ToString), 0), 2)
                            TotalBCST += CDec(FormatNumber(If(IsNumeric(oDRP("BCICMSST").ToString), CDbl(oDRP("BCICMSST").ToString), 0), 2))

                            rowNew("vICMS") = FormatNumber(If(IsNumeric(oDRP("VICMS").ToString), CDbl(oDRP("VICMS").ToString), 0), 2)
                            TotalICMS += CDec(FormatNumber(If(IsNumeric(oDRP("VICMS").ToString), CDbl(oDRP("VICMS").ToString), 0), 2))
                            rowNew("pICMSST") = FormatNumber(If(IsNumeric(oDRP("AICMSST").ToString), CDbl(oDRP("AICMSST").ToString), 0), 2)
                            rowNew("vICMSST") = FormatNumber(If(IsNumeric(oDRP("VICMSST").ToString), CDbl(oDRP("VICMSST").ToString), 0), 2)

                            TotalICMSST += CDec(FormatNumber(If(IsNumeric(oDRP("VICMSST").ToString), CDbl(oDRP("VICMSST").ToString), 0), 2))
                            rowNew("pRedBC") = FormatNumber(If(IsNumeric(oDRP("PRBCICMS").ToString), CDbl(oDRP("PRBCICMS").ToString), 0), 2)

                            rowNew("pRedBCST") = 0
                            rowNew("cEnq") = "999"
                            rowNew("vBCIPI") = FormatNumber(If(IsNumeric(oDRP("BCIPI").ToString), CDbl(oDRP("BCIPI").ToString), 0), 2)
                            TAII += CDec(FormatNumber(If(IsNumeric(oDRP("BCIPI").ToString), CDbl(oDRP("BCIPI").ToString), 0), 2))
                            rowNew("pIPI") = FormatNumber(If(IsNumeric(oDRP("AIPI").ToString), CDbl(oDRP("AIPI").ToString), 0), 2)

                            rowNew("vIPI") = FormatNumber(If(IsNumeric(oDRP("VIPI").ToString), CDbl(oDRP("VIPI").ToString), 0), 2)
                            TVIPI += CDec(FormatNumber(If(IsNumeric(oDRP("VIPI").ToString), CDbl(oDRP("VIPI").ToString), 0), 2))

                            rowNew("qUnid") = "0"
                            rowNew("vUnid") = "0"
                            rowNew("CSTCOFINS") = oDRP("CSTCOFINS").ToString
                            rowNew("CSTPIs") = oDRP("CSTPIS").ToString
                            rowNew("CUSTO") = FormatNumber(0, 2)
                            rowNew("LUCRO") = FormatNumber(0, 2)
                            rowNew("FEDERAIS") = FormatNumber(0, 2)

                            'BASE PIS
                            rowNew("vBCPis") = FormatNumber(If(IsNumeric(oDRP("VTot").ToString), CDbl(oDRP("VTot").ToString), 0), 2)

                            ' The PIS and COFINS bases copy VTot, but both rates are zero, so
                            ' their values always come out as 0.00.
                            rowNew("pPis") = FormatNumber(0, 2)
                            rowNew("VPis") = FormatNumber(If(IsNumeric(oDRP("VTot").ToString), CDbl(oDRP("VTot").ToString), 0) / 100 * 0, 2)

                            'BASE COFINS 
                            rowNew("vBCCOFINS") = FormatNumber(If(IsNumeric(oDRP("VTot").ToString), CDbl(oDRP("VTot").ToString), 0), 2)

                            rowNew("pCOFINS") = FormatNumber(0, 2)
                            rowNew("vCOFINS") = FormatNumber(If(IsNumeric(oDRP("VTot").ToString), CDbl(oDRP("VTot").ToString), 0) / 100 * 0, 2)

                            ' Recalculated on every row, so the value after the last row is the
                            ' document total. Example: products 100, IPI 10, ICMS ST 5, other 0,
                            ' freight 2 and discount 3 give 114.00.
                            VTotNF = FormatNumber(TProN + TVIPI + TotalICMSST + TVOutro + TVFrete - TVDesc, 2)


                            rowNew("vBCUFDest") = FormatNumber(0, 2)
                            rowNew("pFCPUFDest") = FormatNumber(0, 2)
                            rowNew("pICMSUFDest") = FormatNumber(0, 2)
                            rowNew("pICMSInter") = FormatNumber(0, 2)
                            rowNew("pICMSInterPart") = FormatNumber(0, 2)
                            rowNew("vFCPUFDest") = FormatNumber(0, 2)
                            rowNew("vICMSUFRemet") = FormatNumber(0, 2)

                            rowNew("Origem1") = oDRP("Origem1").ToString


                            dg = Nothing

                            ' The bar is wrapped back to zero when it reaches its maximum, then
                            ' advanced by one step per product row.
                            If Pb.Value = Pb.Maximum Then

                                Pb.Value = 0

                            End If

                            Pb.PerformStep()
                            Me.dtProdutosDGV.Rows.Add(rowNew)
                            ' AcceptChanges right after Add stores each loaded row as Unchanged
                            ' rather than Added, so only edits made later in the grid show up as
                            ' row changes.
                            Me.dtProdutosDGV.AcceptChanges()

                        Next

                        Pb.Value = 0
                        Pb.Visible = False

                        Me.dgvProdutos.DataSource = dtProdutosDGV


                        'Vamos controlar as abas de forma manual 

                        TabEntradas.SelectedIndex = 1
                        TabDados.Enabled = True


                        ' Puts the form into editing state: the edit button turns into Save, and
                        ' Delete is enabled while New is disabled.
                        Me.btnEditar.Text = "&Salvar"
                        Me.btnEditar.Tag = "sim"

                        btnEditar.Enabled = True
                        btnExcluir.Enabled = True
                        btnNovo.Enabled = False


                        ' The header totals show the sums accumulated in the loop above, each
                        ' formatted to two decimals.
                        txtVTotal.Text = FormatNumber(VTotNF, 2)
                        txtvDescT.Text = FormatNumber(TVDesc, 2)
                        txtTprod.Text = FormatNumber(TProN, 2)
                        txtvSegT.Text = FormatNumber(TVSeg, 2)
                        txtvOutroT.Text = FormatNumber(TVOutro, 2)
                        txtvFreteT.Text = FormatNumber(TVFrete, 2)
                        txtvICMSSTT.Text = FormatNumber(TotalICMSST, 2)
                        txtvBCSTT.Text = FormatNumber(TotalBCST, 2)
                        txtvBCT.Text = FormatNumber(TotalBCICMS, 2)
                        txtvICMST.Text = FormatNumber(TotalICMS, 2)
                        txtvBC_IPIT.Text = FormatNumber(TAII, 2)
                        txtvIPIT.Text = FormatNumber(TVIPI, 2)

                        VerificaDadosGridViewProdutos()


                    Else

                        ' This branch runs when the list query returned no rows in edit mode. Its
                        ' message refers to the person, but the cause is the empty result.
                        Throw New ObterDadosDocumentoExceptions("Não conseguimos obter os dados da Pessoa envolvida neste documento" & vbCrLf & "Não será possível prosseguir com sua consulta.")

                    End If

                End If

                tm2.Enabled = True

                ' Leaves through Finally, which in edit mode only releases the business object and
                ' skips the list totals.
                Exit Sub

            Else


                dgEntradas.DataSource = dtEntradas


                If dtEntradas.Rows.Count > 0 Then

                    Try

                        ' Compute returns DBNull when no row matches the filter. ToString then
                        ' gives an empty string and CDbl throws, so the Catch sets the total to 0.
                        ' The same holds for the unfiltered sum below on empty or null values.
                        vDocDevol = CDbl(dtEntradas.Compute("SUM(VDoc)", "Devol=true").ToString)

                    Catch ex As Exception

                        vDocDevol = 0
                    End Try

                    Try

                        vDoc = CDbl(dtEntradas.Compute("SUM(VDoc)", Nothing).ToString)

                    Catch ex As Exception

                        vDoc = 0
                    End Try

                End If

            End If



        Catch ex As Exception

            ' After a failure the modal error box is shown, and Finally still runs. In list mode
            ' Finally writes the totals, which stay 0 if the failure came before they were
            ' computed.
            If navariavel = False Then

                Wait.BLL.Wait.Close()

            End If

            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally

            If navariavel = False Then

                Wait.BLL.Wait.Close()

            End If

            _ObterEntradas = Nothing
            GC.Collect()


            ' Grid formatting and totals are refreshed only in list mode, after the wait box is
            ' closed.
            If navariavel = False Then



                VerificaDadosGridView()

                TerminaGrid(False)

                txtTotalGeral.Text = FormatNumber(vDoc, 2)

                txtDevolucao.Text = FormatNumber(vDocDevol, 2)

            End If

        End Try


    End Sub


End Class
