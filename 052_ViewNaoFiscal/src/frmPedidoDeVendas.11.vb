' Builds the data for a non-fiscal print of the current sales order and opens the print form with
' it. ImprimirDocumento2 copies form state into six typed tables in a fresh DataSet: header,
' issuer, recipient, installments, products with totals, and footer. It then reads the printer
' settings stored under keys 612, 613 and 63 through the shared view dv, inserting a default "0"
' row when key 612 or 613 is missing. Those values are turned into the printer and layout enums
' that are passed to frmPrinter. The busy indicator opened at the start is closed on every exit
' path.
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.IO
Imports Key.BLL
Imports Key.Entidades
Imports Loguin.BLL
Imports Loguin.Entidades
Imports StringDeConecao
Imports Vendas.BLL
Imports View.Fiscal
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Solar.Form.Base
Imports Extencoes_Solar.Solar.Extencao.Funcoes

Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form

#Region "ImpressaoPedido"

    Public Sub ImprimirDocumento2()
        Dim ImpressoraPadraoEscolhida As Enums.ImpressoraPadrao

        ' The busy indicator stays up while the tables are built. It is closed before the print
        ' form opens, in the error handler, and again in Finally.
        Wait.BLL.Wait.Show("Aguarde... Montando Impressão...")

        Try
            ' ds may still be Nothing on the first call, so Clear can throw. The exception is
            ' swallowed because ds is replaced on the next line anyway.
            Try
                ds.Clear()
                ds = New DataSet
            Catch ex As Exception

            End Try
            ' New table instances are needed on every call because a DataTable can belong to only
            ' one DataSet. Re-adding the previous tables to the new ds would throw.
            dtCabecalho = New dtOS.dtCabecalhoDataTable
            dtEmitente = New dtOS.dtEmitenteDataTable
            dtDestinatario = New dtOS.dtDestinatarioDataTable
            dtParcela = New dtOS.dtParcelaDataTable
            dtProduto = New dtOS.dtProdutoDataTable
            dtRodape = New dtOS.dtRodapeDataTable

            Dim dr As DataRow
            dr = dtCabecalho.NewRow
            dr.Item("Documento") = txtDoc.Text.Trim
            Dim logomarca As String
            Dim patchApp = _pathApp
            ' The logo lookup tries a bitmap named after the company's CGC first, then a generic
            ' minhaLogo.bmp. If neither exists, the Logomarca column is left unset.
            logomarca = patchApp & "\Debug\Imagens\" & DadosEmpresaLogada.CGC & ".bmp"
            If System.IO.File.Exists(logomarca) = False Then
                logomarca = patchApp & "\Debug\Imagens\minhaLogo.bmp"
            End If
            If System.IO.File.Exists(logomarca) = False Then
                logomarca = ""
            End If

            If logomarca.Trim <> "" Then
                dr.Item("Logomarca") = carregaImagem(Nothing, logomarca)
            End If

            dr.Item("ParcelaLiteral") = ""
            dr.Item("Vendedor") = oVendedor

            ' Validade is filled from the same emission date picker as Emissao.
            dr.Item("Emissao") = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)
            dr.Item("Validade") = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)

            dtCabecalho.Rows.Add(dr)
            dtCabecalho.AcceptChanges()

            dr = dtEmitente.NewRow

            dr.Item("xNome") = DadosEmpresaLogada.NEmpr.ToString.Trim
            dr.Item("xFant") = DadosEmpresaLogada.Fant.ToString.Trim
            dr.Item("xLgr") = DadosEmpresaLogada.End.ToString.Trim
            dr.Item("xBairro") = DadosEmpresaLogada.Bair.ToString.Trim
            dr.Item("xMun") = DadosEmpresaLogada.Cid.ToString.Trim
            dr.Item("UF") = DadosEmpresaLogada.UF.ToString.Trim
            dr.Item("Cep") = FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            dr.Item("fone") = DadosEmpresaLogada.Fone.ToString.Trim
            dr.Item("Email") = DadosEmpresaLogada.email.ToString.Trim

            ' CGC is stripped of formatting before validation. A value that passes as a CNPJ gets
            ' CNPJ formatting; anything else is formatted as a CPF.
            If ValidaCNPJ((PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True))) = True Then
                dr.Item("CNPJ") = FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                dr.Item("CNPJ") = FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If

            dr.Item("IE") = DadosEmpresaLogada.IE.ToString.Trim
            dr.Item("IM") = DadosEmpresaLogada.IM.ToString.Trim
            dr.Item("cMun") = DadosEmpresaLogada.CCid.ToString.Trim
            dr.Item("CPF") = ""
            dr.Item("nro") = ""
            dr.Item("xCpl") = ""

            dtEmitente.Rows.Add(dr)
            dtEmitente.AcceptChanges()

            dr = dtDestinatario.NewRow


            ' Requires dtPessoa to hold at least one row; an empty table throws here and lands in
            ' the outer Catch. The name is prefixed with the zero-filled client code, so code 42
            ' becomes "00042-" followed by the name.
            dr.Item("xNome") = ZeroFill(CStr(dtPessoa.Rows(0).Item("CCLifor").ToString), 5) & "-" & CStr(dtPessoa.Rows(0).Item("NCLifor").ToString)
            dr.Item("xLgr") = CStr(dtPessoa.Rows(0).Item("End").ToString)
            dr.Item("xBairro") = CStr(dtPessoa.Rows(0).Item("Bair").ToString)
            dr.Item("xMun") = CStr(dtPessoa.Rows(0).Item("Cid").ToString)
            dr.Item("UF") = CStr(dtPessoa.Rows(0).Item("UF").ToString)
            dr.Item("Cep") = FormataCEP(CStr(dtPessoa.Rows(0).Item("CEP").ToString))
            dr.Item("fone") = CStr(dtPessoa.Rows(0).Item("FONE1").ToString)
            dr.Item("Email") = CStr(dtPessoa.Rows(0).Item("email").ToString)

            dr.Item("CNPJ") = FormataCPFCNPJ(CStr(dtPessoa.Rows(0).Item("CGC").ToString))

            dr.Item("IE") = CStr(dtPessoa.Rows(0).Item("ie").ToString)
            dr.Item("IM") = ""
            dr.Item("cMun") = CStr(dtPessoa.Rows(0).Item("nCid").ToString)
            dr.Item("CPF") = FormataCPFCNPJ(CStr(dtPessoa.Rows(0).Item("CPF").ToString))
            dr.Item("ISUF") = ""

            dtDestinatario.Rows.Add(dr)
            dtDestinatario.AcceptChanges()

            With oFormRecebimento
                ' Each row of the receipt form's installment grid becomes one installment row,
                ' with the date and value reformatted as text.
                If .dgParcelas.Rows.Count > 0 Then
                    With .dgParcelas
                        For X As Integer = 0 To .RowCount - 1
                            dr = dtParcela.NewRow
                            dr.Item("dVenc") = FormatDateTime(CDate(.Rows(X).Cells("Vencimento").Value.ToString), DateFormat.ShortDate)
                            dr.Item("vDoc") = FormatNumber(CDbl(.Rows(X).Cells("Valor").Value.ToString), 2)
                            ' nDup starts as "Documento-Parcela", for example "1500-2". The Select
                            ' below replaces it with a payment-method label; a tipo not listed
                            ' there keeps the document-parcel text.
                            dr.Item("nDup") = .Rows(X).Cells("Documento").Value.ToString & "-" & .Rows(X).Cells("Parcela").Value.ToString
                            Select Case oFormRecebimento.dgParcelas.Rows(X).Cells("tipo").Value.ToString
                                Case "Dinheiro"
                                    dr.Item("nDup") = "Dinheiro"
                                Case "Transf.Bancária"
                                    dr.Item("nDup") = "Transferência"
                                Case "Cheque"
                                    dr.Item("nDup") = "Cheque"
                                Case "Boleto"
                                    dr.Item("nDup") = "Boleto"
                                Case "Cartão de Crédito"
                                    dr.Item("nDup") = "C.Crédito"
                                Case "Cartão de Débito"
                                    dr.Item("nDup") = "C.Débito"
                                Case "Crediário"
                                    dr.Item("nDup") = "Crediário"
                                Case "Duplicata"
                                    dr.Item("nDup") = "Duplicata"
                                Case "Contrato"
                                    dr.Item("nDup") = "Contrato"
                            End Select
                            dtParcela.Rows.Add(dr)
                            dtParcela.AcceptChanges()
                        Next
                    End With
                End If
            End With

            Try
                dtProdutoLista = Nothing
            Catch ex As Exception

            End Try
            ' dtProdutoLista is a class field holding a table copy of the product grid. It is used
            ' only to look up each product's Tipo through dvProdutos.
            dtProdutoLista = New DataTable()
            dtProdutoLista = GetDataTableFromDataGridView(dgvProdutos)

            Dim dvProdutos As New DataView
            dvProdutos = New DataView(dtProdutoLista)

            Dim vOutrosSomados As Double = 0.0
            Dim valorProdutos As Double = 0.0
            Dim valorServicos As Double = 0.0
            Dim DescontoValido As Double = 0.0
            Dim vAcres As Double = 0

            With dgvProdutos

                ' Rows are read in grid order. The loop stops at the first row whose CProd is not
                ' a positive number, such as a blank new row where Val("") is 0, so no later row
                ' is printed.
                For X As Integer = 0 To .RowCount - 1
                    If Val(.Rows(X).Cells("CProd").Value.ToString) > 0 Then
                        dr = dtProduto.NewRow
                        ' nItem is the zero-based grid index, not a running count of printed
                        ' items.
                        dr.Item("nItem") = X
                        dr.Item("cProd") = CInt(.Rows(X).Cells("CProd").Value.ToString)
                        dr.Item("ref") = CStr(.Rows(X).Cells("Ref").Value.ToString)
                        dr.Item("xProd") = .Rows(X).Cells("NProd").Value.ToString
                        ' qCom keeps four decimals and the money fields two. The totals below
                        ' multiply these formatted strings back through CDbl, so they depend on
                        ' the current culture's decimal separator.
                        dr.Item("qCom") = FormatNumber(.Rows(X).Cells("qCom").Value.ToString, 4)
                        dr.Item("uCom") = CStr(.Rows(X).Cells("UN").Value.ToString)
                        dr.Item("vUnCom") = FormatNumber(CDbl(.Rows(X).Cells("vUnCom").Value.ToString.Trim), 2)
                        dr.Item("vDesc") = FormatNumber(CDbl(.Rows(X).Cells("vDesc").Value.ToString.Trim), 2)
                        dr.Item("vAcres") = FormatNumber(CDbl(.Rows(X).Cells("vOutro").Value.ToString.Trim), 2)

                        Dim DTT As New DataTable
                        filtro = "CProd = " & CInt(.Rows(X).Cells("CProd").Value.ToString)

                        ' The filter on the copied table finds the product's first matching row.
                        ' When there is no match, Tipo comes from the grid cell itself, and any
                        ' read error leaves it empty.
                        dvProdutos.RowFilter = filtro

                        If dvProdutos.Count > 0 Then
                            DTT = dvProdutos.ToTable
                        End If

                        Dim TipoProd As String = ""

                        Try
                            If DTT.Rows.Count > 0 Then
                                TipoProd = DTT.Rows(0).Item("Tipo").ToString
                            Else
                                TipoProd = .Rows(X).Cells("Tipo").Value.ToString.Trim
                            End If

                        Catch ex As Exception

                        End Try

                        ' An empty type defaults to merchandise ("M"). Every type other than "M"
                        ' is printed as a service ("S").
                        If TipoProd.Trim = "" Then
                            TipoProd = "M"
                        End If

                        ' For example, vUnCom 10,50 and qCom 2,0000 give vProd 21,00. With vDesc
                        ' 1,00, TProd is 20,00. Services fill vServ and TServ the same way and
                        ' zero the product columns. The literal "0,00" assumes a comma decimal
                        ' separator.
                        If TipoProd = "M" Then
                            dr.Item("vServ") = "0,00"
                            dr.Item("tipo") = "M"
                            valorProdutos += CDbl(dr.Item("vUnCom")) * CDbl(dr.Item("qCom"))
                            dr.Item("vProd") = FormatNumber(CDbl(dr.Item("vUnCom")) * CDbl(dr.Item("qCom")), 2)
                            dr.Item("TProd") = FormatNumber((CDbl(dr.Item("vUnCom")) * CDbl(dr.Item("qCom"))) - CDbl(dr.Item("vDesc")), 2)
                            dr.Item("TServ") = "0,00"
                        Else
                            dr.Item("tipo") = "S"
                            dr.Item("vProd") = "0,00"
                            valorServicos += CDbl(dr.Item("vUnCom")) * CDbl(dr.Item("qCom"))
                            dr.Item("vServ") = FormatNumber(CDbl(dr.Item("vUnCom")) * CDbl(dr.Item("qCom")), 2)
                            dr.Item("TServ") = FormatNumber((CDbl(dr.Item("vUnCom")) * CDbl(dr.Item("qCom"))) - CDbl(dr.Item("vDesc")), 2)
                            dr.Item("TProd") = "0,00"
                        End If

                        DescontoValido += CDbl(dr.Item("vDesc"))
                        vAcres += CDbl(dr.Item("vAcres"))
                        ' Each item adds its gross value plus surcharge minus discount to the
                        ' document total. For example, vProd 21,00, vAcres 0,50 and vDesc 1,00 add
                        ' 20,50.
                        vOutrosSomados += CDbl(dr.Item("vProd")) + CDbl(dr.Item("vServ")) + CDbl(dr.Item("vAcres")) - CDbl(dr.Item("vDesc"))
                        dtProduto.Rows.Add(dr)
                        dtProduto.AcceptChanges()
                    Else
                        Exit For
                    End If
                Next
            End With

            dr = dtRodape.NewRow
            Try
                ' An empty seller name falls back to the logged user's name. A Nothing oVendedor
                ' makes Trim throw, and the Catch uses the same fallback.
                dr.Item("vendedor") = If(oVendedor.Trim <> "", oVendedor.Trim, usuario.NUsuario.Trim)
            Catch ex As Exception
                dr.Item("vendedor") = usuario.NUsuario.Trim
            End Try


            dr.Item("observacao") = txtObsDiversas_1.Text
            ' Footer totals come from the accumulators in the product loop. vDoc equals product
            ' gross plus service gross plus surcharges minus discounts.
            dr.Item("vDoc") = FormatNumber(vOutrosSomados, 2)
            dr.Item("vProd") = FormatNumber(valorProdutos, 2)
            dr.Item("VServ") = FormatNumber(valorServicos, 2)
            dr.Item("vDesc") = FormatNumber(DescontoValido, 2)
            dr.Item("vAcres") = FormatNumber(vAcres, 2)


            dtRodape.Rows.Add(dr)
            dtRodape.AcceptChanges()

            ' Tables are added in a fixed order: header, issuer, recipient, installments,
            ' products, footer.
            ds.Tables.Add(dtCabecalho)
            ds.Tables.Add(dtEmitente)
            ds.Tables.Add(dtDestinatario)
            ds.Tables.Add(dtParcela)
            ds.Tables.Add(dtProduto)
            ds.Tables.Add(dtRodape)

            Dim ChaveTipoImpresaoPadrao As Integer? = Nothing

            Dim tipoImpressao As Integer? = Nothing

            ' dv and filtro are shared class members. After this method, dv's RowFilter is left at
            ' the last filter set here, "CHAVE = 63".
            filtro = "CHAVE = 612"

            dv.RowFilter = filtro

            If dv.Count > 0 Then
                ChaveTipoImpresaoPadrao = CInt(dv.Item(0).Row("Dados").ToString)
            End If

            ' A missing key 612 is inserted with default "0" and treated as laser printing. If the
            ' insert fails, the user is told to add it manually, and printing continues with 0.
            If Not ChaveTipoImpresaoPadrao.HasValue Then
                _IncluirKey_SysBo = New IncluirKey_SysBo
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(612, "TIPO DE IMPRESSAO DE PREFERENCIAL - 0 - LAZER   1 - MATRICIAL   2 - GENERIC", "0", False)
                ChaveTipoImpresaoPadrao = 0
                If retorno = False Then
                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 612", _
                                                         "TIPO DE IMPRESSAO DE PREFERENCIAL - 0 - LAZER   1 - MATRICIAL   2 - GENERIC" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End If

            filtro = "CHAVE = 613"

            dv.RowFilter = filtro

            If dv.Count > 0 Then
                tipoImpressao = CInt(dv.Item(0).Row("Dados").ToString)
            End If

            ' Key 613 gets the same treatment: it is inserted with "0" when missing, and a failed
            ' insert only shows a message.
            If Not tipoImpressao.HasValue Then
                _IncluirKey_SysBo = New IncluirKey_SysBo
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(613, "MODELO DE IMPRESSAO DE PREFERENCIAL", "0", False)
                tipoImpressao = 0
                If retorno = False Then
                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 613", _
                                                         "MODELO DE IMPRESSAO DE PREFERENCIAL" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End If

            ' Values 0, 1 and 2 pick the printer family. Any other value leaves
            ' ImpressoraPadraoEscolhida at its default, the enum's zero value.
            Select Case ChaveTipoImpresaoPadrao
                Case 0
                    ImpressoraPadraoEscolhida = Enums.ImpressoraPadrao.Lazer
                Case 1
                    ImpressoraPadraoEscolhida = Enums.ImpressoraPadrao.Matricial
                Case 2
                    ImpressoraPadraoEscolhida = Enums.ImpressoraPadrao.Generic
            End Select

            filtro = "CHAVE = 613"

            dv.RowFilter = filtro

            If dv.Count > 0 Then
                tipoImpressao = CInt(dv.Item(0).Row("Dados").ToString)
            End If

            If Not tipoImpressao.HasValue Then
                _IncluirKey_SysBo = New IncluirKey_SysBo
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(613, "MODELO DE IMPRESSAO DE PREFERENCIAL", "0", False)
                tipoImpressao = 0
                If retorno = False Then
                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 613", _
                                                         "MODELO DE IMPRESSAO DE PREFERENCIAL" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End If

            Dim printerIsNCM As Integer = 0

            ' Key 63 is read only if it exists; it is never created, and when absent printerIsNCM
            ' stays 0.
            filtro = "CHAVE = 63"

            dv.RowFilter = filtro

            If dv.Count > 0 Then
                printerIsNCM = CInt(dv.Item(0).Row("Dados").ToString)
            End If

            Dim modeloImpressaoLazer As Enums.ModeloImpressaoPedidoLazer = Enums.ModeloImpressaoPedidoLazer.Vertical

            ' Key 613 selects the layout by offset. For laser printers (612 = 0), a 613 value of 1
            ' becomes enum value 2. Otherwise the laser layout stays Vertical.
            If ChaveTipoImpresaoPadrao = 0 Then
                modeloImpressaoLazer = tipoImpressao + 1
            End If

            Dim modeloImpressaoDraft As Enums.ModeloImpressaoPedidoDraft = Enums.ModeloImpressaoPedidoDraft.ResumidoVcp

            ' The same offset applies to the draft layout when the printer family is matrix (612 =
            ' 1). Otherwise the draft layout stays ResumidoVcp.
            If ChaveTipoImpresaoPadrao = 1 Then
                modeloImpressaoDraft = tipoImpressao + 1
            End If

            Dim frmPrinter = New frmPrinter
            ' The indicator is closed before the print form is built so it does not sit over the
            ' print dialog.
            Wait.BLL.Wait.Close()

            frmPrinter.usuario = usuario
            frmPrinter.executavelUninfe = executavelUninfe

            ' The constructor receives the assembled DataSet together with the resolved printer
            ' family, both layout choices, the NCM flag and the session data.
            frmPrinter = New frmPrinter(_pathApp, "Impressão ", "Não Fiscal. ", "Impressão Não Fiscal", False, " DOC : " & txtDoc.Text.Trim, Nothing, dtConfigGeral, ImpressoraPadraoEscolhida, modeloImpressaoLazer, modeloImpressaoDraft, executavelUninfe, printerIsNCM, ds, usuario, DadosEmpresaLogada, 0)

        Catch ex As Exception
            Wait.BLL.Wait.Close()
            ' Any failure while building the tables or reading the settings ends here. The message
            ' includes the stack trace and the inner exception, and no print form is opened.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & ex.StackTrace & vbCrLf & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' Close can run a second time here after the earlier calls; Finally ensures the
            ' indicator never stays open.
            Wait.BLL.Wait.Close()
        End Try
    End Sub

#End Region

End Class
