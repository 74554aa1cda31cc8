' Builds and prints a land-plot expense report ("Controle de Aplicação") for the chosen period.
' The document query is filtered by either the client or the COI code typed in the first parameter
' box, and by the plot text. The returned "Detalhes" and "ES_PRODUTOS" tables fill header, issuer,
' recipient, product and footer tables, which go into the shared ds DataSet handed to frmPrinter.
' Form controls, the logged-in company data, oFormOBS and the form-level tables are read or
' replaced along the way, so the method relies on all of them being set up beforehand.
Imports Wait.BLL
Imports Key.Entidades
Imports Key.Business
Imports Key.EmpresaBLL
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports ChamaBoleto.BLL
Imports System.DateTime

Partial Public Class frmDespesasTalhao
    Inherits System.Windows.Forms.Form

#Region "Pesquisa"
#End Region

#Region "Documento"

#End Region

    Sub ImprimirDocumento3()

        ' A new query object is created on each print, so no state from an earlier print is reused
        ' through it.
        _ObterDadosDocumento = New Vendas.BLL.ObterDadosDocumentoBo

        Try
            ' Every exit path closes this wait box: the early return, the error handler and the
            ' Finally block.
            Wait.BLL.Wait.Show("Aguarde... Montando Impressão...")

            Dim _Tabela As String = ""
            Dim Conteudo As Integer = 0
            ' With neither option checked, Conteudo stays 0 and _Tabela stays empty. If both were
            ' checked, the COI branch runs second and wins. Val gives 0 for non-numeric text, e.g.
            ' "abc" becomes 0.
            If optCCli.Checked Then
                Conteudo = Val(txtParametro1.Text)
                _Tabela = "Venda.CClifor"
            End If

            If optCOI.Checked Then
                Conteudo = Val(txtParametro1.Text)
                _Tabela = "Venda.CCOi"
            End If

            'influi no valor do documento

            dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(dtInicio1.Value, dtFim1.Value, "", "", "VENDA",
                                                                        "", True, 0, False, False, 0, "DEmis", False, False,
                                                                        0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, Conteudo, _Tabela, "", Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.DespesasLazer, Nothing, "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.DespesasLazer, Val(ExtencaoSolar.Left(txtNTalhao1.Text.ToString(), 5)))


            Dim viewDevolucao As New DataView
            viewDevolucao = New DataView(dsDadosDocumento.Tables("Detalhes"))
            ' With no detail rows the wait box is closed and nothing is printed.
            If dsDadosDocumento.Tables("Detalhes").Rows.Count = 0 Then
                Wait.BLL.Wait.Close()

                Return
            End If

            Try
                ' The old DataSet is cleared and then replaced. Any failure in Clear is ignored,
                ' so a fresh ds is always built for the tables below.
                ds.Clear()
                ds = New DataSet

            Catch ex As Exception

            End Try

            dtCabecalho = New dtOS.dtCabecalhoDataTable
            dtEmitente = New dtOS.dtEmitenteDataTable
            dtDestinatario = New dtOS.dtDestinatarioDataTable
            dtProduto = New dtOS.dtProdutoDataTable
            dtRodape = New dtOS.dtRodapeDataTable

            Dim dtVazio As New DataTable
            Dim dtCliente1 As New DataTable
            Dim dtVendedor As New DataTable
            Dim dtLocal As New DataTable
            Dim coi As String

            ' The header data comes only from the first detail row: client, seller, COI and local.
            coi = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCoi").ToString.Trim
            dtCliente1 = RelacaoPessoasoparaDT(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CClifor").ToString.Trim)
            dtVendedor = RelacaoPessoasoparaDT(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CVend").ToString.Trim)

            coi = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCoi").ToString.Trim

            RelacaoCOI(coi)


            ' The local's name is used both as the footer seller and as the header "Vendedor".
            ' dtLocal must have at least one row, or the indexing throws into the outer handler.
            dtLocal = RelacaoPessoasoparaDT(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CLocal").ToString.Trim)

            oVendedor = isNumero(dtLocal.Rows(0).Item("NClifor").ToString)

            Dim dr As DataRow
            Dim drCabecalho As DataRow

            dr = dtRodape.NewRow

            ' The Try covers oVendedor being Nothing, where Trim would throw. An empty or blank
            ' value also falls back to the logged-in user's name.
            Try
                dr.Item("vendedor") = If(oVendedor.Trim <> "", oVendedor.Trim, usuario.NUsuario.Trim)    'faturado para 
            Catch ex As Exception
                dr.Item("vendedor") = usuario.NUsuario.Trim
            End Try


            ' Observations are copied only when the observation form reports data, so otherwise
            ' the column keeps its default.
            If oFormOBS.temDados Then dr.Item("observacao") = oFormOBS.txtObsDiversas.Text.Trim  'observacao
            ' Footer totals are fixed at zero for this report.
            dr.Item("vDoc") = 0   'Vdoc 
            dr.Item("vProd") = 0  'Vdoc 
            dr.Item("VServ") = 0  'Vdoc 
            dr.Item("vDesc") = 0  'Vdoc
            dr.Item("vAcres") = 0  'Vdoc
            dtRodape.Rows.Add(dr)

            dtRodape.AcceptChanges()

            drCabecalho = dtCabecalho.NewRow
            drCabecalho.Item("Documento") = ""


            'alteracao 27/08/2019
            Dim Path As String = _pathApp
            Dim logomarcatipo As String
            ' The logo is looked up first as <company CGC>.bmp, then as minhaLogo.bmp, and is left
            ' unset when neither file exists under \Debug\Imagens of the app path.
            logomarcatipo = Path & "\Debug\Imagens\" & DadosEmpresaLogada.CGC & ".bmp"

            If Not System.IO.File.Exists(logomarcatipo) Then
                logomarcatipo = Path & "\Debug\Imagens\minhaLogo.bmp"
            End If

            If Not System.IO.File.Exists(logomarcatipo) Then
                logomarcatipo = ""
            End If

            If logomarcatipo.Trim <> "" Then
                drCabecalho.Item("Logomarca") = CarregaImagem(Nothing, logomarcatipo)
            End If

            ' The period is stored as "start|end" in the ParcelaLiteral column.
            drCabecalho.Item("ParcelaLiteral") = dtInicio1.Value & "|" & dtFim1.Value

            ' These talhao and Area values are provisional. After the item loop, talhao is
            ' rewritten and Area is replaced by the summed plot area.
            If Me.txtNTalhao1.Text.Trim = "" Then
                drCabecalho.Item("talhao") = "GERAL"
                drCabecalho.Item("Area") = isNumero(dtCliente1.Rows(0).Item("Suframa").ToString)
            Else
                drCabecalho.Item("talhao") = dtCliente1.Rows(0).Item("NClifor").ToString
                drCabecalho.Item("Area") = 0
            End If


            drCabecalho.Item("cultura") = ""
            drCabecalho.Item("Vendedor") = dtLocal.Rows(0).Item("NClifor").ToString

            ' An area of zero or less becomes 1. For example, a Suframa value of "0" gives Area 1.
            If Val(drCabecalho.Item("Area")) <= 0 Then drCabecalho.Item("Area") = 1

            ' Emission and validity both use the emission date picker, formatted as a short date.
            drCabecalho.Item("Emissao") = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)
            drCabecalho.Item("Validade") = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)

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
            ' The CGC is formatted as a CNPJ when it validates as one after PreparaStringNFe, and
            ' as a CPF otherwise.
            If ValidaCNPJ(PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) Then
                dr.Item("CNPJ") = FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)   'cgc
            Else
                dr.Item("CNPJ") = FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)   'cgc
            End If

            dr.Item("IE") = DadosEmpresaLogada.IE.ToString.Trim  'Ie
            dr.Item("IM") = DadosEmpresaLogada.IM.ToString.Trim
            dr.Item("cMun") = DadosEmpresaLogada.CCid.ToString.Trim
            dr.Item("CPF") = ""
            dr.Item("nro") = ""
            dr.Item("xCpl") = ""

            dtEmitente.Rows.Add(dr)

            dtEmitente.AcceptChanges()

            'END ' Emitente

            dr = dtDestinatario.NewRow

            ' Only the name is filled for the recipient, as "code-name" from the first detail row.
            ' Every address and tax field is blank.
            dr.Item("xNome") = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCLifor").ToString.Trim & "-" & dsDadosDocumento.Tables("Detalhes").Rows(0).Item("NCLifor").ToString.Trim  'Razao
            dr.Item("xLgr") = ""
            dr.Item("xBairro") = ""
            dr.Item("xMun") = ""
            dr.Item("UF") = ""
            dr.Item("Cep") = ""
            dr.Item("fone") = ""
            dr.Item("Email") = ""
            dr.Item("CNPJ") = ""
            dr.Item("IE") = ""
            dr.Item("IM") = ""
            dr.Item("cMun") = ""
            dr.Item("CPF") = ""
            dr.Item("ISUF") = ""

            dtDestinatario.Rows.Add(dr)

            dtDestinatario.AcceptChanges()
            ' fim Destinatario


            Dim vAreaTalhao As Double = 0
            Dim vCultura As String = ""
            Dim vTalhao As String = ""

            Dim nItemTmp As Integer = 0
            ' There is one product line per ES_PRODUTOS row. viewDevolucao is re-filtered by that
            ' row's Doc to find its detail rows.
            For Each row As DataRow In dsDadosDocumento.Tables("ES_PRODUTOS").Rows

                Dim dtProdutoLocal As New DataTable

                filtro = "Doc = '" & row("Doc").ToString.Trim & "'"

                viewDevolucao.RowFilter = filtro
                If viewDevolucao.Count > 0 Then
                    ' When no detail row matches, dtProdutoLocal stays an empty table. The Rows(0)
                    ' read below then throws, and the outer handler shows the error.
                    dtProdutoLocal = viewDevolucao.ToTable
                End If

                dr = dtProduto.NewRow

                ' Item numbers start at 1 and rise by one per product row.
                dr.Item("nItem") = nItemTmp + 1
                dr.Item("cProd") = CInt(row("CProd").ToString.Trim)
                dr.Item("ref") = row("Ref").ToString.Trim
                dr.Item("xProd") = row("NProd").ToString.Trim & ""
                ' Quantity is stored as text formatted to two decimals. It is read back with CDbl
                ' on the next lines.
                dr.Item("qCom") = FormatNumber(row("Quant").ToString.Trim, 2)
                dr.Item("uCom") = row("UN").ToString.Trim
                dr.Item("vUnCom") = row("VUn1").ToString.Trim
                dr.Item("vDesc") = row("ADesc").ToString.Trim
                dr.Item("vAcres") = 0  'Vdoc
                dr.Item("vProd") = FormatNumber((CDbl(dr.Item("vUnCom")) * CDbl(dr.Item("qCom")) * CDbl(dr.Item("vDesc"))), 2)
                dr.Item("Documento") = row("Doc").ToString.Trim
                dr.Item("Data") = row("DEmis").ToString.Trim

                dtCliente1 = RelacaoPessoasoparaDT(dtProdutoLocal.Rows(0).Item("CClifor").ToString.Trim)
                dtVendedor = RelacaoPessoasoparaDT(dtProdutoLocal.Rows(0).Item("CVend").ToString.Trim)

                ' The COI code is taken from the first detail row, so RelacaoCOI reloads dtCOI
                ' with the same code on every pass.
                coi = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCoi").ToString.Trim

                RelacaoCOI(coi)

                dr.Item("Cultura") = dtCOI.Rows(0).Item("NCoi").ToString.Trim
                ' Each culture name is appended once, space-separated, tested by a substring check
                ' on the accumulated text.
                If Not vCultura.Contains(dtCOI.Rows(0).Item("NCoi").ToString.Trim) Then
                    vCultura += " " & dtCOI.Rows(0).Item("NCoi").ToString.Trim
                End If


                dr.Item("Talhao") = dtVendedor.Rows(0).Item("NClifor").ToString
                ' A missing or non-positive area is written back as 1 into the looked-up row, so
                ' the totals below count at least 1 per plot.
                If isNumero(dtVendedor.Rows(0).Item("Suframa").ToString) <= 0 Then dtVendedor.Rows(0).Item("Suframa") = 1

                ' A plot's area is added only the first time its name is appended. For example,
                ' two items on one plot of area 5 add 5 to vAreaTalhao, not 10. Names are also
                ' matched by substring against the text built so far.
                If Not vTalhao.Contains(dtVendedor.Rows(0).Item("NClifor").ToString) Then
                    vTalhao += " " & vbNewLine & dtVendedor.Rows(0).Item("NClifor").ToString
                    vAreaTalhao += isNumero(dtVendedor.Rows(0).Item("Suframa").ToString)
                End If

                dr.Item("Area") = isNumero(dtVendedor.Rows(0).Item("Suframa").ToString)

                ' The applicator is always the local from the first detail row.
                dtLocal = RelacaoPessoasoparaDT(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CLocal").ToString.Trim)

                dr.Item("Aplicador") = dtLocal.Rows(0).Item("NClifor").ToString

                dtProduto.Rows.Add(dr)

                dtProduto.AcceptChanges()

                nItemTmp += 1

            Next row

            ' With the plot field empty, the header keeps "GERAL". Otherwise it lists the distinct
            ' plot names collected, one per line.
            If Me.txtNTalhao1.Text.Trim = "" Then
                drCabecalho.Item("talhao") = "GERAL"
            Else
                drCabecalho.Item("talhao") = vTalhao.Trim
            End If

            ' This replaces the provisional Area set earlier with the summed distinct plot areas.
            drCabecalho.Item("Area") = vAreaTalhao
            drCabecalho.Item("cultura") = vCultura.Trim  'ccoi + produtor,propriedade,unidade, htf,discriminacao

            dtCabecalho.Rows.Add(drCabecalho)
            dtCabecalho.AcceptChanges()

            ' The tables are added in this order: header, issuer, recipient, an empty table,
            ' products, footer.
            ds.Tables.Add(dtCabecalho)

            ds.Tables.Add(dtEmitente)
            ds.Tables.Add(dtDestinatario)
            ds.Tables.Add(dtVazio)
            ds.Tables.Add(dtProduto)
            ds.Tables.Add(dtRodape)

            Dim startPageNumber As Integer? = Nothing

            Dim endPageNumber As Integer? = Nothing
            Dim impressora As Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ImpressoraPadrao = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ImpressoraPadrao.ImpressoraLazer

            Dim ModeloImpressao As Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.Receituario

            ' The model actually used is FichasControleLote. The Receituario value set above is
            ' replaced before use.
            ModeloImpressao = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.FichasControleLote
            Dim df As New frmPrinter
            ' The wait box is closed before the print form is built.
            Wait.BLL.Wait.Close()
            df.usuario = usuario
            df.executavelUninfe = executavelUninfe
            ' The second frmPrinter receives the path, titles, period text, configuration, printer
            ' and model choices, the filled DataSet, the user and the company data.
            df = New frmPrinter(_pathApp,
                           "Impressão ",
                           "Controle de Aplicação. ",
                           "Controle de Aplicação",
                           False,
                           " Periodo : " & dtInicio1.Value & " a," & dtFim1.Value,
                           Nothing,
                           dtConfigGeral,
                           impressora,
                           ModeloImpressao,
                           Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft.Padrao,
                           executavelUninfe,
                           0,
                           ds,
                           usuario,
                           DadosEmpresaLogada,
                           1)


        Catch ex As Exception
            Wait.BLL.Wait.Close()
            ' Any failure shows the message, stack trace and inner exception in a modal box, and
            ' then returns.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & ex.StackTrace & vbNewLine & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

End Class
