' Turns the sales document in proc.Doc into a set of typed DataTables kept in the form's DataSet:
' issuer, recipient, header, line items, installments and footer. When the new draft model is
' active, it also sends the same data to the impG2 draft printer section by section. The draft
' calls run in a fixed order: header, one call per item, item finalization, footer, installments,
' footer finalization. After any call that leaves descricao_erro non-empty, the text is copied to
' descricao_erro_Draft and impG2 is dropped, so every later draft step is skipped. A finished
' draft run returns early; otherwise the report is printed through PrintDocument1 for the Generic
' printer type or handed to modoIMpressao, and form-level fields such as ds, rowNew, somaTotal,
' somaDesconto and the parcela/vencimento/valor slots carry the results to the rest of the class.
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.Funcoes.Enums
Imports RPT.Vendas.Generic.XSolar
Imports RPT.Vendas.Generic.XSolar.Printer
Imports Wait.BLL
Partial Public Class frmPrinter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and prints the report for proc.Doc. msgp1 and msgp2 only reach the draft header.
    ''' linhasPular is passed to the draft item finalization and also sets a minimum number of rows
    ''' for the product table.
    ''' </summary>
    Sub GerarRelatorio(
                        ByVal _TipoDeImpressora As ImpressoraPadrao,
                        _modeloImpressaoPedidoLazer As ModeloImpressaoPedidoLazer,
                        _modeloImpressaoPedidoDraft As ModeloImpressaoPedidoDraft,
                        Optional ByVal msgp1 As String = "",
                        Optional ByVal msgp2 As String = "",
                        Optional ByVal linhasPular As Int32 = 0,
                        Optional ByVal dtProdutosTMP As DataTable = Nothing)

        Try

            ' proc must be set before calling. Without it nothing is built, and the Catch below
            ' rethrows the error as a plain Exception.
            If proc Is Nothing Then
                Throw New Exception("Não há documento para carregar.")
            Else

                ' Only the Matricial printer with the Draft_Novo model creates the draft printer
                ' here; the Generic case and Draft_Antigo do nothing. impG2 is a form field, and
                ' the end of the draft path leaves a fresh instance in it, so its value after this
                ' block also depends on earlier calls.
                Select Case _TipoDeImpressora
                    Case ImpressoraPadrao.Matricial
                        Select Case _modeloImpressaoPedidoDraft
                            Case ModeloImpressaoPedidoDraft.Draft_Antigo
                                'Não há necessidade de componentes externos.

                            Case ModeloImpressaoPedidoDraft.Draft_Novo
                                impG2 = New Printer_DraftVB6.Solar_DraftVB6
                                ' The draft printer reports failure through descricao_erro rather
                                ' than by throwing. On error the message is kept in
                                ' descricao_erro_Draft and impG2 is cleared, so every later "If
                                ' impG2 IsNot Nothing" block is skipped.
                                If impG2.descricao_erro <> "" Then

                                    descricao_erro_Draft = impG2.descricao_erro
                                    impG2 = Nothing
                                End If

                        End Select
                    Case ImpressoraPadrao.Generic

                End Select

                'Carrega os DataTables básicos
                dtEmitente = New dtOS.dtEmitenteDataTable
                dtDestinatario = New dtOS.dtDestinatarioDataTable
                dtCabecalho = New dtOS.dtCabecalhoDataTable
                dtProduto = New dtOS.dtProdutoDataTable
                dtParcela = New dtOS.dtParcelaDataTable
                dtParcela1 = New dtOS.dtParcela1DataTable
                dtParcela2 = New dtOS.dtParcela2DataTable
                dtParcela3 = New dtOS.dtParcela3DataTable
                dtRodape = New dtOS.dtRodapeDataTable
                ' The tables are later looked up by name in ds.Tables, so each typed table's
                ' TableName must match the strings used below, such as "dtParcela", "dtProduto"
                ' and "dtRodape".
                ds = New DataSet
                ds.Tables.Add(dtEmitente)
                ds.Tables.Add(dtDestinatario)
                ds.Tables.Add(dtCabecalho)
                ds.Tables.Add(dtProduto)
                ds.Tables.Add(dtParcela)
                ds.Tables.Add(dtParcela1)
                ds.Tables.Add(dtParcela2)
                ds.Tables.Add(dtParcela3)
                ds.Tables.Add(dtRodape)

                Dim ver As String = String.Empty

                'Carrega os dados das Duplicatas/Parcelas
                Dim x As List(Of dup.dup) = proc.Doc.dup

                Dim parcelaEntrada As Boolean = False
                'Emitir Parcelas

                Dim y As Integer = 1

                Dim maxParcela As Int32 = 4

                If _modeloImpressaoPedidoLazer = ModeloImpressaoPedidoLazer.Padrao_nome_razao_social_dividos Then
                    maxParcela = 3
                End If

                Dim n As Integer = 0
                Dim c As Integer = 0

                If proc.Doc.ParcelaLiteral = "" Then
                    Dim I As Integer = 0
                    For Each p As dup.dup In x

                        If (x(I).nDup.Trim = "") Then
                            Exit For
                        End If

                        ' nDup is split into its first nine characters (sr) and its last two
                        ' (stParc, then reduced by PegaNUmerodeumaString). The row label is
                        ' rebuilt as sr, a dash and a three-digit installment number.
                        Dim parcela As String = x(I).nDup.ToString
                        Dim sr As String = ExtencaoSolar.Left(parcela, 9)
                        Dim stParc As String = ExtencaoSolar.Right(parcela, 2)
                        stParc = PegaNUmerodeumaString(stParc)
                        Dim pvdt = DateValue(FormatDateTime(x(I).dVenc, DateFormat.ShortDate))

                        ' Both dates are formatted to short date and parsed back, so only the day
                        ' counts. A duplicate due today or earlier is treated as the down payment
                        ' whatever its own number says.
                        If DateTime.Compare(pvdt, DateValue(FormatDateTime(Date.Now, DateFormat.ShortDate))) <= 0 Then

                            parcelaEntrada = True 'A parcela destacada é entrada
                            'Trecho para forçar um número de 3 dígitos qnd não preenchido pelo balcao como 001 ou 010.
                            stParc = "000"

                        Else
                            ' If PegaNUmerodeumaString yields "2", padding gives "002" and the
                            ' label ends in "-002". If it yields "0" or an empty string, padding
                            ' gives "000".
                            stParc = stParc.ToString.PadLeft(3, "0")
                        End If
                        ' rowNew is a single form-level row variable reused for every table below.
                        ' Each new row is added to its own table before rowNew is reassigned.
                        rowNew = ds.Tables("dtParcela").NewRow
                        ' Val("000") is 0, so this branch catches past-due duplicates and also any
                        ' future one whose number reduces to zero. Both print as ENTRADA with no
                        ' due date.
                        If Val(stParc) = 0 Then 'entrada
                            rowNew("dVenc") = System.DBNull.Value
                            ' The value is formatted with two decimals and passed to AlinN with 11
                            ' for both kinds of row.
                            rowNew("vDoc") = AlinN(FormatNumber(x(I).vDup, 2), 11)
                            rowNew("nDup") = "ENTRADA"
                        Else
                            rowNew("dVenc") = FormatDateTime(x(I).dVenc, DateFormat.ShortDate)
                            rowNew("vDoc") = AlinN(FormatNumber(x(I).vDup, 2), 11)
                            rowNew("nDup") = sr & "-" & stParc
                        End If

                        ds.Tables("dtParcela").Rows.Add(rowNew)
                        ' AcceptChanges marks every row in the DataSet as unchanged after each
                        ' insert, and the same call follows each table filled below.
                        ds.AcceptChanges()
                        n += 1
                        c += 1
                        I += 1
                        y += 1

                    Next

                End If

                rowNew = ds.Tables("dtEmitente").NewRow
                rowNew("CNPJ") = proc.Doc.Emitente.CNPJ
                rowNew("CPF") = proc.Doc.Emitente.CPF
                rowNew("xNome") = proc.Doc.Emitente.xNome
                rowNew("xFant") = proc.Doc.Emitente.xFant
                rowNew("IE") = proc.Doc.Emitente.IE
                rowNew("IM") = proc.Doc.Emitente.IM
                rowNew("xLgr") = proc.Doc.Emitente.enderEmit.xLgr
                rowNew("nro") = proc.Doc.Emitente.enderEmit.nro
                rowNew("xCpl") = proc.Doc.Emitente.enderEmit.xCpl
                rowNew("xBairro") = proc.Doc.Emitente.enderEmit.xBairro
                rowNew("cMun") = proc.Doc.Emitente.enderEmit.cMun
                rowNew("xMun") = proc.Doc.Emitente.enderEmit.xMun
                rowNew("UF") = proc.Doc.Emitente.enderEmit.UF
                rowNew("CEP") = proc.Doc.Emitente.enderEmit.CEP
                rowNew("fone") = proc.Doc.Emitente.enderEmit.fone
                rowNew("IM") = proc.Doc.Emitente.IM
                ds.Tables("dtEmitente").Rows.Add(rowNew)
                ds.AcceptChanges()

                'Carrega dados do Destinatário
                rowNew = ds.Tables("dtDestinatario").NewRow
                rowNew("CNPJ") = proc.Doc.Destinatario.CNPJ
                rowNew("CPF") = proc.Doc.Destinatario.CPF
                rowNew("xNome") = proc.Doc.Destinatario.xNome
                rowNew("IE") = proc.Doc.Destinatario.IE
                rowNew("IM") = proc.Doc.Destinatario.IM
                rowNew("xLgr") = proc.Doc.Destinatario.enderDest.xLgr
                rowNew("nro") = proc.Doc.Destinatario.enderDest.nro
                rowNew("xCpl") = proc.Doc.Destinatario.enderDest.xCpl
                rowNew("cMun") = proc.Doc.Destinatario.enderDest.cMun
                rowNew("xBairro") = proc.Doc.Destinatario.enderDest.xBairro
                rowNew("xMun") = proc.Doc.Destinatario.enderDest.xMun
                rowNew("UF") = proc.Doc.Destinatario.enderDest.UF
                rowNew("CEP") = proc.Doc.Destinatario.enderDest.CEP
                rowNew("fone") = proc.Doc.Destinatario.enderDest.fone
                rowNew("email") = proc.Doc.Destinatario.email
                ds.Tables("dtDestinatario").Rows.Add(rowNew)
                ds.AcceptChanges()

                'Carrega dados do Cabecalho
                rowNew = ds.Tables("dtCabecalho").NewRow
                rowNew("Documento") = proc.Doc.Documento
                ' The logo path is trimmed before CarregaImagem receives it. Emissao keeps date
                ' and time, while Validade keeps only the date.
                rowNew("Logomarca") = CarregaImagem(Nothing, proc.Doc.Logomarca.Trim)
                rowNew("Emissao") = FormatDateTime(proc.Doc.Emissao, DateFormat.GeneralDate)
                rowNew("Validade") = FormatDateTime(proc.Doc.Validade, DateFormat.ShortDate)
                rowNew("Vendedor") = proc.Doc.Vendedor
                rowNew("ParcelaLiteral") = ver
                ds.Tables("dtCabecalho").Rows.Add(rowNew)
                ds.AcceptChanges()

                'Carrega dados do Cabecalho em impresso
                Dim nmpedido As String = proc.Doc.Documento
                Dim cabecalho As String = ""
                ' The printed title depends on the first two characters of the trimmed document
                ' number. For example, "PD00123" gives "Pedido de Vendas" and "OA0042" gives the
                ' open service order title; any other prefix leaves the title empty.
                Select Case ExtencaoSolar.Left(nmpedido.Trim, 2)
                    Case "OS", "OA"
                        If ExtencaoSolar.Left(nmpedido.Trim, 2) = "OA" Then 'OS ABERTA
                            cabecalho = "Ordem de Serviço - ABERTA"
                        Else
                            cabecalho = "Ordem de Serviço"
                        End If
                    Case "OR"
                        cabecalho = "Proposta / Orçamento de Venda"
                    Case "PD"
                        cabecalho = "Pedido de Vendas"
                    Case "RQ"
                        cabecalho = "Requisição de Compra"
                End Select

                If impG2 IsNot Nothing Then 'Preenche dados Draft no novo modelo

                    ' impG2 can still hold the instance left by an earlier call, so this check
                    ' keeps the Draft_Antigo model from sending header data to it.
                    If _modeloImpressaoPedidoDraft <> ModeloImpressaoPedidoDraft.Draft_Antigo Then
                        Dim dv As New DataView(dtConfigGeral)
                        ' The slogan is the trimmed Dados value of the first dtConfigGeral row
                        ' whose CHAVE is 519; with no such row it stays empty.
                        dv.RowFilter = "CHAVE = 519"
                        Dim slogan As String = ""
                        If dv.Count > 0 Then
                            slogan = dv.Item(0).Row("Dados").ToString.Trim

                        End If

                        ' The argument order is set by the draft printer's method. Issuer and
                        ' recipient document numbers are passed as CPF and CNPJ concatenated. The
                        ' status is ABERTA only for an "OA" prefix, read here from the untrimmed
                        ' document number.
                        impG2.Printer_OS_DraftVB6_CABECALHO(proc.Doc.Emitente.xFant,
                                                        proc.Doc.Vendedor,
                                                        "",
                                                        proc.Doc.Emitente.CNPJ & proc.Doc.Emitente.CPF,
                                                        proc.Doc.Emitente.enderEmit.fone,
                                                        proc.Doc.Emitente.enderEmit.UF,
                                                        proc.Doc.Emitente.enderEmit.xMun,
                                                        proc.Doc.Emitente.enderEmit.CEP,
                                                        proc.Doc.Emitente.enderEmit.xBairro,
                                                        proc.Doc.Emitente.enderEmit.xLgr & " " & proc.Doc.Emitente.enderEmit.nro,
                                                        proc.Doc.Destinatario.enderDest.xBairro,
                                                        proc.Doc.Destinatario.enderDest.xLgr,
                                                        proc.Doc.Destinatario.xNome,
                                                        "",
                                                        proc.Doc.Destinatario.xNome,
                                                        proc.Doc.Destinatario.enderDest.UF,
                                                        "",
                                                        proc.Doc.Destinatario.IE,
                                                        proc.Doc.Destinatario.enderDest.xMun,
                                                        proc.Doc.Destinatario.enderDest.CEP,
                                                        proc.Doc.Destinatario.CPF & proc.Doc.Destinatario.CNPJ,
                                                        proc.Doc.Destinatario.enderDest.fone,
                                                        proc.Doc.Documento,
                                                        FormatDateTime(proc.Doc.Emissao, DateFormat.GeneralDate),
                                                        cabecalho,
                                                        IIf(ExtencaoSolar.Left(proc.Doc.Documento.ToString, 2) = "OA", "ABERTA", "FECHADA"),
                                                        proc.Doc.rodape.observacao,
                                                        msgp1, msgp2, slogan
                                                        )

                        If impG2.descricao_erro <> "" Then

                            descricao_erro_Draft = impG2.descricao_erro
                            impG2 = Nothing
                        End If
                    End If

                End If

                'Recupera produto
                Dim detalhe As List(Of Detalhes.Detalhe) = proc.Doc.Detalhe

                'Zera os valores para serem somados novamente
                somaDesconto = 0
                ' somaTotal and somaDesconto are form fields, so they are reset before the item
                ' loop adds to them; otherwise a second report would include the previous totals.
                somaTotal = 0

                Dim ii As Integer = 1
                ' nItem numbers items from 1 in list order. After the loop ii is the item count
                ' plus one, and both the draft finalization and the blank-row padding rely on that
                ' value.
                For Each produtox In detalhe

                    rowNew = ds.Tables("dtProduto").NewRow

                    rowNew("nItem") = ii
                    rowNew("cProd") = produtox.prod.cProd
                    rowNew("ref") = produtox.prod.ref
                    rowNew("xProd") = produtox.prod.xProd
                    rowNew("uCom") = produtox.prod.uCom
                    rowNew("qCom") = produtox.prod.qCom
                    rowNew("vUnCom") = produtox.prod.vUnCom

                    ' A service item (tipo "S") puts vServ into both vServ and tServ and zeroes
                    ' the product columns; every other item does the reverse with vProd and tProd.
                    ' somaTotal adds whichever total was kept, e.g. a 50.00 service and a product
                    ' with tProd 120.00 give 170.00.
                    If produtox.prod.tipo = "S" Then
                        rowNew("vServ") = produtox.prod.vServ
                        rowNew("vProd") = 0
                        rowNew("tProd") = 0
                        rowNew("tServ") = produtox.prod.vServ
                        somaTotal += rowNew("tServ")
                    Else
                        rowNew("vProd") = produtox.prod.vProd
                        rowNew("vServ") = 0
                        rowNew("tServ") = 0
                        rowNew("tProd") = produtox.prod.tProd
                        somaTotal += rowNew("tProd")
                    End If

                    rowNew("vAcres") = produtox.prod.vAcres
                    rowNew("vFrete") = produtox.prod.vFrete
                    rowNew("vSeg") = produtox.prod.vSeg
                    rowNew("vDesc") = produtox.prod.vDesc
                    ' Discounts are accumulated for every item, service or product alike.
                    somaDesconto += rowNew("vDesc")
                    rowNew("vOutro") = produtox.prod.vOutro
                    rowNew("locacao") = produtox.prod.locacao

                    rowNew("tipo") = produtox.prod.tipo

                    If impG2 IsNot Nothing Then  'Preenche dados Draft no novo modelo

                        If _modeloImpressaoPedidoDraft <> ModeloImpressaoPedidoDraft.Draft_Antigo Then
                            ' The last argument is vProd times qCom formatted with six decimals,
                            ' e.g. 2.5 × 4 gives 10 with six decimal places. This differs from the
                            ' tProd stored in the DataTable.
                            impG2.Printer_OS_DraftVB6_PRODUTOS(ii,
                                                            produtox.prod.cProd,
                                                                    produtox.prod.ref,
                                                                    produtox.prod.xProd,
                                                                    produtox.prod.uCom,
                                                                    produtox.prod.qCom,
                                                                    produtox.prod.vUnCom,
                                                                    produtox.prod.vDesc,
                                                                   FormatNumber(produtox.prod.vProd * produtox.prod.qCom, 6)
                                                                   )
                            If impG2.descricao_erro <> "" Then

                                descricao_erro_Draft = impG2.descricao_erro
                                impG2 = Nothing
                            End If
                        End If

                    End If

                    ds.Tables("dtProduto").Rows.Add(rowNew)
                    ds.AcceptChanges()

                    ii += 1

                Next

                If _modeloImpressaoPedidoDraft = ModeloImpressaoPedidoDraft.Draft_Antigo Then

                Else

                    If impG2 IsNot Nothing Then  'Preenche dados Draft no novo modelo

                        ' ii, one past the last item number, and linhasPular are passed so the
                        ' draft printer can close the item area.
                        impG2.Printer_OS_DraftVB6_PRODUTOS_FINALIZA(ii, linhasPular)
                        If impG2.descricao_erro <> "" Then

                            descricao_erro_Draft = impG2.descricao_erro
                            impG2 = Nothing
                        End If
                    End If

                End If

                ' Pads dtProduto with blank rows so the report keeps a minimum height; with the
                ' default linhasPular of 0 nothing is added. The loop is inclusive: with 3 items
                ' ii is 4, and linhasPular 10 gives rows for c = 4 to 10, seven blank rows.
                ' Numeric columns are not set on these rows.
                If ii < linhasPular Then
                    For c = ii To linhasPular
                        rowNew = ds.Tables("dtProduto").NewRow

                        rowNew("nItem") = ""
                        rowNew("cProd") = ""
                        rowNew("ref") = ""
                        rowNew("xProd") = ""
                        rowNew("uCom") = ""

                        rowNew("locacao") = ""
                        rowNew("tipo") = ""

                        ds.Tables("dtProduto").Rows.Add(rowNew)
                        ds.AcceptChanges()

                        ii += 1
                    Next
                End If

                rowNew = ds.Tables("dtRodape").NewRow
                rowNew("vendedor") = proc.Doc.rodape.vendedor
                ' vDoc uses somaTotal, which counts each item once according to its tipo. vProd
                ' and vServ below instead sum tProd and tServ across all items regardless of tipo.
                rowNew("vDoc") = somaTotal
                rowNew("observacao") = proc.Doc.rodape.observacao

                rowNew("vProd") = (From p In detalhe Select p.prod.tProd).Sum
                rowNew("vServ") = (From p In detalhe Select p.prod.tServ).Sum

                rowNew("vFrete") = (From p In detalhe Select p.prod.vFrete).Sum
                rowNew("vDesc") = somaDesconto

                rowNew("vAcres") = (From p In detalhe Select p.prod.vAcres).Sum
                rowNew("vSeg") = (From p In detalhe Select p.prod.vSeg).Sum

                rowNew("vOutro") = (From p In detalhe Select p.prod.vOutro).Sum

                'Preenchimento do rodapé em QtdProduto, vdoc e vDesc

                If impG2 IsNot Nothing Then  'Preenche dados Draft no novo modelo

                    ' The draft total is recomputed from the detail list rather than taken from
                    ' somaTotal. It is tProd + tServ + vFrete + vAcres + vSeg + vOutro − vDesc,
                    ' each value converted through ExtencaoSolar.isNumero from its text. Example:
                    ' tProd 100, frete 10, discount 5 and the rest zero give 105.
                    Dim somatoria As Double = 0
                    somatoria = (From p In detalhe
                              Select ExtencaoSolar.isNumero(p.prod.tProd.ToString)).Sum()

                    somatoria += (From p In detalhe
                             Select ExtencaoSolar.isNumero(p.prod.tServ.ToString)).Sum()

                    somatoria += (From p In detalhe
                             Select ExtencaoSolar.isNumero(p.prod.vFrete.ToString)).Sum()
                    somatoria += (From p In detalhe
                              Select ExtencaoSolar.isNumero(p.prod.vAcres.ToString)).Sum()

                    somatoria += (From p In detalhe
                             Select ExtencaoSolar.isNumero(p.prod.vSeg.ToString)).Sum()

                    somatoria += (From p In detalhe
                           Select ExtencaoSolar.isNumero(p.prod.vOutro.ToString)).Sum()
                    somatoria -= (From p In detalhe
                             Select ExtencaoSolar.isNumero(p.prod.vDesc.ToString)).Sum()

                    ' FormatNumber rounds to two decimals and returns text, which is converted
                    ' back into the Double.
                    somatoria = FormatNumber(somatoria, 2)

                    ' The draft footer gets the plain sums of vProd and vServ (not tProd and
                    ' tServ), the recomputed total, the discount sum and the document's own
                    ' rodape.vDoc.
                    impG2.Printer_OS_DraftVB6_RODAPE(
                                                    (From p In detalhe Select p.prod.vProd).Sum,
                                                    (From p In detalhe Select p.prod.vServ).Sum,
                                                         somatoria,
                                                         (From p In detalhe Select p.prod.vDesc).Sum,
                                                         proc.Doc.rodape.vDoc)

                    If impG2.descricao_erro <> "" Then

                        descricao_erro_Draft = impG2.descricao_erro
                        impG2 = Nothing
                    End If
                End If
                ' The footer row is added after the draft footer call, but all its columns were
                ' set above, so the order does not change its contents.
                ds.Tables("dtRodape").Rows.Add(rowNew)
                ds.AcceptChanges()
                'Preenche Parcelas
                'Preenche apartir da princípio parcelas
                Dim jjj As Integer = 0
                ' This test reads the TipoDeImpressora member, not the _TipoDeImpressora argument.
                ' Only the first eight duplicates fill the parcela/vencimento/valor slots; later
                ' ones are ignored, and slots beyond the duplicate count are not assigned in this
                ' method.
                If TipoDeImpressora = ImpressoraPadrao.Generic Then

                    For Each p As dup.dup In x

                        Select Case jjj

                            Case 0
                                ' The slot label is the 1-based position right-aligned to two
                                ' characters, so index 0 becomes " 1". A due date that IsDate
                                ' rejects becomes DBNull, and the value is formatted with two
                                ' decimals.
                                parcela1 = Val(jjj + 1).ToString.PadLeft(2)
                                vencimento1 = IIf(IsDate(x(jjj).dVenc), x(jjj).dVenc, System.DBNull.Value)
                                valor1 = FormatNumber(x(jjj).vDup, 2)
                            Case 1
                                parcela2 = Val(jjj + 1).ToString.PadLeft(2)
                                vencimento2 = IIf(IsDate(x(jjj).dVenc), x(jjj).dVenc, System.DBNull.Value)
                                valor2 = FormatNumber(x(jjj).vDup, 2)
                            Case 2
                                parcela3 = Val(jjj + 1).ToString.PadLeft(2)
                                vencimento3 = IIf(IsDate(x(jjj).dVenc), x(jjj).dVenc, System.DBNull.Value)
                                valor3 = FormatNumber(x(jjj).vDup, 2)
                            Case 3
                                parcela4 = Val(jjj + 1).ToString.PadLeft(2)
                                vencimento4 = IIf(IsDate(x(jjj).dVenc), x(jjj).dVenc, System.DBNull.Value)
                                valor4 = FormatNumber(x(jjj).vDup, 2)
                            Case 4
                                parcela5 = Val(jjj + 1).ToString.PadLeft(2)
                                vencimento5 = IIf(IsDate(x(jjj).dVenc), x(jjj).dVenc, System.DBNull.Value)
                                valor5 = FormatNumber(x(jjj).vDup, 2)
                            Case 5
                                parcela6 = Val(jjj + 1).ToString.PadLeft(2)
                                vencimento6 = IIf(IsDate(x(jjj).dVenc), x(jjj).dVenc, System.DBNull.Value)
                                valor6 = FormatNumber(x(jjj).vDup, 2)
                            Case 6
                                parcela7 = Val(jjj + 1).ToString.PadLeft(2)
                                vencimento7 = IIf(IsDate(x(jjj).dVenc), x(jjj).dVenc, System.DBNull.Value)
                                valor7 = FormatNumber(x(jjj).vDup, 2)
                            Case 7
                                parcela8 = Val(jjj + 1).ToString.PadLeft(2)
                                vencimento8 = IIf(IsDate(x(jjj).dVenc), x(jjj).dVenc, System.DBNull.Value)
                                valor8 = FormatNumber(x(jjj).vDup, 2)
                        End Select

                        jjj += 1

                    Next
                End If

                'Carrega parcelas para o relatório
                If impG2 IsNot Nothing Then
                    ' All eight installment slots are passed in order, whatever they currently
                    ' hold.
                    impG2.Printer_OS_DraftVB6_PARCELAS(parcela1, vencimento1, valor1,
                                                      parcela2, vencimento2, valor2,
                                                      parcela3, vencimento3, valor3,
                                                      parcela4, vencimento4, valor4,
                                                      parcela5, vencimento5, valor5,
                                                      parcela6, vencimento6, valor6,
                                                      parcela7, vencimento7, valor7,
                                                      parcela8, vencimento8, valor8
                                                   )
                    If impG2.descricao_erro <> "" Then
                        descricao_erro_Draft = impG2.descricao_erro
                        impG2 = Nothing
                    End If

                    'Imprimindo em forma de texto
                    If impG2 IsNot Nothing Then
                        ' Finishing the footer ends the draft output. impG2 is then replaced by a
                        ' new instance and the method returns, so the DataSet built above is not
                        ' printed on this path.
                        impG2.Printer_OS_DraftVB6_RODAPE_FINALIZA(2, "", "")
                        impG2 = Nothing
                        impG2 = New Printer_DraftVB6.Solar_DraftVB6

                        Return
                    End If
                End If

                '-------------------------------------------------
                'Impressão
                '-------------------------------------------------

                Select Case TipoDeImpressora
                    Case ImpressoraPadrao.Generic
#Region "Impressão Modo Windows"

                        ' StandardPrintController prints without the default progress dialog. The
                        ' user picks the printer in a PrintDialog, and nothing prints unless they
                        ' confirm with OK.
                        PrintDocument1.PrintController = New Printing.StandardPrintController
                        Dim printDlg As New PrintDialog()
                        printDlg.Document = PrintDocument1
                        If printDlg.ShowDialog() = DialogResult.OK Then
                            PrintDocument1.Print()
                        End If
#End Region
                        Return

                    Case ImpressoraPadrao.Matricial

                End Select
                ' Every other case, including Matricial without a finished draft run, is printed
                ' by modoIMpressao. It receives the same models, the document and the two
                ' messages.
                modoIMpressao(_TipoDeImpressora, _modeloImpressaoPedidoLazer, _modeloImpressaoPedidoDraft, proc, msgp1, msgp2, False)
                Return
            End If

        Catch ex As Exception
            ' Callers receive a new Exception carrying only the message; the original exception
            ' type and stack trace are not passed on.
            Throw New Exception(ex.Message)
        Finally
        End Try
    End Sub

End Class
