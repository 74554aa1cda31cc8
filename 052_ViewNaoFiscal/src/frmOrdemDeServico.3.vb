' Builds the data for printing a non-fiscal service order and passes it to the printer form.
' ImprimirDocumento2 fills six typed tables (header, issuer, recipient, installments, items,
' footer) from these sources: the logged company, row 0 of the shared dtPessoa, the installment
' grid of oFormRecebimento and the dgvProdutos grid. It then adds the tables to ds. Next it reads
' print settings 612, 613 and 63 from the view dv, creating missing keys with the default "0".
' Finally it builds frmPrinter from ds and those settings, while a wait box stays up until the
' Finally block.
Imports Key.BLL
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Core
Imports Solar.Form.Base
Imports Extencoes_Solar.Solar.Extencao.Funcoes.Enums
Imports Key.Entidades
Imports View.Fiscal
Imports Loguin.Entidades
Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    'DATASETS DA IMPRESSAO

    Public Shared dtPessoa As DataTable

    ''' <summary>
    ''' dtPessoa needs at least one row and oFormRecebimento must be set before the call. Otherwise
    ''' the access throws, the outer Catch shows the error box, and nothing is built for printing.
    ''' </summary>
    Public Sub ImprimirDocumento2()

        Wait.BLL.Wait.Show("Aguarde... Montando Impressão...")

        Try

            Dim dr As DataRow

            Try
                ds.Clear()
                ' A new DataSet is needed because the six tables are added to ds by name further
                ' down. Adding a second table with an existing name to the old set would throw.
                ds = New DataSet

            Catch ex As Exception

            End Try

            ' The tables are recreated on each call, because a DataTable that already belongs to a
            ' DataSet cannot be added to another one.
            dtCabecalho = New dtOS.dtCabecalhoDataTable
            dtEmitente = New dtOS.dtEmitenteDataTable
            dtDestinatario = New dtOS.dtDestinatarioDataTable
            dtParcela = New dtOS.dtParcelaDataTable()
            dtProduto = New dtOS.dtProdutoDataTable
            dtRodape = New dtOS.dtRodapeDataTable


            'mestre + detalhes
            dr = dtCabecalho.NewRow
            dr("Documento") = txtDoc.Text.Trim

            Dim path As String = _pathApp
            ' Logo search order: first <app path>\Debug\Imagens\<company CGC>.bmp, then
            ' minhaLogo.bmp in the same folder. If neither exists, the path becomes empty and the
            ' Logomarca column stays unset.
            Dim logomarca As String = path & "\Debug\Imagens\" & DadosEmpresaLogada.CGC & ".bmp"
            'Se não existir, Use a logomarca minhaLogo na pasta Imagens, com Build Action = Content
            If Not System.IO.File.Exists(logomarca) Then
                logomarca = path & "\Debug\Imagens\minhaLogo.bmp"
            End If
            If Not System.IO.File.Exists(logomarca) Then
                logomarca = ""
            End If
            If logomarca.Trim <> "" Then
                dr("Logomarca") = carregaImagem(Nothing, logomarca)
            End If

            dr("ParcelaLiteral") = ""
            dr("Vendedor") = oVendedor
            dr("Emissao") = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)
            ' Validade takes the same date as Emissao, the value of dtEmissao.
            dr("Validade") = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)
            dtCabecalho.Rows.Add(dr)
            ' AcceptChanges marks the new rows as unchanged. The same call follows every Rows.Add
            ' in this method.
            dtCabecalho.AcceptChanges()

            dr = dtEmitente.NewRow
            dr("xNome") = DadosEmpresaLogada.NEmpr.ToString.Trim
            dr("xFant") = DadosEmpresaLogada.Fant.ToString.Trim
            dr("xLgr") = DadosEmpresaLogada.End.ToString.Trim
            dr("xBairro") = DadosEmpresaLogada.Bair.ToString.Trim
            dr("xMun") = DadosEmpresaLogada.Cid.ToString.Trim
            dr("UF") = DadosEmpresaLogada.UF.ToString.Trim
            dr("Cep") = FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            dr("fone") = DadosEmpresaLogada.Fone.ToString.Trim
            dr("Email") = DadosEmpresaLogada.email.ToString.Trim

            ' The company document has its punctuation stripped before it is checked. If it is a
            ' valid CNPJ it is formatted as a CNPJ; otherwise the same CGC value is formatted as a
            ' CPF.
            If ValidaCNPJ(PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) Then
                dr("CNPJ") = FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                dr("CNPJ") = FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If
            dr("IE") = DadosEmpresaLogada.IE.ToString.Trim
            dr("IM") = DadosEmpresaLogada.IM.ToString.Trim
            dr("cMun") = DadosEmpresaLogada.CCid.ToString.Trim
            dr("CPF") = ("")
            dr("nro") = ("")
            dr("xCpl") = ("")
            dtEmitente.Rows.Add(dr)
            dtEmitente.AcceptChanges()

            'Aqui o Layout gera com DADOS do DESTINATÁRIO
            dr = dtDestinatario.NewRow

            ' Only the first row of dtPessoa is read. The name is the customer code passed through
            ' ZeroFill with width 5, then a hyphen, then NCLifor.
            dr("xNome") = ZeroFill(dtPessoa.Rows(0)("CCLifor").ToString, 5) & "-" & dtPessoa.Rows(0)("NCLifor").ToString
            dr("xLgr") = dtPessoa.Rows(0)("End").ToString
            dr("xBairro") = dtPessoa.Rows(0)("Bair").ToString
            dr("xMun") = dtPessoa.Rows(0)("Cid").ToString
            dr("UF") = dtPessoa.Rows(0)("UF").ToString
            dr("Cep") = FormataCEP(dtPessoa.Rows(0)("CEP").ToString)
            dr("fone") = dtPessoa.Rows(0)("FONE1").ToString
            dr("Email") = dtPessoa.Rows(0)("email").ToString

            ' CGC and CPF both go through FormataCPFCNPJ, so either kind of document can appear in
            ' both columns.
            dr("CNPJ") = FormataCPFCNPJ(dtPessoa.Rows(0)("CGC").ToString)
            dr("IE") = dtPessoa.Rows(0)("ie").ToString
            dr("IM") = ""
            dr("cMun") = dtPessoa.Rows(0)("nCid").ToString

            dr("CPF") = FormataCPFCNPJ(dtPessoa.Rows(0)("CPF").ToString)
            dr("ISUF") = ("")
            dtDestinatario.Rows.Add(dr)
            dtDestinatario.AcceptChanges()

            With oFormRecebimento
                ' One installment row is written per row of the payment form's grid. An empty grid
                ' leaves dtParcela with no rows.
                If .dgParcelas.Rows.Count > 0 Then
                    With .dgParcelas
                        For iRow As Integer = 0 To .RowCount - 1

                            dr = dtParcela.NewRow
                            ' The Vencimento and Valor cell texts are converted with CDate and
                            ' CDbl. An empty or non-numeric cell throws, which stops the whole
                            ' print through the outer Catch.
                            dr("dVenc") = FormatDateTime(CDate(.Rows(iRow).Cells("Vencimento").Value.ToString), DateFormat.ShortDate)
                            dr("vDoc") = FormatNumber(CDbl(.Rows(iRow).Cells("Valor").Value.ToString), 2)
                            dr("nDup") = .Rows(iRow).Cells("Documento").Value.ToString & "-" & .Rows(iRow).Cells("Parcela").Value.ToString
                            ' nDup first holds Documento-Parcela, for example "123-2". A listed
                            ' payment type then replaces it with its short label, for example
                            ' "Cartão de Crédito" becomes "C.Crédito". Any type not in the list
                            ' keeps the "123-2" text.
                            Select Case oFormRecebimento.dgParcelas.Rows(iRow).Cells("tipo").Value.ToString
                                Case "Dinheiro"
                                    dr("nDup") = "Dinheiro"
                                Case "Transf.Bancária"
                                    dr("nDup") = "Transferência"
                                Case "Cheque"
                                    dr("nDup") = "Cheque"
                                Case "Boleto"
                                    dr("nDup") = "Boleto"
                                Case "Cartão de Crédito"
                                    dr("nDup") = "C.Crédito"
                                Case "Cartão de Débito"
                                    dr("nDup") = "C.Débito"
                                Case "Crediário"
                                    dr("nDup") = "Crediário"
                                Case "Duplicata"
                                    dr("nDup") = "Duplicata"
                                Case "Contrato"
                                    dr("nDup") = "Contrato"
                            End Select
                            dtParcela.Rows.Add(dr)
                            dtParcela.AcceptChanges()
                        Next
                    End With
                End If
            End With

            Dim dtProdDev As DataTable
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtDoc.Text.Trim, 2) = "OA" Then
                dtProdDev = New DataTable
            End If

            Try
                dtProdutoLista = Nothing
            Catch ex As Exception

            End Try


            dtProdutoLista = New DataTable
            ' dtProdutoLista is a table copy of the items grid. dvConfig filters it below to look
            ' up each product's Tipo.
            dtProdutoLista = GetDataTableFromDataGridView(dgvProdutos)

            Dim dvConfig As New DataView
            dvConfig = New DataView(dtProdutoLista)


            ' The totals collect the numbers as the item rows are written and then feed the footer
            ' row.
            Dim total, totalServicos, totalProdutos, totalDesconto, totalAcrescimo As Double
            total = 0 : totalServicos = 0 : totalProdutos = 0 : totalDesconto = 0 : totalAcrescimo = 0

            With Me.dgvProdutos

                For iRow As Integer = 0 To .RowCount - 1
                    ' The loop stops at the first row whose CProd is zero, blank or not numeric,
                    ' such as an empty last row. Rows after that one are not printed.
                    If Val(.Rows(iRow).Cells("CProd").Value.ToString) > 0 Then

                        dr = dtProduto.NewRow
                        ' nItem is the zero-based grid index, so the first printed item is 0.
                        dr("nItem") = iRow
                        dr("cProd") = CInt(.Rows(iRow).Cells("CProd").Value.ToString)
                        dr("ref") = .Rows(iRow).Cells("Ref").Value.ToString
                        dr("xProd") = .Rows(iRow).Cells("NProd").Value.ToString
                        dr("qCom") = FormatNumber(.Rows(iRow).Cells("qCom").Value.ToString, 2)
                        dr("uCom") = .Rows(iRow).Cells("UN").Value.ToString
                        dr("vUnCom") = FormatNumber(CDbl(.Rows(iRow).Cells("vUnCom").Value.ToString.Trim), 2)
                        dr("vDesc") = FormatNumber(CDbl(.Rows(iRow).Cells("vDesc").Value.ToString.Trim), 2)
                        dr("vAcres") = FormatNumber(CDbl(.Rows(iRow).Cells("vOutro").Value.ToString.Trim), 2)

                        Dim dtFiltro As New DataTable

                        ' If the same product appears more than once, the Tipo of its first grid
                        ' row is used. When the filter finds nothing, dtFiltro stays an empty
                        ' table and the row's own Tipo cell is read instead.
                        filtro = "CProd = " & CInt(.Rows(iRow).Cells("CProd").Value.ToString)
                        dvConfig.RowFilter = filtro
                        If dvConfig.Count > 0 Then
                            dtFiltro = dvConfig.ToTable
                        End If
                        Dim tpProd As String = ""
                        Try
                            If dtFiltro.Rows.Count > 0 Then
                                tpProd = dtFiltro.Rows(0)("Tipo").ToString
                            Else
                                tpProd = .Rows(iRow).Cells("Tipo").Value.ToString.Trim
                            End If

                        Catch ex As Exception

                        End Try


                        If tpProd.Trim = "" Then
                            tpProd = "M"
                        End If

                        ' "M" items count as products and every other type counts as a service,
                        ' and each item fills only its own side. Example: vUnCom 10,00, qCom 3,00
                        ' and vDesc 2,00 give vProd 30,00, TProd 28,00 and TServ 0,00, and
                        ' totalProdutos grows by 30.
                        If tpProd = "M" Then
                            dr("vServ") = "0,00"
                            dr("tipo") = "M"
                            totalProdutos += (CDbl(dr("vUnCom")) * CDbl(dr("qCom")))
                            dr("vProd") = FormatNumber((CDbl(dr("vUnCom")) * CDbl(dr("qCom"))), 2)
                            dr("TProd") = FormatNumber((CDbl(dr("vUnCom")) * CDbl(dr("qCom"))) - CDbl(dr("vDesc")), 2)
                            dr("TServ") = "0,00"
                        Else
                            dr("tipo") = "S"
                            dr("vProd") = "0,00"
                            totalServicos += (CDbl(dr("vUnCom")) * CDbl(dr("qCom")))
                            dr("vServ") = FormatNumber((CDbl(dr("vUnCom")) * CDbl(dr("qCom"))), 2)
                            dr("TServ") = FormatNumber((CDbl(dr("vUnCom")) * CDbl(dr("qCom"))) - CDbl(dr("vDesc")), 2)
                            dr("TProd") = "0,00"
                        End If


                        totalDesconto += CDbl(dr("vDesc"))
                        totalAcrescimo += CDbl(dr("vAcres"))
                        ' Only one of vProd and vServ is non-zero, so each item adds its gross
                        ' value plus its surcharge minus its discount. With the example above and
                        ' vAcres 1,00 that is 30 + 0 + 1 − 2 = 29. TProd and TServ leave out the
                        ' surcharge, but total includes it.
                        total += CDbl(dr("vProd")) + CDbl(dr("vServ")) + CDbl(dr("vAcres")) - CDbl(dr("vDesc"))

                        dtProduto.Rows.Add(dr)
                        dtProduto.AcceptChanges()
                    Else
                        Exit For
                    End If
                Next
            End With

            dr = dtRodape.NewRow
            Try

                ' The salesperson is oVendedor when it is not blank, otherwise the logged user's
                ' name. The Catch covers an oVendedor that cannot be trimmed.
                dr("vendedor") = If(oVendedor.Trim <> "", oVendedor.Trim, usuario.NUsuario.Trim)
            Catch ex As Exception
                dr("vendedor") = usuario.NUsuario.Trim
            End Try

            dr("observacao") = txtObsDiversas_1.Text.Trim

            ' The footer totals are formatted to two decimals in the same way as the item values.
            dr("vDoc") = FormatNumber(total, 2)
            dr("vProd") = FormatNumber(totalProdutos, 2)
            dr("VServ") = FormatNumber(totalServicos, 2)
            dr("vDesc") = FormatNumber(totalDesconto, 2)
            dr("vAcres") = FormatNumber(totalAcrescimo, 2)


            dtRodape.Rows.Add(dr)
            dtRodape.AcceptChanges()

            ' The order of the table adds does not matter, but each table name must be unique in
            ' ds.
            ds.Tables.Add(dtCabecalho)
            ds.Tables.Add(dtEmitente)
            ds.Tables.Add(dtDestinatario)
            ds.Tables.Add(dtParcela)
            ds.Tables.Add(dtProduto)
            ds.Tables.Add(dtRodape)


            ' Nullable lets the code tell a missing setting key apart from a stored 0.
            Dim vConf, vModelo As Nullable(Of Integer)

            '---------------------- Define o Tipo de Impressão no Layout A4---------------------------------------
            filtro = "CHAVE = 612"
            ' Key 612 holds the preferred print type: 0 laser, 1 matrix, 2 generic. If the key is
            ' missing it is inserted with "0" and vConf becomes 0, even when the insert fails. A
            ' failed insert closes the wait box and shows a message, and the print then continues.
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                vConf = CInt(dv.Item(0).Row("Dados").ToString)
            End If
            If Not vConf.HasValue Then
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo()
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(612, "TIPO DE IMPRESSAO DE PREFERENCIAL - " & _
                                                                "0 - LAZER   1 - MATRICIAL   2 - GENERIC", "0", False)
                vConf = 0
                If retorno = False Then
                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 612", _
                                                                    "TIPO DE IMPRESSAO DE PREFERENCIAL - " & _
                                                                    "0 - LAZER   1 - MATRICIAL   2 - GENERIC" & vbNewLine & "INCLUA MANUALMENTE.", _
                                                                    6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End If

            filtro = "CHAVE = 613"
            ' Key 613 holds the preferred print model. It follows the same rule as 612: if
            ' missing, it is inserted with "0" and the model is taken as 0.
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                vModelo = CInt(dv.Item(0).Row("Dados").ToString)
            End If
            If Not vModelo.HasValue Then
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo()
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(613, "MODELO DE IMPRESSAO DE PREFERENCIAL", "0", False)
                vModelo = 0
                If retorno = False Then
                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 613", _
                                                                    "MODELO DE IMPRESSAO DE PREFERENCIAL" & vbNewLine & "INCLUA MANUALMENTE.", _
                                                                    6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End If


            Dim tipoImpressao As ImpressoraPadrao
            ' Stored 0, 1 and 2 map to Lazer, Draft and Pdf. Any other value leaves tipoImpressao
            ' at its zero default.
            Select Case vConf
                Case 0
                    tipoImpressao = ImpressoraPadrao.Lazer
                Case 1
                    tipoImpressao = ImpressoraPadrao.Draft
                Case 2
                    tipoImpressao = ImpressoraPadrao.Pdf
            End Select

            filtro = "CHAVE = 613"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                vModelo = CInt(dv.Item(0).Row("Dados").ToString)
            End If
            If Not vModelo.HasValue Then
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo()
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(613, "MODELO DE IMPRESSAO DE PREFERENCIAL", "0", False)
                vModelo = 0
                If retorno = False Then
                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 613", _
                                                                    "MODELO DE IMPRESSAO DE PREFERENCIAL" & vbNewLine & "INCLUA MANUALMENTE.", _
                                                                    6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End If

            Dim _vColunas As Integer = 0

            filtro = "CHAVE = 63"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                ' Key 63 gives the column count passed to frmPrinter, and it stays 0 when the key
                ' is absent. The text is converted implicitly, so a non-numeric value throws into
                ' the outer Catch.
                _vColunas = dv.Item(0).Row("Dados").ToString
            End If

            ' Both models start as the preference defaults. Only the model that matches the chosen
            ' print type is replaced by the stored model plus one, so a stored 0 becomes enum
            ' value 1. The Pdf type keeps both defaults.
            Dim modImpressaoNormalLazer As ModeloImpressaoPedidoLazer = CInt(ModeloImpressaoPedidoLazer.PRT_Preferencia_Full)
            Dim modImpressaoNormalDraft As ModeloImpressaoPedidoDraft = CInt(ModeloImpressaoPedidoDraft.PRT_Preferencia_Draft)

            If vConf = 0 Then
                modImpressaoNormalLazer = vModelo + 1
            End If
            If vConf = 1 Then
                modImpressaoNormalDraft = vModelo + 1
            End If

            Dim frm As New frmPrinter


            ' The wait box is closed before the printer form is built.
            Wait.BLL.Wait.Close()

            frm.usuario = usuario
            frm.executavelUninfe = executavelUninfe
            ' The printer form receives ds, the print type, both models, the column count, the
            ' user and the company data.
            frm = New frmPrinter(_pathApp, _
                                 "Impressão ", "Não Fiscal. ", "Impressão Não Fiscal", False, _
                                 " DOC : " & txtDoc.Text.Trim, Nothing, dtConfigGeral, tipoImpressao, modImpressaoNormalLazer, modImpressaoNormalDraft, executavelUninfe, _
                                 _vColunas, ds, usuario, DadosEmpresaLogada, 0)

        Catch ex As Exception
            Wait.BLL.Wait.Close()
            ' The error box shows the message, the stack trace and, if present, the inner
            ' exception.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", _
                                                        ex.Message & vbNewLine & ex.StackTrace & vbNewLine & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), _
                                                        2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Finally closes the wait box on every path, including after the Catch has already
            ' closed it.
            Wait.BLL.Wait.Close()
        End Try


    End Sub

End Class
