' Builds the data for a non-fiscal print of the current sales quote or proposal and passes it to
' the printer form. ImprimirDocumento2 fills six report tables in turn: header, issuer, recipient,
' installments, items and footer. It reads from the logged-in company, the first row of dtPessoa,
' the installment grid of oFormRecebimento and the dgvProdutos item grid. The tables are gathered
' into the form-level DataSet ds. The printer type and layout are then read from configuration
' keys 612, 613 and 63, and missing keys are created with "0". The wait dialog stays open
' throughout, and any exception ends in a single error box.
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.Funcoes.Enums

Partial Public Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form

    'Para Impressao
    'End Impressao



    Public Sub ImprimirDocumento2()
        ' The wait dialog opened here is closed in the Finally block on every exit path, and
        ' before each modal message so that it does not sit over the message.
        Wait.BLL.Wait.Show("Aguarde... Montando Impressão...")
        Try
            'INICIO CONFIGURA CABECALHO
            'refrescando local impressao
            Try
                ' The shared DataSet is replaced by a new one on each call. The six fresh tables
                ' are added to it at the end, and a new DataSet holds no tables left over from an
                ' earlier print.
                ds.Clear()
                ds = New DataSet
            Catch ex As Exception
            End Try

            Dim linha As DataRow

            ' All six report tables are recreated, so each print starts from empty rows. The
            ' column names used below must match the typed dtOS tables.
            dtCabecalho = New dtOS.dtCabecalhoDataTable
            dtEmitente = New dtOS.dtEmitenteDataTable
            dtDestinatario = New dtOS.dtDestinatarioDataTable
            dtParcela = New dtOS.dtParcelaDataTable
            dtProduto = New dtOS.dtProdutoDataTable
            dtRodape = New dtOS.dtRodapeDataTable
            linha = dtCabecalho.NewRow
            With linha
                .Item("Documento") = txtDoc.Text.Trim
                Dim path As String = _pathApp
                ' The logo lookup tries an image named after the company CGC first, then
                ' minhaLogo.bmp. If neither exists, the path becomes empty and the Logomarca
                ' column is simply left unset.
                Dim arquivo As String = path & "\Debug\Imagens\" & DadosEmpresaLogada.CGC & ".bmp"
                If Not System.IO.File.Exists(arquivo) Then
                    arquivo = path & "\Debug\Imagens\" & "minhaLogo.bmp"
                End If
                If Not System.IO.File.Exists(arquivo) Then
                    arquivo = ""
                End If
                If arquivo.Trim <> "" Then
                    .Item("Logomarca") = carregaImagem(Nothing, arquivo)
                End If
                .Item("ParcelaLiteral") = ""
                .Item("Vendedor") = oVendedor
                .Item("Emissao") = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)
                .Item("Validade") = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)
            End With
            dtCabecalho.Rows.Add(linha)
            dtCabecalho.AcceptChanges()
            'FIM CONFIGURA CABECALHO

            'INICIO CONFIGURA EMITENTE
            linha = dtEmitente.NewRow
            With linha
                .Item("xNome") = DadosEmpresaLogada.NEmpr.ToString.Trim
                .Item("xFant") = DadosEmpresaLogada.Fant.ToString.Trim
                .Item("xLgr") = DadosEmpresaLogada.End.ToString.Trim
                .Item("xBairro") = DadosEmpresaLogada.Bair.ToString.Trim
                .Item("xMun") = DadosEmpresaLogada.Cid.ToString.Trim
                .Item("UF") = DadosEmpresaLogada.UF.ToString.Trim
                .Item("Cep") = DadosEmpresaLogada.Cep.ToString.Trim().FormataCEP
                .Item("fone") = DadosEmpresaLogada.Fone.ToString.Trim
                .Item("Email") = DadosEmpresaLogada.Email.ToString.Trim
                ' The CGC is stripped by PreparaStringNFe and checked as a CNPJ. If it is not a
                ' valid CNPJ, the same value is formatted as a CPF instead, so one column holds
                ' either kind of document.
                If ValidaCNPJ(PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) Then
                    .Item("CNPJ") = DadosEmpresaLogada.CGC.ToString.Trim().FormataCNPJ
                Else
                    .Item("CNPJ") = DadosEmpresaLogada.CGC.ToString.Trim().FormataCPF
                End If
                .Item("IE") = DadosEmpresaLogada.IE.ToString.Trim
                .Item("IM") = DadosEmpresaLogada.IM.ToString.Trim
                .Item("cMun") = DadosEmpresaLogada.CCid.ToString.Trim
                .Item("CPF") = ""
                .Item("nro") = ""
                .Item("xCpl") = ""
            End With
            dtEmitente.Rows.Add(linha)
            dtEmitente.AcceptChanges()
            'FIM CONFIGURA EMITENTE

            'INICIO CONFIGURA DESTINATARIO
            linha = dtDestinatario.NewRow
            With linha
                ' Only the first row of dtPessoa is used. If it is empty, Rows(0) throws and the
                ' outer Catch shows the error. The name is shown as a five-digit zero-filled code,
                ' a hyphen, then the client name, e.g. code 42 gives "00042-Name".
                .Item("xNome") = (dtPessoa.Rows(0)("CCLifor").ToString.ZeroFill(5) & "-" & dtPessoa.Rows(0)("NCLifor").ToString)
                .Item("xLgr") = dtPessoa.Rows(0)("End").ToString
                .Item("xBairro") = dtPessoa.Rows(0)("Bair").ToString
                .Item("xMun") = dtPessoa.Rows(0)("Cid").ToString
                .Item("UF") = dtPessoa.Rows(0)("UF").ToString
                .Item("Cep") = dtPessoa.Rows(0)("CEP").ToString.FormataCEP
                .Item("fone") = dtPessoa.Rows(0)("FONE1").ToString
                .Item("Email") = dtPessoa.Rows(0)("email").ToString
                .Item("CNPJ") = dtPessoa.Rows(0)("CGC").ToString.FormataCPFCNPJ
                .Item("IE") = dtPessoa.Rows(0)("ie").ToString
                .Item("IM") = ""
                .Item("cMun") = dtPessoa.Rows(0)("nCid").ToString
                .Item("CPF") = dtPessoa.Rows(0)("CPF").ToString.FormataCPFCNPJ
                .Item("ISUF") = ""
            End With
            dtDestinatario.Rows.Add(linha)
            dtDestinatario.AcceptChanges()
            'FIM CONFIGURA DESTINATARIO

            'INICIO CONFIGURA PARCELA
            With oFormRecebimento
                ' Each row of the installment grid becomes one dtParcela row. CDate and CDbl parse
                ' the cell text, so a blank or malformed Vencimento or Valor aborts the whole
                ' print through the outer Catch.
                If .dgParcelas.Rows.Count > 0 Then
                    With .dgParcelas
                        Dim i As Integer
                        For i = 0 To .RowCount - 1
                            linha = dtParcela.NewRow
                            linha.Item("dVenc") = FormatDateTime(CDate(.Rows(i).Cells("Vencimento").Value.ToString), DateFormat.ShortDate)
                            linha.Item("vDoc") = FormatNumber(CDbl(.Rows(i).Cells("Valor").Value.ToString), 2)
                            ' nDup starts as "Documento-Parcela". The Select below overwrites it
                            ' with a short payment label for the listed payment types, and any
                            ' other tipo keeps the document-installment text.
                            linha.Item("nDup") = .Rows(i).Cells("Documento").Value.ToString & "-" & .Rows(i).Cells("Parcela").Value.ToString
                            Select Case (oFormRecebimento.dgParcelas.Rows(i).Cells("tipo").Value.ToString)
                                Case "Dinheiro"
                                    linha.Item("nDup") = "Dinheiro"

                                Case "Transf.Bancária"
                                    linha.Item("nDup") = "Transferência"

                                Case "Cheque"
                                    linha.Item("nDup") = "Cheque"
                                Case "Boleto"
                                    linha.Item("nDup") = "Boleto"
                                Case "Cartão de Crédito"
                                    linha.Item("nDup") = "C.Crédito"
                                Case "Cartão de Débito"
                                    linha.Item("nDup") = "C.Débito"
                                Case "Crediário"
                                    linha.Item("nDup") = "Crediário"
                                Case "Duplicata"
                                    linha.Item("nDup") = "Duplicata"
                                Case "Contrato"
                                    linha.Item("nDup") = "Contrato"
                            End Select

                            dtParcela.Rows.Add(linha)
                            dtParcela.AcceptChanges()
                        Next
                    End With
                End If
            End With
            'FIM CONFIGURA PARCELA


            'INICIO CONFIGURA PRODUTOS
            Try
                dtProdutoLista = Nothing
            Catch ex As Exception
            End Try
            dtProdutoLista = New DataTable
            ' The product grid is copied into a DataTable and wrapped in a DataView, so that each
            ' item's Tipo can be looked up by CProd with a RowFilter in the loop below.
            dtProdutoLista = dgvProdutos.GetDataTableFromDataGridView
            Dim dvLista As New DataView
            Dim dtAux As DataTable
            dvLista = New DataView(dtProdutoLista)


            Dim mVProdTotal As Double = 0
            Dim mVProd As Double = 0
            Dim mVServ As Double = 0
            Dim mvDesc As Double = 0
            Dim mvAcres As Double = 0

            With dgvProdutos
                Dim i As Integer
                For i = 0 To .RowCount - 1
                    ' Rows are read top-down until the first row whose CProd is not a positive
                    ' number. Val of an empty cell gives 0, so the first blank grid row ends the
                    ' loop with Exit For, and any rows after it are not printed.
                    If (Val(.Rows(i).Cells("CProd").Value.ToString) > 0) = True Then
                        linha = dtProduto.NewRow

                        ' nItem is the zero-based grid index, so the first printed item has nItem
                        ' 0.
                        linha.Item("nItem") = i
                        linha.Item("cProd") = CInt(.Rows(i).Cells("CProd").Value.ToString)
                        linha.Item("ref") = .Rows(i).Cells("Ref").Value.ToString
                        linha.Item("xProd") = .Rows(i).Cells("NProd").Value.ToString
                        ' Quantity keeps 4 decimals and unit price 10 decimals. The products and
                        ' totals below are computed from these formatted strings via CDbl, so they
                        ' use the rounded values.
                        linha.Item("qCom") = FormatNumber(.Rows(i).Cells("qCom").Value.ToString, 4)
                        linha.Item("uCom") = .Rows(i).Cells("UN").Value.ToString
                        linha.Item("vUnCom") = FormatNumber(CDbl(.Rows(i).Cells("vUnCom").Value.ToString.Trim), 10)
                        linha.Item("vDesc") = FormatNumber(CDbl(.Rows(i).Cells("vDesc").Value.ToString.Trim), 2)
                        linha.Item("vAcres") = FormatNumber(CDbl(.Rows(i).Cells("vOutro").Value.ToString.Trim), 2)

                        'Busca Tipo do Produto
                        dtAux = New DataTable
                        ' The Tipo comes from the first copied-table row with the same CProd,
                        ' falling back to the grid cell itself. A lookup failure is swallowed, and
                        ' an empty result defaults to "M".
                        filtro = "CProd = " & CInt(.Rows(i).Cells("CProd").Value.ToString)
                        dvLista.RowFilter = filtro
                        If dvLista.Count > 0 Then
                            dtAux = dvLista.ToTable
                        End If
                        Dim tipoProduto As String = ""
                        Try
                            If dtAux.Rows.Count > 0 Then
                                tipoProduto = dtAux.Rows(0)("Tipo").ToString
                            Else
                                tipoProduto = .Rows(i).Cells("Tipo").Value.ToString.Trim
                            End If
                        Catch ex As Exception
                        End Try
                        If tipoProduto.Trim = "" Then
                            tipoProduto = "M"
                        End If

                        ' "M" items go to the product columns and anything else is treated as a
                        ' service ("S"). The zero strings use a comma decimal separator, like the
                        ' formatted numbers.
                        If tipoProduto = "M" Then
                            linha.Item("vServ") = "0,00"
                            linha.Item("tipo") = "M"
                            ' vProd or vServ is unit price times quantity, and TProd or TServ
                            ' subtracts that line's discount. E.g. unit 10, qty 3, discount 2
                            ' gives vProd 30,00 and TProd 28,00. The surcharge is not included in
                            ' this line total.
                            mVProd = mVProd + (CDbl(linha.Item("vUnCom")) * CDbl(linha.Item("qCom")))
                            linha.Item("vProd") = FormatNumber((CDbl(linha.Item("vUnCom")) * CDbl(linha.Item("qCom"))), 2)
                            linha.Item("TProd") = FormatNumber((CDbl(linha.Item("vUnCom")) * CDbl(linha.Item("qCom"))) - CDbl(linha.Item("vDesc")), 2)
                            linha.Item("TServ") = "0,00"
                        Else
                            linha.Item("tipo") = "S"
                            linha.Item("vProd") = "0,00"
                            mVServ = mVServ + (CDbl(linha.Item("vUnCom")) * CDbl(linha.Item("qCom")))
                            linha.Item("vServ") = FormatNumber((CDbl(linha.Item("vUnCom")) * CDbl(linha.Item("qCom"))), 2)
                            linha.Item("TServ") = FormatNumber(((CDbl(linha.Item("vUnCom")) * CDbl(linha.Item("qCom"))) - CDbl(linha.Item("vDesc"))), 2)
                            linha.Item("TProd") = "0,00"
                        End If
                        mvDesc = mvDesc + CDbl(linha.Item("vDesc"))
                        mvAcres = mvAcres + CDbl(linha.Item("vAcres"))
                        ' The document total adds product, service and surcharge, then subtracts
                        ' the discount. With the example above plus a surcharge of 1, this adds 30
                        ' + 0 + 1 − 2 = 29 to vDoc. The discount and surcharge sums are kept
                        ' separately for the footer.
                        mVProdTotal = mVProdTotal + (CDbl(linha.Item("vProd")) + CDbl(linha.Item("vServ")) + CDbl(linha.Item("vAcres"))) - CDbl(linha.Item("vDesc"))

                        dtProduto.Rows.Add(linha)
                        dtProduto.AcceptChanges()
                    Else
                        Exit For
                    End If
                Next
            End With
            'FIM CONFIGURA PRODUTOS

            'INICIO CONFIGURA RODAPE
            linha = dtRodape.NewRow
            With linha
                Try
                    ' The seller name falls back to the logged-in user's name when oVendedor is
                    ' blank. The Catch covers oVendedor being Nothing, where Trim throws.
                    .Item("vendedor") = If(oVendedor.Trim <> "", oVendedor.Trim, usuario.NUsuario.Trim)
                Catch ex As Exception
                    .Item("vendedor") = usuario.NUsuario.Trim
                End Try
                .Item("observacao") = (txtObsDiversas_1.Text.Trim)
                ' For quotes classed "PROPOSTA", the validity text in DIASVALIDADORCA is appended
                ' on a new line. The check compares it with the upper-cased observation, so it is
                ' only skipped when that text already appears there in the same upper-case form.
                If dtCOI.Rows(0)("Class").ToString = "PROPOSTA" Then
                    If DIASVALIDADORCA.Trim <> "" Then
                        If .Item("observacao").ToString.ToUpper.Contains(DIASVALIDADORCA) = False Then
                            .Item("observacao") += vbNewLine & DIASVALIDADORCA
                        End If
                    End If
                End If
                ' Footer totals come from the running sums of the item loop, each formatted to 2
                ' decimals.
                .Item("vDoc") = FormatNumber(mVProdTotal, 2)
                .Item("vProd") = FormatNumber(mVProd, 2)
                .Item("VServ") = FormatNumber(mVServ, 2)
                .Item("vDesc") = FormatNumber(mvDesc, 2)
                .Item("vAcres") = FormatNumber(mvAcres, 2)
            End With
            dtRodape.Rows.Add(linha)
            dtRodape.AcceptChanges()
            'FIM CONFIGURA RODAPE

            'INICIO CONFIGURA DataSet
            ds.Tables.Add(dtCabecalho)
            ds.Tables.Add(dtEmitente)
            ds.Tables.Add(dtDestinatario)
            ds.Tables.Add(dtParcela)
            ds.Tables.Add(dtProduto)
            ds.Tables.Add(dtRodape)
            'FIM CONFIGURA DataSet

            Dim IMPRESSAOPREFERENCIAL As ImpressoraPadrao

            'Tipo de impressao preferencial
            Dim vlrIMPRESSAOPREFERENCIAL As Integer? = Nothing
            Dim vlrMODELOPREFERENCIAL As Integer? = Nothing

            ' dv is the shared configuration view filtered by CHAVE. Key 612 picks the printer
            ' kind: 0 laser, 1 dot-matrix, 2 generic. If the key is missing, it is inserted with
            ' "0" and 0 is used even when the insert fails. A failure only adds a message asking
            ' for manual entry.
            filtro = "CHAVE = 612"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                vlrIMPRESSAOPREFERENCIAL = CInt(dv.Item(0).Row.Item("Dados").ToString)
            End If
            If Not vlrIMPRESSAOPREFERENCIAL.HasValue Then

                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(612, "TIPO DE IMPRESSAO DE PREFERENCIAL - 0 - LAZER   1 - MATRICIAL   2 - GENERIC", "0", False)
                vlrIMPRESSAOPREFERENCIAL = 0
                If Not retorno Then
                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 612", "TIPO DE IMPRESSAO DE PREFERENCIAL - 0 - LAZER   1 - MATRICIAL   2 - GENERIC" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End If


            'Modelo de impressão Preferencial

            filtro = "CHAVE = 613"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                vlrMODELOPREFERENCIAL = CInt(dv.Item(0).Row.Item("Dados").ToString)
            End If
            If Not vlrMODELOPREFERENCIAL.HasValue Then

                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(613, "MODELO DE IMPRESSAO DE PREFERENCIAL", "0", False)
                vlrMODELOPREFERENCIAL = 0
                If Not retorno Then
                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 613", "MODELO DE IMPRESSAO DE PREFERENCIAL" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End If

            ' A stored value other than 0, 1 or 2 leaves IMPRESSAOPREFERENCIAL at its default enum
            ' value.
            If vlrIMPRESSAOPREFERENCIAL = 0 Then
                IMPRESSAOPREFERENCIAL = ImpressoraPadrao.ModeloLazer
            ElseIf vlrIMPRESSAOPREFERENCIAL = 1 Then
                IMPRESSAOPREFERENCIAL = ImpressoraPadrao.ImpressoraMatricial
            ElseIf vlrIMPRESSAOPREFERENCIAL = 2 Then
                IMPRESSAOPREFERENCIAL = ImpressoraPadrao.ImpressoraGeneric
            End If

            'Modelo de impressão Preferencial APENAS PARA IMPRESSORA TÉRMICA
            filtro = "CHAVE = 613"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                vlrMODELOPREFERENCIAL = CInt(dv.Item(0).Row.Item("Dados").ToString)
            End If
            If Not vlrMODELOPREFERENCIAL.HasValue Then

                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(613, "MODELO DE IMPRESSAO DE PREFERENCIAL", "0", False)
                vlrMODELOPREFERENCIAL = 0
                If Not retorno Then
                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 613", "MODELO DE IMPRESSAO DE PREFERENCIAL" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End If


            ' Key 63 gives the maximum item count for dot-matrix printing. A missing key leaves 0
            ' and is not created.
            Dim qtdeMaxItensImpressaoCupomMaticial As Integer = 0
            filtro = "CHAVE = 63"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                qtdeMaxItensImpressaoCupomMaticial = CInt(dv.Item(0).Row.Item("Dados").ToString)
            End If
            Dim MODELO_IMPRESSAO_PEDIDO_LAZER As ModeloImpressaoPedidoLazer = ModeloImpressaoPedidoLazer.Geral
            ' The stored layout number is shifted by one into the enum of the chosen printer kind,
            ' e.g. key 613 = 0 gives enum value 1. The other printer kind's layout stays at Geral.
            If vlrIMPRESSAOPREFERENCIAL = 0 Then
                MODELO_IMPRESSAO_PEDIDO_LAZER = CInt(vlrMODELOPREFERENCIAL + 1)
            End If
            Dim MODELOPEDIDODRAFT As ModeloImpressaoPedidoDraft = ModeloImpressaoPedidoDraft.Geral
            If vlrIMPRESSAOPREFERENCIAL = 1 Then
                MODELOPEDIDODRAFT = CInt(vlrMODELOPREFERENCIAL + 1)
            End If

            'Chama Impressão
            Dim frm As New frmPrinter
            ' The wait dialog is closed before the printer form is built, so it does not stay on
            ' screen over the printing steps.
            Wait.BLL.Wait.Close()
            frm.usuario = usuario
            frm.executavelUninfe = executavelUninfe
            ' The second frmPrinter instance is the one that receives the DataSet, the printer
            ' settings, the company and the user. The usuario and executavelUninfe values set on
            ' the first instance are passed again as constructor arguments.
            frm = New frmPrinter(_pathApp, "Impressão ", "Não Fiscal. ", "Impressão Não Fiscal", False, " DOC : " & txtDoc.Text.Trim, Nothing, dtConfigGeral, IMPRESSAOPREFERENCIAL, MODELO_IMPRESSAO_PEDIDO_LAZER, MODELOPEDIDODRAFT, executavelUninfe, qtdeMaxItensImpressaoCupomMaticial, ds, usuario, DadosEmpresaLogada, 0)

        Catch ex As Exception
            Wait.BLL.Wait.Close()
            ' The error box shows the message, stack trace and inner exception. Any failure while
            ' building the tables therefore ends here without reaching the printer form.
            Dim detalheInterno As String = If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, "")
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & ex.StackTrace & vbNewLine & detalheInterno, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub


End Class
