' Builds and prints a non-fiscal sale document from the point-of-sale form's current state.
' ImprimirDocumento2 fills six typed tables: header, issuer, recipient, installments, items and
' footer. It takes them from the logged-in company data, the customer in dtPessoa, the payment
' grid of oFormRecebimento and the product grid. It adds the tables to a new ds and hands that to
' frmPrinter with printer settings read from the configuration view dv. resizeImage is a
' standalone helper that scales an image proportionally to fit a target size.
Imports Key.BLL.IncluirKey_SysBo
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao.Funcoes

Partial Public Class frmPontodeVendasNaoFiscal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any exception inside the body is shown in a message box and the wait screen is closed, so a
    ''' failed print never leaves the wait screen open.
    ''' </summary>
    Sub ImprimirDocumento2()
        Wait.BLL.Wait.Show("Aguarde... Montando Impressão...")
        Try
            Dim r1 As DataRow
            'Carrega Logo
            Dim nomelogo As String
            Dim path As String
            ' Calling Clear on a ds that is still Nothing throws. The empty Catch lets the method
            ' carry on and create the new DataSet.
            Try
                ds.Clear()
                ds = New DataSet
            Catch ex As Exception

            End Try

            ' New table instances are created on every call. Rows from an earlier print therefore
            ' never build up. A DataTable can belong to only one DataSet, so reusing tables that
            ' were added to the previous ds would make the later Tables.Add calls fail.
            dtCabecalho = New dtOS.dtCabecalhoDataTable
            dtEmitente = New dtOS.dtEmitenteDataTable
            dtDestinatario = New dtOS.dtDestinatarioDataTable
            dtParcela = New dtOS.dtParcelaDataTable
            dtProduto = New dtOS.dtProdutoDataTable
            dtRodape = New dtOS.dtRodapeDataTable

            r1 = dtCabecalho.NewRow

            r1("Documento") = txtDoc.Text.Trim

            path = _pathApp
            ' The logo is looked up in order: first a bitmap named after the company CGC, then
            ' minhaLogo.bmp, then none. When no file exists the Logomarca column is left unset
            ' instead of being given a path that is not there.
            nomelogo = path & "\Debug\Imagens\" & DadosEmpresaLogada.CGC & ".bmp"
            If Not System.IO.File.Exists(nomelogo) Then
                nomelogo = path & "\Debug\Imagens\" & "minhaLogo.bmp"
            End If
            If Not System.IO.File.Exists(nomelogo) Then
                nomelogo = ""
            End If
            If nomelogo.Trim <> "" Then
                r1("Logomarca") = carregaImagem(Nothing, nomelogo)
            End If
            r1("ParcelaLiteral") = ""
            ' The cast fails if usuario is not an IntCClifor. That exception goes to the outer
            ' Catch and the print is aborted.
            r1("Vendedor") = CType(usuario, Loguin.Entidades.IntCClifor).CCLifor
            r1("Emissao") = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
            r1("Validade") = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)

            dtCabecalho.Rows.Add(r1)
            dtCabecalho.AcceptChanges()

            r1 = dtEmitente.NewRow
            r1("xNome") = DadosEmpresaLogada.NEmpr.ToString.Trim
            r1("xFant") = DadosEmpresaLogada.Fant.ToString.Trim
            r1("xLgr") = DadosEmpresaLogada.End.ToString.Trim
            r1("xBairro") = DadosEmpresaLogada.Bair.ToString.Trim
            r1("xMun") = DadosEmpresaLogada.Cid.ToString.Trim
            r1("UF") = DadosEmpresaLogada.UF.ToString.Trim
            r1("Cep") = FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            r1("fone") = DadosEmpresaLogada.Fone.ToString.Trim
            r1("Email") = DadosEmpresaLogada.email.ToString.Trim

            ' The CGC is stripped by PreparaStringNFe before validation. If it is a valid CNPJ it
            ' is formatted as one; anything else is formatted as a CPF.
            If ValidaCNPJ(PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) Then
                r1("CNPJ") = FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                r1("CNPJ") = FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If

            r1("IE") = DadosEmpresaLogada.IE.ToString.Trim
            r1("IM") = DadosEmpresaLogada.IM.ToString.Trim
            r1("cMun") = DadosEmpresaLogada.CCid.ToString.Trim
            r1("CPF") = ""
            r1("nro") = ""
            r1("xCpl") = ""

            dtEmitente.Rows.Add(r1)
            dtEmitente.AcceptChanges()

            r1 = dtDestinatario.NewRow
            ' Only the first row of dtPessoa is read, so dtPessoa must hold the customer before
            ' printing. An empty table throws here and ends the print through the outer Catch. The
            ' name is shown as the 5-digit zero-filled code, a dash and the name.
            r1("xNome") = ZeroFill(dtPessoa.Rows(0).Item("CCLifor").ToString, 5) & "-" & dtPessoa.Rows(0).Item("NCLifor").ToString
            r1("xLgr") = dtPessoa.Rows(0).Item("End").ToString
            r1("xBairro") = dtPessoa.Rows(0).Item("Bair").ToString
            r1("xMun") = dtPessoa.Rows(0).Item("Cid").ToString
            r1("UF") = dtPessoa.Rows(0).Item("UF").ToString
            r1("Cep") = FormataCEP(dtPessoa.Rows(0).Item("CEP").ToString)
            r1("fone") = dtPessoa.Rows(0).Item("FONE1").ToString
            r1("Email") = dtPessoa.Rows(0).Item("email").ToString
            r1("CNPJ") = FormataCPFCNPJ(dtPessoa.Rows(0).Item("CGC").ToString)
            r1("IE") = dtPessoa.Rows(0).Item("ie").ToString
            r1("IM") = ""
            r1("cMun") = dtPessoa.Rows(0).Item("nCid").ToString
            r1("CPF") = FormataCPFCNPJ(dtPessoa.Rows(0).Item("CPF").ToString)
            r1("ISUF") = ""

            dtDestinatario.Rows.Add(r1)
            dtDestinatario.AcceptChanges()

            With oFormRecebimento
                ' One installment row is added per row of the receiving form's grid. Dates and
                ' amounts are parsed from the cell text with CDate and CDbl, so they follow the
                ' current culture.
                If .dgParcelas.Rows.Count > 0 Then
                    With .dgParcelas
                        For i = 0 To .RowCount - 1
                            r1 = dtParcela.NewRow
                            r1("dVenc") = FormatDateTime(CDate(.Rows(i).Cells("Vencimento").Value.ToString), DateFormat.ShortDate)
                            r1("vDoc") = FormatNumber(CDbl(.Rows(i).Cells("Valor").Value.ToString), 2)
                            ' nDup starts as Documento-Parcela, for example document 123, parcel 2
                            ' gives "123-2". The Select below replaces it with a short
                            ' payment-type label. A type not listed there keeps the "123-2" form.
                            r1("nDup") = .Rows(i).Cells("Documento").Value.ToString & "-" & .Rows(i).Cells("Parcela").Value.ToString
                            Select Case oFormRecebimento.dgParcelas.Rows(i).Cells("tipo").Value.ToString.Trim
                                Case "Dinheiro"
                                    r1("nDup") = "Dinheiro"
                                Case "Transf.Bancária"
                                    r1("nDup") = "Transferência"
                                Case "Cheque"
                                    r1("nDup") = "Cheque"
                                Case "Boleto"
                                    r1("nDup") = "Boleto"
                                Case "Cartão de Crédito"
                                    r1("nDup") = "C.Crédito"
                                Case "Cartão de Débito"
                                    r1("nDup") = "C.Débito"
                                Case "Crediário"
                                    r1("nDup") = "Crediário"
                                Case "Duplicata"
                                    r1("nDup") = "Duplicata"
                                Case "Contrato"
                                    r1("nDup") = "Contrato"
                            End Select
                            dtParcela.Rows.Add(r1)
                            dtParcela.AcceptChanges()
                        Next
                    End With
                End If
            End With

            Try
                dtProdutoLista = Nothing
            Catch ex As Exception

            End Try
            ' The product grid is copied into a DataTable. A DataView over that copy lets each
            ' item look up its own Tipo by product code further down.
            dtProdutoLista = New DataTable
            dtProdutoLista = GetDataTableFromDataGridView(dgvProdutos)
            Dim dvProdutoLista As New DataView
            dvProdutoLista = New DataView(dtProdutoLista)

            Dim vdoc As Double = 0
            Dim vProd As Double = 0
            Dim vServ As Double = 0
            Dim VdESCONTO As Double = 0
            Dim vAcres As Double = 0

            ' Totals are accumulated while the item rows are built and are written to the footer
            ' afterwards.
            With dgvProdutos
                For i = 0 To .RowCount - 1

                    ' Val of a blank or non-numeric code is 0. The loop therefore stops at the
                    ' first row without a positive CProd, and any rows after it are not printed.
                    If Val(.Rows(i).Cells("CProd").Value.ToString) > 0 Then

                        r1 = dtProduto.NewRow
                        ' nItem is the zero-based grid row index.
                        r1("nItem") = i
                        r1("cProd") = CInt(.Rows(i).Cells("CProd").Value.ToString)
                        r1("ref") = .Rows(i).Cells("Ref").Value.ToString
                        r1("xProd") = .Rows(i).Cells("NProd").Value.ToString
                        ' Quantity and money fields are stored as 2-decimal formatted strings. The
                        ' later arithmetic parses these rounded strings back with CDbl, so totals
                        ' are built from the printed values.
                        r1("qCom") = FormatNumber(.Rows(i).Cells("qCom").Value.ToString, 2)
                        r1("uCom") = .Rows(i).Cells("UN").Value.ToString
                        r1("vUnCom") = FormatNumber(CDbl(.Rows(i).Cells("vUnCom").Value.ToString.Trim), 2)
                        r1("vDesc") = FormatNumber(CDbl(.Rows(i).Cells("vDesc").Value.ToString.Trim), 2)
                        r1("vAcres") = FormatNumber(CDbl(.Rows(i).Cells("vOutro").Value.ToString.Trim), 2)


                        Dim tabelatemp As New DataTable
                        ' The filter matches the first grid row with the same product code. If no
                        ' row matches, the Tipo cell of the current row is used. Any read error
                        ' leaves Tipo empty, and an empty Tipo is then treated as "M".
                        filtro = "CProd = " & CInt(.Rows(i).Cells("CProd").Value.ToString)
                        dvProdutoLista.RowFilter = filtro
                        If dvProdutoLista.Count > 0 Then
                            tabelatemp = dvProdutoLista.ToTable
                        End If

                        Dim Tipo As String = ""
                        Try
                            If tabelatemp.Rows.Count > 0 Then
                                Tipo = tabelatemp.Rows(0).Item("Tipo").ToString
                            Else
                                Tipo = .Rows(i).Cells("Tipo").Value.ToString.Trim
                            End If
                        Catch ex As Exception
                        End Try
                        If Tipo.Trim = "" Then
                            Tipo = "M"
                        End If
                        ' "M" rows count toward products and every other type toward services. The
                        ' other column is filled with zero. The line total is quantity times unit
                        ' price minus the discount; the surcharge is not included here.
                        If Tipo = "M" Then
                            r1("vServ") = "0,00"
                            r1("tipo") = "M"
                            vProd = vProd + (CDbl(r1("vUnCom")) * CDbl(r1("qCom")))
                            r1("vProd") = FormatNumber(CDbl(r1("vUnCom")) * CDbl(r1("qCom")), 2)
                            r1("TProd") = FormatNumber(CDbl(r1("vUnCom")) * CDbl(r1("qCom")) - CDbl(r1("vDesc")), 2)
                            r1("TServ") = "0,00"
                        Else
                            r1("tipo") = "S"
                            r1("vProd") = "0,00"
                            vServ = vServ + (CDbl(r1("vUnCom")) * CDbl(r1("qCom")))
                            r1("vServ") = FormatNumber(CDbl(r1("vUnCom")) * CDbl(r1("qCom")), 2)
                            r1("TServ") = FormatNumber(CDbl(r1("vUnCom")) * CDbl(r1("qCom")) - CDbl(r1("vDesc")), 2)
                            r1("TProd") = "0,00"
                        End If

                        VdESCONTO = VdESCONTO + CDbl(r1("vDesc"))
                        vAcres = vAcres + CDbl(r1("vAcres"))
                        ' Worked example: vUnCom 10, qCom 2, vDesc 1, vAcres 0.50. vProd is 20.00
                        ' and TProd is 19.00. vdoc grows by 20 + 0 + 0.50 - 1 = 19.50, so the
                        ' document total includes the surcharge while the line total does not.
                        vdoc = vdoc + CDbl(r1("vProd")) + CDbl(r1("vServ")) + CDbl(r1("vAcres")) - CDbl(r1("vDesc"))
                        dtProduto.Rows.Add(r1)
                        dtProduto.AcceptChanges()
                    Else
                        Exit For
                    End If
                Next
            End With

            r1 = dtRodape.NewRow
            Try
                r1("vendedor") = usuario.NUsuario.Trim
            Catch ex As Exception
                r1("vendedor") = usuario.NUsuario.Trim
            End Try
            r1("observacao") = ""
            ' The footer totals are the sums collected in the item loop, each formatted to 2
            ' decimals.
            r1("vDoc") = FormatNumber(vdoc, 2)
            r1("vProd") = FormatNumber(vProd, 2)
            r1("VServ") = FormatNumber(vServ, 2)
            r1("vDesc") = FormatNumber(VdESCONTO, 2)
            r1("vAcres") = FormatNumber(vAcres, 2)

            dtRodape.Rows.Add(r1)
            dtRodape.AcceptChanges()

            ' The tables are added in a fixed order: header, issuer, recipient, installments,
            ' items, footer. This fills the ds that is passed to frmPrinter.
            ds.Tables.Add(dtCabecalho)
            ds.Tables.Add(dtEmitente)
            ds.Tables.Add(dtDestinatario)
            ds.Tables.Add(dtParcela)
            ds.Tables.Add(dtProduto)
            ds.Tables.Add(dtRodape)

            Dim printPreferencia As Integer? = Nothing
            Dim modeloimpressaoPerferencia As Integer? = Nothing

            ' dv is a view over configuration keys filtered by CHAVE. Its Dados text is converted
            ' to Integer, so a non-numeric value throws into the outer Catch.
            filtro = "CHAVE = 612"
            dv.RowFilter = filtro
            If dv.Count > 0 Then printPreferencia = CType(dv.Item(0).Row("Dados").ToString, Integer)
            Dim Impr As Enums.ImpressoraPadrao
            ' When key 612 is missing it is inserted with value "0" and laser printing is used. If
            ' the insert fails, the user is told to add the key by hand, but printing continues
            ' with 0.
            If printPreferencia Is Nothing Then
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(612, "TIPO DE IMPRESSAO DE PREFERENCIAL - 0 - LAZER   1 - MATRICIAL   2 - GENERIC", "0", False)
                printPreferencia = 0
                If retorno = False Then
                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 612", "TIPO DE IMPRESSAO DE PREFERENCIAL - 0 - LAZER   1 - MATRICIAL   2 - GENERIC" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End If

            filtro = "CHAVE = 613"
            dv.RowFilter = filtro
            If dv.Count > 0 Then modeloimpressaoPerferencia = CType(dv.Item(0).Row("Dados").ToString, Integer)
            ' Key 613 holds the zero-based layout model. A missing key is inserted with "0" and
            ' the first model is used. An insert failure only shows a message.
            If modeloimpressaoPerferencia Is Nothing Then
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(613, "MODELO DE IMPRESSAO DE PREFERENCIAL", "0", False)
                modeloimpressaoPerferencia = 0
                If retorno = False Then
                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 613", "MODELO DE IMPRESSAO DE PREFERENCIAL" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End If

            ' Maps 0, 1 and 2 to laser, dot-matrix and generic. Any other value leaves Impr at its
            ' default value.
            Select Case printPreferencia
                Case 0
                    Impr = Enums.ImpressoraPadrao.Lazer
                Case 1
                    Impr = Enums.ImpressoraPadrao.Matricial
                Case 2
                    Impr = Enums.ImpressoraPadrao.Generic
            End Select

            filtro = "CHAVE = 613"
            dv.RowFilter = filtro
            ' Reading 613 again sets modeloimpressaoPerferencia to the same value found above. The
            ' insert branch can only run if that earlier lookup also found nothing.
            If dv.Count > 0 Then modeloimpressaoPerferencia = CType(dv.Item(0).Row("Dados").ToString, Integer)
            If modeloimpressaoPerferencia Is Nothing Then
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(613, "MODELO DE IMPRESSAO DE PREFERENCIAL", "0", False)
                modeloimpressaoPerferencia = 0
                If retorno = False Then
                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 613", "MODELO DE IMPRESSAO DE PREFERENCIAL" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End If

            ' Key 63 gives the number of copies. When the key is missing, 0 is passed on.
            Dim Copias As Integer = 0
            filtro = "CHAVE = 63"
            dv.RowFilter = filtro
            If dv.Count > 0 Then Copias = CType(dv.Item(0).Row("Dados").ToString, Integer)

            ' The stored model index is zero-based and the enums are offset by one, so key 613 = 0
            ' becomes enum value 1. Only the enum for the chosen printer kind is set. Generic
            ' printing leaves both at 0.
            Dim modeloD As Enums.ModeloImpressaoPedidoLazer = 0
            If printPreferencia = 0 Then
                modeloD = modeloimpressaoPerferencia + 1
            End If
            Dim modeloD2 As Enums.ModeloImpressaoPedidoDraft = 0
            If printPreferencia = 1 Then
                modeloD2 = modeloimpressaoPerferencia + 1
            End If

            Dim fr As New frmPrinter

            ' The wait screen is closed before frmPrinter is created, so it does not stay open
            ' behind the print window.
            Wait.BLL.Wait.Close()
            fr.usuario = usuario
            fr.executavelUninfe = executavelUninfe
            ' frmPrinter receives the filled ds along with the printer kind, both model enums, the
            ' copy count, dtConfigGeral and the user and company data. The constructor call
            ' replaces the instance configured just above.
            fr = New frmPrinter(_pathApp, "Impressão ", "Não Fiscal. ", "Impressão Não Fiscal", False, " DOC : " & txtDoc.Text.Trim, Nothing, dtConfigGeral, Impr, modeloD, modeloD2, executavelUninfe, Copias, ds, usuario, DadosEmpresaLogada, 0)

        Catch ex As Exception
            Wait.BLL.Wait.Close()
            ' The message includes the exception text, the stack trace and any inner exception, so
            ' failures in the shared helpers can be traced.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & ex.StackTrace & vbCrLf & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' Closing again in Finally covers every exit path.
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Scales an image to fit inside size while keeping its aspect ratio, using the smaller of the
    ''' width and height ratios. Example: a 400x200 image fitted to 100x100 gives ratios 0.25 and
    ''' 0.5. The smaller one, 0.25, is used, giving a 100x50 bitmap. The result is a new Bitmap
    ''' drawn with bicubic interpolation, and the source image is left untouched.
    ''' </summary>
    Private Shared Function resizeImage(ByVal imgToResize As Image, ByVal size As Size) As Image
        Dim sourceWidth As Integer = imgToResize.Width
        Dim sourceHeight As Integer = imgToResize.Height
        Dim nPercent As Single = 0
        Dim nPercentW As Single = 0
        Dim nPercentH As Single = 0
        nPercentW = (CType(size.Width, Single) / CType(sourceWidth, Single))
        nPercentH = (CType(size.Height, Single) / CType(sourceHeight, Single))
        If nPercentH < nPercentW Then
            nPercent = nPercentH
        Else
            nPercent = nPercentW
        End If
        Dim destWidth As Integer = CType((sourceWidth * nPercent), Integer)
        Dim destHeight As Integer = CType((sourceHeight * nPercent), Integer)
        Dim b As Bitmap = New Bitmap(destWidth, destHeight)
        Dim g As Graphics = Graphics.FromImage(CType(b, Image))
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.DrawImage(imgToResize, 0, 0, destWidth, destHeight)
        ' The Graphics object is disposed once drawing is done. The bitmap it drew on is returned
        ' and stays usable.
        g.Dispose()
        Return CType(b, Bitmap)
    End Function


End Class
