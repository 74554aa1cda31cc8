' Turns the adjusted product list listaDocsAjustadosES_PRODUTO into item rows for the current
' document oNumeroUltimoDocVr. ProdutosDaVenda_TMP_POS writes each item to TMP_POS through
' AdicionarProdutosTMP_POSBo, and moves stock through AtualizarEstoque only for products of Tipo
' "M" when configuration key 412 holds exactly 1. ProdutosDaVenda_COnv writes fuller ES_PRODUTO
' rows through AdicionarES_PRODUTOBo and moves stock whenever the operation accepts physical or
' fiscal stock and the product's NEstoque is false. Both read form state that must already be
' loaded: the configuration view dv, the operation row dtCOI, dtPessoa, LinhaConexao and usuario.
' Both reload dtProduto per item, write one log line per item, and stop at the first product whose
' code is not a positive number.
Imports System.Data.SqlClient
Imports Solar
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Valida.ValidaSolar
Imports Solar.Mensagens.MensagensSolar
Imports Solar.Configuracao.ConfiguracaoSolar
Imports Solar.Formulario.FormularioSolar
Imports System.Drawing.Imaging
Imports Key.LOG
Imports Key.BLL

Imports Key.Entidades
Imports Extencoes_Solar
Imports Cadastro.BLL
Imports Loguin.Entidades
Imports Loguin.BLL
Imports RPT.Vendas.Generic
Imports RPT.Vendas.Generic.rptOrcamentoVendasBo
Imports Vendas.BLL

Partial Public Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form

#Region "Variáves de Filtros"

#End Region

