' Edits and totals the item lines of an entry form, kept as rows of the dgvProdutos grid.
' AlteraValorDoGrid copies the item text boxes into the selected row QRowSelecionada, after
' TotalizaItemResumido has refreshed the item total in txtVTotProd. TotalizaItem then adds up
' every grid row into the note-level total boxes, showing progress on Pb. TotalizaItem finishes by
' calling VerificaDadosGridViewProdutos.
Imports Vendas.BLL
Imports Compras.BLL
Imports Key.BLL
Imports Key.Entidades
Imports Loguin.BLL
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports System.Windows.Forms
Imports Cadastro.BLL
Imports Financeiro.BLL.clsCtrlCaixa_BLL
Imports Solar.Fiscal
Imports Financeiro.BLL.Enumeradores

Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

    Public Sub AlteraValorDoGrid()

        ' Nothing is written unless both product code and name are non-blank and the quantity
        ' parses to more than zero; otherwise the row keeps its old values.
        If ((Not txtCProd.Text.Trim = "") AndAlso (Not txtNProd.Text.Trim = "")) Then
            If isNumero(txtQuant.Text.Trim) <= 0 Then
                Exit Sub
            End If

            ' Runs first so that txtVTotProd holds a freshly computed item total before the vProd
            ' cell below is filled from it.
            TotalizaItemResumido()
            With dgvProdutos
                .Rows(QRowSelecionada).Cells("CProd").Value = ZeroFill(txtCProd.Text.Trim, 5)
                .Rows(QRowSelecionada).Cells("Ref").Value = txtRef.Text.Trim
                .Rows(QRowSelecionada).Cells("NCM").Value = txtNCM.Text.Trim
                .Rows(QRowSelecionada).Cells("NProd").Value = txtNProd.Text.Trim
                .Rows(QRowSelecionada).Cells("UN").Value = txtUN2.Text.Trim
                .Rows(QRowSelecionada).Cells("qCOM").Value = FormatNumber(isNumero(txtQuant.Text.Trim), 4)
                .Rows(QRowSelecionada).Cells("qEmb").Value = FormatNumber(isNumero(txtQEmb.Text.Trim), 4)
                .Rows(QRowSelecionada).Cells("vUnCom").Value = FormatNumber(isNumero(txtvUnCOM.Text.Trim), 10)


                ' The total box is formatted to 10 decimals and converted back, so vProd receives
                ' the same rounding as the text the user sees.
                Dim VTOT As Double = CDbl(FormatNumber(txtVTotProd.Text.Trim, 10))

                .Rows(QRowSelecionada).Cells("vProd").Value = FormatNumber(VTOT, 10)
                .Rows(QRowSelecionada).Cells("ANP").Value = ""
                .Rows(QRowSelecionada).Cells("CST").Value = ZeroFill(txtCST.Text.Trim, 3)
                Dim qq As String = txtCFOP.Text.Trim


                qq = .Rows(QRowSelecionada).Cells("CFOP").Value.ToString().Trim
                .Rows(QRowSelecionada).Cells("CFOP").Value = qq

                .Rows(QRowSelecionada).Cells("Qtrib").Value = isNumero(txtQuant.Text.Trim)

                .Rows(QRowSelecionada).Cells("VUnTrib").Value = isNumero(txtvUnCOM.Text.Trim)
                .Rows(QRowSelecionada).Cells("CEST").Value = ZeroFill(txtCest.Text.ToString.Trim, 7)
                .Rows(QRowSelecionada).Cells("cEANTrib").Value = ""
                .Rows(QRowSelecionada).Cells("cEAN").Value = ""
                .Rows(QRowSelecionada).Cells("uTrib").Value = txtUN2.Text.Trim
                .Rows(QRowSelecionada).Cells("vFrete").Value = FormatNumber(isNumero(txtvFrete.Text.Trim), 2)
                .Rows(QRowSelecionada).Cells("vDesc").Value = FormatNumber(isNumero(txtvDesc.Text.Trim), 2)

                .Rows(QRowSelecionada).Cells("vSeg").Value = 0
                .Rows(QRowSelecionada).Cells("vOutro").Value = FormatNumber(CDbl(txtvOutro.Text.Trim), 2)
                .Rows(QRowSelecionada).Cells("MI").Value = 0
                .Rows(QRowSelecionada).Cells("CUSTO").Value = FormatNumber(CDbl(txtvFrete2.Text.Trim), 2)

                .Rows(QRowSelecionada).Cells("LUCRO").Value = FormatNumber(CDbl(txtvICMSST2.Text.Trim), 2)



                .Rows(QRowSelecionada).Cells("vBC").Value = FormatNumber(isNumero(txtvBC.Text.Trim), 2)

                .Rows(QRowSelecionada).Cells("pICMS").Value = FormatNumber(isNumero(txtpICMS.Text.Trim), 2)


                .Rows(QRowSelecionada).Cells("vBCST").Value = FormatNumber(isNumero(txtvBCST.Text.Trim), 2)


                .Rows(QRowSelecionada).Cells("vICMS").Value = FormatNumber(isNumero(txtvICMS.Text.Trim), 2)

                .Rows(QRowSelecionada).Cells("pICMSST").Value = FormatNumber(isNumero(txtpICMSST.Text.Trim), 2)


                .Rows(QRowSelecionada).Cells("vICMSST").Value = FormatNumber(isNumero(txtvICMSST.Text.Trim), 2)

                .Rows(QRowSelecionada).Cells("pMVAST").Value = 0
                ' The box holds the percentage of the base that is kept, and the cell stores the
                ' reduction, for example 60 in the box gives 40.
                Dim BC As Double = (100 - isNumero(txtPBCICms.Text.Trim))
                .Rows(QRowSelecionada).Cells("pRedBC").Value = FormatNumber(BC, 2)

                .Rows(QRowSelecionada).Cells("pRedBCST").Value = 0


                .Rows(QRowSelecionada).Cells("cEnq").Value = "999"


                .Rows(QRowSelecionada).Cells("vBCIPI").Value = FormatNumber(isNumero(txtvBC_IPI.Text.Trim), 2)
                .Rows(QRowSelecionada).Cells("pIPI").Value = FormatNumber(isNumero(txtpIPI.Text.Trim), 2)
                .Rows(QRowSelecionada).Cells("vIPI").Value = FormatNumber(isNumero(txtvIPI.Text.Trim), 2)


                ' When a PIS option past index 0 is chosen, its first two characters become the
                ' code. Otherwise the code comes from the first row of dtProduto, so that table
                ' must hold at least one row here.
                .Rows(QRowSelecionada).Cells("CSTCOFINS").Value = If(cboPIS.SelectedIndex > 0, Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboPIS.Text.Trim, 2), dtProduto.Rows(0).Item("CSTCOFINS").ToString.Trim)

                .Rows(QRowSelecionada).Cells("CSTPIs").Value = If(cboPIS.SelectedIndex > 0, Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboPIS.Text.Trim, 2), dtProduto.Rows(0).Item("CSTCOFINS").ToString.Trim)

                ' The same two-character code is written again when a PIS option is chosen. With
                ' no choice, the cells keep the dtProduto value and the combo box is moved to its
                ' second entry.
                If cboPIS.SelectedIndex > 0 Then
                    .Rows(QRowSelecionada).Cells("CSTCOFINS").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboPIS.Text.Trim, 2)
                    .Rows(QRowSelecionada).Cells("CSTPIs").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboPIS.Text.Trim, 2)
                Else
                    cboPIS.SelectedIndex = 1
                End If

                .Rows(QRowSelecionada).Cells("vBCUFDest").Value = ""
                .Rows(QRowSelecionada).Cells("pFCPUFDest").Value = ""
                .Rows(QRowSelecionada).Cells("pICMSUFDest").Value = ""
                .Rows(QRowSelecionada).Cells("pICMSInter").Value = ""
                .Rows(QRowSelecionada).Cells("pICMSInterPart").Value = ""
                .Rows(QRowSelecionada).Cells("vFCPUFDest").Value = ""
                .Rows(QRowSelecionada).Cells("vICMSUFDest").Value = ""
                .Rows(QRowSelecionada).Cells("vICMSUFRemet").Value = ""

                ' Passing True skips re-deriving the item from the text boxes and only re-sums all
                ' grid rows, since this row was just rewritten.
                Call TotalizaItem(True)

            End With
        End If

    End Sub

    ''' <summary>
    ''' Computes quantity times package quantity times unit price, plus freight, other costs, ICMS
    ''' ST and IPI, minus discount, into txtVTotProd with 10 decimals. For example, 2 × 12 × 1,50 =
    ''' 36, plus 5 freight, 3 ICMS ST and 2 IPI gives 46, minus 1 discount gives 45. Any conversion
    ''' error is caught and ignored, which leaves txtVTotProd as it was.
    ''' </summary>
    Public Sub TotalizaItemResumido()

        Try
            Dim TOTPRODUTOS As Double = 0
            ' The defaults are written with a comma decimal separator, so CDbl reads them as one
            ' only under a culture that uses that separator.
            If Not IsNumeric(txtQuant.Text.Trim) Then txtQuant.Text = "1,00"
            If Not IsNumeric(txtvUnCOM.Text.Trim) Then txtvUnCOM.Text = "1,00"
            ' A package quantity of zero or less becomes 1, so the multiplication does not turn
            ' the product value into zero.
            If isNumero(txtQEmb.Text.Trim) <= 0 Then txtQEmb.Text = 1

            TOTPRODUTOS = isNumero(txtQuant.Text.Trim) * isNumero(txtQEmb.Text.Trim) * CDbl(txtvUnCOM.Text.Trim)

            If Not IsNumeric(txtvFrete2.Text.Trim) Then txtvFrete2.Text = "0,00"
            If Not IsNumeric(txtvFrete.Text.Trim) Then txtvFrete.Text = "0,00"
            If Not IsNumeric(txtvOutro.Text.Trim) Then txtvOutro.Text = "0,00"
            If Not IsNumeric(txtvDesc.Text.Trim) Then txtvDesc.Text = "0,00"
            If Not IsNumeric(txtvICMSST2.Text.Trim) Then txtvICMSST2.Text = "0,00"

            TOTPRODUTOS += CDbl(txtvFrete.Text.Trim) + CDbl(txtvOutro.Text.Trim) + CDbl(txtvICMSST.Text.Trim) + CDbl(txtvIPI.Text.Trim)
            TOTPRODUTOS -= CDbl(txtvDesc.Text.Trim)


            txtVTotProd.Text = FormatNumber(TOTPRODUTOS, 10)


        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' With PularIsto False, the current item is first checked and, if its total box is empty or
    ''' zero, filled in. In every case, all grid rows are then summed into the note totals.
    ''' </summary>
    Public Sub TotalizaItem(Optional ByVal PularIsto As Boolean = False)


        Dim TOTPRODUTOS As Double
        If PularIsto = True Then

        Else
            ' A zero or negative quantity or unit price leaves the method before any totals are
            ' touched.
            If CDbl(isNumero(txtQuant.Text.Trim)) <= 0 Then Exit Sub
            If CDbl(isNumero(txtvUnCOM.Text.Trim)) <= 0 Then Exit Sub
            If isNumero(txtQEmb.Text.Trim) <= 0 Then txtQEmb.Text = 1

            TOTPRODUTOS = isNumero(txtQuant.Text.Trim) * isNumero(txtQEmb.Text.Trim) * CDbl(isNumero(txtvUnCOM.Text.Trim))
            TOTPRODUTOS += CDbl(isNumero(txtvFrete.Text.Trim)) + CDbl(isNumero(txtvOutro.Text.Trim)) + CDbl(txtvICMSST.Text.Trim) + CDbl(txtvIPI.Text.Trim)

            TOTPRODUTOS -= CDbl(isNumero(txtvDesc.Text.Trim))

            ' An item total above zero is kept as typed and is not overwritten by the computed
            ' value.
            If (isNumero(txtVTotProd.Text.Trim) <= 0) Then txtVTotProd.Text = FormatNumber(TOTPRODUTOS, 10)

        End If

        Dim vPROD As Double = 0
        Dim VFRETE As Double = 0
        Dim vSEG As Double = 0
        Dim VDESC As Double = 0
        Dim vOUT As Double = 0
        Dim vBC As Double = 0
        Dim vICMS As Double = 0
        Dim VICMSST As Double = 0
        Dim VBCST As Double = 0
        Dim vBCIPI As Double = 0
        Dim vIPI As Double = 0
        Dim I As Integer = 0
        Dim vLUCRO As Double = 0.0
        Dim vCUSTO As Double = 0.0


        ' With no rows, every accumulator stays at zero, so all total boxes are written as 0,00.
        If dgvProdutos.RowCount > 0 Then

            With dgvProdutos


                Pb.Minimum = 0
                Pb.Value = 0
                Pb.Step = 1
                ' One step per row, so the bar fills once across the loop.
                Pb.Maximum = dgvProdutos.RowCount
                Pb.Visible = True
                Pb.DisplayFormat = "{0}% Totalizando Nota !!!"

                For I = 0 To dgvProdutos.RowCount - 1


                    Dim VTOT As Double
                    ' Cell values are converted from text to Double implicitly, so they must parse
                    ' under the current culture.
                    Dim qCOM As Double = dgvProdutos.Rows(I).Cells("qCom").Value.ToString

                    Dim qEmb As Double = dgvProdutos.Rows(I).Cells("QEmb").Value.ToString

                    Dim vUnCom As Double = dgvProdutos.Rows(I).Cells("vUnCOM").Value.ToString

                    ' The product value is rebuilt from quantity, package quantity and unit price
                    ' rather than read from vProd. For example, 2 × 12 × 1,50 adds 36.
                    VTOT = qCOM * qEmb * vUnCom


                    ' Summing stops at the first row whose vProd cell is empty, and later rows are
                    ' left out of every total.
                    If .Rows(I).Cells("vProd").Value Is Nothing Then Exit For

                    ' The LUCRO and CUSTO sums go to txtvICMSSTT2 and txtvFreteT2, matching the
                    ' boxes the cells were filled from in AlteraValorDoGrid.
                    vLUCRO += CDbl(.Rows(I).Cells("LUCRO").Value.ToString)

                    vCUSTO += CDbl(.Rows(I).Cells("CUSTO").Value.ToString)


                    vPROD += VTOT

                    VFRETE += CDbl(.Rows(I).Cells("vFrete").Value.ToString)
                    vSEG += CDbl(.Rows(I).Cells("vSeg").Value.ToString)


                    VDESC += CDbl(.Rows(I).Cells("vDEsc").Value.ToString)
                    vOUT += CDbl(.Rows(I).Cells("vOutro").Value.ToString)

                    vBC += CDbl(.Rows(I).Cells("vBC").Value.ToString)
                    vICMS += CDbl(.Rows(I).Cells("vICMS").Value.ToString)
                    VICMSST += CDbl(.Rows(I).Cells("vICMSST").Value.ToString)


                    VBCST += CDbl(.Rows(I).Cells("vBCST").Value.ToString)


                    vBCIPI += CDbl(.Rows(I).Cells("vBCIPI").Value.ToString)
                    vIPI += CDbl(.Rows(I).Cells("vIPI").Value.ToString)

                    ' Rewinds the bar if it is already full, so PerformStep never pushes it past
                    ' Maximum.
                    If Pb.Value = Pb.Maximum Then Pb.Value = 0
                    Pb.PerformStep()

                Next
            End With
        End If

        Dim vTotal As Double = 0.0

        ' Note total equals products plus freight, insurance, other costs, ICMS ST and IPI, minus
        ' discount. The ICMS own value and the bases are shown but left out of the total.
        vTotal = vPROD + VFRETE + vSEG + vOUT + VICMSST + vIPI - VDESC

        ' All totals are shown with two decimals, even though item values are kept with more.
        txtTprod.Text = FormatNumber(vPROD, 2)
        txtvDescT.Text = FormatNumber(VDESC, 2)
        txtvFreteT.Text = FormatNumber(VFRETE, 2)
        txtvSegT.Text = FormatNumber(vSEG, 2)
        txtvOutroT.Text = FormatNumber(vOUT, 2)

        txtvBCT.Text = FormatNumber(vBC, 2)


        txtvICMST.Text = FormatNumber(vICMS, 2)
        txtvICMSSTT.Text = FormatNumber(VICMSST, 2)
        txtvBCSTT.Text = FormatNumber(VBCST, 2)

        txtvBC_IPIT.Text = FormatNumber(vBCIPI, 2)
        txtvIPIT.Text = FormatNumber(vIPI, 2)
        txtVTotal.Text = FormatNumber(vTotal, 2)


        txtvFreteT2.Text = FormatNumber(vCUSTO, 2)
        txtvICMSSTT2.Text = FormatNumber(vLUCRO, 2)
        ' The bar is reset and hidden before the grid check so it does not stay on screen after
        ' totalling.
        Pb.Value = 0

        Pb.Visible = False
        VerificaDadosGridViewProdutos()

    End Sub


End Class
