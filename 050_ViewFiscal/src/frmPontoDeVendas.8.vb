' Recalculates the sales grid on the point-of-sale form and fills in each product row's tax
' fields. One pass over dgvProdutos adds up the item, discount and other values, builds the IBPT
' approximate-tax message from the filtered view dvDOI, and sets the PIS/COFINS situation codes
' from the operation in dtCOI. The same pass computes the ICMS base and value from the first row
' of dtProduto and the derived taxable quantity and unit price. The form's total boxes are written
' only after the loop ends, and then VerificaDadosDataGridProdutosVenda runs. TodasCST fills the
' shared CST view dvTodasCST the first time it is found empty.
Imports Vendas.BLL.VendasBO
Imports Compras.BLL.ComprasBO
Imports Loguin.Entidades
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Wait.BLL.WaitBO
Imports Key.EmpresaBLL

Imports ImportarNFe.BLL.ImportarNFeBO

Imports Key.LOG.KeyLOG




Imports Loguin.BLL

Imports NF = Solar.Fiscal.DTO.DTONotaFiscal

Partial Public Class frmPontoDeVendas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds every total from the grid contents, so it can be called again after any row
    ''' changes. All sums restart at zero. Any exception shows a message box and leaves the total
    ''' text boxes with their previous values, even when some row cells were already rewritten.
    ''' </summary>
    Public Sub recalculaGrid()
        Dim totalestadual As Double = 0
        Dim totalfederal As Double = 0
        Try

            totalestadual = 0
            totalfederal = 0
            ' The imported-federal and message fields belong to the form and are cleared here so
            ' that values from an earlier pass are not carried over.
            impostoimportadosfederai = 0
            deolhonoimposto = ""

            Dim ValTotalParcial As Double = 0
            Dim vTotalGeral As Double = 0
            Dim vOutro As Double = 0
            Dim vDesconto As Double = 0
            Dim i As Integer = 0


            If dgvProdutos.RowCount > 0 Then

                With dgvProdutos
                    ' Stops at the first row whose vProd is Nothing, such as the grid's blank new
                    ' row, so rows after it are not totalled.
                    For i = 0 To dgvProdutos.RowCount - 1

                        If .Rows(i).Cells("vProd").Value Is Nothing Then
                            Exit For
                        End If

                        ' The cell text is converted to Double implicitly, so it must parse under
                        ' the current culture or the Catch shows the error.
                        vTotalGeral += .Rows(i).Cells("vProd").Value.ToString()
                        vDesconto += .Rows(i).Cells("vDEsc").Value.ToString()
                        vOutro += .Rows(i).Cells("vOutro").Value.ToString()

                        ' The subtotal comes from quantity times unit price, not from vProd, so it
                        ' can differ from the item total when vProd was set some other way.
                        ValTotalParcial += .Rows(i).Cells("qCom").Value.ToString() * .Rows(i).Cells("vUnCom").Value.ToString()

                        '15.02.2014 - atualmente está cobrando a insta federal
                        If dvDOI Is Nothing Then
                            ' When the IBPT view was never loaded, the method warns and returns
                            ' before any total box is updated.
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado com a Operação Interna (IBPT).", "Por favor Verifique sua operação interna pois ela apresenta problemas.", 2, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        End If
                        If dvDOI.Count > 0 Then 'não vai ter como verificar prioritário pois são itens
                            Dim strExp As String
                            ' Looks up the IBPT row by the full NCM as a prefix first. If nothing
                            ' matches, it falls back to the first 4 NCM digits. The filter stays
                            ' on dvDOI after this step.
                            strExp = "codigo like '" & .Rows(i).Cells("NCM").Value.ToString() & "%'"
                            dvDOI.RowFilter = strExp
                            If dvDOI.Count = 0 Then
                                strExp = "codigo like '" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(.Rows(i).Cells("NCM").Value.ToString(), 4) & "%'"
                                dvDOI.RowFilter = strExp
                            End If

                            If dvDOI.Count > 0 Then

                                Dim deolhonoimpostofederal, deolhonoimpostofederalimportado, deolhonoimpostoestadual As Double
                                ' Dots become commas so the rate text converts to Double under a
                                ' culture that uses a comma as the decimal separator.
                                deolhonoimpostofederal = dvDOI.Item(0).Row.Item("nacionalfederal").ToString().Replace(".", ",")
                                deolhonoimpostofederalimportado = dvDOI.Item(0).Row.Item("importadosfederal").ToString().Replace(".", ",")
                                deolhonoimpostoestadual = dvDOI.Item(0).Row.Item("estadual").ToString().Replace(".", ",")
                                ' The version of the last matched row is the one shown in the
                                ' message source line.
                                fonteibpt = dvDOI.Item(0).Row.Item("versao").ToString()

                                Dim deolhonoimpostoBase_Calculo As Double
                                ' The tax base is product minus discount plus insurance, other and
                                ' freight. For example 100 - 10 + 0 + 5 + 0 = 95, and a state rate
                                ' of 18 adds 17.10 to totalestadual.
                                deolhonoimpostoBase_Calculo = .Rows(i).Cells("vProd").Value.ToString() - .Rows(i).Cells("vDEsc").Value.ToString() + .Rows(i).Cells("vSeg").Value.ToString() + .Rows(i).Cells("vOutro").Value.ToString() + .Rows(i).Cells("vFrete").Value.ToString()

                                totalestadual += deolhonoimpostoBase_Calculo * deolhonoimpostoestadual / 100


                                Dim deolhonoimpostoNova_Origem As Double
                                ' Reads orig as the cell holds it now. The cell is rewritten
                                ' further down in this same pass, so the federal split uses the
                                ' earlier value.
                                deolhonoimpostoNova_Origem = Val(.Rows(i).Cells("orig").Value.ToString())

                                ' Origins 1, 2, 6 and 7 use the imported federal rate. Every other
                                ' origin, including an empty or non-numeric one that Val turns
                                ' into 0, uses the national rate.
                                If deolhonoimpostoNova_Origem = 1 OrElse deolhonoimpostoNova_Origem = 2 OrElse deolhonoimpostoNova_Origem = 6 OrElse deolhonoimpostoNova_Origem = 7 Then
                                    impostoimportadosfederai += deolhonoimpostoBase_Calculo * deolhonoimpostofederalimportado / 100
                                Else
                                    totalfederal += deolhonoimpostoBase_Calculo * deolhonoimpostofederal / 100
                                End If

                            End If

                        End If

                        'vou colocar os produtos classificados sem os impostos
                        '15.02.2014 então apartir do dia 15 de Fevereiro de 2014 serão mostrados os impostos federal/estadual/municipal
                        'ATENÇÃO O MUNICIPAL NÂO É INCLUIDO AINFORMAÇÃO

                        If optantepelosimplesnacional = 0 Then

                            ' PIS/COFINS codes are only touched for companies outside the Simples
                            ' regime and when an operation row is loaded in dtCOI.
                            If dtCOI.Rows.Count > 0 Then
                                'Esse trecho será obsoleto pois de acordo com a contabilidade
                                ' "empresa optante pelo Simples não pode destacar a porcentagem de imposto retida,
                                ' portanto, deve-se utilizar os Códigos 08, 06, 09, 49, 07, somente os códigos 02, 03, ou 99"

                                If Not CBool(dtCOI.Rows(0)("Devol")) AndAlso Not CBool(dtCOI.Rows(0)("Transf")) AndAlso Not CBool(dtCOI.Rows(0)("Diverso")) Then
                                    ' For ordinary operations the current COFINS code decides the
                                    ' result. A listed code is copied to both PIS and COFINS and
                                    ' zeroes the PIS base, value and rate. An empty code becomes
                                    ' 99.
                                    Select Case .Rows(i).Cells("CSTCOFINS").Value.ToString().Trim()
                                        Case "04"

                                            .Rows(i).Cells("CSTCOFINS").Value = "04"
                                            .Rows(i).Cells("CSTPIs").Value = "04"
                                            .Rows(i).Cells("vBCPis").Value = FormatNumber(0, 2)
                                            .Rows(i).Cells("vPis").Value = FormatNumber(0, 2)
                                            .Rows(i).Cells("pPis").Value = FormatNumber(0, 2)
                                        Case "06"
                                            .Rows(i).Cells("CSTCOFINS").Value = "06"
                                            .Rows(i).Cells("CSTPIs").Value = "06"
                                            .Rows(i).Cells("vBCPis").Value = FormatNumber(0, 2)
                                            .Rows(i).Cells("vPis").Value = FormatNumber(0, 2)
                                            .Rows(i).Cells("pPis").Value = FormatNumber(0, 2)
                                        Case "07"
                                            .Rows(i).Cells("CSTCOFINS").Value = "07"
                                            .Rows(i).Cells("CSTPIs").Value = "07"
                                            .Rows(i).Cells("vBCPis").Value = FormatNumber(0, 2)
                                            .Rows(i).Cells("vPis").Value = FormatNumber(0, 2)
                                            .Rows(i).Cells("pPis").Value = FormatNumber(0, 2)
                                        Case "08"
                                            .Rows(i).Cells("CSTCOFINS").Value = "08"
                                            .Rows(i).Cells("CSTPIs").Value = "08"
                                            .Rows(i).Cells("vBCPis").Value = FormatNumber(0, 2)
                                            .Rows(i).Cells("vPis").Value = FormatNumber(0, 2)
                                            .Rows(i).Cells("pPis").Value = FormatNumber(0, 2)
                                        Case "09"
                                            .Rows(i).Cells("CSTCOFINS").Value = "09"
                                            .Rows(i).Cells("CSTPIs").Value = "09"
                                            .Rows(i).Cells("vBCPis").Value = FormatNumber(0, 2)
                                            .Rows(i).Cells("vPis").Value = FormatNumber(0, 2)
                                            .Rows(i).Cells("pPis").Value = FormatNumber(0, 2)
                                        Case "49"
                                            .Rows(i).Cells("CSTCOFINS").Value = "49"
                                            .Rows(i).Cells("CSTPIs").Value = "49"
                                            .Rows(i).Cells("vBCPis").Value = FormatNumber(0, 2)
                                            .Rows(i).Cells("vPis").Value = FormatNumber(0, 2)
                                            .Rows(i).Cells("pPis").Value = FormatNumber(0, 2)
                                        Case "99", ""
                                            .Rows(i).Cells("CSTCOFINS").Value = "99"
                                            .Rows(i).Cells("CSTPIs").Value = "99"
                                            .Rows(i).Cells("vBCPis").Value = FormatNumber(0, 2)
                                            .Rows(i).Cells("vPis").Value = FormatNumber(0, 2)
                                            .Rows(i).Cells("pPis").Value = FormatNumber(0, 2)
                                        Case Else
                                            ' Any other code makes the item taxable. The base is
                                            ' vProd, or 0 when vProd is not numeric, and value =
                                            ' base / 100 * rate. For example vProd 200 at
                                            ' sAlicPISN 1.65 gives vPis 3.30.
                                            .Rows(i).Cells("vBCPis").Value = FormatNumber(If(IsNumeric(.Rows(i).Cells("vProd").Value.ToString()), CDbl(.Rows(i).Cells("vProd").Value.ToString()), 0), 2)
                                            .Rows(i).Cells("vPis").Value = FormatNumber(If(IsNumeric(.Rows(i).Cells("vProd").Value.ToString()), CDbl(.Rows(i).Cells("vProd").Value.ToString()), 0) / 100 * sAlicPISN, 2)
                                            .Rows(i).Cells("pPis").Value = FormatNumber(sAlicPISN, 2)
                                            .Rows(i).Cells("vBCCOFINS").Value = FormatNumber(If(IsNumeric(.Rows(i).Cells("vProd").Value.ToString()), CDbl(.Rows(i).Cells("vProd").Value.ToString()), 0), 2)
                                            .Rows(i).Cells("vCOFINS").Value = FormatNumber(If(IsNumeric(.Rows(i).Cells("vProd").Value.ToString()), CDbl(.Rows(i).Cells("vProd").Value.ToString()), 0) / 100 * sAlicCOFINSN, 2)
                                            .Rows(i).Cells("pCOFINS").Value = FormatNumber(sAlicCOFINSN, 2)
                                    End Select
                                Else
                                    ' Transfer or miscellaneous operations get 49 when Tipo is "S"
                                    ' and 99 otherwise. Returns are forced to 08.
                                    If Not CBool(dtCOI.Rows(0)("Devol")) Then
                                        If dtCOI.Rows(0).Item("Tipo").ToString() = "S" Then
                                            .Rows(i).Cells("CSTCOFINS").Value = "49"
                                            .Rows(i).Cells("CSTPIs").Value = "49"
                                        Else
                                            .Rows(i).Cells("CSTCOFINS").Value = "99"
                                            .Rows(i).Cells("CSTPIs").Value = "99"
                                        End If
                                    Else
                                        'se for devolução
                                        .Rows(i).Cells("CSTCOFINS").Value = "08"
                                        .Rows(i).Cells("CSTPIs").Value = "08"
                                    End If
                                End If

                            End If
                        End If


                        'CALCULO DO SUBSTITUTO TRIBUTARIO
                        Dim sub20 As Boolean = False
                        ' sub10 starts True, so only the CSTs listed in the second Case turn it
                        ' off.
                        Dim sub10 As Boolean = True


                        Dim col20 As Boolean = False

                        ' The CST comes from the first row of dtProduto, the same one for every
                        ' grid row. Select Case takes the first matching Case, so 500 sets sub20
                        ' and never reaches the sub10 = False branch.
                        Select Case Val(dtProduto.Rows(0).Item("CST").ToString.Trim)
                            Case 10, 30, 60, 70, 90, 201, 202, 203, 500, 900
                                sub20 = True
                            Case 40, 41, 101, 102, 500
                                sub10 = False
                        End Select

                        Select Case Val(dtProduto.Rows(0).Item("CST").ToString.Trim)
                            Case 20, 120, 220
                                col20 = True
                        End Select

                        Dim dQtrib As Double = 0
                        Dim dVUnTrib As Double = 0
                        Dim PorcR As Double = 0
                        Dim beR As Double = 0
                        ' Starts from the product's stored ICMS base percentage. When this is 0,
                        ' the rules below choose the percentage instead.
                        Dim bIcmSS As Double = isNumero(dtProduto.Rows(0).Item("BCICMS_INT").ToString().Trim())
                        Dim vIcmSR As Double = 0
                        Dim bIcmSR As Double = 0
                        ' This is vProd rounded to two decimals. No discount is subtracted here.
                        Dim ValorTotalComDesconto As Double = FormatNumber(.Rows(i).Cells("vProd").Value.ToString(), 2)
                        Dim PicmsSubstituto As Double = FormatNumber(dblAICMSVendaDE, 2)


                        If optantepelosimplesnacional = 0 Then
                            ' vIcmSR was just set to 0, so this branch runs whenever the CST did
                            ' not set sub20.
                            If vIcmSR = 0 AndAlso Not sub20 Then

                                If bIcmSS = 0 Then
                                    If col20 Then

                                        ' For reduced-base CSTs 20, 120 and 220, the base
                                        ' percentage comes from bc5295DE when it is positive.
                                        ' Otherwise it stays 0.
                                        If bc5295DE > 0 Then
                                            bIcmSS = bc5295DE
                                            PorcR = 100 - beR
                                        End If
                                    Else
                                        'SE AQUI ENTRAR que e for sub10 não entrará
                                        If sub10 Then
                                            ' A full 100% base applies unless the CST cleared
                                            ' sub10, in which case the base is 0%.
                                            bIcmSS = 100
                                        Else
                                            bIcmSS = 0
                                        End If


                                    End If
                                End If


                                ' For example vProd 50 with bIcmSS 100 and an ICMS rate of 18
                                ' gives beR 50.00 and vIcmSR 9.00.
                                beR = (If(IsNumeric(ValorTotalComDesconto), ValorTotalComDesconto, 0) * bIcmSS) / 100
                                Dim Valicma As Double = FormatNumber(beR * (If(IsNumeric(PicmsSubstituto), PicmsSubstituto, 0)) / 100, 2)
                                vIcmSR = FormatNumber(Valicma, 2)
                            Else

                                If Not sub20 Then
                                    bIcmSS = If(IsNumeric(bIcmSR), bIcmSR, 0)

                                    If Not IsNumeric(vIcmSR) Then vIcmSR = 0

                                    If bIcmSS = 0 AndAlso vIcmSR <= 0 Then
                                        If col20 Then

                                            If bc5295DE > 0 Then
                                                bIcmSS = bc5295DE
                                                PorcR = 100 - beR
                                            End If
                                        Else
                                            'SE AQUI ENTRAR que e for sub10 não entrará
                                            If sub10 Then
                                                bIcmSS = 100
                                            Else
                                                bIcmSS = 0
                                            End If


                                        End If
                                    End If

                                    If Not IsNumeric(beR) Then vIcmSR = 0

                                    If beR <= 0 Then
                                        beR = (If(IsNumeric(ValorTotalComDesconto), ValorTotalComDesconto, 0) * bIcmSS) / 100
                                    End If

                                End If


                            End If

                        End If

                        ' These three cells are reset to fixed values on every row, whatever they
                        ' held before.
                        .Rows(i).Cells("indTot").Value = "1"
                        .Rows(i).Cells("vTotTrib").Value = "0"
                        .Rows(i).Cells("pMVAST").Value = "0"

                        If Not dtProduto.Rows(0).Item("ClFisc") Is DBNull.Value Then
                            ' The origin is the first character of ClFisc. If ClFisc is null it
                            ' comes from ORIG_MERC, and if both are null it is "0".
                            .Rows(i).Cells("orig").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(dtProduto.Rows(0).Item("ClFisc").ToString.Trim, 1)
                        Else
                            If Not dtProduto.Rows(0).Item("ORIG_MERC") Is DBNull.Value Then
                                .Rows(i).Cells("orig").Value = dtProduto.Rows(0).Item("ORIG_MERC").ToString.Trim
                            Else
                                .Rows(i).Cells("orig").Value = "0"
                            End If
                        End If


                        ' A blank origin, for example from an empty ClFisc, is also stored as "0".
                        If .Rows(i).Cells("orig").Value.ToString.Trim = "" Then
                            .Rows(i).Cells("orig").Value = "0"
                        End If
                        ' For Simples companies or CSTs that set sub20, beR and vIcmSR stay 0, so
                        ' the row shows a 0.00 base and ICMS value with the sale rate.
                        .Rows(i).Cells("vBC").Value = FormatNumber(beR, 2)
                        .Rows(i).Cells("pICMS").Value = FormatNumber(PicmsSubstituto, 2)
                        .Rows(i).Cells("vICMS").Value = FormatNumber(vIcmSR, 2)

                        'indicar o valor liberado 20.04.2019
                        If dtProduto.Rows.Count > 0 Then
                            ' When RetVN is positive, the taxable quantity is qCom * RetVN rounded
                            ' to 4 decimals, and the taxable unit price is vUnCom / RetVN. For
                            ' example qCom 2, vUnCom 24 and RetVN 12 give Qtrib 24 and VUnTrib 2,
                            ' so their product still equals qCom * vUnCom.
                            If isNumero(dtProduto.Rows(0).Item("RetVN").ToString()) > 0 Then 'trib
                                Dim Qtrib As Decimal = .Rows(i).Cells("qCom").Value.ToString()
                                Dim VUnTribCalc As Object
                                Dim VUnTrib As Object = CDec(.Rows(i).Cells("vUnCom").Value.ToString())
                                VUnTribCalc = VUnTrib / dtProduto.Rows(0).Item("RetVN").ToString()
                                Dim VUnTribObj As Object = VUnTribCalc
                                Dim VUnTribVar As Decimal = .Rows(i).Cells("vUnCom").Value.ToString()
                                Qtrib = CDbl(FormatNumber((If(IsNumeric(CDec(.Rows(i).Cells("qCom").Value.ToString())), CDec(.Rows(i).Cells("qCom").Value.ToString()), 0) * If(IsNumeric(dtProduto.Rows(0).Item("RetVN").ToString()), CDbl(dtProduto.Rows(0).Item("RetVN").ToString()), 0) * 1), 4))
                                VUnTribObj = VUnTribCalc

                                dQtrib = CStr(Qtrib)
                                dVUnTrib = VUnTribObj
                                ' The Qtrib and VUnTrib cells are written only in this branch.
                                .Rows(i).Cells("Qtrib").Value = CDbl(dQtrib)
                                .Rows(i).Cells("VUnTrib").Value = CDbl(dVUnTrib)
                            Else
                                dQtrib = Convert.ToDouble(CDec(.Rows(i).Cells("qCom").Value.ToString()))
                                dVUnTrib = Convert.ToDouble(CDec(.Rows(i).Cells("vUnCom").Value.ToString()))
                            End If
                        Else
                            dQtrib = Convert.ToDouble(CDec(.Rows(i).Cells("qCom").Value.ToString()))
                            dVUnTrib = Convert.ToDouble(CDec(.Rows(i).Cells("vUnCom").Value.ToString()))
                        End If

                    Next


                End With
            End If

            ' Imported and national federal amounts are shown as one federal figure.
            impostofederalsoma = impostoimportadosfederai + totalfederal
            ' The message reads like "Trib aprox R$: 12,50 Federal e 17,10 Estatual", followed by
            ' a new line and the IBPT source with the version stored in fonteibpt.
            deolhonoimposto = "Trib aprox R$: " + FormatNumber(impostofederalsoma, 2) + " Federal e " + FormatNumber(totalestadual, 2) + " Estatual" + vbNewLine + "Fonte: IBPT " + fonteibpt

            Dim contota As Double = 0

            ' The grand total is items plus other minus discount. For example 100 + 5 - 10 =
            ' 95,00.
            contota = CDbl(vTotalGeral) + CDbl(vOutro) - CDbl(vDesconto)
            txtVOutro.Text = FormatNumber(vOutro, 2)
            txtVTotal.Text = FormatNumber(contota, 2)
            txtVDesc.Text = FormatNumber(vDesconto, 2)
            txtSubTotal.Text = FormatNumber(ValTotalParcial, 2)

            ' Runs only after the total boxes have been updated from this pass.
            VerificaDadosDataGridProdutosVenda()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try


    End Sub

    ''' <summary>
    ''' Loads the CST list once and keeps it in dvTodasCST for later calls.
    ''' </summary>
    Public Sub TodasCST()

        Try
            ' The lookup runs only while the view is empty. dvTodasCST must already exist, because
            ' a Nothing view makes Count throw and the Catch shows that error.
            If dvTodasCST.Count = 0 Then
                _ObterRelacaoCST = New Cadastro.BLL.ObterRelacaoCSTBo()
                ' Both filter arguments are passed as empty strings, and the returned table is
                ' wrapped in a view.
                dvTodasCST = ConvertDataTableParaDataView(_ObterRelacaoCST.ObterRelacaoCST("", ""))
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado .", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on both success and failure. It drops the business object reference and forces
            ' a garbage collection.
            _ObterRelacaoCST = Nothing
            GC.Collect()
        End Try

    End Sub


End Class