#Region "Adicionar Produtos"


    ''' <summary>
    ''' Reads two configuration rows from dv, then walks the product list, optionally moves stock
    ''' and inserts one TMP_POS row per product; any error shows a modal and ends processing of the
    ''' rest.
    ''' </summary>
    Sub ProdutosDaVenda_TMP_POS()
        Dim produto As ProdEs
        'VArifica se o Estoque é FIsico ou Fiscal
        Dim ItemComp As Boolean
        ' Stays 0 when key 412 is missing or not positive, and only a value of exactly 1 enables
        ' the stock branch below; for example "2" leaves _Fisico at 2 and no stock is moved.
        Dim _Fisico As Integer
        filtro = "CHAVE = 412"
        ' Setting RowFilter changes the shared view dv, so the filter for key 655 stays in place
        ' after this method ends.
        dv.RowFilter = filtro
        _Fisico = 0
        If dv.Count > 0 Then
            ' This runs before the Try, so a non-numeric Dados makes CDbl throw straight to the
            ' caller.
            If CDbl(dv.Item(0).Row("Dados").ToString) > 0 Then 'Estoque Fisico ou Fiscal
                _Fisico = CInt(dv.Item(0).Row("Dados").ToString)
            End If
        End If

        ' CBool(CInt(...)) turns any positive value into True, so "1" and "3" both enable the path
        ' that skips the operation and NEstoque checks.
        ItemComp = False
        filtro = "CHAVE = 655"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CDbl(dv.Item(0).Row("Dados").ToString) > 0 Then 'PARA GERAR OS ITENS DE COMPRA 
                ItemComp = CBool(CInt(dv.Item(0).Row("Dados").ToString))
            End If
        End If

        Dim iCont As Integer = 0
        Try

            _AdicionarProdutosTMP_POS = New AdicionarProdutosTMP_POSBo

            ' Items are handled in list order, and a stop on one item also drops every later item.
            For Each produto In listaDocsAjustadosES_PRODUTO
                Dim int As Integer = 0
                Try
                    ' Val gives 0 for a code such as "ABC", which ends the loop at the check
                    ' below; a code too large for Integer makes CInt throw, and the loop is left
                    ' at once.
                    int = CInt(Val(produto.CProd))
                Catch ex As Exception
                    Exit For
                End Try

                ' A zero or negative code ends the whole loop rather than skipping just that
                ' product.
                If Val(int) > 0 Then
                    _TMP_POS = New TMP_POS

                    _TMP_POS.Doc = oNumeroUltimoDocVr.Trim
                    _TMP_POS.CProd = produto.CProd
                    Dim _ObterRelacaoProdutos_2Bo As New ObterRelacaoProdutos_2Bo
                    ' The product is looked up by code alone. Rows(0) is read later without a
                    ' count check, so an empty result throws into the outer Catch and stops all
                    ' remaining items.
                    dtProduto = _ObterRelacaoProdutos_2Bo.ObterRelacaoProdutos(LinhaConexao, "", _TMP_POS.CProd, "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                    _ObterRelacaoProdutos_2Bo = Nothing
                    GC.Collect()

                    _TMP_POS.NProd = produto.NProd.Trim
                    _TMP_POS.Ref = produto.Ref.Trim
                    _TMP_POS.Un = produto.UN.Trim
                    _TMP_POS.Quant = produto.Retirado

                    ' Only products whose Tipo is "M" take part in stock movement; other types are
                    ' just recorded in TMP_POS.
                    If dtProduto.Rows(0).Item("Tipo").ToString <> "M" Then

                    Else
                        'ATUALIZA ESTOQUE

                        'É estoque Fiscal
                        If _Fisico = 1 Then

                            ' The direction comes from the operation row: "E" adds stock, and any
                            ' other Tipo goes to the exit branch.
                            If dtCOI.Rows(0).Item("Tipo").ToString = "E" Then
                                'É entrada estoque 
                                If ItemComp Then 'Gera Compra
                                    ' With ItemComp set, stock is updated without checking the
                                    ' operation's Fisico/Fiscal flags or the product's NEstoque;
                                    ' entries pass 0 as the unit value.
                                    AtualizarEstoque(("E"), CBool(IIf(dtCOI.Rows(0).Item("Fisico"), True, False)), CBool(IIf(dtCOI.Rows(0).Item("Fiscal"), True, False)), produto.CProd, produto.Retirado, dtProduto.Rows(0).Item("NProd").ToString, CDbl(dtProduto.Rows(0).Item("Fisico").ToString), CDbl(dtProduto.Rows(0).Item("Fiscal").ToString), dtProduto, 0, 0)
                                Else

                                    If CBool(dtCOI.Rows(0).Item("Fisico")) OrElse CBool(dtCOI.Rows(0).Item("Fiscal")) Then 'Aceita estoque Fziso ou Fiscal

                                        ' Products flagged NEstoque are never moved, even when the
                                        ' operation accepts stock.
                                        If CBool(dtProduto.Rows(0).Item("NEstoque").ToString) = False Then
                                            'Atralizar Fisico ou Fiscal de acordo com a Operação
                                            AtualizarEstoque(("E"), CBool(IIf(dtCOI.Rows(0).Item("Fisico"), True, False)), CBool(IIf(dtCOI.Rows(0).Item("Fiscal"), True, False)), produto.CProd, produto.Retirado, dtProduto.Rows(0).Item("NProd").ToString, CDbl(dtProduto.Rows(0).Item("Fisico").ToString), CDbl(dtProduto.Rows(0).Item("Fiscal").ToString), dtProduto, 0, 0)
                                        End If
                                    End If
                                End If
                            Else
                                'É Saida estoque
                                If ItemComp Then 'Gera Compra
                                    ' Exits pass produto.vunCon as the unit value, while entries
                                    ' pass 0.
                                    AtualizarEstoque(("S"), CBool(IIf(dtCOI.Rows(0).Item("Fisico"), True, False)), CBool(IIf(dtCOI.Rows(0).Item("Fiscal"), True, False)), produto.CProd, produto.Retirado, dtProduto.Rows(0).Item("NProd").ToString, CDbl(dtProduto.Rows(0).Item("Fisico").ToString), CDbl(dtProduto.Rows(0).Item("Fiscal").ToString), dtProduto, produto.vunCon, 0)
                                Else

                                    If CBool(dtCOI.Rows(0).Item("Fisico")) OrElse CBool(dtCOI.Rows(0).Item("Fiscal")) Then 'Aceita estoque Fisico ou Fiscal

                                        If CBool(dtProduto.Rows(0).Item("NEstoque").ToString) = False Then
                                            'Atralizar Fisico ou Fiscal de acordo com a Operação
                                            AtualizarEstoque(("S"), CBool(IIf(dtCOI.Rows(0).Item("Fisico"), True, False)), CBool(IIf(dtCOI.Rows(0).Item("Fiscal"), True, False)), produto.CProd, produto.Retirado, dtProduto.Rows(0).Item("NProd").ToString, CDbl(dtProduto.Rows(0).Item("Fisico").ToString), CDbl(dtProduto.Rows(0).Item("Fiscal").ToString), dtProduto, produto.vunCon, 0)
                                        End If
                                    End If
                                End If

                            End If
                        End If

                    End If
                    ' The pricing fields are filled after the stock update, so a stock call that
                    ' throws leaves this item unsaved while earlier items stay saved.
                    _TMP_POS.CUn = produto.CUn
                    _TMP_POS.VUn1 = produto.vunCon
                    _TMP_POS.VUn2 = produto.vunCon
                    _TMP_POS.VTot = produto.VTot
                    _TMP_POS.ADesc = produto.VDesc

                    If btnEditar.Tag Is "sim" Then
                        _TMP_POS.chkEdit = True
                    Else
                        _TMP_POS.chkEdit = False
                    End If

                    _TMP_POS.Desab = False
                    _TMP_POS.Atend = 0
                    _TMP_POS.CTEC = 0

                    ' One Bo instance is reused across the loop, and its entity is replaced with a
                    ' new TMP_POS on each pass.
                    _AdicionarProdutosTMP_POS._ES_PRODUTO = _TMP_POS

                    Dim result As Boolean
                    result = _AdicionarProdutosTMP_POS.AdicionarProdutosTMP_POS
                    ' A failed insert only warns the user. The loop goes on, and any stock
                    ' movement already made for this product is kept.
                    If result = False Then
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos adicionar o Produto : " & _TMP_POS.CProd & "-" & _TMP_POS.NProd & vbCrLf & "Em sua relação de produtos da Operação na tabela TMP_POS.", 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If

                    _log = New KeyLog()
                    Dim NEmp As String
                    ' The third log argument joins user code, user name and today's date after
                    ' PreparaStringNFe processing.
                    NEmp = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                    msgLog = "Incluiu MOVIMENTAÇÃO de Estoque a : " & iCont & " produtos, pela Operação Documento : " & DirectCast(txtDoc, TextBox).Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, NEmp)
                    _log = Nothing
                    dtProduto = Nothing
                    GC.Collect()

                Else
                    Exit For
                End If
                ' Lets the window process pending messages between items, so the form stays
                ' responsive during long lists.
                Application.DoEvents()

            Next produto

        Catch ex As Exception

            ' Any unexpected exception ends the loop; rows and stock changes made for earlier
            ' items remain.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally

            ' Clears the shared fields so later callers start from fresh instances.
            _AdicionarProdutosTMP_POS = Nothing
            _TMP_POS = Nothing
            GC.Collect()

        End Try

    End Sub

    ''' <summary>
    ''' Builds full ES_PRODUTO rows for the document. Unlike the TMP_POS routine, stock movement
    ''' here depends only on the operation flags and NEstoque, with no check of product Tipo or
    ''' configuration keys.
    ''' </summary>
    Sub ProdutosDaVenda_COnv()
        Dim produto As ProdEs
        Dim iCont As Integer = 0

        Try

            _AdicionarES_PRODUTO = New AdicionarES_PRODUTOBo

            For Each produto In listaDocsAjustadosES_PRODUTO
                Dim int As Integer = 0
                Try
                    int = CInt(Val(produto.CProd))
                Catch ex As Exception
                    Exit For
                End Try

                If Val(int) > 0 Then
                    _ES_PRODUTO = New ES_PRODUTO

                    _ES_PRODUTO.Doc = oNumeroUltimoDocVr.Trim
                    ' The operation code comes from the already loaded dtCOI; an empty dtCOI
                    ' throws here and ends the loop.
                    _ES_PRODUTO.CCOI = CInt(dtCOI.Rows(0).Item("CCOi").ToString)
                    ' Formatting to a short date and parsing it back drops the time part, so DEmis
                    ' holds today at midnight.
                    _ES_PRODUTO.DEmis = CDate(FormatDateTime(Date.Now, DateFormat.ShortDate))

                    ' With no person loaded, RelacaoPessoa is called with the default cash-sale
                    ' client and dtPessoa is checked again; if it is still empty, the default code
                    ' itself is stored.
                    If dtPessoa.Rows.Count = 0 Then
                        'Atualizar o Documento PAI
                        RelacaoPessoa(cliPadraoCx_Venda, "")
                        If dtPessoa.Rows.Count > 0 Then
                            _ES_PRODUTO.CCliFor = CInt(dtPessoa.Rows(0).Item("CClifor").ToString)
                        Else
                            _ES_PRODUTO.CCliFor = cliPadraoCx_Venda
                        End If
                    Else
                        _ES_PRODUTO.CCliFor = CInt(dtPessoa.Rows(0).Item("CClifor").ToString)
                    End If

                    _ES_PRODUTO.CProd = produto.CProd

                    Dim _ObterRelacaoProdutos_2Bo As New ObterRelacaoProdutos_2Bo
                    dtProduto = _ObterRelacaoProdutos_2Bo.ObterRelacaoProdutos(LinhaConexao, "", _ES_PRODUTO.CProd, "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                    _ObterRelacaoProdutos_2Bo = Nothing
                    GC.Collect()

                    _ES_PRODUTO.NProd = produto.NProd 'nprod
                    _ES_PRODUTO.Ref = produto.Ref 'Ref
                    _ES_PRODUTO.Un = produto.UN
                    ' QEmb is taken from the product record, not from the list item.
                    _ES_PRODUTO.QEmb = CDbl(dtProduto.Rows(0).Item("QEmb").ToString.Trim)
                    _ES_PRODUTO.Quant = produto.Retirado

                    ' The row's Tipo mirrors the operation: "E" for entries, "S" for everything
                    ' else.
                    If dtCOI.Rows(0).Item("Tipo").ToString = "E" Then
                        _ES_PRODUTO.Tipo = "E"

                        If CBool(dtCOI.Rows(0).Item("Fisico")) OrElse CBool(dtCOI.Rows(0).Item("Fiscal")) Then 'Aceita estoque Fisico ou Fiscal

                            If CBool(dtProduto.Rows(0).Item("NEstoque").ToString) = False Then
                                'Atralizar Fisico ou Fiscal de acordo com a Operação
                                AtualizarEstoque(("E"), CBool(IIf(dtCOI.Rows(0).Item("Fisico"), True, False)), CBool(IIf(dtCOI.Rows(0).Item("Fiscal"), True, False)), produto.CProd, produto.Retirado, dtProduto.Rows(0).Item("NProd").ToString, CDbl(dtProduto.Rows(0).Item("Fisico").ToString), CDbl(dtProduto.Rows(0).Item("Fiscal").ToString), dtProduto, 0, 0)
                            End If
                        End If

                        ' These quantities are recorded from the operation flags even when
                        ' NEstoque stopped the stock update. For example, Fisico True, Fiscal
                        ' False and Retirado 3 give EFisico = 3 and leave EFiscal unset.
                        If CBool(dtCOI.Rows(0).Item("Fisico")) Then
                            _ES_PRODUTO.EFisico = produto.Retirado
                        End If
                        If CBool(dtCOI.Rows(0).Item("Fiscal")) Then
                            _ES_PRODUTO.EFiscal = produto.Retirado
                        End If

                        'EM ESTOQUE INCREMENTA

                    Else
                        _ES_PRODUTO.Tipo = "S"

                        If CBool(dtCOI.Rows(0).Item("Fisico")) OrElse CBool(dtCOI.Rows(0).Item("Fiscal")) Then 'Aceita estoque Fisico ou Fiscal

                            If CBool(dtProduto.Rows(0).Item("NEstoque").ToString) = False Then
                                'Atralizar Fisico ou Fiscal de acordo com a Operação
                                AtualizarEstoque(("S"), CBool(IIf(dtCOI.Rows(0).Item("Fisico"), True, False)), CBool(IIf(dtCOI.Rows(0).Item("Fiscal"), True, False)), produto.CProd, produto.Retirado, dtProduto.Rows(0).Item("NProd").ToString, CDbl(dtProduto.Rows(0).Item("Fisico").ToString), CDbl(dtProduto.Rows(0).Item("Fiscal").ToString), dtProduto, produto.vunCon, 0)
                            End If
                        End If

                        ' Both exit quantities are set when the operation accepts both kinds of
                        ' stock.
                        If CBool(dtCOI.Rows(0).Item("Fisico")) Then
                            _ES_PRODUTO.SFisico = produto.Retirado
                        End If
                        If CBool(dtCOI.Rows(0).Item("Fiscal")) Then
                            _ES_PRODUTO.SFiscal = produto.Retirado
                        End If

                    End If

                    _ES_PRODUTO.EFisicoP = 0
                    _ES_PRODUTO.EFiscalP = 0
                    _ES_PRODUTO.SFisicoP = 0

                    Try
                        _ES_PRODUTO.SFiscalP = CDbl(dtProduto.Rows(0).Item("NCM").ToString.Trim)
                    Catch ex As Exception
                        _ES_PRODUTO.SFiscalP = 0
                    End Try


                    _ES_PRODUTO.CUn = produto.CUn
                    _ES_PRODUTO.VUn1 = produto.vunCon
                    _ES_PRODUTO.VUn2 = produto.vunCon
                    _ES_PRODUTO.VTot = produto.VTot
                    _ES_PRODUTO.ADesc = produto.VDesc

                    ' Fixed tax codes and zero tax amounts are written for every item, whatever
                    ' the product's own tax data.
                    _ES_PRODUTO.CST = "090"
                    _ES_PRODUTO.CCFOP = "5949"
                    _ES_PRODUTO.AIPI = 0
                    _ES_PRODUTO.AICMS = 0
                    _ES_PRODUTO.VICMS = 0
                    _ES_PRODUTO.CLote = 0
                    _ES_PRODUTO.CGra = 0
                    _ES_PRODUTO.CFunc = 0
                    _ES_PRODUTO.Espe = 0

                    _ES_PRODUTO.Larg = CDbl(dtProduto.Rows(0).Item("Fiscal").ToString.Trim)
                    _ES_PRODUTO.Comp = CDbl(dtProduto.Rows(0).Item("Fisico").ToString.Trim)

                    ' Nothing is counted as picked up yet, so the whole quantity stays as the
                    ' pending balance.
                    _ES_PRODUTO.Retirado = 0
                    _ES_PRODUTO.Saldo = produto.Retirado
                    _ES_PRODUTO.Obs = ""
                    _ES_PRODUTO.CSerie = 0
                    _ES_PRODUTO.chkEdit = False

                    ' Origem1 links the item back to the operation document number.
                    _ES_PRODUTO.Origem1 = oNumeroUltimoDocVr  'Operação
                    _ES_PRODUTO.Status = "NORMAL"
                    _ES_PRODUTO.Origem = ""

                    ' Cash and term prices are copied from the product's VVista and Venda columns
                    ' at the time of insertion.
                    _ES_PRODUTO.VunAv = CDbl(dtProduto.Rows(0).Item("VVista").ToString.Trim)
                    _ES_PRODUTO.VunAp = CDbl(dtProduto.Rows(0).Item("Venda").ToString.Trim)

                    _ES_PRODUTO.Desab = False
                    _ES_PRODUTO.BCICMS = 0
                    _ES_PRODUTO.PBCICMS = 0
                    _ES_PRODUTO.VIPI = 0
                    _ES_PRODUTO.BCIPI = 0
                    _ES_PRODUTO.BCICMSST = 0
                    _ES_PRODUTO.AICMSST = 0
                    _ES_PRODUTO.VICMSST = 0
                    _ES_PRODUTO.VOUTRO = 0
                    _ES_PRODUTO.VFRETE = 0
                    _ES_PRODUTO.VSEGURO = 0
                    _ES_PRODUTO.MI = 0

                    ' The taxable quantity and unit value repeat the sold quantity and unit price.
                    _ES_PRODUTO.QTRIB = produto.Retirado
                    _ES_PRODUTO.VUNTRIB = produto.vunCon
                    _ES_PRODUTO.CSTPIS = ""
                    _ES_PRODUTO.CSTCOFINS = ""
                    'complemento Substituição Tributária
                    _ES_PRODUTO.PRBCICMS = 0

                    ' The same Bo instance receives a new entity on each pass, as in the TMP_POS
                    ' routine.
                    _AdicionarES_PRODUTO._ES_PRODUTO = _ES_PRODUTO
                    Dim result As Boolean
                    result = _AdicionarES_PRODUTO.AdicionarES_PRODUTO
                    ' A failed insert shows a warning and the loop continues; stock already moved
                    ' for this item is not reverted.
                    If result = False Then
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos adicionar o Produto : " & _ES_PRODUTO.CProd & "-" & _ES_PRODUTO.NProd & vbCrLf & "Em sua relação de produtos da Operação na tabela ES_PRODUTO.", 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If

                    _log = New KeyLog()
                    Dim NEmp As String
                    NEmp = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                    ' The log names the document by oNumeroUltimoDocVr instead of reading the
                    ' txtDoc text box.
                    msgLog = "Incluiu MOVIMENTAÇÃO de Estoque a : " & iCont & " produtos, pela Operação Documento : " & oNumeroUltimoDocVr & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, NEmp)
                    _log = Nothing
                    dtProduto = Nothing
                    GC.Collect()

                Else
                    Exit For
                End If
                ' Lets pending window messages run between items.
                Application.DoEvents()

            Next produto

        Catch ex As Exception

            ' Any exception ends the loop; items written before it stay saved.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' Releases the shared Bo and entity fields whether the loop finished or failed.
            _AdicionarES_PRODUTO = Nothing
            _ES_PRODUTO = Nothing
            GC.Collect()

        End Try

    End Sub
#End Region

End Class
