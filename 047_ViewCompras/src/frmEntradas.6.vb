' Builds a new product row for the purchase entry grid from the selected internal operation, the
' loaded product record and the values typed on the form. It first checks that an operation and a
' product are loaded. It then picks an ICMS tax situation code (CST) from the product, general
' configuration entry 504 and the company's NFe prefix, and uses that code to select the CST row
' and look up the operation's CFOP setup. Next it fills the shared rowNew field by field from the
' text boxes, using zero for non-numeric input. Finally it clears the ICMS base, rate and value
' when the prefix or CST gives no credit, and reports success through the shared retorno field and
' the returned Boolean.
Imports Compras.BLL
Imports System
Imports System.Xml.XPath
Imports System.Xml.Serialization

Imports System.Data
Imports System.Data.SqlClient

Imports NFe.Classes.Informacoes
Imports NFe.Classes
Imports NFe.Classes.Informacoes.Identificacao.Tipos
Imports NFe.Classes.Informacoes.Detalhe
Imports NFe.Classes.Informacoes.Total
Imports NFe.Classes.Informacoes.Transporte
Imports NFe.Classes.Informacoes.Cobranca
Imports NFe.Classes.Informacoes.Pagamento
Imports NFe.Classes.Servicos.Tipos

Imports System.Data.OleDb

