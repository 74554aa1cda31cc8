' Builds the inventory part of a fiscal file from the form's date range. Loader methods fill
' shared form fields: purchase lists, issued invoices, internal operations, and purchase and sales
' item tables and views. The inventory routine runs in a set order: CarregaProdutosparaInventário
' runs first, then two passes over dtProdutos. The first pass writes distinct 0190 unit lines and
' the second writes 0200 product lines plus optional 0206 lines to SW, bumping the shared line
' counters. Loader errors show in a modal box and are swallowed, so later steps see whatever the
' fields last held.
Imports System.IO
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmSpedFiscal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills dtEntradas and dvEntradas with purchases between dtInicio and dtFim; CheckBox1 decides
    ''' which date field the query filters on.
    ''' </summary>
    Public Sub CarregaEntradas()
        Try
            ' Pagas follows CheckBox1 and is used only to pick the date field: "DEmis" when
            ' checked, "DMov" when unchecked.
            Dim Pagas As Boolean = True
            If (Me.CheckBox1.Checked = False) Then : Pagas = False : End If
            '--Carrega Entradas
            Me._ObterEntradas = New Compras.BLL.ObterRelacaoComprasBo()
            ' FormatDateTime to ShortDate and back through CDate drops the time of day, so whole
            ' days are passed as the range limits.
            Me.dtEntradas = Me._ObterEntradas.ObterRelacaoCompras(CDate(FormatDateTime(Me.dtInicio.Value, DateFormat.ShortDate)), CDate(FormatDateTime(Me.dtFim.Value, DateFormat.ShortDate)), Compras.BLL.ObterRelacaoComprasBo.oQueBuscar.Todos, "", 0, True, 0, "", 0, "", "", "", 0, "", "", If(Not Pagas, "DMov", "DEmis"), "")
            Me.dvEntradas = New DataView(Me.dtEntradas)
        Catch ex As Exception
            ' Any failure is shown to the user and not rethrown, so dtEntradas and dvEntradas keep
            ' their previous contents.
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            ' The business object is released whether the query succeeded or failed.
            Me._ObterEntradas = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Fills dtSaidas and dvSaidas with issued invoices in the range, using the "Todas" options for
    ''' sale type, canceled and converted documents.
    ''' </summary>
    Public Sub CarregaSaidas()
        Try
            '--Carrega Saídas
            Me._ObterRelacaoFatura = New Vendas.BLL.ObterRelacaoFaturaBo()
            ' Unlike the purchase query, the picker values go in as they are, so their time part
            ' is not stripped.
            Me.dtSaidas = Me._ObterRelacaoFatura.ObterRelacaoFatura(Vendas.BLL.ObterRelacaoFaturaBo.TipoDoc.NFEMITIDAS, Vendas.BLL.ObterRelacaoFaturaBo.TipoVenda.Todas, Vendas.BLL.ObterRelacaoFaturaBo.Canceladas.Todas, Me.dtInicio.Value, Me.dtFim.Value, "", Vendas.BLL.ObterRelacaoFaturaBo.Convertidas.Todas, Vendas.BLL.ObterRelacaoFaturaBo.oQueBuscar.Todos, "", "", 0, 0, Nothing, "", 0, "", True, 0, False, "")
            Me.dvSaidas = New DataView(Me.dtSaidas)
        Catch ex As Exception
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            Me._ObterRelacaoFatura = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Loads only active internal operations into dtCOI, with no DataView, for lookups elsewhere on
    ''' the form.
    ''' </summary>
    Public Sub CarregaCOIS()
        Try
            '--Carrega Operações Internas
            Me._ObterRelacaoCoi = New Cadastro.BLL.ObterOperacoesInternasBo()
            Me.dtCOI = Me._ObterRelacaoCoi.ObterOperacoesInternas("", "", "", "", Cadastro.BLL.ObterOperacoesInternasBo.Apenas.Ativas, "", Cadastro.BLL.ObterOperacoesInternasBo.MostrarNFSe.Todas)
        Catch ex As Exception
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            Me._ObterRelacaoCoi = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads purchases from the first day of dtInicio's year up to dtFim into dtEntradasInvent,
    ''' always filtered by "DMov"; for example, a start of 15 March gives 1 January of that year.
    ''' </summary>
    Public Sub CarregaEntradasInventario()
        Try
            Dim primeiroDia As Date = CDate(FormatDateTime(Me.dtInicio.Value, DateFormat.ShortDate)).PrimeiroDiaAno
            Me._ObterEntradas = New Compras.BLL.ObterRelacaoComprasBo()
            Me.dtEntradasInvent = Me._ObterEntradas.ObterRelacaoCompras(primeiroDia, CDate(FormatDateTime(Me.dtFim.Value, DateFormat.ShortDate)), Compras.BLL.ObterRelacaoComprasBo.oQueBuscar.Todos, "", 0, True, 0, "", 0, "", "", "", 0, "", "", "DMov", "")
        Catch ex As Exception
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            Me._ObterEntradas = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds the item data the inventory balance needs: sales items since the start of the year go
    ''' into dvProdutosESVInvent, and items of every purchase in dtEntradasInvent are merged into
    ''' dtProdutosESCInvent.
    ''' </summary>
    Public Sub CarregaProdutosparaInventário()

        ' Has to run first, because the progress bar maximum and the loop below read
        ' dtEntradasInvent.
        Me.CarregaEntradasInventario()

        Dim dtTemp As New DataTable

        Dim primeiroDia As Date = CDate(FormatDateTime(Me.dtInicio.Value, DateFormat.ShortDate)).PrimeiroDiaAno

        Try
            Me._ObterPessoaDocumento = New Vendas.BLL.ObterDadosDocumentoBo()

            '-- CARREGO TODAS AS VENDAS PARA EFEITO DE CALCULO DO SALDO DO ESTOQUE.

            Me.dsGenericInventario = Me._ObterPessoaDocumento.ObterDadosDocumento(primeiroDia, CDate(FormatDateTime(Me.dtFim.Value, DateFormat.ShortDate)), "", "", "VENDA", "", True, 0, True, True, 0, "DEmis", True, True, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.Todos, Nothing, "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.Todas, 0)

            ' The sales view is replaced only when rows came back; with none, dvProdutosESVInvent
            ' keeps what it held before.
            dtTemp = Me.dsGenericInventario.Tables("ES_PRODUTOS")
            If (dtTemp.Rows.Count > 0) Then
                Me.dvProdutosESVInvent = New DataView(dtTemp)
            End If

            Me.Pb.Minimum = 0
            Me.Pb.Value = 0
            Me.Pb.Step = 1
            ' One progress step per purchase document loaded for the inventory.
            Me.Pb.Maximum = Me.dtEntradasInvent.Rows.Count
            Me.Pb.DisplayFormat = "{0}% Ajustando Itens do Inventário"

            For Each dr As DataRow In dtEntradasInvent.Rows

                Dim nCLifor As Integer = CInt(dr("CClifor"))
                Dim Num_Doc As String = dr("DOC").ToString.Trim
                ' Date-to-String conversion; CDate turns it back into a Date for the query below.
                Dim DataMov As String = primeiroDia

                ' Each purchase is fetched by its document number and supplier code. The range
                ' runs from the year start to the last day of the month after dtFim, so a March
                ' dtFim ends on 30 April.
                Me.dsGenericInventario = Me._ObterPessoaDocumento.ObterDadosDocumento(CDate(DataMov), CDate(FormatDateTime(DateAdd("m", 1, Me.dtFim.Value).UltimoDiaMes, DateFormat.ShortDate)), Num_Doc, "", "COMPRAS", "", True, nCLifor, True, True, 0, "DMov", True, True, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.Todos, Nothing, "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.Todas, 0)

                dtTemp = Me.dsGenericInventario.Tables("ES_PRODUTOS")

                If (dtTemp.Rows.Count > 0) Then
                    ' Merge adds this document's items to dtProdutosESCInvent; if the table has a
                    ' primary key, matching rows are updated instead of added twice.
                    Me.dtProdutosESCInvent.Merge(dtTemp)
                End If

                ' Resetting at the maximum restarts the bar rather than leaving it stuck full.
                If (Me.Pb.Value = Me.Pb.Maximum) Then
                    Me.Pb.Value = 0
                End If
                Me.Pb.PerformStep()

            Next

            Me.Pb.Value = 0

            ' The purchase view is created only when at least one item was merged.
            If (Me.dtProdutosESCInvent.Rows.Count > 0) Then
                Me.dvProdutosESCInvent = New DataView(Me.dtProdutosESCInvent)
            End If

        Catch ex As Exception

            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()

        Finally
            Me._ObterRelacaoCoi = Nothing
        End Try

    End Sub


    ''' <summary>
    ''' With compras False, loads sales items in the period into dtProdutosESV. With True, loads
    ''' purchase items into dtProdutosESC. Either way, both tables are then merged into dtProdutosES
    ''' for building the product register.
    ''' </summary>
    Public Sub CarregaProdutosCompras(Optional compras As Boolean = False)
        Try


            Me._ObterPessoaDocumento = New Vendas.BLL.ObterDadosDocumentoBo()

            '-- CARREGO TODAS AS NOTAS DE ENTRADA DIGITADAS DO MÊS SELECIONADO OU DAS ÚLTIMAS 3 COMPETÊNCIAS CASO ACEITAR.

            If (compras = False) Then

                '-->> Carrego Produtos presentes nas Vendas para poder Gerar o Cadastro de Produto. <<<--
                Me.dsGeneric = Me._ObterPessoaDocumento.ObterDadosDocumento(CDate(FormatDateTime(Me.dtInicio.Value, DateFormat.ShortDate)), CDate(FormatDateTime(Me.dtFim.Value, DateFormat.ShortDate)), "", "", "VENDA", "", True, 0, True, True, 0, "DEmis", False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.Todos, Nothing, "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.Todas, 0)

                If (Me.dsGeneric.Tables("ES_PRODUTOS").Rows.Count > 0) Then

                    Me.dtProdutosESV = Me.dsGeneric.Tables("ES_PRODUTOS")
                    Me.dvProdutosESV = New DataView(Me.dtProdutosESV)

                End If

            Else

                Dim Pagas As Boolean = True
                ' Pagas mirrors CheckBox1 and controls how far back the purchase search starts.
                If (Me.CheckBox1.Checked = True) Then : Pagas = True : Else : Pagas = False : End If

                ' The start is the first day of dtInicio's month.
                Dim InicioGeraProd As String = FormatDateTime(CDate(Me.dtInicio.Value.PrimeiroDiaMes), DateFormat.ShortDate)

                ' When unchecked, the start moves back three months: a dtInicio of 10 May gives 1
                ' May checked or 1 February unchecked. The end is always the last day of the month
                ' after dtFim.
                If (Pagas = False) Then : InicioGeraProd = FormatDateTime(CDate(DateAdd("m", -3, Me.dtInicio.Value).PrimeiroDiaMes), DateFormat.ShortDate) : End If

                '-->> Carrego Produtos presentes nas Compras para poder Gerar o Cadastro de Produto. <<<--
                Me.dsGeneric = Me._ObterPessoaDocumento.ObterDadosDocumento(CDate(FormatDateTime(InicioGeraProd, DateFormat.ShortDate)), CDate(FormatDateTime(DateAdd("m", 1, Me.dtFim.Value).UltimoDiaMes, DateFormat.ShortDate)), "", "", "COMPRAS", "", True, 0, True, True, 0, "DEmis", False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.Todos, Nothing, "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.Todas, 0)

                ' ES_PRODUTOS holds the document items; the table fields change only when it has
                ' rows.
                If (Me.dsGeneric.Tables("ES_PRODUTOS").Rows.Count > 0) Then

                    Me.dtProdutosESC = Me.dsGeneric.Tables("ES_PRODUTOS")
                    Me.dvProdutosESC = New DataView(Me.dtProdutosESC)

                End If
            End If

            ' Both sources are merged on every call, so the one not reloaded this time adds
            ' whatever rows it still holds from an earlier call.
            If (dtProdutosESV.Rows.Count > 0) Then
                dtProdutosES.Merge(dtProdutosESV)
            End If

            If (Me.dtProdutosESC.Rows.Count > 0) Then
                dtProdutosES.Merge(dtProdutosESC)
            End If


        Catch ex As Exception
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()

        Finally
            Me._ObterRelacaoCoi = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Estoque    : H01
    ''' Inventário : H01
    ''' </summary>
    Public Sub PLer_Dados_Estoque_Inventario_BlocoH010()
        ' The loader has to run first so the inventory views exist. Each product's opening balance
        ' is then worked out twice, once for the 0190 units and once for the 0200 items, with the
        ' same filters and formula.
        Call CarregaProdutosparaInventário()
        Dim Codigo_Produto_CPROD_Atual As Integer = 0
        Dim Qtd_Linha_Itens As Integer = 0
        ' Sum of price times balance over written products, shown in txtTotalInvent at the end.
        Dim ValorTotalInventario As Double
        Try

            ValorTotalInventario = 0
            If (Me.dtProdutos.Rows.Count > 0) Then
                Dim nomeClass As String = ""
                ' The stock column read from each product row is "FISCAL" when optFiscal is
                ' checked and "FISICO" otherwise.
                If (Me.optFiscal.Checked = True) Then
                    nomeClass = "FISCAL"
                Else
                    nomeClass = "FISICO"
                End If
                Try

                    Me.Pb.Minimum = 0
                    Me.Pb.Value = 0
                    Me.Pb.Step = 1
                    Me.Pb.Maximum = Me.dtProdutos.Rows.Count
                    Me.Pb.DisplayFormat = "{0}% Registro 0190 !!! Inventário"
                    For Each dr_Produto As DataRow In Me.dtProdutos.Rows
                        Dim NomeUnidade As String = dr_Produto("UN").ToString.ToUpper
                        Dim QtdVendida As Double = 0
                        Dim QtdComprada As Double = 0
                        Dim TotalNota As Double = 0
                        ' Val makes the product code numeric inside the RowFilter text, which is
                        ' applied to both the sales and the purchase views.
                        Me.filtroOut = "CProd = " & Val(dr_Produto("CProd").ToString.ToUpper)
                        Codigo_Produto_CPROD_Atual = dr_Produto("CProd").ToString
                        Dim dtTemp As New DataTable
                        Try

                            '-> VENDAS.
                            Me.dvProdutosESVInvent.RowFilter = Me.filtroOut
                            dtTemp = Me.dvProdutosESVInvent.ToTable
                            ' SUM over the filtered rows gives the quantity sold for this product;
                            ' any exception, such as a missing view, counts as zero.
                            QtdVendida = dtTemp.Compute("SUM(Quant)", Nothing).ToString.isNumero
                        Catch ex As Exception
                            QtdVendida = 0
                        End Try
                        ' The filter is cleared so the next product starts from the full view.
                        Me.dvProdutosESVInvent.RowFilter = ""
                        dtTemp.Clear()
                        '-> COMPRAS.
                        Try
                            Me.dvProdutosESCInvent.RowFilter = Me.filtroOut
                            dtTemp = Me.dvProdutosESCInvent.ToTable
                            QtdComprada = dtTemp.Compute("SUM(Quant)", Nothing).ToString.isNumero
                        Catch ex As Exception
                            QtdComprada = 0
                        End Try

                        Me.dvProdutosESCInvent.RowFilter = ""
                        ' Balance equals the stock column plus quantity sold minus quantity
                        ' bought; for example, stock 10, sold 4 and bought 6 give 8.
                        Dim data As Double = dr_Produto(nomeClass).ToString.isNumero
                        data += QtdVendida
                        data -= QtdComprada
                        ' Only goods of type "M" with a positive balance count, and each unit name
                        ' is written once while listaUN already holds it, as |0190|UN|DUN|.
                        If (data > 0 AndAlso dr_Produto("Tipo").ToString.Trim = "M") Then
                            If (Not Me.listaUN.Contains(NomeUnidade)) Then
                                Me.listaUN.Add(NomeUnidade)
                                Me.SW.WriteLine("|0190|" + LTrim(RTrim(dr_Produto("UN").ToString)) + "|D" + LTrim(RTrim(dr_Produto("UN").ToString)) + "|")
                                ' Every written line raises the block 0 count, its own record
                                ' count and the file total, which later totals rely on.
                                Me.Qtd_Linha_Bloco_O += 1
                                Me.Qtd_Linha_Bloco_O190 += 1
                                Me.Qtd_Linha_ArquivoDigital += 1
                            End If
                        End If
                        ' Counts products visited; the outer error message reports it.
                        Qtd_Linha_Itens += 1
                        If (Me.Pb.Value = Me.Pb.Maximum) Then
                            Me.Pb.Value = 0
                        End If
                        Me.Pb.PerformStep()
                    Next
                    Me.Pb.Value = 0

                Catch ex As Exception
                    ' A failure in this pass is rethrown with the product code and LinhaConexao
                    ' and reaches the outer Catch, which ends the routine.
                    Throw New Exception("Erro ao Gerar Registro 0190 Inventário - Item : " + Codigo_Produto_CPROD_Atual.ToString + " - Linha do 0190 : " + LinhaConexao)

                End Try

                '---> Bloco 200 , Com Controle Estoque.

                Qtd_Linha_Itens = 0

                Me.Pb.Minimum = 0
                Me.Pb.Value = 0
                Me.Pb.Step = 1
                Me.Pb.Maximum = Me.dtProdutos.Rows.Count
                Me.Pb.DisplayFormat = "{0}% Itens do Inventário !!!"
                ' Second pass: same balance rule as above, but writes the 0200 product lines and
                ' adds to the inventory value.
                For Each dr_Produto As DataRow In Me.dtProdutos.Rows
                    Dim QtdVendida As Double = 0
                    Dim QtdComprada As Double = 0
                    Dim QuantidadeTotal As Double = 0
                    Me.filtroOut = "CProd = " & Val(dr_Produto("CProd").ToString.ToUpper)
                    Dim dtTemp As New DataTable
                    '-> VENDAS.
                    Try
                        Me.dvProdutosESVInvent.RowFilter = Me.filtroOut
                        dtTemp = Me.dvProdutosESVInvent.ToTable
                        QtdVendida = dtTemp.Compute("SUM(Quant)", Nothing).ToString.isNumero
                    Catch ex As Exception
                        QtdVendida = 0
                    End Try
                    Me.dvProdutosESVInvent.RowFilter = ""
                    dtTemp.Clear()
                    '-> COMPRAS.
                    Try
                        Me.dvProdutosESCInvent.RowFilter = Me.filtroOut
                        dtTemp = Me.dvProdutosESCInvent.ToTable
                        QtdComprada = dtTemp.Compute("SUM(Quant)", Nothing).ToString.isNumero
                    Catch ex As Exception
                        QtdComprada = 0
                    End Try
                    Me.dvProdutosESCInvent.RowFilter = ""
                    '-> Saldo Atual.
                    Dim data As Double = dr_Produto(nomeClass).ToString.isNumero
                    data += QtdVendida
                    data -= QtdComprada
                    If (data > 0 AndAlso dr_Produto("Tipo").ToString.Trim = "M") Then
                        ' Keeps the five-digit zero-filled code of each product written to 0200.
                        Me.listaProdutos200.Add(dr_Produto("Cprod").ToString.ZeroFill(5))
                        Dim TotalDesconto As Double

                        Dim ValorCerto As Double

                        ' txtQuanto is a discount percent on the Fabrica price, applied only below
                        ' 100. With Fabrica 50 and 20, the discount is 10 and the price 40; a
                        ' balance of 3 adds 120.00.
                        TotalDesconto = If(txtQuanto.Text.Trim.isNumero < 100, dr_Produto("Fabrica").ToString.isNumero * (txtQuanto.Text.Trim.isNumero / 100), 0.0)

                        ValorCerto = dr_Produto("Fabrica").ToString.isNumero - TotalDesconto

                        ' Each product value is rounded to two decimals before it is added to the
                        ' total.
                        ValorTotalInventario += FormatNumber(ValorCerto * data, 2).isNumero

                        Dim TPItem As TipoItem

                        ' This branch is reached only when Tipo is "M", so MercadoriaRevenda is
                        ' always the case taken here.
                        If (dr_Produto("Tipo").ToString.Trim = "M") Then
                            TPItem = TipoItem.MercadoriaRevenda
                        ElseIf (dr_Produto("Tipo").ToString.Trim = "S") Then
                            TPItem = TipoItem.Servicos
                        Else
                            TPItem = TipoItem.Outras
                        End If

                        ' The enum's numeric value is zero-filled to two digits for the type
                        ' field.
                        Dim sTPItem As String = CInt(TPItem)
                        sTPItem = sTPItem.ToString.Trim.ZeroFill(2)
                        Dim nrPlanoConta As String = ""
                        nrPlanoConta = dr_Produto("RETVD").ToString
                        ' RETVD is kept as the account code only when it has exactly seven
                        ' characters.
                        If Not nrPlanoConta.Length = 7 Then
                            nrPlanoConta = ""
                        End If
                        ' These three account codes are written as "0101100" instead.
                        If nrPlanoConta = "0300900" Then
                            nrPlanoConta = "0101100"
                        End If

                        If nrPlanoConta = "2700300" Then
                            nrPlanoConta = "0101100"
                        End If

                        If nrPlanoConta = "0000000" Then
                            nrPlanoConta = "0101100"
                        End If
                        Dim CBARRA As String = ""
                        Try
                            ' The barcode is kept only when ValidadeCodeEan accepts it; an
                            ' exception leaves it empty.
                            If ExtencaoSolar.ValidadeCodeEan(RTrim(LTrim(dr_Produto("CBarra").ToString.Trim))) Then
                                CBARRA = RTrim(LTrim(dr_Produto("CBarra").ToString.Trim))
                            End If
                        Catch ex As Exception
                            CBARRA = ""
                        End Try

                        ' A barcode whose numeric value is zero or less, such as all zeros, is
                        ' written as empty.
                        If (Val(CBARRA) <= 0) Then
                            CBARRA = ""
                        End If
                        ' Pipes in the name and reference become "-" because "|" separates fields.
                        ' Name, "--" and reference are cut to 60 characters. The ICMS rate is
                        ' formatted to two decimals with periods removed.
                        Me.SW.WriteLine("|0200|" + dr_Produto("Cprod").ToString.ZeroFill(5) + "|" + (RTrim(LTrim(LTrim(RTrim(dr_Produto("NProd").ToString.Trim.Replace("|", "-"))).RemoveEspacosDuplos)) + "--" + RTrim(LTrim(dr_Produto("Ref").ToString.Replace("|", "-")))).Left(60) + "|" + CBARRA + "|" + Cod_Ant_Item_Produto + "|" + RTrim(LTrim(dr_Produto("UN").ToString.Trim)) + "|" + sTPItem + "|" + RTrim(LTrim(dr_Produto("NCM").ToString.PreparaStringNFe(True, True).Trim)) + "|" + EX_IPI_Produto + "|" + COD_GEN_Produto + "|" + COD_LST_Produto + "|" + FormatNumber(dr_Produto("AICMSD").ToString.isNumero, 2).Replace(".", "") + "|" + nrPlanoConta + "|")
                        Me.Qtd_Linha_Bloco_O += 1
                        Me.Qtd_Linha_Bloco_O200 += 1
                        Me.Qtd_Linha_ArquivoDigital += 1

                        ' A nine-character cProdForn is treated as an ANP code and checked against
                        ' the ANP table; only a code found there produces a 0206 line.
                        If (dr_Produto("cProdForn").ToString.Trim <> "") Then
                            If (dr_Produto("cProdForn").ToString.Trim.Length = 9) Then
                                '- Verificar se o Condigo ANP é valido.
                                Dim ValidoanP As String = dr_Produto("cProdForn").ToString.Trim
                                Try
                                    Dim ObterANP As New Cadastro.BLL.ObterRelacaoANPBo
                                    Dim dtANP As DataTable = ObterANP.ObterRelacaoANP(ValidoanP.Trim, "")
                                    If (dtANP.Rows.Count = 0) Then
                                        ValidoanP = ""
                                    End If
                                    dtANP = Nothing
                                    ObterANP = Nothing
                                    GC.Collect()
                                Catch ex As Exception
                                    ' A lookup error is treated as an unknown code, so no 0206
                                    ' line is written.
                                    ValidoanP = ""
                                End Try

                                If (ValidoanP.Trim = "") Then
                                Else
                                    Me.SW.WriteLine("|0206|" + dr_Produto("cProdForn").ToString + "|")
                                    Me.Qtd_Linha_Bloco_O += 1
                                    Me.Qtd_Linha_Bloco_0206 += 1
                                    Me.Qtd_Linha_ArquivoDigital += 1
                                End If

                            End If

                        End If

                        ' The bar steps only for products written to 0200, so it may stop short of
                        ' its maximum.
                        If (Me.Pb.Value = Me.Pb.Maximum) Then
                            Me.Pb.Value = 0
                        End If
                        Me.Pb.PerformStep()

                    End If
                    Qtd_Linha_Itens += 1
                Next
                Me.Pb.Value = 0
                ' Shows the accumulated inventory value with two decimals.
                Me.txtTotalInvent.Text = FormatNumber(ValorTotalInventario, 2)
            End If
        Catch ex As Exception
            ' Stops at the failing product and shows the processed count and its code; lines
            ' already written to SW stay in the file.
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message + vbNewLine + "Linha : " + Qtd_Linha_Itens.ToString + ", PRODUTO : " + Codigo_Produto_CPROD_Atual.ToString, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        End Try
    End Sub

End Class
