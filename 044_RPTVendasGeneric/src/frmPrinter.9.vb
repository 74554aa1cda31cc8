' Prints a sales document, such as a service order, quote, sales order or purchase requisition, on
' the printer type and model the caller picks. Settings come from dtConfigGeral by key. Header,
' issuer, recipient, product, footer and installment data come from the first rows of the tables
' in ds. For the draft path, impG2 receives the sections in a fixed order: header, product lines,
' product finalization, footer totals, installments, then footer finalization. When impG2 reports
' an error, the message goes into descricao_erro_Draft and impG2 is cleared, so the later blocks
' that test impG2 for Nothing are skipped. Without a draft object, the Generic type goes through
' PrintDialog and PrintDocument1, and every other type goes to modoIMpressao.
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports Solar
Imports Solar.Utilitarios
Imports RPT.Vendas.Generic.XSolar.Printer
Imports SBO
Imports SBO.Modelo
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Extencoes_Solar.Solar.Extencao.Funcoes.Enums
Imports RPT.Vendas.Generic.XSolar.Printer.Documento
Imports Extencoes_Solar.Solar.Extencao
Partial Public Class frmPrinter
    Inherits System.Windows.Forms.Form

    'Variaveis Tipo Draft
    'PARCELAS


    Public Sub GerarRelatorio2(_TipoDeImpressora As ImpressoraPadrao,
                               _modeloImpressaoPedidoLazer As ModeloImpressaoPedidoLazer,
                               _modeloImpressaoPedidoDraft As ModeloImpressaoPedidoDraft, Optional ByVal linhasPular As Integer = 0)
        Try
            ' A single DataView is reused for every settings lookup, so each RowFilter assignment
            ' replaces the previous filter. Only the first matching row is read.
            Dim myDvConfig As DataView = New DataView(Me.dtConfigGeral) : Dim strFiltroConfig As String
            'BUSCANDO CLOSE LINE NA CONFIG GERAL 
            strFiltroConfig = "CHAVE = 519"
            myDvConfig.RowFilter = strFiltroConfig
            ' Stays an empty string when key 519 has no row. It is passed on to ImprimirMatricial,
            ' to the draft header and to nothing else.
            Dim close_line As String = ""
            If myDvConfig.Count > 0 Then
                close_line = myDvConfig(0).Row.Item("Dados").ToString.Trim()
            End If

            ' Only Draft with the ComClose_Line model leaves early, through ImprimirMatricial,
            ' before any dataset tables are read. Draft with Nativo, and every other printer type,
            ' fall through to the rest of the method.
            Select Case _TipoDeImpressora
                Case ImpressoraPadrao.Draft
                    Select Case _modeloImpressaoPedidoDraft
                        Case ModeloImpressaoPedidoDraft.Nativo

                        Case ModeloImpressaoPedidoDraft.ComClose_Line
                            ImprimirMatricial(close_line)
                            Exit Sub
                    End Select
            End Select
            ' Reading Rows.Item(0) throws when dtCabecalho is empty. The outer Catch rewraps that
            ' exception, so an empty header aborts the whole print.
            Dim Documento As String = ds.Tables("dtCabecalho").Rows.Item(0).Item("Documento").ToString.Trim
            Dim Titulo As String = ""
            ' The title is chosen from the first two characters of the document number. For
            ' example, "PD000123" gives "Pedido de Vendas". An unknown prefix leaves Titulo empty,
            ' and the header is still printed with that empty title.
            Select Case ExtencaoSolar.Left(Documento.Trim, 2)
                Case "OS", "OA"
                    ' "OS" and "OA" share one Case, so this inner test separates them. Only "OA"
                    ' gets the ABERTA suffix.
                    If ExtencaoSolar.Left(Documento.Trim, 2) = "OA" Then
                        Titulo = "Ordem de Serviço - ABERTA"
                    Else
                        Titulo = "Ordem de Serviço"
                    End If
                Case "OR"
                    Titulo = "Proposta / Orçamento de Venda"
                Case "PD"
                    Titulo = "Pedido de Vendas"
                Case "RQ"
                    Titulo = "Requisição de Compra"
                Case Else
            End Select

            strFiltroConfig = "CHAVE = 519"
            myDvConfig.RowFilter = strFiltroConfig
            If myDvConfig.Count > 0 Then
                close_line = myDvConfig(0).Row.Item("Dados").ToString.Trim()
            End If

            strFiltroConfig = "CHAVE = 112"
            myDvConfig.RowFilter = strFiltroConfig
            ' If key 112 has no row, this variable is never assigned and stays Nothing. It is
            ' still passed to the draft header and to modoIMpressao.
            Dim desconto_item_tabela As String
            If myDvConfig.Count > 0 Then
                desconto_item_tabela = myDvConfig(0).Row.Item("Dados").ToString()
            End If


            strFiltroConfig = "CHAVE = 113"
            myDvConfig.RowFilter = strFiltroConfig
            ' Key 113 follows the same rule as key 112: it is left as Nothing when absent and
            ' forwarded unchanged.
            Dim exibir_preco_item_tabela As String
            If myDvConfig.Count > 0 Then
                exibir_preco_item_tabela = myDvConfig(0).Row.Item("Dados").ToString()
            End If

            '-------------------------------------------------------------------------------------------------------------------------------
            'MODELO ANTIGO SEM RELATORIO POR INFO GENERICA POR DRAFT VB6
            '-------------------------------------------------------------------------------------------------------------------------------
            If Not impG2 Is Nothing Then
                ' The Nativo model skips the header entirely. Every other draft model gets the
                ' header through impG2, built from the first row of dtEmitente, dtDestinatario,
                ' dtCabecalho and dtRodape.
                Select Case _modeloImpressaoPedidoDraft
                    Case ModeloImpressaoPedidoDraft.Nativo

                    Case Else
                        With impG2
                            Dim fantasia_emit As String
                            fantasia_emit = ds.Tables("dtEmitente").Rows.Item(0).Item("xFant").ToString.Trim
                            Dim vendedor As String
                            vendedor = ds.Tables("dtRodape").Rows.Item(0).Item("vendedor").ToString.Trim
                            Dim contato_emit As String
                            contato_emit = ""
                            Dim Cnpj_Emit As String
                            Cnpj_Emit = ds.Tables("dtEmitente").Rows.Item(0).Item("CNPJ").ToString.Trim
                            Dim fone_emit As String
                            fone_emit = ds.Tables("dtEmitente").Rows.Item(0).Item("fone").ToString.Trim
                            Dim uf_emit As String
                            uf_emit = ds.Tables("dtEmitente").Rows.Item(0).Item("UF").ToString.Trim
                            Dim cidade_emit As String
                            cidade_emit = ds.Tables("dtEmitente").Rows.Item(0).Item("xMun").ToString.Trim
                            Dim cep_emit As String
                            cep_emit = ds.Tables("dtEmitente").Rows.Item(0).Item("CEP").ToString.Trim

                            Dim bairro_emit As String
                            bairro_emit = ds.Tables("dtEmitente").Rows.Item(0).Item("xBairro").ToString.Trim
                            Dim endereco_emi As String
                            endereco_emi = ds.Tables("dtEmitente").Rows.Item(0).Item("xLgr").ToString.Trim

                            Dim bairro_dest As String
                            bairro_dest = ds.Tables("dtEmitente").Rows.Item(0).Item("xBairro").ToString.Trim
                            Dim endereco_dest As String
                            endereco_dest = ds.Tables("dtEmitente").Rows.Item(0).Item("xLgr").ToString.Trim


                            Dim nome_dest As String
                            nome_dest = ds.Tables("dtDestinatario").Rows.Item(0).Item("xNome").ToString.Trim
                            Dim contato_dest As String
                            contato_dest = ""
                            Dim fantasia_dest As String
                            fantasia_dest = ds.Tables("dtDestinatario").Rows.Item(0).Item("xNome").ToString.Trim
                            Dim uf_dest As String
                            uf_dest = ds.Tables("dtDestinatario").Rows.Item(0).Item("UF").ToString.Trim
                            Dim pais As String
                            pais = ""
                            Dim ie_dest As String
                            ie_dest = ds.Tables("dtDestinatario").Rows.Item(0).Item("IE").ToString.Trim
                            Dim cidade_dest As String
                            cidade_dest = ds.Tables("dtDestinatario").Rows.Item(0).Item("xMun").ToString.Trim
                            Dim cep_dest As String
                            cep_dest = ds.Tables("dtDestinatario").Rows.Item(0).Item("CEP").ToString.Trim
                            Dim CPF_CNPJ As String
                            ' CPF and CNPJ are concatenated with no separator. A recipient
                            ' normally has only one of them filled, so the result is whichever one
                            ' is present.
                            CPF_CNPJ = ds.Tables("dtDestinatario").Rows.Item(0).Item("CPF").ToString.Trim + ds.Tables("dtDestinatario").Rows.Item(0).Item("CNPJ").ToString.Trim
                            Dim fone_dest As String
                            fone_dest = ds.Tables("dtDestinatario").Rows.Item(0).Item("fone").ToString.Trim

                            Dim numero As String
                            numero = ds.Tables("dtCabecalho").Rows.Item(0).Item("Documento").ToString.Trim
                            Dim emissao As String
                            ' The value is parsed with CDate, so an Emissao that does not parse as
                            ' a date throws here. FormatDateTime with vbGeneralDate then prints
                            ' the date, plus the time when it is not midnight.
                            emissao = FormatDateTime(CDate(ds.Tables("dtCabecalho").Rows.Item(0).Item("Emissao").ToString.Trim), vbGeneralDate)
                            Dim situacao_os As String 'no sbo deve ficar no campo maestro de pedidos
                            ' Only an "OA" prefix gives ABERTA. Every other prefix, including
                            ' "OS", "OR" and "PD", is labelled FECHADA.
                            situacao_os = IIf(ExtencaoSolar.Left(ds.Tables("dtCabecalho").Rows.Item(0).Item("Documento").ToString.Trim, 2) = "OA", "ABERTA", "FECHADA")
                            Dim obs As String
                            obs = ds.Tables("dtRodape").Rows.Item(0).Item("observacao").ToString.Trim
                            .Printer_OS_DraftVB6_CABECALHO(fantasia_emit, vendedor, contato_emit,
                                        Cnpj_Emit, fone_emit, uf_emit, cidade_emit, cep_emit, bairro_emit, endereco_emi,
                                        bairro_dest, endereco_dest, nome_dest, contato_dest, fantasia_dest,
                                        uf_dest, pais, ie_dest, cidade_dest, cep_dest, CPF_CNPJ, fone_dest, numero,
                                        emissao, Titulo, situacao_os, obs, desconto_item_tabela, exibir_preco_item_tabela,
                                        close_line)
                            ' This error check follows every impG2 call. The printer's message is
                            ' copied into descricao_erro_Draft and impG2 is set to Nothing, which
                            ' makes the following If Not impG2 Is Nothing blocks skip their
                            ' sections.
                            If impG2.descricao_erro <> "" Then
                                descricao_erro_Draft = impG2.descricao_erro
                                impG2 = Nothing
                            End If

                        End With
                End Select
            End If

            ' These form-level accumulators are zeroed at the start of each run. Nothing in this
            ' method adds to them.
            somaDesconto = 0
            somaTotal = 0
            ' Running line number for product rows. After the loop it holds the row count plus
            ' one; for example, three products leave i = 4. That value is handed on as
            ' itens_vazios.
            Dim i As Integer = 1
            'PRODUTOS
            If Not impG2 Is Nothing Then
                Select Case _modeloImpressaoPedidoDraft
                    Case ModeloImpressaoPedidoDraft.Nativo
                    Case Else
                        Dim item_num As String
                        Dim item_cod As String
                        Dim item_ref As String
                        Dim item_descricao As String
                        Dim item_un As String
                        Dim item_qty As String
                        Dim item_price As String
                        Dim item_desc As String
                        Dim item_total As String
                        ' Fields are read late-bound from each dtProduto row and converted to
                        ' String implicitly. A DBNull in any of these columns makes the conversion
                        ' throw, and the outer Catch rethrows it.
                        For Each myLinha As DataRow In ds.Tables("dtProduto").Rows
                            With impG2

                                item_num = CStr(i)
                                item_cod = myLinha!Cprod
                                item_ref = myLinha!Ref
                                item_descricao = myLinha!xProd
                                item_un = myLinha!uCom
                                item_qty = myLinha!qCom
                                item_price = myLinha!vUnCom
                                item_desc = myLinha!vDesc
                                ' The line total is vProd times qCom, formatted to six decimals in
                                ' the current culture. For example, vProd 2.5 and qCom 4 give
                                ' 10.000000, or 10,000000 in a comma-decimal culture.
                                item_total = FormatNumber(myLinha!vProd * myLinha!qCom, 6)
                                .Printer_OS_DraftVB6_PRODUTOS(item_num, item_cod, item_ref, item_descricao, item_un, item_qty, item_price, item_desc, item_total)

                                ' After the printer call, the row receives the values these
                                ' variables now hold, as strings. The rows of dtProduto therefore
                                ' reflect what was sent to the draft printer.
                                myLinha!vDesc = item_desc
                                myLinha!vUnCom = item_price
                                myLinha!qCom = item_qty
                                myLinha!uCom = item_un
                                myLinha!xProd = item_descricao
                                myLinha!Ref = item_ref
                                myLinha!Cprod = item_cod
                                ' The counter is reloaded from item_num, after the printer call,
                                ' before it is incremented. Numbering therefore continues from
                                ' whatever item_num holds at that point.
                                i = item_num


                                If impG2.descricao_erro <> "" Then
                                    descricao_erro_Draft = impG2.descricao_erro
                                    impG2 = Nothing
                                End If
                                i = i + 1
                            End With
                        Next
                End Select

            End If

            Dim itens_vazios As Short
            Dim itens_nesta_pagina As Short
            If Not impG2 Is Nothing Then
                ' The finalization step gets the next line number as itens_vazios and linhasPular
                ' as itens_nesta_pagina. Both values are then read back into i and linhasPular.
                Select Case _modeloImpressaoPedidoDraft
                    Case ModeloImpressaoPedidoDraft.Nativo
                    Case Else
                        With impG2
                            itens_vazios = CShort(i)
                            itens_nesta_pagina = CShort(linhasPular)
                            .Printer_OS_DraftVB6_PRODUTOS_FINALIZA(itens_vazios, itens_nesta_pagina)
                            linhasPular = itens_nesta_pagina
                            i = itens_vazios
                            If impG2.descricao_erro <> "" Then
                                descricao_erro_Draft = impG2.descricao_erro
                                impG2 = Nothing
                            End If
                        End With
                End Select
            End If

            'NESSA PAGINA DO DRAFT, OCORRE NO RODAPE DO SBO
            If Not impG2 Is Nothing Then
                ' Unlike the header and product blocks, this footer block does not check the draft
                ' model. It runs whenever impG2 is still set.
                With impG2
                    Dim totalProd As String
                    ' Every footer amount goes through ExtencaoSolar.isNumero before it reaches
                    ' the printer. It reads vProd, vServ, vDesc and vDoc from the first dtRodape
                    ' row.
                    totalProd = ExtencaoSolar.isNumero(ds.Tables("dtRodape").Rows.Item(0).Item("vProd").ToString.Trim)
                    Dim totalServ As String
                    totalServ = ExtencaoSolar.isNumero(ds.Tables("dtRodape").Rows.Item(0).Item("VServ").ToString.Trim)
                    Dim totalGeral As String
                    ' The general total combines the product total and the service total. Both
                    ' come from the same first dtRodape row.
                    totalGeral = ExtencaoSolar.isNumero(ds.Tables("dtRodape").Rows.Item(0).Item("vProd").ToString.Trim) + ExtencaoSolar.isNumero(ds.Tables("dtRodape").Rows.Item(0).Item("vServ").ToString.Trim)
                    Dim desconto As String
                    desconto = ExtencaoSolar.isNumero(ds.Tables("dtRodape").Rows.Item(0).Item("vDesc").ToString.Trim)
                    Dim totalLiquido As String
                    totalLiquido = ExtencaoSolar.isNumero(ds.Tables("dtRodape").Rows.Item(0).Item("vDoc").ToString.Trim)

                    .Printer_OS_DraftVB6_RODAPE(totalProd, totalServ, totalGeral, desconto, totalLiquido)
                    If impG2.descricao_erro <> "" Then
                        descricao_erro_Draft = impG2.descricao_erro
                        impG2 = Nothing
                    End If
                End With
            End If


            'PARCELAS
            If ds.Tables("dtParcela").Rows.Count > 0 Then
                ' Installment fields are filled from at most the first eight dtParcela rows, and
                ' any rows beyond eight are ignored. Slots whose row does not exist are not
                ' assigned here.
                parcela1 = ds.Tables("dtParcela").Rows.Item(0).Item("nDup").ToString.Trim
                If Not impG2 Is Nothing Then
                    ' Only the draft printer gets the last three characters of the installment
                    ' number. For example, "000045003" prints as "003".
                    parcela1 = ExtencaoSolar.Right(parcela1, 3)
                End If
                ' The first installment's date parse is outside any inner Try. An invalid dVenc in
                ' row 0 therefore aborts the method through the outer Catch.
                vencimento1 = FormatDateTime(CDate(ds.Tables("dtParcela").Rows.Item(0).Item("dVenc").ToString.Trim), vbShortDate)
                valor1 = ds.Tables("dtParcela").Rows.Item(0).Item("vDoc").ToString.Trim
                ' The tipo column is read in its own Try, so a table without that column, or a
                ' failed read, just leaves tipo1 unchanged.
                Try
                    tipo1 = ds.Tables("dtParcela").Rows.Item(0).Item("tipo").ToString.Trim
                Catch ex As Exception

                End Try

                ' Rows 1 to 7 are each read inside their own Try. A missing row throws an index
                ' error that is swallowed, so each slot is independent, and a bad row does not
                ' stop the slots after it.
                Try
                    parcela2 = ds.Tables("dtParcela").Rows.Item(1).Item("nDup").ToString.Trim
                    If Not impG2 Is Nothing Then
                        parcela2 = ExtencaoSolar.Right(parcela2, 3)
                    End If
                    vencimento2 = FormatDateTime(CDate(ds.Tables("dtParcela").Rows.Item(1).Item("dVenc").ToString.Trim), vbShortDate)
                    valor2 = ds.Tables("dtParcela").Rows.Item(1).Item("vDoc").ToString.Trim
                    Try
                        tipo2 = ds.Tables("dtParcela").Rows.Item(1).Item("tipo").ToString.Trim
                    Catch ex As Exception

                    End Try

                Catch ex As Exception

                End Try
                ' The third installment follows the same pattern as the second. A missing row or a
                ' bad date is ignored, and the third slot keeps its earlier value.
                Try
                    parcela3 = ds.Tables("dtParcela").Rows.Item(2).Item("nDup").ToString.Trim
                    If Not impG2 Is Nothing Then
                        parcela3 = ExtencaoSolar.Right(parcela3, 3)
                    End If
                    vencimento3 = FormatDateTime(CDate(ds.Tables("dtParcela").Rows.Item(2).Item("dVenc").ToString.Trim), vbShortDate)
                    valor3 = ds.Tables("dtParcela").Rows.Item(2).Item("vDoc").ToString.Trim
                    Try
                        tipo3 = ds.Tables("dtParcela").Rows.Item(2).Item("tipo").ToString.Trim
                    Catch ex As Exception

                    End Try

                Catch ex As Exception

                End Try

                Try
                    parcela4 = ds.Tables("dtParcela").Rows.Item(3).Item("nDup").ToString.Trim
                    If Not impG2 Is Nothing Then
                        parcela4 = ExtencaoSolar.Right(parcela4, 3)
                    End If
                    vencimento4 = FormatDateTime(CDate(ds.Tables("dtParcela").Rows.Item(3).Item("dVenc").ToString.Trim), vbShortDate)
                    valor4 = ds.Tables("dtParcela").Rows.Item(3).Item("vDoc").ToString.Trim
                    Try
                        tipo4 = ds.Tables("dtParcela").Rows.Item(3).Item("tipo").ToString.Trim
                    Catch ex As Exception

                    End Try

                Catch ex As Exception

                End Try

                Try
                    parcela5 = ds.Tables("dtParcela").Rows.Item(4).Item("nDup").ToString.Trim
                    If Not impG2 Is Nothing Then
                        parcela5 = ExtencaoSolar.Right(parcela5, 3)
                    End If
                    vencimento5 = FormatDateTime(CDate(ds.Tables("dtParcela").Rows.Item(4).Item("dVenc").ToString.Trim), vbShortDate)
                    valor5 = ds.Tables("dtParcela").Rows.Item(4).Item("vDoc").ToString.Trim
                    Try
                        tipo5 = ds.Tables("dtParcela").Rows.Item(4).Item("tipo").ToString.Trim
                    Catch ex As Exception

                    End Try

                Catch ex As Exception

                End Try

                Try
                    parcela6 = ds.Tables("dtParcela").Rows.Item(5).Item("nDup").ToString.Trim
                    If Not impG2 Is Nothing Then
                        parcela6 = ExtencaoSolar.Right(parcela6, 3)
                    End If
                    vencimento6 = FormatDateTime(CDate(ds.Tables("dtParcela").Rows.Item(5).Item("dVenc").ToString.Trim), vbShortDate)
                    valor6 = ds.Tables("dtParcela").Rows.Item(5).Item("vDoc").ToString.Trim
                    Try
                        tipo6 = ds.Tables("dtParcela").Rows.Item(5).Item("tipo").ToString.Trim
                    Catch ex As Exception

                    End Try

                Catch ex As Exception

                End Try

                Try
                    parcela7 = ds.Tables("dtParcela").Rows.Item(6).Item("nDup").ToString.Trim
                    If Not impG2 Is Nothing Then
                        parcela7 = ExtencaoSolar.Right(parcela7, 3)
                    End If
                    vencimento7 = FormatDateTime(CDate(ds.Tables("dtParcela").Rows.Item(6).Item("dVenc").ToString.Trim), vbShortDate)
                    valor7 = ds.Tables("dtParcela").Rows.Item(6).Item("vDoc").ToString.Trim
                    Try
                        tipo7 = ds.Tables("dtParcela").Rows.Item(6).Item("tipo").ToString.Trim
                    Catch ex As Exception

                    End Try
                Catch ex As Exception

                End Try

                ' The eighth slot is the last one filled. The draft printer call receives exactly
                ' eight installment triples.
                Try
                    parcela8 = ds.Tables("dtParcela").Rows.Item(7).Item("nDup").ToString.Trim
                    If Not impG2 Is Nothing Then
                        parcela8 = ExtencaoSolar.Right(parcela8, 3)
                    End If
                    vencimento8 = FormatDateTime(CDate(ds.Tables("dtParcela").Rows.Item(7).Item("dVenc").ToString.Trim), vbShortDate)
                    valor8 = ds.Tables("dtParcela").Rows.Item(7).Item("vDoc").ToString.Trim
                    Try
                        tipo8 = ds.Tables("dtParcela").Rows.Item(7).Item("tipo").ToString.Trim
                    Catch ex As Exception

                    End Try

                Catch ex As Exception

                End Try
            End If
            ' The installment block also prints whenever impG2 is set, whatever the draft model.
            ' Its arguments are the installment number, due date and amount, without the tipo
            ' values.
            If Not impG2 Is Nothing Then
                impG2.Printer_OS_DraftVB6_PARCELAS(parcela1, vencimento1, valor1, parcela2, vencimento2, valor2, parcela3, vencimento3, valor3, parcela4, vencimento4, valor4, parcela5, vencimento5, valor5,
                                            parcela6, vencimento6, valor6, parcela7, vencimento7, valor7, parcela8, vencimento8, valor8)
                If impG2.descricao_erro <> "" Then
                    descricao_erro_Draft = impG2.descricao_erro
                    impG2 = Nothing
                End If

                Dim mensagem As String
                mensagem = ""
                Dim codigo_vendedor As String
                codigo_vendedor = ""
                With impG2
                    ' The footer is closed with the fixed value 2, an empty seller code and an
                    ' empty message.
                    .Printer_OS_DraftVB6_RODAPE_FINALIZA(2, codigo_vendedor, mensagem)

                End With
                ' The printer object is replaced with a fresh Solar_DraftVB6 instance so the next
                ' call starts from a clean instance. The method then exits, so no draft run ever
                ' reaches the Generic path or modoIMpressao.
                impG2 = Nothing
                impG2 = New Printer_DraftVB6.Solar_DraftVB6()
                Exit Sub
            End If
            ' This Select reads the form's TipoDeImpressora field, not the _TipoDeImpressora
            ' parameter. It is reached only when impG2 is Nothing.
            Select Case TipoDeImpressora
                Case ImpressoraPadrao.Generic
                    ' StandardPrintController prints without the status dialog that WinForms shows
                    ' by default. The pages themselves are drawn in PrintDocument1's PrintPage
                    ' event.
                    PrintDocument1.PrintController = New StandardPrintController

                    Dim PrintDialog1 As New PrintDialog
                    PrintDialog1.Document = PrintDocument1

                    ' Printing happens only when the user confirms the dialog. A cancel still
                    ' exits the method without calling modoIMpressao.
                    If (PrintDialog1.ShowDialog() = DialogResult.OK) Then
                        PrintDocument1.Print()
                    End If
                    Exit Sub
            End Select


            ' All remaining printer types land here. They receive both models, proc and the two
            ' price-display settings read earlier, with True as the last argument.
            modoIMpressao(_TipoDeImpressora, _modeloImpressaoPedidoLazer, _modeloImpressaoPedidoDraft, proc, desconto_item_tabela, exibir_preco_item_tabela, True)

        Catch ex As Exception

            ' Any failure is rethrown as a plain Exception. Its message holds the original
            ' message, the inner exception text if there is one, and the original stack trace,
            ' while the original exception type is not kept.
            Throw New Exception(ex.Message + vbNewLine + If(ex.InnerException Is Nothing, "", ex.InnerException.ToString) + vbNewLine + ex.StackTrace)
        Finally

        End Try
    End Sub

End Class
