' Builds the consolidated sales block for one CNPJ. It produces a single REGISTRO_C010 that holds
' one REGISTRO_C100 per qualifying outgoing note, and each C100 carries REGISTRO_C170 item lines
' or, for model 65, REGISTRO_C175 lines grouped by PIS CST and CFOP. Sale headers come from
' dtSaidas, note details come through dvSaidas, product rows come through dvProdutosESV, and the
' PIS and COFINS rates come from the dv rows keyed 1107 and 1109. All of these are form-level
' state, and this method rewrites their RowFilter as it goes. It also adds to form-level counters,
' sums and docDevInterna without resetting them first, and any exception ends the application
' after an error dialog.
Imports System.Runtime.CompilerServices
Imports SpedPisCofins
Imports Extencoes_Solar
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Partial Public Class frmSpedContribuicoes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a list that always holds exactly one C010 for the given CNPJ, or never returns,
    ''' because the Catch block ends the process. Sale rows are filtered one by one and each
    ''' surviving note number becomes a C100 filled from its product rows.
    ''' </summary>
    Public Function F_REGISTRO_C010_C(CNPJ As String) As List(Of REGISTRO_C010)
        ' Counts the C100 records started so far; the error dialog shows it as "Linha" so the
        ' failing document can be located by position.
        Dim ICont As Integer = 0
        ' Extra detail for the error dialog; it is only filled when a note has no product rows.
        Dim TMPPROD As String = ""

        Try
            Dim TMPCHAVE, tmpStatus, TMPNumeroNota As String
            TMPCHAVE = ""
            tmpStatus = ""
            TMPNumeroNota = ""

            ' Note numbers already turned into a C100. The key is the number alone, so a later
            ' sale row with the same number, even for another customer, adds nothing.
            Dim documentos As New List(Of String)
            Dim dtDocDevConsolidada As New DataTable
            dtDocDevConsolidada.Columns.Add("Documento", GetType(String))
            dtDocDevConsolidada.Columns.Add("VDoc", GetType(Double))
            dtDocDevConsolidada.Columns.Add("VCalc", GetType(Double))
            dtDocDevConsolidada.Columns.Add("DVesc", GetType(Double))
            Dim LReg_C010 As New List(Of REGISTRO_C010)
            With LReg_C010
                ' One C010 for the whole CNPJ; every C100 built below is nested in it and it is
                ' added to the list only after the loop.
                Dim Reg_C010 As New REGISTRO_C010
                With Reg_C010

                    .CNPJ = CNPJ
                    ' Marks the bookkeeping as consolidated in another establishment for every
                    ' call, whatever the data.
                    .IND_ESCRI = T_IND_ESCRI.Consolidadoem_outro_estabelecimento
                    For Each drVendas As DataRow In dtSaidas.Rows
                        ' Matches the note by document text and by customer code; Val turns the
                        ' code into a number, so a non-numeric code filters as 0.
                        filtroOut = "DOC = '" & drVendas("DOC").ToString.Trim & "' and CCLIFOR = " & Val(drVendas("CCLIFOR").ToString.Trim)
                        dvSaidas.RowFilter = filtroOut
                        ' A sale with no matching note is skipped and the filter is cleared;
                        ' otherwise the filter is simply replaced on the next pass.
                        If dvSaidas.Count = 0 Then
                            dvSaidas.RowFilter = ""
                            Continue For
                        Else
                            tmpStatus = dvSaidas(0).Row("Venda.Status").ToString.Trim

                            ' Characters 21–22 of the access key are taken as the model and later
                            ' stored as COD_MOD; a note without a key falls back to "01".
                            TMPCHAVE = Mid(dvSaidas(0).Row("Docnfe").ToString.Trim, 21, 2)
                            TMPNumeroNota = PegaNUmerodeumaString(dvSaidas(0).Row("Doc").ToString.Trim)
                            If TMPCHAVE.Trim = "" Then TMPCHAVE = "01"
                            ' Returns, transfers and miscellaneous movements never become C100
                            ' here, even when their note exists.
                            Select Case drVendas("Tipo").ToString
                                Case "DEVOL", "TRANSF", "DIVERSO"
                                    Continue For
                                Case Else
                                    'Vendas Normais
                            End Select
                            ' Only these five model codes pass; any other key segment skips the
                            ' sale.
                            If TMPCHAVE = "01" Or TMPCHAVE = "55" Or TMPCHAVE = "1B" Or TMPCHAVE = "04" Or
                            TMPCHAVE = "65" Then
                            Else
                                Continue For
                            End If
                            ' The status test is case-insensitive and matches any status
                            ' containing CANCEL, so cancelled notes are left out entirely.
                            If tmpStatus.Trim.ToUpper.Contains("CANCEL") = True Then
                                Continue For
                            End If


                            Dim tmpPISAliq As Double = 0
                            Dim tmpCOFINSAliq As Double = 0
                            'PIS
                            filtro = "CHAVE = 1107"
                            ' The rates are read again for every sale row. If a key row is missing
                            ' the rate stays 0, so every per-item tax in the first loop below
                            ' comes out 0. "Dados" is converted implicitly, so a non-numeric value
                            ' throws into the Catch.
                            dv.RowFilter = filtro
                            If dv.Count > 0 Then
                                tmpPISAliq = dv(0).Row("Dados").ToString
                            End If
                            'COFINS
                            filtro = "CHAVE = 1109"
                            dv.RowFilter = filtro
                            If dv.Count > 0 Then
                                tmpCOFINSAliq = dv(0).Row("Dados").ToString
                            End If
                            ' Only the first sale row for a note number builds a C100; repeats
                            ' fall through to the next row.
                            If documentos.Contains(TMPNumeroNota) = False Then
                                documentos.Add(TMPNumeroNota)
                                With Reg_C010.REG_C100
                                    Dim Reg_C100 As New REGISTRO_C100
                                    With Reg_C100
                                        ' Counted before any field is filled, so on an exception
                                        ' the dialog shows the number of the document that failed.
                                        ICont += 1

                                        .IND_OPER = T_IND_OPER.TP_1_Saida
                                        .IND_EMIT = T_IND_EMIT.TP_0_PorContaPropria
                                        ' Keyed notes take series and key from Docnfe; notes
                                        ' without a key get an empty key and series "01".
                                        If dvSaidas(0).Row("Docnfe").ToString.Trim <> "" Then
                                            If TMPCHAVE <> "65" Then
                                                ' Participant code is "CLI" plus the customer code
                                                ' padded to 5 digits; model 65 notes get no
                                                ' participant.
                                                .COD_PART = "CLI" & ZeroFill(drVendas("CCLifor").ToString, 5)
                                            End If
                                            ' Series is characters 23–25 of the key; Val drops
                                            ' leading zeros, so "001" becomes 1.
                                            .SER = Val(Mid(dvSaidas(0).Row("Docnfe").ToString.Trim, 23, 3))
                                            .CHV_NFE = dvSaidas(0).Row("Docnfe").ToString.Trim

                                        Else
                                            .CHV_NFE = ""
                                            .SER = "01"
                                        End If
                                        .COD_MOD = TMPCHAVE

                                        .COD_SIT = "00"
                                        .NUM_DOC = TMPNumeroNota
                                        ' Document date and entry/exit date are both the note's
                                        ' emission date in the short date format.
                                        .DT_DOC = FormatDateTime(CDate(dvSaidas(0).Row("DEmis").ToString.Trim), vbShortDate)
                                        .DT_E_S = FormatDateTime(CDate(dvSaidas(0).Row("DEmis").ToString.Trim), vbShortDate)

                                        ' Cleared here because dvSaidas(0) is not needed again for
                                        ' this note and the next sale row sets its own filter.
                                        dvSaidas.RowFilter = ""
                                        'Nota
                                        Dim TMPDataEmis As String = drVendas("DEmis").ToString.Trim
                                        ' DataView filter date literals need the #MM/dd/yyyy# form
                                        ' whatever the regional short date is, so the date is
                                        ' parsed and rebuilt in that layout.
                                        Dim auxDtModeloAmericano As Date = FormatDateTime(CDate(TMPDataEmis), vbShortDate)
                                        TMPDataEmis = "#" & auxDtModeloAmericano.ToString("MM/dd/yyyy") & "#"
                                        filtroOut = "DOC = '" & drVendas("Doc").ToString.Trim & "' and DEmis = " & TMPDataEmis & " and CCLIFOr = " & Val(drVendas("CClifor").ToString.Trim)
                                        ' Products belong to the note when document, emission date
                                        ' and customer all match.
                                        dvProdutosESV.RowFilter = filtroOut
                                        Dim TMPTABPROD As New DataTable
                                        ' Copied into its own table so the shared view can be
                                        ' cleared at once and every later Compute runs on this
                                        ' note's rows only.
                                        TMPTABPROD = dvProdutosESV.ToTable
                                        dvProdutosESV.RowFilter = ""


                                        Dim TMPVLRDOC As String = "0,00"
                                        ' Header totals over all of the note's product rows; they
                                        ' feed only TMPVLRDOC and the VL_OUT_DA field below.
                                        TMPVLRDOC = isNumero(TMPTABPROD.Compute("SUM(VTot)", vbNullString).ToString)
                                        Dim TMPVIPI As String = "0,00"
                                        TMPVIPI = isNumero(TMPTABPROD.Compute("SUM(VIPI)", vbNullString).ToString)
                                        Dim TMPOutro As String = "0,00"
                                        TMPOutro = isNumero(TMPTABPROD.Compute("SUM(VOutro)", vbNullString).ToString)
                                        Dim TMPOICMSST As String = "0,00"
                                        TMPOICMSST = isNumero(TMPTABPROD.Compute("SUM(VICMSST)", vbNullString).ToString)
                                        Dim vlrfrete As String = "0,00"
                                        vlrfrete = isNumero(TMPTABPROD.Compute("SUM(VFRETE)", vbNullString).ToString)

                                        ' A note with no product rows stops the whole run. The
                                        ' message kept in TMPPROD reaches the dialog through the
                                        ' Catch, which then ends the application.
                                        If TMPTABPROD Is Nothing OrElse TMPTABPROD.Rows.Count = 0 Then
                                            TMPPROD = "O Documento " & drVendas("DOC").ToString.Trim &
                                        " da Empresa : " & CNPJ & ", Não tem Produtos IMPORTE a " &
                                        "nota para o sistema novamente."
                                            Throw New Exception("Erro Inesperado.")
                                        End If

                                        'Devolução Interna
                                        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(TMPTABPROD.Rows(0)("CCFOP").ToString.Trim, 1) = "1" OrElse Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(TMPTABPROD.Rows(0)("CCFOP").ToString.Trim, 1) = "2" Then
                                            docDevInterna.Add(TMPNumeroNota)
                                        Else
                                            .VL_DESC = FormatNumber(isNumero(drVendas("DESC").ToString.Trim), 2)
                                            ' Products plus IPI, other charges, freight and ICMS
                                            ' ST, less the header discount. This value only feeds
                                            ' somaValorC100; VL_DOC is taken from the item loop
                                            ' instead.
                                            Dim TMPVLDoc As Double = CDbl(TMPVLRDOC) + CDbl(TMPVIPI) + CDbl(TMPOutro) + CDbl(vlrfrete) + CDbl(TMPOICMSST)

                                            TMPVLRDOC = TMPVLDoc - .VL_DESC.Value

                                            Dim dblBC As Double = 0
                                            Dim BCPIS As Double = 0
                                            Dim BCCOFINS As Double = 0
                                            Dim valorBasePis As Double = 0
                                            Dim valorBaseCofins As Double = 0
                                            Dim valorCalculadoPis As Double = 0
                                            Dim valorCalculadoCofins As Double = 0
                                            Dim isCalculoPorProduto As Boolean = False
                                            Dim vrUnit As Double = 0
                                            ' Sums each item's net value and its rounded taxes.
                                            ' For example, VUn1 10.00 × Quant 3 − ADesc 1.50 gives
                                            ' 28.50; at a 1.65 rate PIS is 0.47025, rounded to
                                            ' 0.47, and at 7.6 COFINS is 2.166, rounded to 2.17.
                                            ' The rounding is per item, so the totals are sums of
                                            ' rounded values.
                                            For Each drProd1 As DataRow In TMPTABPROD.Rows
                                                ' VUn1 and Quant are multiplied as strings through
                                                ' implicit conversion, so a blank or non-numeric
                                                ' cell throws into the Catch.
                                                vrUnit = drProd1("VUn1").ToString.Trim * drProd1("Quant").ToString.Trim

                                                Dim valorItem As Double = FormatNumber(vrUnit - drProd1("ADesc").ToString.Trim, 2)
                                                valorBasePis += valorItem
                                                valorBaseCofins += FormatNumber(CDbl(drProd1("ADesc").ToString.Trim), 2)
                                                valorCalculadoPis = FormatNumber(valorItem * tmpPISAliq / 100, 2)
                                                valorCalculadoCofins = FormatNumber(valorItem * tmpCOFINSAliq / 100, 2)

                                                BCPIS += valorCalculadoPis
                                                BCCOFINS += valorCalculadoCofins

                                            Next
                                            ' VL_DOC is the sum of item values net of item
                                            ' discounts, so the header discount, IPI, freight and
                                            ' other charges are not in it.
                                            .VL_DOC = valorBasePis
                                            ' Neither flag and both flags both give "other"; only
                                            ' AVista gives cash and only APrazo gives term.
                                            If Not CBool(drVendas("AVista")) And Not CBool(drVendas("APrazo")) Then
                                                .IND_PGTO = T_IND_PGTO.TP_2_Outros
                                            ElseIf CBool(drVendas("AVista")) And Not CBool(drVendas("APrazo")) Then
                                                .IND_PGTO = T_IND_PGTO.TP_0_PagtoAVista
                                            ElseIf Not CBool(drVendas("AVista")) And CBool(drVendas("APrazo")) Then
                                                .IND_PGTO = T_IND_PGTO.TP_1_PagtoAPrazo
                                            Else
                                                .IND_PGTO = T_IND_PGTO.TP_2_Outros
                                            End If
                                            .VL_ABAT_NT = 0
                                            .VL_MERC = FormatNumber(valorBasePis, 2)
                                            .IND_FRT = T_IND_FRT.Nenhum
                                            .VL_FRT = 0
                                            .VL_SEG = 0
                                            .VL_OUT_DA = FormatNumber(TMPOutro, 2)
                                            ' ICMS base and value come from the sale header, not
                                            ' from the items.
                                            .VL_BC_ICMS = FormatNumber(isNumero(drVendas("BICMS").ToString.Trim), 2)
                                            .VL_ICMS = FormatNumber(isNumero(drVendas("VICMS").ToString.Trim), 2)
                                            .VL_BC_ICMS_ST = 0
                                            .VL_ICMS_ST = 0
                                            .VL_IPI = 0

                                            'ValorTotalProdutos
                                            Dim TMPVTOT As String = FormatNumber(isNumero(TMPTABPROD.Compute("SUM(VTot)", "DOC='" & drVendas("Doc").ToString.Trim & "' and CCLIFOR =" & Val(drVendas("CCLifor").ToString.Trim) & " and (CSTPIS <> '04' or CSTPIS_P <>'04')").ToString), 2, vbUseDefault, vbUseDefault, vbUseDefault).ToString
                                            'ValorTOtalIPI
                                            Dim TMPVIPITot As String = FormatNumber(isNumero(TMPTABPROD.Compute("SUM(VIPI)", "DOC='" & drVendas("Doc").ToString.Trim & "' and CCLIFOR =" & Val(drVendas("CCLifor").ToString.Trim) & " and (CSTPIS <> '04' or CSTPIS_P <>'04')").ToString), 2, vbUseDefault, vbUseDefault, vbUseDefault).ToString
                                            'ValorDespesasAcessorias 
                                            Dim TMPVOutros As String = FormatNumber(isNumero(TMPTABPROD.Compute("SUM(VOutro)", "DOC='" & drVendas("Doc").ToString.Trim & "' and CCLIFOR =" & Val(drVendas("CCLifor").ToString.Trim) & " and (CSTPIS <> '04' or CSTPIS_P <>'04')").ToString), 2, vbUseDefault, vbUseDefault, vbUseDefault).ToString
                                            'ValorICMS----
                                            Dim TMPVICMSST As String = FormatNumber(isNumero(TMPTABPROD.Compute("SUM(VICMSST)", "DOC='" & drVendas("Doc").ToString.Trim & "' and CCLIFOR =" & Val(drVendas("CCLifor").ToString.Trim) & " and (CSTPIS <> '04' or CSTPIS_P <>'04')").ToString), 2, vbUseDefault, vbUseDefault, vbUseDefault).ToString
                                            'Frete
                                            Dim TMFRETE As String = FormatNumber(isNumero(TMPTABPROD.Compute("SUM(VFRETE)", "DOC='" & drVendas("Doc").ToString.Trim & "' and CCLIFOR =" & Val(drVendas("CCLifor").ToString.Trim) & " and (CSTPIS <> '04' or CSTPIS_P <>'04')").ToString), 2, vbUseDefault, vbUseDefault, vbUseDefault).ToString

                                            'Calcular somar Valor Total do Item + Frete + Outras Desp Assess + R$ IPI
                                            Dim TotalDocumento As Double = CDbl(TMPVTOT) + CDbl(TMPVIPITot) + CDbl(TMPVOutros) + CDbl(TMPVICMSST) + CDbl(TMFRETE)
                                            ' The filtered sums leave out only rows where both
                                            ' CSTPIS and CSTPIS_P are '04'. If nothing else
                                            ' remains, the note reports zero PIS and COFINS.
                                            ' Otherwise it reports BCPIS and BCCOFINS, which were
                                            ' summed over every row, '04' rows included.
                                            If TotalDocumento > 0 Then
                                                filtro = "CHAVE = 1107"
                                                dv.RowFilter = filtro
                                                'PISCONFIG
                                                If dv.Count > 0 Then
                                                    ' Set only when the rate row exists; otherwise
                                                    ' VL_PIS keeps whatever value the new record started
                                                    ' with.
                                                    .VL_PIS = BCPIS
                                                End If
                                                filtro = "CHAVE = 1109"
                                                dv.RowFilter = filtro
                                                If dv.Count > 0 Then
                                                    .VL_COFINS = BCCOFINS
                                                End If
                                            Else
                                                .VL_PIS = 0
                                                .VL_COFINS = 0
                                            End If
                                            .VL_PIS_ST = 0
                                            .VL_COFINS_ST = 0

                                            ' Form-level running totals over all notes of the run;
                                            ' TMPVLRDOC is converted back to Double when it is
                                            ' added.
                                            contaC100 += 1
                                            somaValorC100 += TMPVLRDOC
                                            ' Zeroed for each note, so after the loop it holds
                                            ' only the last note's item COFINS; somaValorPisItens
                                            ' is not zeroed here and keeps growing across notes.
                                            somaValorCofinsItrens = 0
                                            Dim CSTGLOBAL As String = ""

                                            ' Model 65 notes get grouped C175 lines; every other
                                            ' model gets one C170 per product row.
                                            If Not .COD_MOD = "65" Then
                                                'vALoresImposto Totalizadores
                                                Dim itens As Integer = 0
                                                With .REG_C170
                                                    ' Items are numbered from 1 in product-row order;
                                                    ' CSTGLOBAL is cleared so a value from the previous
                                                    ' item never carries over.
                                                    For Each drProd As DataRow In TMPTABPROD.Rows

                                                        CSTGLOBAL = ""
                                                        itens += 1
                                                        Dim Reg_C170 As New REGISTRO_C170
                                                        With Reg_C170
                                                            .NUM_ITEM = itens
                                                            ' Item code is the product code zero-padded to 5
                                                            ' characters.
                                                            .COD_ITEM = ZeroFill(drProd("CProd").ToString.Trim, 5)
                                                            .DESCR_COMPL = PreparaStringNFe(drProd("Ref").ToString.Trim, False) & " " & drProd("nProd").ToString.Trim
                                                            .QTD = drProd("Quant").ToString.Trim
                                                            .UNID = drProd("UN").ToString.Trim
                                                            'Soma
                                                            vrUnit = 0
                                                            vrUnit = drProd("VUn1").ToString.Trim * drProd("Quant").ToString.Trim
                                                            ' Same net formula as the first loop, VUn1 × Quant −
                                                            ' ADesc rounded to 2 places, so each item's base
                                                            ' matches the value summed into VL_DOC.
                                                            .VL_ITEM = FormatNumber(vrUnit - drProd("ADesc").ToString.Trim, 2, vbUseDefault, vbUseDefault, vbUseDefault)
                                                            .VL_DESC = FormatNumber(isNumero(drProd("ADesc").ToString.Trim), 2)
                                                            ' IND_MOV comes from the row's FISCAL flag: true
                                                            ' gives option 0 and false gives option 1.
                                                            If CBool(drProd("FISCAL")) Then
                                                                .IND_MOV = Format(T_IND_MOV1.TP_0_SemDado, "0")
                                                            Else
                                                                .IND_MOV = Format(T_IND_MOV1.TP_1_SemDado, "0")
                                                            End If
                                                            ' ICMS CST is padded to 3 digits, so "0" becomes
                                                            ' "000".
                                                            .CST_ICMS = ZeroFill(drProd("CST").ToString.Trim, 3)
                                                            .CFOP = drProd("CCFOP").ToString.Trim
                                                            .COD_NAT = ""
                                                            .VL_BC_ICMS = FormatNumber(isNumero(drProd("BCICMS").ToString.Trim), 2)
                                                            .ALIQ_ICMS = FormatNumber(isNumero(drProd("AICMS").ToString.Trim), 2)
                                                            .VL_ICMS = FormatNumber(isNumero(drProd("VICMS").ToString.Trim), 2)
                                                            .VL_BC_ICMS_ST = 0
                                                            .ALIQ_ST = 0
                                                            .VL_ICMS_ST = 0
                                                            .IND_APUR = T_IND_APUR.TP_0_Mensal
                                                            ' IPI is always reported as CST 99 with zero base,
                                                            ' rate and value.
                                                            .CST_IPI = 99
                                                            .COD_ENQ = ""
                                                            .VL_BC_IPI = 0
                                                            .ALIQ_IPI = 0
                                                            .VL_IPI = 0
                                                            Dim VLRTOTAL As Double = Reg_C170.VL_ITEM
                                                            Dim TOTALPIS As Double = 0
                                                            Dim TOTALCOFINS As Double = 0
                                                            ' CSTPIS is used when filled; otherwise the item
                                                            ' falls back to CSTPIS_P.
                                                            CSTGLOBAL = drProd("CSTPIS").ToString.Trim
                                                            If CSTGLOBAL = "" Then CSTGLOBAL = drProd("CSTPIS_P").ToString.Trim
                                                            ' Any CST except 4, including an empty one (Val
                                                            ' gives 0), is reported as taxed CST 01 with the
                                                            ' item value as base. For example, a 200.00 base at
                                                            ' a 7.6 COFINS rate gives 15.20.
                                                            If Val(CSTGLOBAL) <> 4 Then
                                                                .CST_PIS = CByte(Format(T_COD_SIT_PIS.TP_01_OpTribuIncideCofins, "00"))
                                                                .VL_BC_PIS = FormatNumber(Reg_C170.VL_ITEM, 2, vbUseDefault, vbUseDefault, vbUseDefault)
                                                                .CST_COFINS = Format(T_COD_SIT_COFINS.TP_01_OpTribuIncideCofins, "00")
                                                                .VL_BC_COFINS = FormatNumber(Reg_C170.VL_ITEM, 2, vbUseDefault, vbUseDefault, vbUseDefault)
                                                                filtro = "CHAVE = 1107"
                                                                dv.RowFilter = filtro
                                                                If dv.Count > 0 Then
                                                                    ' The rate is looked up again per item and stored as
                                                                    ' ALIQ_PIS; without the key row the item keeps no
                                                                    ' PIS value or rate.
                                                                    TOTALPIS = FormatNumber(.VL_BC_PIS * dv(0).Row("Dados").ToString / 100, 2, vbUseDefault, vbUseDefault, vbUseDefault)
                                                                    .VL_PIS = TOTALPIS
                                                                    .ALIQ_PIS = dv(0).Row("Dados").ToString
                                                                End If
                                                                filtro = "CHAVE = 1109"
                                                                dv.RowFilter = filtro
                                                                If dv.Count > 0 Then
                                                                    TOTALCOFINS = FormatNumber(.VL_BC_COFINS * dv(0).Row("Dados").ToString / 100, 2, vbUseDefault, vbUseDefault, vbUseDefault)
                                                                    .VL_COFINS = TOTALCOFINS
                                                                    .ALIQ_COFINS = dv(0).Row("Dados").ToString
                                                                End If
                                                                ' Taxed items add to the form-level item totals; CST
                                                                ' 04 items add nothing.
                                                                somaValorCofinsItrens += .VL_COFINS
                                                                somaValorPisItens += .VL_PIS
                                                            Else
                                                                ' CST 04 is passed through as read, with zero bases,
                                                                ' rates and taxes.
                                                                .CST_PIS = CSTGLOBAL
                                                                .VL_BC_PIS = 0
                                                                .CST_COFINS = CSTGLOBAL
                                                                .VL_BC_COFINS = 0
                                                                .VL_PIS = 0
                                                                .VL_COFINS = 0
                                                                .ALIQ_PIS = 0
                                                                .ALIQ_COFINS = 0
                                                            End If
                                                            .QUANT_BC_PIS = 0
                                                            .ALIQ_PIS_QUANT = 0
                                                            .QUANT_BC_COFINS = 0
                                                            .ALIQ_COFINS_QUANT = 0
                                                            ' Every item line gets the fixed account code "04".
                                                            .COD_CTA = "04"
                                                        End With
                                                        .Add(Reg_C170)

                                                    Next
                                                End With

                                            Else
                                                'VALORES Exclusivos do C175 NFCE Modelo 65
                                                With .REG_C175
                                                    ' Holds the CST/CFOP pairs already turned into a
                                                    ' C175, so each pair is emitted once.
                                                    Dim lsitCSTCFOP As New List(Of _CSTCFOP)
                                                    'Cria C175 Agrupando CSTPIS / CFOP
                                                    'Faz os totalizadores a partir dos itens
                                                    For Each drProd As DataRow In TMPTABPROD.Rows

                                                        CSTGLOBAL = ""
                                                        CSTGLOBAL = drProd("CSTPIS").ToString.Trim
                                                        If CSTGLOBAL = "" Then CSTGLOBAL = drProd("CSTPIS_P").ToString.Trim

                                                        Dim isPrefixoEast3 As Boolean = False
                                                        ' For a company whose PrefixoNFe is "3", CST 99 and
                                                        ' 08 are reported as 01. The flag makes the sums
                                                        ' below group such rows by CFOP only.
                                                        If DadosEmpresaLogada.PrefixoNFe = "3" Then
                                                            If CSTGLOBAL = "99" OrElse CSTGLOBAL = "08" Then
                                                                CSTGLOBAL = "01"
                                                                isPrefixoEast3 = True
                                                            End If
                                                        End If

                                                        Dim CSTItem As String = CSTGLOBAL
                                                        Dim CCFOPGlobal As String = drProd("CCFOP").ToString

                                                        ' The first row of a CST/CFOP pair creates the C175;
                                                        ' later rows of the same pair are skipped, because
                                                        ' the Compute sums already cover them.
                                                        Dim _ret As _CSTCFOP = lsitCSTCFOP.Find(Function(x) x.CST = CSTItem AndAlso x.CCFOP = CCFOPGlobal)
                                                        If _ret Is Nothing Then
                                                            lsitCSTCFOP.Add(New _CSTCFOP With {.CCFOP = CCFOPGlobal, .CST = CSTItem})
                                                            Dim Reg_C175 As New REGISTRO_C175
                                                            With Reg_C175

                                                                .CFOP = CCFOPGlobal
                                                                'Soma
                                                                vrUnit = 0
                                                                Dim _vunitStr As String
                                                                Dim _DescStr As String
                                                                If Not isPrefixoEast3 Then
                                                                    ' Sums are filtered on the CSTPIS_P column and the
                                                                    ' CFOP, even when the item's CST was read from
                                                                    ' CSTPIS.
                                                                    _vunitStr = TMPTABPROD.Compute("SUM(VUn1)", "CSTPIS_P='" & CSTItem & "' and CCFOP ='" & CCFOPGlobal & "'").ToString

                                                                    _DescStr = TMPTABPROD.Compute("SUM(ADesc)", "CSTPIS_P='" & CSTItem & "' and CCFOP ='" & CCFOPGlobal & "'").ToString
                                                                Else
                                                                    ' For remapped rows, every product with the same
                                                                    ' CFOP is summed, whatever its CST.
                                                                    _vunitStr = TMPTABPROD.Compute("SUM(VUn1)", "CCFOP ='" & CCFOPGlobal & "'").ToString
                                                                    _DescStr = TMPTABPROD.Compute("SUM(ADesc)", "CCFOP ='" & CCFOPGlobal & "'").ToString
                                                                End If
                                                                vrUnit = CDbl(_vunitStr)
                                                                ' VL_OPR is the group's VUn1 total minus its ADesc
                                                                ' total, rounded to 2 places; Compute on no matching
                                                                ' rows gives an empty string, which CDbl rejects.
                                                                Dim TMPVLRTotalItem As Double = FormatNumber(vrUnit - CDbl(_DescStr), 2, vbUseDefault, vbUseDefault, vbUseDefault)
                                                                Dim VALORBASE As Double = TMPVLRTotalItem
                                                                Dim TOTALPIS As Double = 0
                                                                Dim TOTALCOFINS As Double = 0
                                                                .VL_OPR = TMPVLRTotalItem
                                                                filtro = "CHAVE = 1107"
                                                                dv.RowFilter = filtro
                                                                'PISCONFIG

                                                                If dv.Count > 0 Then
                                                                    ' Group tax is the operation value times the rate
                                                                    ' over 100, rounded to 2 places; for example, 100.00
                                                                    ' at 0.65 gives 0.65.
                                                                    TOTALPIS = FormatNumber(TMPVLRTotalItem * dv(0).Row("Dados").ToString / 100, 2, vbUseDefault, vbUseDefault, vbUseDefault)

                                                                    .VL_PIS = TOTALPIS
                                                                    .ALIQ_PIS = dv(0).Row("Dados").ToString
                                                                End If
                                                                filtro = "CHAVE = 1109"
                                                                dv.RowFilter = filtro
                                                                If dv.Count > 0 Then
                                                                    TOTALCOFINS = FormatNumber(TMPVLRTotalItem * dv(0).Row("Dados").ToString / 100, 2, vbUseDefault, vbUseDefault, vbUseDefault)

                                                                    .VL_COFINS = TOTALCOFINS
                                                                    .ALIQ_COFINS = dv(0).Row("Dados").ToString
                                                                End If

                                                                ' Only CST 1 keeps its taxes and gets VL_OPR as both
                                                                ' bases. Any other CST has the rates and taxes set
                                                                ' just above wiped back to zero.
                                                                If Val(CSTGLOBAL) <> 1 Then
                                                                    .VL_BC_PIS = 0
                                                                    .VL_BC_COFINS = 0
                                                                    .ALIQ_PIS = 0
                                                                    .ALIQ_COFINS = 0
                                                                    .VL_COFINS = 0
                                                                    .VL_PIS = 0
                                                                Else
                                                                    .VL_BC_PIS = .VL_OPR
                                                                    .VL_BC_COFINS = .VL_BC_PIS
                                                                End If

                                                                ' The CST string is written as read or remapped, so
                                                                ' "01" and "1" both pass the Val test above but are
                                                                ' stored as given.
                                                                .CST_PIS = CSTGLOBAL
                                                                .CST_COFINS = CSTGLOBAL
                                                                .COD_CTA = "04"
                                                            End With
                                                            .Add(Reg_C175)
                                                        End If

                                                    Next
                                                End With
                                            End If
                                        End If

                                    End With
                                    ' Added for every new note number that reaches this point,
                                    ' including internal returns that skipped all value fields.
                                    .Add(Reg_C100)
                                End With
                            End If
                        End If
                    Next

                End With
                ' The single C010 is added after all sale rows are processed, so it exists even
                ' when no C100 was built.
                .Add(Reg_C010)
            End With

            ' On success the list holds one C010; filters on dv and dvProdutosESV may still be set
            ' for the caller.
            Return LReg_C010

        Catch ex As Exception
            ' The dialog combines the exception text, the C100 count, the CNPJ and any product
            ' detail set before the failure.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message & vbNewLine & "Linha : " & ICont & " - CNPJ :" & CNPJ & vbNewLine & "Detalhes : " & TMPPROD,
                                                                Solar.Core.MessageType.Critical, Solar.Core.MessageButtons.OK, "", "", False, False, "")
            ' After the dialog closes, End terminates the whole application, so the caller never
            ' receives a result or an exception.
            frmModalGlobal.ShowDialog()
            End
        End Try

    End Function

End Class
