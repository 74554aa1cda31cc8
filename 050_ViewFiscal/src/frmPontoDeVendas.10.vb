' Adds the currently looked-up product, the first row of dtProduto, as a new line in the
' point-of-sale item grid dgvProdutos. It checks that an internal operation (dtCOI) is chosen and
' that the product's CST is configured. Missing defaults are filled in, and if the product has no
' sale price the user is asked for one, which is saved and the product reloaded. The grid row then
' gets quantity, price, CFOP, ANP, PIS/COFINS and zeroed tax cells. Whatever happens, the Finally
' block runs recalculaGrid and closes the wait window, and the first product in a free till also
' gets a new document number.
Imports System.IO
Imports Key.Entidades
Imports CLASS_MDI
Imports Key.Classificacao
Imports Solar.NFe
Imports Solar.Core
Imports Loguin.Entidades
Imports Key.BLL
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Fiscal.Consulta
Imports NFe.Gerador
Imports ChamaBoleto.BLL
Imports ChamaBoleto.Entidades
Imports System.Net.Mail
Imports NFe.Converter
Imports System.Security
Imports NFe.Certificado
Imports Solar.Fiscal
Imports Sat
Imports NFe.Classes
Imports DFe.Classes

Partial Public Class frmPontoDeVendas

#Region "Funções"

    ''' <summary>
    ''' Expects dtProduto to hold at least one row and dtCOI to hold the chosen internal operation;
    ''' every value is read from row 0 of each table. An empty dtProduto throws inside the Try and
    ''' is reported by the outer Catch.
    ''' </summary>
    Public Sub AdicionaProdutoNoGrid()

        Try

            ' Starts from the NFCe resource image so a previous product's picture is not left on
            ' screen. It is replaced only when the Foto column holds a path to a file that exists
            ' on disk.
            picImgProduto.Image = My.Resources.NFCe


            If Not String.IsNullOrEmpty(dtProduto.Rows(0).Item("Foto").ToString.Trim) Then
                If File.Exists(dtProduto.Rows(0).Item("Foto").ToString.Trim) Then
                    picImgProduto.ImageLocation = dtProduto.Rows(0).Item("Foto").ToString.Trim
                End If
            End If


            ' Leaving here skips adding the row, but the Finally block still runs recalculaGrid
            ' and closes the wait window.
            If dtCOI.Rows.Count = 0 Then
                frmModalGlobal = New MetroMessageBox("Mais atenção !!!", "A Escolha da Operação interna é essencial para iniciar um documento e deve vir antes da escolha do produto. ", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If


            Dim tem As Boolean = False
            ' DadosDoCST gets the numeric CST (Val gives 0 for an empty or non-numeric value). A
            ' False result stops the insert before any grid row is created.
            tem = DadosDoCST(Val(dtProduto.Rows(0).Item("CST").ToString.Trim))
            If Not tem Then
                frmModalGlobal = New MetroMessageBox("Que pena.", "Você precisa configurar corretamente suas operações internas.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If

            qRowSelecionada = 99999

            Select Case Val(dtProduto.Rows(0).Item("CST").ToString.Trim())

                ' For these CST values an empty RETVD is given a fixed default in the DataTable
                ' itself. This happens before the CEST cell is filled from RETVD further down.
                Case 10, 30, 60, 70, 90, 201, 202, 203, 500, 900
                    If dtProduto.Rows(0).Item("RETVD").ToString.Trim = "" Then
                        dtProduto.Rows(0)("RETVD") = "0100100"
                    End If
                Case Else

            End Select

            ' An empty NCM is replaced with a fixed default in dtProduto before being copied into
            ' the grid.
            If dtProduto.Rows(0).Item("NCM").ToString.Trim = "" Then
                dtProduto.Rows(0)("NCM") = "10061092"
            End If

            With dgvProdutos

                ' The grid row is created before the price check, so it exists even if the user
                ' cancels the price prompt. In that case it keeps a Venda of 0.
                Dim n As Integer = .Rows.Add

                ' Repeats only while the price stays zero or negative. An empty answer leaves the
                ' loop with the price unchanged, and a non-positive number asks again. A positive
                ' number is saved once and the loop ends whether or not the save succeeded.
                Do While isNumero(dtProduto.Rows(0).Item("Venda").ToString) <= 0

                    frmModalGlobalImput = New MetroImputBox("Produto sem Preço de Venda.", "", "O Produto : " & (dtProduto.Rows(0).Item("NProd").ToString) & ", está sem valor e precisamos arrumar isto.", "")
                    frmModalGlobalImput.ShowDialog()
                    If frmModalGlobalImput.Text.Trim = "" Then
                        Exit Do
                    End If

                    ' The typed text goes through isNumero and is rounded to 4 decimals before the
                    ' positive check.
                    Dim pPreco As Double = FormatNumber(isNumero(frmModalGlobalImput.Text.Trim), 4)

                    If pPreco > 0 Then

                        _AlterarProduto = New AlterarProdutoBo
                        _produto = New PRODUTO

                        Try
                            Dim pCompras As Integer = Val(dtProduto.Rows(0).Item("CProd").ToString)
                            _produto.CProd = pCompras
                            _produto.Venda = pPreco
                            _AlterarProduto._PRODUTO = _produto

                            ' Only on a successful save is dtProduto re-queried by product code.
                            ' Its row 0 then holds the new Venda that the grid cells below read.
                            Dim pResultadoCE As Boolean = _AlterarProduto.AlterarProduto
                            If pResultadoCE Then
                                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Produto alterado com Sucesso !!!", 0, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                                Dim _ObterRelacaoProdutos_2Bo As New ObterRelacaoProdutos_2Bo
                                dtProduto = _ObterRelacaoProdutos_2Bo.ObterRelacaoProdutos(LinhaConexao, "", Val(pCompras), "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                                _ObterRelacaoProdutos_2Bo = Nothing
                                GC.Collect()
                            End If
                        Catch ex As Exception
                            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        Finally
                            _AlterarProduto = Nothing
                            _produto = Nothing
                            GC.Collect()
                        End Try
                        Exit Do
                    End If
                Loop

                Dim pResult As Double = 0
                Dim Pr As Double = 0

                ' Only when MPreco or CPerc is true is a value taken from characters 8 to 12 of
                ' Ref. CBool on these string columns throws for text it cannot convert, which
                ' lands in the outer Catch after the row was added.
                If CBool(dtProduto.Rows(0).Item("MPreco").ToString) OrElse CBool(dtProduto.Rows(0).Item("CPerc").ToString) Then
                    Dim UUN As String = dtProduto.Rows(0).Item("UN").ToString
                    ' For KG the five digits become a quantity with three decimals, assuming a
                    ' culture whose decimal separator is a comma. Example: Ref digits 8-12 "00150"
                    ' start with "00", giving "0,150", so pResult = 0.15.
                    If UUN.Trim = "KG" Then '"AMP", "", "BD", "BG", "CEN", "DZ", "FD", "G", "GG", "JG" , "KG" , "LT", "M", "MIL", "PC", "PR" , "RL", "SC", "TB", "TON", "UN", "VD"
                        Dim vv As String = Mid(dtProduto.Rows(0).Item("Ref").ToString, 8, 5)

                        If ExtencaoSolar.Left(vv, 2) = "00" Then
                            vv = ("0," & Strings.Right(vv, 3))
                        Else
                            vv = (Strings.Left(vv, 2) & "," & Strings.Right(vv, 3))
                        End If
                        pResult = CDbl(vv)

                    Else

                        ' For other units the five digits become a unit price with two decimals.
                        ' Example: "01234" starts with one zero, so Mid gives "1234", then
                        ' "12,34", so Pr = 12.34. Example: "12345" has no leading zero, so
                        ' Val("123") & ",45" gives 123.45.
                        Dim vv As String = Mid(dtProduto.Rows(0).Item("Ref").ToString, 8, 5)
                        If ExtencaoSolar.Left(vv, 3) = "000" Then
                            vv = Mid(vv, 4, 2)
                            vv = ("0," & Strings.Right(vv, 2))
                        ElseIf ExtencaoSolar.Left(vv, 2) = "00" Then
                            vv = Mid(vv, 3, 3)
                            vv = (Val(Strings.Left(vv, 2)) & "," & Strings.Right(vv, 2))
                        ElseIf ExtencaoSolar.Left(vv, 1) = "0" Then
                            vv = Mid(vv, 2, 4)
                            vv = (Val(Strings.Left(vv, 2)) & "," & Strings.Right(vv, 2))
                        Else
                            vv = (Val(Strings.Left(vv, 3)) & "," & Strings.Right(vv, 2))
                        End If

                        Pr = CDbl(vv)

                    End If
                Else

                End If

                .Rows(n).Cells("CProd").Value = ZeroFill(dtProduto.Rows(0).Item("CProd").ToString, 5)

                .Rows(n).Cells("Ref").Value = dtProduto.Rows(0).Item("Ref").ToString

                .Rows(n).Cells("NCM").Value = dtProduto.Rows(0).Item("NCM").ToString


                .Rows(n).Cells("NProd").Value = dtProduto.Rows(0).Item("NProd").ToString

                .Rows(n).Cells("UN").Value = dtProduto.Rows(0).Item("UN").ToString

                ' The quantity derived from Ref is used only when positive; otherwise every new
                ' line starts with quantity 1.
                If pResult > 0 Then
                    .Rows(n).Cells("qCOM").Value = FormatNumber(pResult, 4)
                Else
                    .Rows(n).Cells("qCOM").Value = FormatNumber(1, 4)
                End If


                ' A price derived from Ref overrides the product's Venda price for vUnCom, which
                ' keeps 10 decimals.
                If Pr > 0 Then
                    .Rows(n).Cells("vUnCom").Value = FormatNumber(CDbl(Pr), 10)
                Else
                    .Rows(n).Cells("vUnCom").Value = FormatNumber(CDbl(isNumero(dtProduto.Rows(0).Item("Venda").ToString)), 10)
                End If


                ' vProd is taken straight from Venda with 2 decimals, independent of qCOM and of a
                ' Ref-derived price. The PIS/COFINS base further down reads this cell.
                .Rows(n).Cells("vProd").Value = FormatNumber(CDbl(isNumero(dtProduto.Rows(0).Item("Venda").ToString)), 2)


                .Rows(n).Cells("CST").Value = ZeroFill(dtProduto.Rows(0).Item("CST").ToString.Trim, 3)

                ' The CFOP defaults to the form's txtCFOP and may be replaced below when the
                ' product has an ANP code.
                .Rows(n).Cells("CFOP").Value = txtCFOP

                If Not (IsDBNull(dtProduto.Rows(0).Item("CProdForn"))) Then
                    ' CProdForn is left-padded with zeros to exactly nine characters. Example:
                    ' "12345" becomes "000012345"; a longer value keeps only its rightmost nine
                    ' characters.
                    .Rows(n).Cells("ANP").Value = Strings.Right("000000000" & dtProduto.Rows(0).Item("CProdForn").ToString.Trim, 9)
                Else
                    .Rows(n).Cells("ANP").Value = ""
                End If

                ' A non-zero ANP code switches the CFOP to 5656 or 6656, depending on whether
                ' txtCFOP starts with 5 or 6. Any other first digit keeps txtCFOP.
                If Val(.Rows(n).Cells("ANP").Value) > 0 Then
                    Select Case ExtencaoSolar.Left(txtCFOP.Trim, 1)
                        Case "5"
                            .Rows(n).Cells("CFOP").Value = "5656"
                        Case "6"
                            .Rows(n).Cells("CFOP").Value = "6656"
                        Case Else
                    End Select
                End If

                .Rows(n).Cells("Qtrib").Value = 1
                .Rows(n).Cells("VUnTrib").Value = FormatNumber(CDbl(isNumero(dtProduto.Rows(0).Item("Venda").ToString)), 2)
                ' CEST comes from RETVD zero-filled to 7 characters, so the default set for the
                ' listed CSTs above reaches this cell.
                .Rows(n).Cells("CEST").Value = ZeroFill(dtProduto.Rows(0).Item("RETVD").ToString.Trim, 7)

                .Rows(n).Cells("cEANTrib").Value = dtProduto.Rows(0).Item("Espe").ToString.Trim
                .Rows(n).Cells("cEAN").Value = dtProduto.Rows(0).Item("CBarra").ToString.Trim
                .Rows(n).Cells("uTrib").Value = dtProduto.Rows(0).Item("UN").ToString

                Dim un As String = ""


                ' --------------------------------------
                Try

                    ' A non-empty UNC overrides the tributary unit set just above, with "TN"
                    ' written as "TON". Any error here is swallowed, leaving uTrib as the sale
                    ' unit.
                    If dtProduto.Rows(0).Item("UNC").ToString.Trim <> "" Then

                        If dtProduto.Rows(0).Item("UNC").ToString.Trim = "TN" Then
                            un = "TON"
                        Else
                            un = dtProduto.Rows(0).Item("UNC").ToString.Trim
                        End If


                        .Rows(n).Cells("uTrib").Value = un

                    End If

                Catch ex As Exception

                End Try
                '---------------------------------------


                .Rows(n).Cells("vFrete").Value = 0
                ' Freight, discount, insurance, ICMS, IPI and related cells start at zero or
                ' empty, and cEnq at "999". The grid recalculation in the Finally block runs after
                ' these defaults exist.
                .Rows(n).Cells("vDesc").Value = 0
                .Rows(n).Cells("vSeg").Value = 0
                .Rows(n).Cells("vOutro").Value = 0
                .Rows(n).Cells("MI").Value = 0
                .Rows(n).Cells("CUSTO").Value = 0
                .Rows(n).Cells("LUCRO").Value = 0
                .Rows(n).Cells("FEDERAIS").Value = 0
                .Rows(n).Cells("CMC").Value = 0

                .Rows(n).Cells("indTot").Value = "1"
                .Rows(n).Cells("vTotTrib").Value = "0"
                .Rows(n).Cells("pMVAST").Value = "0"
                .Rows(n).Cells("orig").Value = ""
                .Rows(n).Cells("vBC").Value = 0
                .Rows(n).Cells("pICMS").Value = 0
                .Rows(n).Cells("vBCST").Value = 0
                .Rows(n).Cells("vICMS").Value = 0

                .Rows(n).Cells("pICMSST").Value = 0
                .Rows(n).Cells("vICMSST").Value = 0

                .Rows(n).Cells("Origem1").Value = ""
                .Rows(n).Cells("pRedBC").Value = 0
                .Rows(n).Cells("pRedBCST").Value = 0
                .Rows(n).Cells("cEnq").Value = "999"
                .Rows(n).Cells("vBCIPI").Value = 0
                .Rows(n).Cells("pIPI").Value = 0
                .Rows(n).Cells("vIPI").Value = 0
                .Rows(n).Cells("qUnid").Value = "0"
                .Rows(n).Cells("vUnid").Value = "0"

                .Rows(n).Cells("CSTCOFINS").Value = dtProduto.Rows(0).Item("CSTCOFINS").ToString.Trim
                ' The PIS CST is copied from the CSTCOFINS column, so both start with the same
                ' code. All PIS and COFINS value cells start at 0.00.
                .Rows(n).Cells("CSTPIs").Value = dtProduto.Rows(0).Item("CSTCOFINS").ToString.Trim
                .Rows(n).Cells("vBCPis").Value = FormatNumber(0, 2)
                .Rows(n).Cells("pPis").Value = FormatNumber(0, 2)
                .Rows(n).Cells("VPis").Value = FormatNumber(0, 2)
                .Rows(n).Cells("vBCCOFINS").Value = FormatNumber(0, 2)
                .Rows(n).Cells("pCOFINS").Value = FormatNumber(0, 2)
                .Rows(n).Cells("vCOFINS").Value = FormatNumber(0, 2)

                ' PIS/COFINS codes and values are adjusted only when optantepelosimplesnacional is
                ' 0. Otherwise both keep the product's CSTCOFINS with zero values.
                If optantepelosimplesnacional = 0 Then

                    If dtCOI.Rows.Count > 0 Then

                        ' A plain sale is an operation that is neither a return (Devol), a
                        ' transfer (Transf) nor "Diverso". Only then is the product's own CST used
                        ' to decide between zero values and computed PIS/COFINS.
                        If Not CBool(dtCOI.Rows(0)("Devol")) AndAlso Not CBool(dtCOI.Rows(0)("Transf")) AndAlso Not CBool(dtCOI.Rows(0)("Diverso")) Then
                            Select Case .Rows(n).Cells("CSTCOFINS").Value.ToString.Trim
                                ' Each listed code is written back to both CST cells with zero PIS
                                ' values. An empty code is written as "99".
                                Case "04"
                                    .Rows(n).Cells("CSTCOFINS").Value = "04"
                                    .Rows(n).Cells("CSTPIs").Value = "04"
                                    .Rows(n).Cells("vBCPis").Value = FormatNumber(0, 2)
                                    .Rows(n).Cells("vPis").Value = FormatNumber(0, 2)
                                    .Rows(n).Cells("pPis").Value = FormatNumber(0, 2)
                                Case "06"
                                    .Rows(n).Cells("CSTCOFINS").Value = "06"
                                    .Rows(n).Cells("CSTPIs").Value = "06"
                                    .Rows(n).Cells("vBCPis").Value = FormatNumber(0, 2)
                                    .Rows(n).Cells("vPis").Value = FormatNumber(0, 2)
                                    .Rows(n).Cells("pPis").Value = FormatNumber(0, 2)
                                Case "07"
                                    .Rows(n).Cells("CSTCOFINS").Value = "07"
                                    .Rows(n).Cells("CSTPIs").Value = "07"
                                    .Rows(n).Cells("vBCPis").Value = FormatNumber(0, 2)
                                    .Rows(n).Cells("vPis").Value = FormatNumber(0, 2)
                                    .Rows(n).Cells("pPis").Value = FormatNumber(0, 2)
                                Case "08"
                                    .Rows(n).Cells("CSTCOFINS").Value = "08"
                                    .Rows(n).Cells("CSTPIs").Value = "08"
                                    .Rows(n).Cells("vBCPis").Value = FormatNumber(0, 2)
                                    .Rows(n).Cells("vPis").Value = FormatNumber(0, 2)
                                    .Rows(n).Cells("pPis").Value = FormatNumber(0, 2)
                                Case "09"
                                    .Rows(n).Cells("CSTCOFINS").Value = "09"
                                    .Rows(n).Cells("CSTPIs").Value = "09"
                                    .Rows(n).Cells("vBCPis").Value = FormatNumber(0, 2)
                                    .Rows(n).Cells("vPis").Value = FormatNumber(0, 2)
                                    .Rows(n).Cells("pPis").Value = FormatNumber(0, 2)
                                Case "49"
                                    .Rows(n).Cells("CSTCOFINS").Value = "49"
                                    .Rows(n).Cells("CSTPIs").Value = "49"
                                    .Rows(n).Cells("vBCPis").Value = FormatNumber(0, 2)
                                    .Rows(n).Cells("vPis").Value = FormatNumber(0, 2)
                                    .Rows(n).Cells("pPis").Value = FormatNumber(0, 2)
                                Case "99", ""
                                    .Rows(n).Cells("CSTCOFINS").Value = "99"
                                    .Rows(n).Cells("CSTPIs").Value = "99"
                                    .Rows(n).Cells("vBCPis").Value = FormatNumber(0, 2)
                                    .Rows(n).Cells("vPis").Value = FormatNumber(0, 2)
                                    .Rows(n).Cells("pPis").Value = FormatNumber(0, 2)
                                Case Else

                                    ' Any other code gets a base equal to vProd and a value of
                                    ' vProd/100 times the rate, rounded to 2 decimals. Example:
                                    ' vProd 50.00 with sAlicPISN 1.65 gives 0.825, shown as 0.83.
                                    ' A non-numeric vProd gives a base of 0.
                                    .Rows(n).Cells("vBCPis").Value = FormatNumber(If(IsNumeric(.Rows(n).Cells("vProd").Value.ToString()), CDbl(.Rows(n).Cells("vProd").Value.ToString()), 0), 2)
                                    .Rows(n).Cells("vPis").Value = FormatNumber((If(IsNumeric(.Rows(n).Cells("vProd").Value.ToString()), CDbl(.Rows(n).Cells("vProd").Value.ToString()), 0) / 100 * sAlicPISN), 2)
                                    .Rows(n).Cells("pPis").Value = FormatNumber(sAlicPISN, 2)
                                    .Rows(n).Cells("vBCCOFINS").Value = FormatNumber(If(IsNumeric(.Rows(n).Cells("vProd").Value.ToString()), CDbl(.Rows(n).Cells("vProd").Value.ToString()), 0), 2)
                                    .Rows(n).Cells("vCOFINS").Value = FormatNumber((If(IsNumeric(.Rows(n).Cells("vProd").Value.ToString()), CDbl(.Rows(n).Cells("vProd").Value.ToString()), 0) / 100 * sAlicCOFINSN), 2)
                                    .Rows(n).Cells("pCOFINS").Value = FormatNumber(sAlicCOFINSN, 2)

                            End Select
                        Else
                            ' In a non-plain operation, returns force "08". Otherwise an operation
                            ' whose Tipo is "S" gets "49" and any other Tipo gets "99". The value
                            ' cells stay at 0.00.
                            If CBool(dtCOI.Rows(0)("Devol")) = True Then
                                .Rows(n).Cells("CSTCOFINS").Value = "08"
                                .Rows(n).Cells("CSTPIs").Value = "08"
                            Else
                                If dtCOI.Rows(0)("Tipo").ToString = "S" Then
                                    .Rows(n).Cells("CSTCOFINS").Value = "49"
                                    .Rows(n).Cells("CSTPIs").Value = "49"
                                Else
                                    .Rows(n).Cells("CSTCOFINS").Value = "99"
                                    .Rows(n).Cells("CSTPIs").Value = "99"
                                End If
                            End If
                        End If
                    End If

                End If

                ' Destination-state ICMS share fields start as empty strings, not zero.
                .Rows(n).Cells("vBCUFDest").Value = ""
                .Rows(n).Cells("pFCPUFDest").Value = ""
                .Rows(n).Cells("pICMSUFDest").Value = ""
                .Rows(n).Cells("pICMSInter").Value = ""
                .Rows(n).Cells("pICMSInterPart").Value = ""
                .Rows(n).Cells("vFCPUFDest").Value = ""
                .Rows(n).Cells("vICMSUFDest").Value = ""
                .Rows(n).Cells("vICMSUFRemet").Value = ""

                .Rows(n).Cells("produto_especifico").Value = ""

                ' Only lines whose CFOP is in this list and that carry a non-zero ANP code are
                ' flagged produto_especifico = 4. That includes the 5656/6656 CFOPs assigned
                ' above.
                Select Case .Rows(n).Cells("CFOP").Value.ToString().Trim()

                    Case "1651", "1652", "1653", "1658", "1659", "1660", "1661", "1662", "1651", "1663", "1664",
                         "2651", "2652", "2653", "2658", "2659", "2660", "2661", "2662", "2663", "2664",
                         "3651", "3652", "3653",
                         "5651", "5652", "5653", "5654", "5655", "5656", "5657", "5658", "5659",
                         "5660", "5661", "5662", "5663", "5664", "5665", "5666", "5667",
                         "6651", "6652", "6653", "6654", "6655", "6656", "6657", "6658",
                         "6659", "6660", "6661", "6662", "6663", "6664", "6665", "6666",
                         "6667",
                         "7651", "7654", "7667"  ' combustível

                        If .Rows(n).Cells("ANP").Value.ToString().Trim() <> "" AndAlso Val(.Rows(n).Cells("ANP").Value.ToString().Trim()) > 0 Then
                            .Rows(n).Cells("produto_especifico").Value = 4
                        End If

                    Case Else

                End Select

                Dim ProdAnp As String = String.Empty

                ' --------------------------------------
                If Not (IsDBNull(dtProduto.Rows(0).Item("CProdForn"))) Then
                    ' Rebuilds the same nine-character ANP code as the ANP cell, this time to look
                    ' up its description.
                    ProdAnp = Strings.Right("000000000" & dtProduto.Rows(0).Item("CProdForn").ToString.Trim, 9)
                Else
                    ProdAnp = ""
                End If

                .Rows(n).Cells("DescANP").Value = ""

                ' The DescANP cell starts empty and is filled only when the ANP lookup returns a
                ' row. Its NANP text goes through PreparaStringNFe. A lookup error or an empty
                ' result only clears ProdAnp and leaves DescANP empty.
                If ProdAnp.Trim <> "" AndAlso Val(ProdAnp.Trim) > 0 Then
                    Try
                        Dim _ObterRelacaoANP As New ObterRelacaoANPBo
                        Dim _ANP As DataTable = _ObterRelacaoANP.ObterRelacaoANP(ProdAnp.Trim, "")
                        If _ANP.Rows.Count = 0 Then
                            ProdAnp = ""
                        Else
                            .Rows(n).Cells("DescANP").Value = PreparaStringNFe(_ANP.Rows(0).Item("NANP").ToString.Trim, True, False)
                        End If
                        _ANP = Nothing
                        _ObterRelacaoANP = Nothing
                        GC.Collect()
                    Catch ex As Exception
                        ProdAnp = ""
                    End Try
                Else
                    ProdAnp = ""
                End If

                ' Scrolls so the row just added, the last in the grid, is visible. Name and
                ' physical/fiscal stock labels then show the product's values with 2 decimals.
                dgvProdutos.FirstDisplayedScrollingRowIndex = dgvProdutos.Rows.Count - 1
                lblNProd.Text = dtProduto.Rows(0).Item("Nprod").ToString
                lblFisico.Text = FormatNumber(isNumero(dtProduto.Rows(0).Item("Fisico").ToString), 2)
                lblFiscal.Text = FormatNumber(isNumero(dtProduto.Rows(0).Item("Fiscal").ToString), 2)

            End With

            ' When the document box still shows "Caixa Livre", the first product added calls
            ' NovoCodigoNCe. The jaExecuteiele flag keeps later products from calling it again
            ' until other code resets the flag.
            If txtDoc.Text.Trim = "Caixa Livre" Then
                If dtCOI.Rows.Count > 0 Then
                    If jaExecuteiele = False Then
                        NovoCodigoNCe()
                        jaExecuteiele = True
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any failure resets the product label to its prompt text, closes the wait window and
            ' shows the exception message. A grid row already added before the failure stays in
            ' the grid.
            lblNProd.Text = "Informe o nome ou o código do produto."
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally

            ' Runs on every path, including the early exits for a missing operation or CST
            ' configuration, so totals are recalculated and the wait window is always closed.
            recalculaGrid()
            Wait.BLL.Wait.Close()
            GC.Collect()

        End Try

    End Sub


#End Region


End Class