Imports Solar
Imports Solar.Core
Imports Solar.Module.Funcoes
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the whole row was filled. The early exits return the function's
    ''' default False, because the function name is never assigned. Caught errors return retorno,
    ''' which is still False.
    ''' </summary>
    Public Function AdicionaProdutoNoGridEDICAO() As Boolean
        retorno = False
#Disable Warning BC42105 ' Function 'AdicionaProdutoNoGridEDICAO' doesn't return a value on all code paths. Are you missing a 'Return' statement?
        Try

            If dtCOI.Rows.Count = 0 Then
                frmModalGlobal = New MetroMessageBox("Mais atenção !!!", "A Escolha da Operação interna é essencial para iniciar um documento e deve vir antes da escolha do produto. ", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                cboCOi.Focus()
                cboCOi.SelectAll()
                Exit Function
            End If
            If dtProduto.Rows.Count = 0 Then
                frmModalGlobal = New MetroMessageBox("Não iremos incluir o produto  " & txtCProd.Text.Trim & " na relação PORQUE...", "O produto em questão não foi encontrado em sua relação de cadastro na base de dados do sistema.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Function
            End If

            ' Não pode ter NCM vazio
            If dtProduto.Rows(0).Item("NCM").ToString.Trim = "" Then
                ' A blank NCM is replaced with a fixed default directly in the product table, so
                ' later reads of that product row also see it.
                dtProduto.Rows(0).Item("NCM") = "84329000"
            End If

            Dim sfiltro As String
            Dim dv As DataView
            Dim CST As String

            Dim filtroCFG As String
            Dim dvFiltroCFG As DataView
            Dim DVcfg As String
            Dim existe As Boolean
            DVcfg = ""
            ' The Dados value of configuration entry 504 is passed through ZeroFill with width 3
            ' and becomes DVcfg, an optional replacement CST.
            filtroCFG = "CHAVE = 504"
            dvFiltroCFG = New DataView(dtConfigGeral)
            dvFiltroCFG.RowFilter = filtroCFG
            If dvFiltroCFG.Count > 0 Then
                DVcfg = ExtencaoSolar.ZeroFill(dvFiltroCFG.Item(0).Row("Dados").ToString, 3)
            End If

            ' PEGA DO CADASTRO
            CST = Microsoft.VisualBasic.Right("000" & dtProduto.Rows(0).Item("CST").ToString, 3)

            ' CST was taken as the last three characters of "000" plus the product value, so "60"
            ' becomes "060". DVcfg replaces it only when DVcfg is above 100, the prefix is "1" and
            ' the product CST is below 100. For example, DVcfg "102" with CST "060" gives "102".
            If DVcfg.Trim <> "" Then
                If Val(DVcfg.Trim) > 100 Then
                    If DadosEmpresaLogada.PrefixoNFe.ToString.Trim = "1" Then
                        If Val(CST) < 100 Then
                            CST = DVcfg
                        End If
                    End If
                End If
            End If

            ' This test reads the product's original CST, not the value chosen above, so it can
            ' override DVcfg. With prefix 1, a product CST of 10 becomes "090" even after DVcfg
            ' was applied, while 0 and 60 keep the earlier result. Other prefixes only map codes
            ' above 90 to "090".
            If Val(DadosEmpresaLogada.PrefixoNFe) = 1 Then
                If Val(dtProduto.Rows(0).Item("CST").ToString) > 90 OrElse (Val(dtProduto.Rows(0).Item("CST").ToString) > 0 AndAlso Val(dtProduto.Rows(0).Item("CST").ToString) <> 60) Then
                    CST = "090"
                End If
            Else
                If Val(dtProduto.Rows(0).Item("CST").ToString) > 90 Then
                    CST = "090"
                End If
            End If


            ' dtCST is replaced only when the filter finds a row; otherwise it keeps its previous
            ' contents.
            filtro = "CST = " & CST
            dvTodasCST.RowFilter = filtro
            If dvTodasCST.Count > 0 Then
                dtCST = dvTodasCST.ToTable
            End If

            ' GARANTE QUE seja um núemro o valor minimo
            If Not (IsNumeric(dtProduto.Rows(0).Item("BCICMS_EXT"))) Then
                dtProduto.Rows(0).Item("BCICMS_EXT") = 0
            End If

            If Not (IsNumeric(dtProduto.Rows(0).Item("BCICMS_INT"))) Then
                dtProduto.Rows(0).Item("BCICMS_INT") = 0
            End If


            'Pega info do produto
            Try
                ' The row takes the schema of dtProdutosDGV, so every column written below must
                ' exist there. Otherwise Item throws and the outer Catch ends the method.
                rowNew = dtProdutosDGV.NewRow
            Catch ex As Exception

            End Try

            rowNew.Item("CST") = CST


            Dim CST_ORIG As String
            Dim podeFinalizar As Integer
            existe = False
            CST_ORIG = rowNew.Item("CST").ToString
            podeFinalizar = 0
            ' The LIKE pattern has no wildcards, so it matches only operation rows whose CST text
            ' equals the chosen code.
            filtro = "CCOi = " & CInt(Val(dtCOI.Rows(0).Item("CCOi"))) & " and CSt like '" & rowNew.Item("CST").ToString & "'"
            dv = New DataView(dtCOICFOP)
            dv.RowFilter = filtro
            ' podeFinalizar starts at 0, so a missing configuration always takes the first branch.
            ' That branch sets CST to "090" and the CFOP box to "1949". A match clears
            ' coiMaucadastrado instead.
            If dv.Count = 0 Then
                ' não tem configurado no grupo para este CST o processamento de CFOP da COI
                If podeFinalizar = 2 Then
                    coiMaucadastrado = True
                End If
                podeFinalizar = podeFinalizar + 1

                If podeFinalizar = 1 Then
                    CST = "090"
                    rowNew.Item("CST") = CST
                ElseIf podeFinalizar = 2 Then
                    CST = "060"
                    rowNew.Item("CST") = CST
                End If
                txtCFOP.Text = "1949"

            Else
                coiMaucadastrado = False
            End If
            If existe Then
            End If


            If txtNCM.Text.Trim = "" Then
                txtNCM.Text = "84329000"
            End If

            Dim tributacao, tributacaoCST, reducao As Boolean
            tributacao = False
            tributacaoCST = True
            reducao = False

            ' These flags come from the CST text box, not from the CST computed above. Select Case
            ' runs only the first matching Case, so 500, which is listed twice, sets tributacao
            ' and leaves tributacaoCST True.
            Select Case Val(txtCST.Text.Trim)
                Case 10, 30, 60, 70, 90, 201, 202, 203, 500, 900
                    tributacao = True
                Case 40, 41, 101, 102, 500
                    tributacaoCST = False
            End Select

            Select Case Val(txtCST.Text.Trim)
                Case 20, 120, 220
                    reducao = True
            End Select

            ' Resetting to "0,00" keeps the CDbl below from throwing. A positive base then clears
            ' tributacao.
            If Not (IsNumeric(txtvBC.Text.Trim)) Then
                txtvBC.Text = "0,00"
            End If

            If CDbl(txtvBC.Text.Trim) > 0 Then
                If tributacao Then
                    tributacao = False
                End If
            End If

            If Not (IsNumeric(txtvBC_IPI.Text)) Then
                txtvBC_IPI.Text = "0,00"
            End If

            rowNew.Item("Fabrica") = dtProduto.Rows(0).Item("Fabrica").ToString.Trim

            rowNew.Item("CProd") = ExtencaoSolar.ZeroFill(txtCProd.Text.Trim, 5)
            rowNew.Item("Ref") = txtRef.Text.Trim
            rowNew.Item("NCM") = txtNCM.Text.Trim
            rowNew.Item("NProd") = txtNProd.Text.Trim
            rowNew.Item("UN") = txtUN2.Text.Trim

            ' FormatNumber stores text with 4 decimals for quantities and 10 for the unit price.
            ' Non-numeric input becomes 0.
            rowNew.Item("qCOM") = FormatNumber(If(IsNumeric(txtQuant.Text.Trim), CDbl(txtQuant.Text.Trim), 0), 4)
            rowNew.Item("vUnCom") = FormatNumber(If(IsNumeric(txtvUnCOM.Text.Trim), CDbl(txtvUnCOM.Text.Trim), 0), 10)

            Dim foi As Double
            foi = ExtencaoSolar.isNumero(txtVTotProd.Text.Trim)

            rowNew.Item("vProd") = FormatNumber(foi, 10)


            ' The row's CST is overwritten here with the text box value passed through ZeroFill.
            ' The computed CST therefore only affected dtCST, the CFOP lookup and the CFOP
            ' default.
            rowNew.Item("CST") = ExtencaoSolar.ZeroFill(txtCST.Text.Trim, 3)
            rowNew.Item("CFOP") = txtCFOP.Text.Trim
            rowNew.Item("DescANP") = ""

            rowNew.Item("qEmb") = FormatNumber(If(IsNumeric(txtQEmb.Text.Trim), CDbl(txtQEmb.Text.Trim), 0), 4)

            'GRAVAR TAMBÉM O CFOP NO ARQUIVO

            Dim auxCFOP As String
            auxCFOP = txtCFOP.Text.Trim


            ' Garante integridade das informações de Tributação
            rowNew.Item("Qtrib") = If(IsNumeric(txtQuant.Text.Trim), CDbl(txtQuant.Text.Trim), 0)
            rowNew.Item("VUnTrib") = If(IsNumeric(txtvUnCOM.Text.Trim), CDbl(txtvUnCOM.Text.Trim), 0)
            rowNew.Item("CEST") = ExtencaoSolar.ZeroFill(txtCest.Text.ToString.Trim, 7)
            rowNew.Item("cEANTrib") = ""
            rowNew.Item("cEAN") = ""
            rowNew.Item("uTrib") = txtUN2.Text.Trim
            Dim StCST As String


            rowNew.Item("vFrete") = FormatNumber(If(IsNumeric(txtvFrete.Text.Trim), CDbl(txtvFrete.Text.Trim), 0), 2)

            rowNew.Item("vDesc") = FormatNumber(If(IsNumeric(txtvDesc.Text.Trim), CDbl(txtvDesc.Text.Trim), 0), 2)
            rowNew.Item("vSeg") = 0
            rowNew.Item("vOutro") = FormatNumber(If(IsNumeric(txtvOutro.Text.Trim), CDbl(txtvOutro.Text.Trim), 0), 2)
            rowNew.Item("MI") = 0
            ' CUSTO and LUCRO are written again further down with two decimals, and that later
            ' assignment is the one kept.
            rowNew.Item("CUSTO") = If(IsNumeric(txtvFrete2.Text.Trim), CDbl(txtvFrete2.Text.Trim), 0)
            rowNew.Item("LUCRO") = If(IsNumeric(txtvICMSST2.Text.Trim), CDbl(txtvICMSST2.Text.Trim), 0)
            rowNew.Item("FEDERAIS") = 0
            rowNew.Item("CMC") = If(IsNumeric(txtvUnCOM.Text.Trim), CDbl(txtvUnCOM.Text.Trim), 0)
            rowNew.Item("indTot") = "1"
            rowNew.Item("vTotTrib") = "0"
            rowNew.Item("pMVAST") = "0"
            rowNew.Item("orig") = dtProduto.Rows(0).Item("ORIG_MERC").ToString.Trim

            rowNew.Item("vBC") = FormatNumber(If(IsNumeric(txtvBC.Text.Trim), CDbl(txtvBC.Text.Trim), 0), 2)

            rowNew.Item("pICMS") = FormatNumber(If(IsNumeric(txtpICMS.Text.Trim), CDbl(txtpICMS.Text.Trim), 0), 2)

            rowNew.Item("vBCST") = FormatNumber(If(IsNumeric(txtvBCST.Text.Trim), CDbl(txtvBCST.Text.Trim), 0), 2)

            rowNew.Item("vICMS") = FormatNumber(If(IsNumeric(txtvICMS.Text.Trim), CDbl(txtvICMS.Text.Trim), 0), 2)

            rowNew.Item("pICMSST") = FormatNumber(If(IsNumeric(txtpICMSST.Text.Trim), CDbl(txtpICMSST.Text.Trim), 0), 2)
            rowNew.Item("vICMSST") = FormatNumber(If(IsNumeric(txtvICMSST.Text.Trim), CDbl(txtvICMSST.Text.Trim), 0), 2)

            ' Ajustado conforme tabela tb_Produtos no Key.
            rowNew.Item("Origem1") = ""

            ' apenas na tela para visualização e ajuste
            rowNew.Item("pRedBC") = 0
            rowNew.Item("pRedBCST") = 0

            rowNew.Item("cEnq") = "999"
            rowNew.Item("vBCIPI") = FormatNumber(If(IsNumeric(txtvBC_IPI.Text.Trim), CDbl(txtvBC_IPI.Text.Trim), 0), 2)
            rowNew.Item("pIPI") = FormatNumber(If(IsNumeric(txtpIPI.Text.Trim), CDbl(txtpIPI.Text.Trim), 0), 2)
            rowNew.Item("vIPI") = FormatNumber(If(IsNumeric(txtvIPI.Text.Trim), CDbl(txtvIPI.Text.Trim), 0), 2)
            rowNew.Item("qUnid") = "0"
            rowNew.Item("vUnid") = "0"

            'CUSTO
            rowNew.Item("CUSTO") = FormatNumber(If(IsNumeric(txtvFrete2.Text.Trim), CDbl(txtvFrete2.Text.Trim), 0), 2)
            rowNew.Item("LUCRO") = FormatNumber(If(IsNumeric(txtvICMSST2.Text.Trim), CDbl(txtvICMSST2.Text.Trim), 0), 2)

            rowNew.Item("vBCPis") = FormatNumber(0, 2)
            rowNew.Item("pPis") = FormatNumber(0, 2)
            rowNew.Item("VPis") = FormatNumber(0, 2)
            rowNew.Item("vBCCOFINS") = FormatNumber(0, 2)
            rowNew.Item("pCOFINS") = FormatNumber(0, 2)
            rowNew.Item("vCOFINS") = FormatNumber(0, 2)
            ' When an item past index 0 is selected, both PIS and COFINS codes take the first two
            ' characters of the combo text. Otherwise both take the product's CSTCOFINS value.
            rowNew.Item("CSTCOFINS") = If(cboPIS.SelectedIndex > 0, Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboPIS.Text.Trim, 2), dtProduto.Rows(0).Item("CSTCOFINS").ToString.Trim)
            rowNew.Item("CSTPIs") = If(cboPIS.SelectedIndex > 0, Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboPIS.Text.Trim, 2), dtProduto.Rows(0).Item("CSTCOFINS").ToString.Trim)

            'Se não tiver selecionado nada no combo cboPIs, selecionar o primeiro registro "07 " que é o padrão
            'CST do PIS/COFINS 07 - Operação Isenta Da Contribuição.
            If cboPIS.SelectedIndex > 0 Then
                rowNew.Item("CSTCOFINS") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboPIS.Text.Trim, 2)
                rowNew.Item("CSTPIs") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboPIS.Text.Trim, 2)
            Else
                ' This method does not copy the new selection into the row, which keeps the
                ' product value set above.
                cboPIS.SelectedIndex = 1
            End If


            'Rows referentes à ICMS Ufdest

            rowNew.Item("vBCUFDest") = ""
            rowNew.Item("pFCPUFDest") = ""
            rowNew.Item("pICMSUFDest") = ""
            rowNew.Item("pICMSInter") = ""
            rowNew.Item("pICMSInterPart") = ""
            rowNew.Item("vFCPUFDest") = ""
            rowNew.Item("vICMSUFDest") = ""
            rowNew.Item("vICMSUFRemet") = ""

            'ID do produto
            rowNew.Item("ID") = 0

            ' Garante que se estiver no simples, significa uma entrada normal, sem creditamento.
            If Val(DadosEmpresaLogada.PrefixoNFe) <= 1 Then
                ' With a prefix of 1 or less, the ICMS base, value and rate are always zeroed.
                rowNew.Item("vBC") = "0,00"
                rowNew.Item("vICMS") = "0,00"
                rowNew.Item("pICMS") = "0,00"
            Else
                ' The CST read here is the text box value stored above. Only 0, 10, 20 and 70 keep
                ' the ICMS figures and set tenhoProdutoTributado; for example, "020" keeps them
                ' and "060" zeroes them.
                If Val(rowNew.Item("CST")) <> 0 AndAlso Val(rowNew.Item("CST")) <> 20 AndAlso Val(rowNew.Item("CST")) <> 10 AndAlso Val(rowNew.Item("CST")) <> 70 Then
                    rowNew.Item("vBC") = "0,00"
                    rowNew.Item("vICMS") = "0,00"
                    rowNew.Item("pICMS") = "0,00"
                Else
                    tenhoProdutoTributado = True
                End If
            End If

            rowNew.Item("cEANTrib") = ""

            ' Localiza a útilma linha do datagridview

            Try
                ' With no grid rows the index is -1 and the setter throws. The empty Catch ignores
                ' that, so the row still counts as built.
                dgvProdutos.FirstDisplayedScrollingRowIndex = dgvProdutos.Rows.Count - 1
            Catch ex As Exception

            End Try


            ' Reached only when every step above succeeded; the prepared row stays in the rowNew
            ' field.
            retorno = True

        Catch ex As Exception
            ' Any exception above, such as a missing column or a failed conversion, shows its
            ' message and leaves the result False.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return retorno

    End Function


End Class
