' Turns each item of a loaded NF-e into a row of the form's product grid table and adds up the
' note's totals for the summary text boxes. For each item it first finds any internal product and
' supplier-code link. If the note was issued by the logged company, it searches by its own code;
' otherwise it matches the supplier's code in the link view. It then reads the item's PIS, COFINS,
' IPI and ICMS groups by their exact runtime type. Finally it chooses the row state and fills
' quantities, prices and taxes, unless a percentage is set, in which case the price is adjusted
' and taxes are zeroed.
Imports Solar.Core.Formatacao.Util
Imports Solar.Core.Validacao
Imports NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual
Imports NFe.Classes.Informacoes.Detalhe.Tributacao.Federal
Imports NFe.Classes.Informacoes.Total
Imports System.Windows.Forms
Imports Solar.Core
Imports NFe.Classes.Informacoes.Detalhe
Imports System.Xml
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmProdutosImportadosNFe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs _NFe loaded, dtProdutosDGV built with every column written below, and
    ''' dvProdutosVinculo bound to the link table before it runs. Rows are appended to
    ''' dtProdutosDGV, so calling it again without clearing that table duplicates the items.
    ''' </summary>
    Public Sub ImportaXMLTela()

        ' The wait window is closed in both the Catch and the Finally blocks, so no error path
        ' leaves it open.
        Wait.BLL.Wait.Show("Aguarde !!!" & vbNewLine & "Preparando dados para Importação.")

        ' The running totals are declared outside the Try so that the Finally block can still show
        ' them after a failure, covering the items processed up to that point.
        Dim totbaseST As Decimal = 0.0
        Dim totBase As Decimal = 0.0
        Dim totVIPI As Decimal = 0.0
        Dim totVBASEIPI As Decimal = 0.0
        Dim totVicmsSt As Decimal = 0.0
        Dim totVicms As Decimal = 0.0
        Dim TotVFrete As Decimal = 0.0
        Dim TotVDesc As Decimal = 0.0
        Dim TotVOutro As Decimal = 0.0
        Dim TotVSeg As Decimal = 0.0
        Dim TotProd As Decimal = 0.0
        Dim TotVTotal As Decimal = 0.0

        Try


            ' Each det is one item of the note. The loop below keeps their order, so grid rows
            ' follow the XML item order.
            Dim dt As List(Of NFe.Classes.Informacoes.Detalhe.det) = _NFe.infNFe.det


            _ObterRelacaoProdXML = New ObterRelacaoProdXMLBo

            ' dt2 receives the link rows matched for the current item, and dtPRODINDB receives the
            ' internal product row. Both are recreated for every item.
            Dim dt2 As New DataTable

            Dim dtPRODINDB As New DataTable

            ' BuscaPessoa runs before the loop because the supplier branch below filters links by
            ' idPessoa.
            BuscaPessoa()

            ' _ipi is built once and gathers IPI values across items. The grid columns, however,
            ' use the per-item variables.
            Dim _ipi As New IPITrib
            pB.Minimum = 0
            pB.Value = 0
            pB.Step = 1
            pB.Maximum = dgvProdutos.RowCount
            pB.Visible = True
            pB.DisplayFormat = "{0}% Carregando produtos do XML !!!"
            For Each det As NFe.Classes.Informacoes.Detalhe.det In dt

                Dim CProd As Integer = 0
                Dim cpRoDF As String = ""
                ' Assigning Nothing to a Decimal yields 0, so every per-item tax value starts at
                ' zero. An item whose tax groups do not match any case below keeps zeros.
                Dim pAliqPl As Decimal = Nothing
                Dim vICMS As Decimal = Nothing
                Dim vBase As Decimal = Nothing
                Dim vBaseSt As Decimal = Nothing
                Dim pAliqSt As Decimal = Nothing
                Dim vST As Decimal = Nothing
                Dim vBaseCofins As Decimal = Nothing
                Dim vBasePIS As Decimal = Nothing
                Dim Redbase As Decimal = Nothing
                Dim pAliqCofins As Decimal = Nothing
                Dim pAliqIPI As Decimal = Nothing
                Dim vIPI As Decimal = Nothing
                Dim pALiqPis As Decimal = Nothing
                Dim vCofins As Decimal = Nothing
                Dim vPis As Decimal = Nothing
                Dim vBaseIPI As Decimal = Nothing
                ' PIS and COFINS CSTs default to "01" and change only when a PISAliq/PISNT or
                ' COFINSAliq/COFINSNT group is found.
                Dim cstPIs As String = "01"
                Dim cstCOFINS As String = "01"
                ' Recreating both tables per item stops a match from the previous item from
                ' leaking into this one's row state.
                dtPRODINDB = Nothing
                dtPRODINDB = New DataTable
                dt2 = Nothing
                dt2 = New DataTable
                pAliqPl = Nothing
                ' The emitter's CNPJ and then CPF are read in separate Try blocks. A missing value
                ' makes ToString fail, the empty Catch swallows it, and the other document (or "")
                ' is kept. When both are present, the CPF wins.
                Dim cpfCNPPJEMitente As String = ""
                Try
                    If _NFe.infNFe.emit.CNPJ.ToString().Trim() IsNot Nothing Then
                        cpfCNPPJEMitente = _NFe.infNFe.emit.CNPJ.ToString.Trim
                    End If
                Catch ex As Exception

                End Try

                Try

                    If _NFe.infNFe.emit.CPF.ToString().Trim() IsNot Nothing Then
                        cpfCNPPJEMitente = _NFe.infNFe.emit.CPF.ToString.Trim
                    End If
                Catch ex As Exception

                End Try

                ' A match with the logged company's CGC means the note was issued by that company,
                ' so the item's cProd is taken to be the internal product code itself.
                If cpfCNPPJEMitente = DadosEmpresaLogada.CGC.Trim Then
                    Try
                        ' Val reads leading digits only: "123" gives 123, "12A3" gives 12 and
                        ' "ABC" gives 0. The Catch also falls back to 0.
                        CProd = Val(det.prod.cProd)
                    Catch ex As Exception
                        CProd = 0
                    End Try
                    With New ObterRelacaoProdutos_2Bo
                        ' Fetches the internal product with that numeric code. A code with no
                        ' product gives an empty table, which later leads to the "CADASTRAR
                        ' PRODUTO" state.
                        dtPRODINDB = .ObterRelacaoProdutos(LinhaConexao, "", Val(CProd), "", "", "", "", "M", 0, 0, 0, New Nullable(Of Boolean)(False), "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                    End With
                    ' A collection is forced after each product query, here and after the other
                    ' lookups below.
                    GC.Collect()
                    ' Vinculo 
                    cpRoDF = det.prod.cProd
                    ' The link is searched first by internal code and supplier code together.
                    ' Single quotes are doubled for the RowFilter syntax, so a supplier code A'B
                    ' becomes 'A''B'. With cProd "123" the filter reads " CPRod = 123 AND
                    ' CPRodForn ='123'".
                    filtroDVProdutos = " CPRod = " & Val(CProd) & " AND  CPRodForn ='" & cpRoDF.Replace("'", "''") & "'"
                    dvProdutosVinculo.RowFilter = filtroDVProdutos
                    If dvProdutosVinculo.Count > 0 Then
                        dt2 = dvProdutosVinculo.ToTable
                    Else
                        ' Fallback: when no link has both codes, any link with this supplier code
                        ' is accepted, whatever internal product it points to.
                        dvProdutosVinculo.RowFilter = ""
                        filtroDVProdutos = " CPRodForn = '" & cpRoDF.Replace("'", "''") & "'"
                        dvProdutosVinculo.RowFilter = filtroDVProdutos
                        If dvProdutosVinculo.Count > 0 Then
                            dt2 = dvProdutosVinculo.ToTable
                        End If
                    End If
                    ' The shared view is left unfiltered so that later items and other code using
                    ' dvProdutosVinculo see every link.
                    dvProdutosVinculo.RowFilter = ""
                Else
                    ' For notes from other emitters, the supplier's item code is kept as typed. It
                    ' is used for the link filter and, when nothing matches, as CProdForn and Ref
                    ' of the new row.
                    cpRoDF = det.prod.cProd

                    ' Without a known supplier (idPessoa not above zero) no link is searched, dt2
                    ' stays empty, and the item ends in the "CADASTRAR PRODUTO" state.
                    If idPessoa > 0 Then
                        filtroDVProdutos = "ID= " & idPessoa & " AND  CPRodForn ='" & cpRoDF.Replace("'", "''") & "'"
                        dvProdutosVinculo.RowFilter = filtroDVProdutos
                        If dvProdutosVinculo.Count > 0 Then
                            dvProdutosVinculo.RowFilter = filtroDVProdutos
                            If dvProdutosVinculo.Count > 0 Then
                                dt2 = dvProdutosVinculo.ToTable
                            End If
                        End If
                        dvProdutosVinculo.RowFilter = ""
                    End If

                    With New ObterRelacaoProdutos_2Bo
                        ' The internal product is fetched only when a link was found, using the
                        ' CProd stored in that link and extracted by PegaNUmerodeumaString. So in
                        ' this branch dtPRODINDB is filled only together with dt2.
                        If dt2.Rows.Count > 0 Then
                            CProd = PegaNUmerodeumaString(dt2.Rows(0)("CProd").ToString.Trim)
                            dtPRODINDB = .ObterRelacaoProdutos(LinhaConexao, "", CProd, "", "", "", "", "M", 0, 0, 0, New Nullable(Of Boolean)(False), "", "", "", Nothing, New Nullable(Of Boolean)(True), True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                        End If
                    End With
                    GC.Collect()
                End If

                rowNew = dtProdutosDGV.NewRow

                ' tot is a new ICMSTot per item. Its vBC, vICMS, vBCST and vST fields therefore
                ' hold only this item's values once the ICMS branches below add to them.
                Dim tot As New ICMSTot
                ' These sums cover every item of the note and are recomputed on each pass. Absent
                ' optional values (vDesc, vSeg, vOutro, vFrete, vTotTrib) count as 0 through
                ' If(..., 0D).
                tot.vProd = dt.Sum(Function(p) p.prod.vProd)
                tot.vNF = dt.Sum(Function(p) p.prod.vProd) - dt.Sum(Function(p) If(p.prod.vDesc, 0D))
                tot.vDesc = dt.Sum(Function(p) If(p.prod.vDesc, 0D))
                tot.vSeg = dt.Sum(Function(p) If(p.prod.vSeg, 0D))
                tot.vOutro = dt.Sum(Function(p) If(p.prod.vOutro, 0D))
                tot.vFrete = dt.Sum(Function(p) If(p.prod.vFrete, 0D))
                tot.vTotTrib = dt.Sum(Function(p) If(p.imposto.vTotTrib, 0D))


                ' cst and iCMSORIG are set by whichever ICMS branch below matches the item. They
                ' stay "" when no listed type matches.
                Dim cst As String = ""
                Dim iCMSORIG As String = ""
                ' A Select Case True with one Case acts as an If. It runs only when the item has a
                ' PIS group of exact type PISAliq, and copies its rate, value and base.
                Select Case True

                    Case det.imposto.PIS IsNot Nothing AndAlso det.imposto.PIS.TipoPIS.GetType() Is GetType(PISAliq)


                        pALiqPis = CType(det.imposto.PIS.TipoPIS, PISAliq).pPIS
                        vPis = CType(det.imposto.PIS.TipoPIS, PISAliq).vPIS
                        vBasePIS = CType(det.imposto.PIS.TipoPIS, PISAliq).vBC
                        ' The item's CST is not copied. The form's _CSTPADRAOpIS is used instead,
                        ' and the same field also feeds cstCOFINS below.
                        cstPIs = _CSTPADRAOpIS

                End Select

                Select Case True

                    Case det.imposto.COFINS IsNot Nothing AndAlso det.imposto.COFINS.TipoCOFINS.GetType() Is GetType(COFINSAliq)

                        pAliqCofins = CType(det.imposto.COFINS.TipoCOFINS, COFINSAliq).pCOFINS
                        vCofins = CType(det.imposto.COFINS.TipoCOFINS, COFINSAliq).vCOFINS
                        vBaseCofins = CType(det.imposto.COFINS.TipoCOFINS, COFINSAliq).vBC
                        cstCOFINS = _CSTPADRAOpIS

                End Select

                ' A non-taxed PIS group (PISNT) forces rate, value and base to zero while still
                ' replacing the default CST.
                If det.imposto.PIS IsNot Nothing AndAlso det.imposto.PIS.TipoPIS.GetType() Is GetType(PISNT) Then

                    pALiqPis = 0
                    vPis = 0
                    vBasePIS = 0
                    cstPIs = _CSTPADRAOpIS

                End If

                If det.imposto.COFINS IsNot Nothing AndAlso det.imposto.COFINS.TipoCOFINS.GetType() Is GetType(COFINSNT) Then
                    pAliqCofins = 0
                    vCofins = 0
                    vBaseCofins = 0
                    cstCOFINS = _CSTPADRAOpIS

                End If


                ' GetType() Is GetType(...) is an exact type test, so only an IPITrib group fills
                ' the IPI values; other IPI types leave them at zero.
                If det.imposto.IPI IsNot Nothing AndAlso det.imposto.IPI.TipoIPI.GetType() Is GetType(IPITrib) Then

                    _ipi.vIPI = If(_ipi.vIPI + CType(det.imposto.IPI.TipoIPI, IPITrib).vIPI, 0D)
                    _ipi.vBC = If(_ipi.vBC + CType(det.imposto.IPI.TipoIPI, IPITrib).vBC, 0D)
                    ' A null base, rate or value in the XML becomes 0 through If(..., 0D).
                    vBaseIPI = If(CType(det.imposto.IPI.TipoIPI, IPITrib).vBC, 0D)
                    pAliqIPI = If(CType(det.imposto.IPI.TipoIPI, IPITrib).pIPI, 0D)
                    vIPI = If(CType(det.imposto.IPI.TipoIPI, IPITrib).vIPI, 0D)

                End If

                ' The own-ICMS values are reset before the type checks. Types that do not touch
                ' them (ICMS30, ICMS60 and the Simples Nacional 101, 102, 201, 202 and 500 codes)
                ' thus show zero base, rate and value.
                pAliqPl = 0
                vBase = 0
                vICMS = 0

                ' Exactly one of the following type checks matches a given item. det.imposto.ICMS
                ' must be present, otherwise this line throws, the outer Catch ends the loop and
                ' no further items are added.
                If det.imposto.ICMS.TipoICMS.GetType() Is GetType(ICMS00) Then
                    iCMSORIG = CType(det.imposto.ICMS.TipoICMS, ICMS00).orig
                    cst = "00"
                    pAliqPl = 0

                    ' The Try turns any failure reading the base, value or rate into a zero
                    ' addition. Because tot is fresh, vBase and vICMS then equal this item's own
                    ' base and tax.
                    Try
                        tot.vBC = tot.vBC + CType(det.imposto.ICMS.TipoICMS, ICMS00).vBC
                        tot.vICMS = tot.vICMS + CType(det.imposto.ICMS.TipoICMS, ICMS00).vICMS
                        pAliqPl = CType(det.imposto.ICMS.TipoICMS, ICMS00).pICMS

                    Catch ex As Exception
                        tot.vBC = tot.vBC + 0.0
                        tot.vICMS = tot.vICMS + 0.0
                    End Try
                    vBase = tot.vBC
                    vICMS = tot.vICMS
                End If

                If det.imposto.ICMS.TipoICMS.GetType() Is GetType(ICMS10) Then

                    iCMSORIG = CType(det.imposto.ICMS.TipoICMS, ICMS10).orig
                    cst = "10"
                    pAliqPl = 0
                    vBase = 0
                    vICMS = 0

                    Try
                        tot.vBC = tot.vBC + CType(det.imposto.ICMS.TipoICMS, ICMS10).vBC
                        tot.vICMS = tot.vICMS + CType(det.imposto.ICMS.TipoICMS, ICMS10).vICMS
                        pAliqPl = CType(det.imposto.ICMS.TipoICMS, ICMS10).pICMS


                    Catch ex As Exception
                        tot.vBC = tot.vBC + 0.0
                        tot.vICMS = tot.vICMS + 0.0
                    End Try

                    vBase = tot.vBC
                    vICMS = tot.vICMS


                    Try

                        tot.vBCST = tot.vBCST + CType(det.imposto.ICMS.TipoICMS, ICMS10).vBCST
                        tot.vST = tot.vST + CType(det.imposto.ICMS.TipoICMS, ICMS10).vICMSST

                    Catch ex As Exception
                        tot.vBCST = tot.vBCST + 0.0
                        tot.vST = tot.vST + 0.0
                    End Try
                    vBaseSt = tot.vBCST
                    vST = tot.vST
                End If
                ' ICMS20 also records the base reduction percentage. Going through CStr and CDec
                ' means a missing or unreadable pRedBC falls to 0 in the Catch.
                If det.imposto.ICMS.TipoICMS.GetType() Is GetType(ICMS20) Then

                    iCMSORIG = CType(det.imposto.ICMS.TipoICMS, ICMS20).orig
                    cst = "20"
                    pAliqPl = 0

                    Try

                        tot.vBC = tot.vBC + CType(det.imposto.ICMS.TipoICMS, ICMS20).vBC
                        tot.vICMS = tot.vICMS + CType(det.imposto.ICMS.TipoICMS, ICMS20).vICMS
                        pAliqPl = CType(det.imposto.ICMS.TipoICMS, ICMS20).pICMS


                    Catch ex As Exception
                        tot.vBC = tot.vBC + 0.0
                        tot.vICMS = tot.vICMS + 0.0
                    End Try

                    vBase = tot.vBC
                    vICMS = tot.vICMS

                    Try

                        Redbase = CDec(CStr(CType(det.imposto.ICMS.TipoICMS, ICMS20).pRedBC))

                    Catch ex As Exception
                        Redbase = 0
                    End Try

                End If

                If det.imposto.ICMS.TipoICMS.GetType() Is GetType(ICMS30) Then

                    iCMSORIG = CType(det.imposto.ICMS.TipoICMS, ICMS30).orig
                    cst = "30"
                    Try
                        tot.vBCST = tot.vBC + CType(det.imposto.ICMS.TipoICMS, ICMS30).vBCST

                        tot.vST = tot.vICMS + CType(det.imposto.ICMS.TipoICMS, ICMS30).vICMSST

                    Catch ex As Exception
                        tot.vBCST = tot.vBC + 0.0
                        tot.vST = tot.vICMS + 0.0

                    End Try
                    vBaseSt = tot.vBCST
                    vST = tot.vST

                End If

                ' ICMS40 and ICMS51 keep only origin and CST. The own-ICMS fields are explicitly
                ' zeroed.
                If det.imposto.ICMS.TipoICMS.GetType() Is GetType(ICMS40) Then

                    iCMSORIG = CType(det.imposto.ICMS.TipoICMS, ICMS40).orig
                    cst = "40"
                    pAliqPl = 0
                    vBase = 0
                    vICMS = 0

                End If

                If det.imposto.ICMS.TipoICMS.GetType() Is GetType(ICMS51) Then

                    iCMSORIG = CType(det.imposto.ICMS.TipoICMS, ICMS51).orig
                    cst = "51"
                    pAliqPl = 0
                    vBase = 0
                    vICMS = 0


                End If


                ' For ICMS60 only origin and CST are taken. Base, ICMS and ST stay zero.
                If det.imposto.ICMS.TipoICMS.GetType() Is GetType(ICMS60) Then

                    iCMSORIG = CType(det.imposto.ICMS.TipoICMS, ICMS60).orig
                    cst = "60"

                End If
                ' ICMS70 zeroes the own ICMS values and takes only the substitution base and
                ' value.
                If det.imposto.ICMS.TipoICMS.GetType() Is GetType(ICMS70) Then
                    iCMSORIG = CType(det.imposto.ICMS.TipoICMS, ICMS70).orig
                    cst = "70"
                    pAliqPl = 0
                    vBase = 0
                    vICMS = 0

                    Try
                        tot.vBCST = tot.vBCST + CType(det.imposto.ICMS.TipoICMS, ICMS70).vBCST

                        tot.vST = tot.vST + CType(det.imposto.ICMS.TipoICMS, ICMS70).vICMSST

                    Catch ex As Exception
                        tot.vBCST = tot.vBCST + 0.0

                        tot.vST = tot.vST + 0.0

                    End Try
                    vBaseSt = tot.vBCST
                    vST = tot.vST

                End If
                ' ICMS90 may carry both groups, so own ICMS and ST are read in separate Try
                ' blocks. A failure in one does not discard the other.
                If det.imposto.ICMS.TipoICMS.GetType() Is GetType(ICMS90) Then

                    iCMSORIG = CType(det.imposto.ICMS.TipoICMS, ICMS90).orig
                    cst = "90"
                    pAliqPl = 0

                    Try

                        tot.vBC = tot.vBC + CType(det.imposto.ICMS.TipoICMS, ICMS90).vBC
                        tot.vICMS = tot.vICMS + CType(det.imposto.ICMS.TipoICMS, ICMS90).vICMS
                        pAliqPl = CType(det.imposto.ICMS.TipoICMS, ICMS90).pICMS

                    Catch ex As Exception
                        tot.vBC = tot.vBC + 0.0

                        tot.vICMS = tot.vICMS + 0.0
                    End Try

                    vBase = tot.vBC
                    vICMS = tot.vICMS

                    Try

                        tot.vBCST = tot.vBCST + CType(det.imposto.ICMS.TipoICMS, ICMS90).vBCST

                        tot.vST = tot.vST + CType(det.imposto.ICMS.TipoICMS, ICMS90).vICMSST

                    Catch ex As Exception
                        tot.vBCST = tot.vBCST + 0.0

                        tot.vST = tot.vST + 0.0
                    End Try
                    vBaseSt = tot.vBCST
                    vST = tot.vST

                End If


                If det.imposto.ICMS.TipoICMS.GetType() Is GetType(ICMSSN101) Then

                    iCMSORIG = CType(det.imposto.ICMS.TipoICMS, ICMSSN101).orig
                    cst = "101"
                End If
                If det.imposto.ICMS.TipoICMS.GetType() Is GetType(ICMSSN102) Then

                    iCMSORIG = CType(det.imposto.ICMS.TipoICMS, ICMSSN102).orig
                    cst = "102"

                End If

                If det.imposto.ICMS.TipoICMS.GetType() Is GetType(ICMSSN201) Then
                    iCMSORIG = CType(det.imposto.ICMS.TipoICMS, ICMSSN201).orig
                    cst = "201"

                    Try

                        tot.vBCST = tot.vBCST + CType(det.imposto.ICMS.TipoICMS, ICMSSN201).vBCST

                        tot.vST = tot.vST + CType(det.imposto.ICMS.TipoICMS, ICMSSN201).vICMSST

                    Catch ex As Exception
                        tot.vBCST = tot.vBCST + 0.0
                        tot.vST = tot.vST + 0.0
                    End Try
                    vBaseSt = tot.vBCST
                    vST = tot.vST

                End If
                If det.imposto.ICMS.TipoICMS.GetType() Is GetType(ICMSSN202) Then
                    iCMSORIG = CType(det.imposto.ICMS.TipoICMS, ICMSSN202).orig
                    cst = "202"

                    Try

                        tot.vBCST = tot.vBCST + CType(det.imposto.ICMS.TipoICMS, ICMSSN202).vBCST

                        tot.vST = tot.vST + CType(det.imposto.ICMS.TipoICMS, ICMSSN202).vICMSST

                    Catch ex As Exception
                        tot.vBCST = tot.vBCST + 0.0
                        tot.vST = tot.vST + 0.0
                    End Try
                    vBaseSt = tot.vBCST
                    vST = tot.vST

                End If
                If det.imposto.ICMS.TipoICMS.GetType() Is GetType(ICMSSN500) Then

                    iCMSORIG = CType(det.imposto.ICMS.TipoICMS, ICMSSN500).orig
                    cst = "500"

                End If
                ' SN900 reads own ICMS and ST in separate Try blocks, like ICMS90, and copies the
                ' tot fields into the row variables.
                If det.imposto.ICMS.TipoICMS.GetType() Is GetType(ICMSSN900) Then

                    iCMSORIG = CType(det.imposto.ICMS.TipoICMS, ICMSSN900).orig
                    cst = "900"
                    pAliqPl = 0


                    Try

                        tot.vBC = tot.vBC + CType(det.imposto.ICMS.TipoICMS, ICMSSN900).vBC
                        tot.vICMS = tot.vICMS + CType(det.imposto.ICMS.TipoICMS, ICMSSN900).vICMS
                        pAliqPl = CType(det.imposto.ICMS.TipoICMS, ICMSSN900).pICMS

                    Catch ex As Exception
                        tot.vBC = tot.vBC + 0.0
                        tot.vICMS = tot.vICMS + 0.0

                    End Try

                    vBaseSt = tot.vBCST
                    vST = tot.vST

                    Try


                        tot.vBCST = tot.vBCST + CType(det.imposto.ICMS.TipoICMS, ICMSSN900).vBCST

                        tot.vST = tot.vST + CType(det.imposto.ICMS.TipoICMS, ICMSSN900).vICMSST

                    Catch ex As Exception
                        tot.vBCST = tot.vBCST + 0.0
                        tot.vST = tot.vST + 0.0
                    End Try

                    vBase = tot.vBC
                    vICMS = tot.vICMS

                End If


                ' The row's AlterarQQEmb flag mirrors the chkAlterarQQEmb box at load time. Later
                ' changes to the box do not update rows already built.
                rowNew("AlterarQQEmb") = False

                If chkAlterarQQEmb.Checked = True Then

                    rowNew("AlterarQQEmb") = True

                End If
                Dim _QEmb As Double = 0

                ' Row state comes from which lookups found data. Link and product give "DELETAR
                ' VÍNCULO". Link only gives "ESCOLHA", then a new product lookup. Product only
                ' gives "VINCULAR NOVO". Neither gives "CADASTRAR PRODUTO". Cadastrar starts False
                ' in every state.
                If dt2.Rows.Count > 0 Or dtPRODINDB.Rows.Count > 0 Then

                    If dt2.Rows.Count > 0 AndAlso dtPRODINDB.Rows.Count > 0 Then

                        rowNew("deletarvinculo") = "DELETAR VÍNCULO" 'Apagar toda relação de vinculo com o produto
                        rowNew("Cadastrar") = False
                        ' Product data comes from the registered product, while CProdForn comes
                        ' from the matched link row.
                        rowNew("CProdForn") = dt2.Rows(0)("CprodForn").ToString
                        rowNew("CProd") = dtPRODINDB.Rows(0)("CProd").ToString
                        rowNew("CGru") = ZeroFill(dtPRODINDB.Rows(0)("CGru").ToString, 3)
                        rowNew("CSub") = ZeroFill(dtPRODINDB.Rows(0)("CSub").ToString, 3)
                        rowNew("CSec") = ZeroFill(dtPRODINDB.Rows(0)("CSec").ToString, 3)
                        rowNew("Ref") = dtPRODINDB.Rows(0)("Ref").ToString
                        rowNew("NCM") = dtPRODINDB.Rows(0)("NCM").ToString
                        rowNew("NProd") = dtPRODINDB.Rows(0)("NProd").ToString.ToUpper
                        rowNew("UN") = dtPRODINDB.Rows(0)("UN").ToString

                        ' CEST is taken from the product's RETVD column. When that is blank, the
                        ' item's CEST from the XML is used.
                        rowNew("CEST") = dtPRODINDB.Rows(0)("RETVD").ToString

                        If rowNew("CEST").ToString.Trim = "" Then
                            If Not IsNothing(det.prod.CEST) Then
                                rowNew("CEST") = det.prod.CEST
                            End If
                        End If

                        ' From here on cst holds the registered product's CST instead of the XML
                        ' code. It drives the CEST fallback below and the later CSTCad and final
                        ' CEST steps.
                        cst = dtPRODINDB.Rows(0)("CST").ToString

                        ' Val drops leading zeros, so "060" becomes 60. For these CSTs a
                        ' still-blank CEST is filled by RelacionaCestNCM from the row's NCM; other
                        ' CSTs keep a blank CEST.
                        Select Case Val(cst)

                            Case 10, 30, 60, 90, 70, 201, 202, 203, 500

                                If rowNew("CEST").ToString.Trim = "" Then
                                    rowNew("CEST") = RelacionaCestNCM(rowNew("NCM").ToString.Trim)

                                End If

                            Case 900

                                If rowNew("CEST").ToString.Trim = "" Then
                                    rowNew("CEST") = RelacionaCestNCM(rowNew("NCM").ToString.Trim)

                                End If

                        End Select


                        ' The ANP column is filled from the product row's CprodForn column.
                        rowNew("ANP") = dtPRODINDB.Rows(0)("CprodForn").ToString
                        ' ZeroFill pads the registered CST to three characters, so "60" is stored
                        ' as "060".
                        rowNew("cst") = ZeroFill(dtPRODINDB.Rows(0)("cst").ToString, 3)
                        rowNew("CMC") = dtPRODINDB.Rows(0)("CMC").ToString


                        ' The registered origin has priority. The ICMS group's orig from the XML
                        ' fills it only when the product has none.
                        rowNew("orig") = dtPRODINDB.Rows(0)("orig_MERC").ToString
                        If rowNew("orig").ToString.Trim = "" Then

                            rowNew("orig") = iCMSORIG

                        End If
                    ElseIf dt2.Rows.Count > 0 Then


                        ' "ESCOLHA" is only an initial value. It is overwritten below with
                        ' "DELETAR VÍNCULO" when the linked product exists, or "CADASTRAR PRODUTO"
                        ' when it does not.
                        rowNew("deletarvinculo") = "ESCOLHA"

                        rowNew("Cadastrar") = False

                        With New ObterRelacaoProdutos_2Bo
                            ' The product is looked up again by the CProd stored in the link row.
                            ' In the own-emitter path dtPRODINDB was empty because no product had
                            ' the note's code.
                            dtPRODINDB = .ObterRelacaoProdutos(LinhaConexao, "", Val(dt2.Rows(0)("CProd").ToString), "", "", "", "", "M", 0, 0, 0, New Nullable(Of Boolean)(False), "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                        End With
                        GC.Collect()

                        If dtPRODINDB.Rows.Count > 0 Then

                            rowNew("deletarvinculo") = "DELETAR VÍNCULO" 'Apagar toda relação de vinculo com o produto
                            rowNew("CProdForn") = dt2.Rows(0)("CprodForn").ToString
                            rowNew("CProd") = dtPRODINDB.Rows(0)("CProd").ToString
                            rowNew("CGru") = ZeroFill(dtPRODINDB.Rows(0)("CGru").ToString, 3)
                            rowNew("CSub") = ZeroFill(dtPRODINDB.Rows(0)("CSub").ToString, 3)
                            rowNew("CSec") = ZeroFill(dtPRODINDB.Rows(0)("CSec").ToString, 3)
                            rowNew("Ref") = dtPRODINDB.Rows(0)("Ref").ToString
                            rowNew("NCM") = dtPRODINDB.Rows(0)("NCM").ToString
                            rowNew("NProd") = dtPRODINDB.Rows(0)("NProd").ToString.ToUpper
                            rowNew("UN") = dtPRODINDB.Rows(0)("UN").ToString

                            rowNew("CEST") = dtPRODINDB.Rows(0)("RETVD").ToString

                            If rowNew("CEST").ToString.Trim = "" Then
                                If Not IsNothing(det.prod.CEST) Then
                                    rowNew("CEST") = det.prod.CEST
                                End If
                            End If


                            cst = dtPRODINDB.Rows(0)("CST").ToString

                            Select Case Val(cst)

                                Case 10, 30, 60, 90, 70, 201, 202, 203, 500

                                    If rowNew("CEST").ToString.Trim = "" Then
                                        rowNew("CEST") = RelacionaCestNCM(rowNew("NCM").ToString.Trim)

                                    End If

                                Case 900

                                    If rowNew("CEST").ToString.Trim = "" Then
                                        rowNew("CEST") = RelacionaCestNCM(rowNew("NCM").ToString.Trim)

                                    End If

                            End Select

                            rowNew("ANP") = dtPRODINDB.Rows(0)("CprodForn").ToString

                            rowNew("cst") = ZeroFill(dtPRODINDB.Rows(0)("cst").ToString, 3)
                            rowNew("CMC") = dtPRODINDB.Rows(0)("CMC").ToString

                            rowNew("orig") = dtPRODINDB.Rows(0)("orig_MERC").ToString
                            If rowNew("orig").ToString.Trim = "" Then

                                rowNew("orig") = iCMSORIG

                            End If
                        Else

                            ' The link points to a product that no longer exists, so the row is
                            ' built from the XML item as a new product. CProd stays empty and Ref
                            ' repeats the supplier code.
                            rowNew("deletarvinculo") = "CADASTRAR PRODUTO" 'não cadastrar nenhum produto.
                            rowNew("Cadastrar") = False

                            rowNew("CProdForn") = cpRoDF
                            rowNew("CProd") = ""
                            rowNew("Ref") = cpRoDF
                            rowNew("NCM") = det.prod.NCM
                            rowNew("NProd") = det.prod.xProd.ToUpper
                            rowNew("UN") = det.prod.uCom

                            rowNew("CEST") = det.prod.CEST


                            ' Here cst is still the code derived from the XML ICMS type, for
                            ' example "10" or "201". So the CEST fallback depends on the note's
                            ' own tax type.
                            Select Case Val(cst)

                                Case 10, 30, 60, 90, 70, 201, 202, 203, 500

                                    If rowNew("CEST").ToString.Trim = "" Then
                                        rowNew("CEST") = RelacionaCestNCM(rowNew("NCM").ToString.Trim)

                                    End If

                                Case 900

                                    If rowNew("CEST").ToString.Trim = "" Then
                                        rowNew("CEST") = RelacionaCestNCM(rowNew("NCM").ToString.Trim)

                                    End If

                            End Select


                            rowNew("ANP") = ""
                            ' XML codes shorter than three characters are zero-filled: "00"
                            ' becomes "000" and "10" becomes "010". Three-digit Simples codes such
                            ' as "101" are kept as they are.
                            rowNew("cst") = If(cst.ToString.Length < 3, ZeroFill(cst, 3), cst)
                            rowNew("CMC") = 0
                            rowNew("orig") = iCMSORIG
                        End If


                    ElseIf dtPRODINDB.Rows.Count > 0 Then

                        ' Reached only in the own-emitter path, where a product has the note's
                        ' code but no link row was found. CProdForn takes the XML code so that a
                        ' link can be created.
                        rowNew("deletarvinculo") = "VINCULAR NOVO" 'NENHUM VINCULO, ENTÂO VLICUAR.
                        rowNew("Cadastrar") = False
                        rowNew("CProdForn") = cpRoDF
                        rowNew("CProd") = dtPRODINDB.Rows(0)("CProd").ToString
                        rowNew("CGru") = ZeroFill(dtPRODINDB.Rows(0)("CGru").ToString, 3)
                        rowNew("CSub") = ZeroFill(dtPRODINDB.Rows(0)("CSub").ToString, 3)
                        rowNew("CSec") = ZeroFill(dtPRODINDB.Rows(0)("CSec").ToString, 3)
                        rowNew("Ref") = dtPRODINDB.Rows(0)("Ref").ToString
                        rowNew("NCM") = dtPRODINDB.Rows(0)("NCM").ToString
                        rowNew("NProd") = dtPRODINDB.Rows(0)("NProd").ToString.ToUpper
                        rowNew("UN") = dtPRODINDB.Rows(0)("UN").ToString

                        rowNew("CEST") = dtPRODINDB.Rows(0)("RETVD").ToString

                        If rowNew("CEST").ToString.Trim = "" Then
                            If Not IsNothing(det.prod.CEST) Then
                                rowNew("CEST") = det.prod.CEST
                            End If

                        End If

                        cst = dtPRODINDB.Rows(0)("CST").ToString

                        Select Case Val(cst)

                            Case 10, 30, 60, 90, 70, 201, 202, 203, 500

                                If rowNew("CEST").ToString.Trim = "" Then
                                    rowNew("CEST") = RelacionaCestNCM(rowNew("NCM").ToString.Trim)

                                End If

                            Case 900

                                If rowNew("CEST").ToString.Trim = "" Then
                                    rowNew("CEST") = RelacionaCestNCM(rowNew("NCM").ToString.Trim)

                                End If


                        End Select


                        rowNew("ANP") = dtPRODINDB.Rows(0)("CprodForn").ToString

                        rowNew("cst") = ZeroFill(dtPRODINDB.Rows(0)("cst").ToString, 3)
                        rowNew("CMC") = dtPRODINDB.Rows(0)("CMC").ToString


                        rowNew("orig") = dtPRODINDB.Rows(0)("orig_MERC").ToString
                        If rowNew("orig").ToString.Trim = "" Then

                            rowNew("orig") = iCMSORIG

                        End If


                    End If

                Else


                    rowNew("deletarvinculo") = "CADASTRAR PRODUTO" 'não cadastrar nenhum produto.
                    rowNew("Cadastrar") = False

                    rowNew("CProdForn") = cpRoDF
                    rowNew("CProd") = ""
                    rowNew("Ref") = cpRoDF
                    rowNew("NCM") = det.prod.NCM
                    rowNew("NProd") = det.prod.xProd.ToUpper
                    rowNew("UN") = det.prod.uCom

                    rowNew("CEST") = det.prod.CEST


                    Select Case Val(cst)

                        Case 10, 30, 60, 90, 70, 201, 202, 203, 500

                            If rowNew("CEST").ToString.Trim = "" Then
                                rowNew("CEST") = RelacionaCestNCM(rowNew("NCM").ToString.Trim)

                            End If

                        Case 900

                            If rowNew("CEST").ToString.Trim = "" Then
                                rowNew("CEST") = RelacionaCestNCM(rowNew("NCM").ToString.Trim)

                            End If

                    End Select


                    rowNew("ANP") = ""
                    rowNew("cst") = If(cst.ToString.Length < 3, ZeroFill(cst, 3), cst)
                    rowNew("CMC") = 0
                    rowNew("orig") = iCMSORIG
                End If

                ' With CheckBox1 checked, the registration CST comes from the first three
                ' characters of txtCTri. For example, "060 ..." gives Val("060") = 60. Otherwise
                ' it copies the row's cst.
                If CheckBox1.Checked = True Then

                    rowNew("CSTCad") = Val(ExtencaoSolar.Left(txtCTri.Text.Trim, 3))

                Else

                    rowNew("CSTCad") = rowNew("cst")

                End If

                ' This last pass runs for every row whatever its state, so each row with a
                ' substitution-type CST ends up with a CEST when RelacionaCestNCM can supply one.
                Select Case Val(cst)

                    Case 10, 30, 60, 90, 70, 201, 202, 203, 500

                        If rowNew("CEST").ToString.Trim = "" Then
                            rowNew("CEST") = RelacionaCestNCM(rowNew("NCM").ToString.Trim)

                        End If

                    Case 900

                        If rowNew("CEST").ToString.Trim = "" Then
                            rowNew("CEST") = RelacionaCestNCM(rowNew("NCM").ToString.Trim)

                        End If


                End Select


                ' The ID column is always 0 at load time.
                rowNew("ID") = 0 ' Inclui aqui pois irei inserir pelo Frm de Cadastro caso vincule seja uma nova NFe

                ' The packaging quantity is read only when a registered product with a positive
                ' CProd was found. Otherwise _QEmb stays 0.
                If Not dtPRODINDB Is Nothing Then
                    If dtPRODINDB.Rows.Count > 0 Then

                        If Val(dtPRODINDB.Rows(0)("CProd").ToString) > 0 Then

                            _QEmb = dtPRODINDB.Rows(0)("QEmb").ToString

                        End If

                    End If

                End If

                ' A zero packaging quantity is stored as "1,00", meaning one unit per package. The
                ' comma-decimal string must parse back as 1 in the CDbl check below.
                If _QEmb = 0 Then
                    rowNew("QEmb") = "1,00"
                Else
                    rowNew("QEmb") = FormatNumber(_QEmb, 2)
                End If

                ' __________________________________Quantidades _____________________________________
                If percentualAplicar = 0 Then

                    ' With no percentage, prices follow the XML. For QEmb 1, Qtrib equals qCom.
                    ' For QEmb 6 and vUnCom 12, Qtrib becomes 6,0000 and vUnCom 12 / 6 = 2 with
                    ' ten decimals. VUnTrib repeats vUnCom rounded to four places.
                    If CDbl(rowNew("QEmb")) = 1 Then

                        rowNew("qCOM") = FormatNumber(Convert.ToDouble(det.prod.qCom), 4)

                        rowNew("Qtrib") = FormatNumber(rowNew("qCOM"), 4)
                        rowNew("vUnCom") = FormatNumber(Convert.ToDouble(det.prod.vUnCom), 10)

                        rowNew("VUnTrib") = FormatNumber(CDbl(rowNew("vUnCom")), 4)

                    Else

                        rowNew("qCOM") = FormatNumber(Convert.ToDouble(det.prod.qCom), 4)
                        rowNew("Qtrib") = FormatNumber(rowNew("QEmb"), 4)
                        rowNew("vUnCom") = FormatNumber(Convert.ToDouble(det.prod.vUnCom) / CDbl(rowNew("QEmb")), 10)
                        rowNew("VUnTrib") = FormatNumber(CDbl(rowNew("vUnCom")), 4)

                    End If

                    ' vProd keeps the XML value at ten decimals, while TotProd adds it rounded to
                    ' two. Every total below likewise sums the two-decimal form of each row value.
                    rowNew("vProd") = FormatNumber(Convert.ToDouble(det.prod.vProd), 10)

                    TotProd = TotProd + CDec(FormatNumber(rowNew("vProd"), 2))

                    rowNew("CFOP") = det.prod.CFOP
                    rowNew("uTrib") = det.prod.uTrib
                    ' A missing nullable value makes the comparison Nothing, which If treats as
                    ' false, so absent freight, discount, insurance or other charges become 0.
                    rowNew("vFrete") = If(det.prod.vFrete > 0, FormatNumber(Convert.ToDouble(det.prod.vFrete.Value), 2), 0)
                    rowNew("vDesc") = If(det.prod.vDesc > 0, FormatNumber(Convert.ToDouble(det.prod.vDesc.Value), 2), 0)
                    rowNew("vSeg") = If(det.prod.vSeg > 0, FormatNumber(Convert.ToDouble(det.prod.vSeg.Value), 2), 0)
                    rowNew("vOutro") = If(det.prod.vOutro > 0, FormatNumber(Convert.ToDouble(det.prod.vOutro.Value), 2), 0)

                    TotVFrete = TotVFrete + CDec(FormatNumber(rowNew("vFrete"), 2))
                    TotVDesc = TotVDesc + CDec(FormatNumber(rowNew("vDesc"), 2))
                    TotVSeg = TotVSeg + CDec(FormatNumber(rowNew("vSeg"), 2))
                    TotVOutro = TotVOutro + CDec(FormatNumber(rowNew("vOutro"), 2))

                    rowNew("MI") = 0 ' Não sei o que ele é, por enquanto zero
                    rowNew("indTot") = "1"

                    rowNew("vBC") = FormatNumber(Convert.ToDouble(vBase), 2)
                    rowNew("pICMS") = FormatNumber(Convert.ToDouble(pAliqPl), 2)
                    rowNew("vBCST") = FormatNumber(Convert.ToDouble(vBaseSt), 2)
                    rowNew("vICMS") = FormatNumber(Convert.ToDouble(vICMS), 2)

                    ' Only ICMS10 provides an ST rate. For every other type pICMSST stays 0 even
                    ' when the ST base and value are filled.
                    If det.imposto.ICMS.TipoICMS.GetType() Is GetType(ICMS10) Then
                        Try
                            pAliqSt = CType(det.imposto.ICMS.TipoICMS, ICMS10).pICMSST

                        Catch ex As Exception

                        End Try
                    End If
                    rowNew("pICMSST") = FormatNumber(Convert.ToDouble(pAliqSt), 2)
                    rowNew("vICMSST") = FormatNumber(Convert.ToDouble(vST), 2)


                    rowNew("pRedBC") = FormatNumber(Convert.ToDouble(Redbase), 2)
                    totBase = totBase + CDec(FormatNumber(rowNew("vBC"), 2))

                    rowNew("pICMS") = FormatNumber(Convert.ToDouble(pAliqPl), 2)
                    rowNew("vBcst") = FormatNumber(Convert.ToDouble(vBaseSt), 2)
                    totbaseST = totbaseST + CDec(FormatNumber(rowNew("vBcst"), 2))


                    rowNew("vICMS") = FormatNumber(Convert.ToDouble(vICMS), 2)
                    totVicms = totVicms + CDec(FormatNumber(rowNew("vICMS"), 2))

                    rowNew("pICMSST") = FormatNumber(Convert.ToDouble(pAliqSt), 2)
                    rowNew("vICMSST") = FormatNumber(Convert.ToDouble(vST), 2)
                    totVicmsSt = totVicmsSt + CDec(FormatNumber(rowNew("vICMSST"), 2))


                    rowNew("pRedBC") = FormatNumber(Convert.ToDouble(Redbase), 2)

                    rowNew("pRedBcst") = 0
                    ' cEnq is always "999" and pRedBcst always 0 for imported rows.
                    rowNew("cEnq") = "999"
                    rowNew("vBCIPI") = FormatNumber(Convert.ToDouble(vBaseIPI), 2)
                    ' Totalização do card IPI
                    totVBASEIPI = totVBASEIPI + CDec(FormatNumber(rowNew("vBCIPI"), 2))

                    rowNew("pIPI") = FormatNumber(Convert.ToDouble(pAliqIPI), 2)
                    rowNew("vIPI") = FormatNumber(Convert.ToDouble(vIPI), 2)
                    ' Totalização do card IPI
                    totVIPI = totVIPI + CDec(FormatNumber(rowNew("vIPI"), 2))

                    rowNew("qUnid") = "0"
                    rowNew("vUnid") = "0"
                    rowNew("cstCOFINS") = cstCOFINS
                    rowNew("cstPIs") = cstPIs
                    rowNew("CUSTO") = FormatNumber(0, 2)
                    rowNew("LUCRO") = FormatNumber(0, 2)
                    rowNew("FEDERAIS") = FormatNumber(0, 2)
                    rowNew("vBCPis") = FormatNumber(Convert.ToDouble(vBasePIS), 2)
                    rowNew("pPis") = FormatNumber(Convert.ToDouble(pALiqPis), 2)
                    rowNew("VPis") = FormatNumber(Convert.ToDouble(vPis), 2)
                    rowNew("vBCCOFINS") = FormatNumber(Convert.ToDouble(vBaseCofins), 2)
                    rowNew("pCOFINS") = FormatNumber(Convert.ToDouble(pAliqCofins), 2)
                    rowNew("vCOFINS") = FormatNumber(Convert.ToDouble(vCofins), 2)


                    ' The note total is reassigned on every item from the running sums. Example:
                    ' products 100,00, IPI 5,00 and ST 12,00 give 117,00. Freight, insurance,
                    ' other charges and discount are not part of it.
                    TotVTotal = FormatNumber(TotProd + totVIPI + totVicmsSt, 2)


                    ' When the item has an ICMSUFDest group, pFCPUFDest and vFCPUFDest are read
                    ' through .Value. If either is absent this throws and the outer Catch stops
                    ' the load; without the group all fields are zero.
                    If Not det.imposto.ICMSUFDest Is Nothing Then

                        rowNew("vBCUFDest") = FormatNumber(Convert.ToDouble(det.imposto.ICMSUFDest.vBCUFDest), 2)
                        rowNew("pFCPUFDest") = FormatNumber(Convert.ToDouble(det.imposto.ICMSUFDest.pFCPUFDest.Value), 2)
                        rowNew("pICMSUFDest") = FormatNumber(Convert.ToDouble(det.imposto.ICMSUFDest.pICMSUFDest), 2)
                        rowNew("pICMSInter") = FormatNumber(Convert.ToDouble(det.imposto.ICMSUFDest.pICMSInter), 2)
                        rowNew("pICMSInterPart") = FormatNumber(Convert.ToDouble(det.imposto.ICMSUFDest.pICMSInterPart), 2)
                        rowNew("vFCPUFDest") = FormatNumber(Convert.ToDouble(det.imposto.ICMSUFDest.vFCPUFDest.Value), 2)
                        rowNew("vICMSUFRemet") = FormatNumber(Convert.ToDouble(det.imposto.ICMSUFDest.vICMSUFRemet), 2)

                    Else
                        rowNew("vBCUFDest") = FormatNumber(0, 2)
                        rowNew("pFCPUFDest") = FormatNumber(0, 2)
                        rowNew("pICMSUFDest") = FormatNumber(0, 2)
                        rowNew("pICMSInter") = FormatNumber(0, 2)
                        rowNew("pICMSInterPart") = FormatNumber(0, 2)
                        rowNew("vFCPUFDest") = FormatNumber(0, 2)
                        rowNew("vICMSUFRemet") = FormatNumber(0, 2)

                    End If
                Else
                    ' With a percentage set, the new unit price comes from vUnTrib. Example:
                    ' vUnCom 10, percentage 5 gives 0,5. With descontoOP, vUnTrib 10 becomes 9,5;
                    ' otherwise 10,5. vProd is then 9,5 x qCom 4 = 38.
                    Dim _novoCustoPV As Double = 0
                    Dim _vUncomNFe As Double = FormatNumber(det.prod.vUnCom, 10)
                    _novoCustoPV = _vUncomNFe * percentualAplicar / 100

                    If descontoOP = True Then

                        _novoCustoPV = FormatNumber(Convert.ToDouble(det.prod.vUnTrib) - _novoCustoPV, 10)

                    Else

                        _novoCustoPV = FormatNumber(Convert.ToDouble(det.prod.vUnTrib) + _novoCustoPV, 10)

                    End If

                    _vUncomNFe = FormatNumber(_novoCustoPV, 10)

                    rowNew("qCOM") = FormatNumber(Convert.ToDouble(det.prod.qCom), 4)
                    rowNew("Qtrib") = FormatNumber(CDbl(rowNew("qCOM")), 4)
                    rowNew("vUnCom") = FormatNumber(CDbl(_vUncomNFe), 10)
                    rowNew("VUnTrib") = FormatNumber(CDbl(_vUncomNFe), 4)
                    rowNew("vProd") = FormatNumber(CDbl(rowNew("vUnCom")) * CDbl(rowNew("qCOM")), 10)
                    TotProd = TotProd + CDec(FormatNumber(rowNew("vProd"), 2))
                    ' In this mode the CST always comes from the first three characters of
                    ' txtCTri, zero-filled to three digits. This overwrites the cst chosen earlier
                    ' and may differ from CSTCad when CheckBox1 is unchecked.
                    rowNew("cst") = ZeroFill(Val(ExtencaoSolar.Left(txtCTri.Text.Trim, 3)).ToString, 3)

                    rowNew("CFOP") = det.prod.CFOP
                    rowNew("uTrib") = det.prod.uTrib
                    ' Freight, discount, insurance and other charges are forced to zero, so these
                    ' rows add nothing to those totals.
                    rowNew("vFrete") = FormatNumber(0, 2)
                    rowNew("vDesc") = FormatNumber(0, 2)
                    rowNew("vSeg") = FormatNumber(0, 2)
                    rowNew("vOutro") = FormatNumber(0, 2)
                    TotVFrete = TotVFrete + CDec(FormatNumber(rowNew("vFrete"), 2))
                    TotVDesc = TotVDesc + CDec(FormatNumber(rowNew("vDesc"), 2))
                    TotVSeg = TotVSeg + CDec(FormatNumber(rowNew("vSeg"), 2))
                    TotVOutro = TotVOutro + CDec(FormatNumber(rowNew("vOutro"), 2))
                    rowNew("MI") = 0 ' Não sei o que ele é, por enquanto zero
                    rowNew("indTot") = "1"

                    ' All ICMS, ST, IPI, PIS and COFINS values are written as zero. The ICMS and
                    ' IPI running totals are set back to 0 on each such item, not increased.
                    rowNew("vBC") = CDbl(FormatNumber(0, 2))
                    rowNew("pICMS") = CDbl(FormatNumber(0, 2))
                    rowNew("vBCST") = CDbl(FormatNumber(0, 2))
                    rowNew("vICMS") = CDbl(FormatNumber(0, 2))
                    rowNew("pICMSST") = CDbl(FormatNumber(0, 2))
                    rowNew("vICMSST") = CDbl(FormatNumber(0, 2))
                    rowNew("pRedBC") = CDbl(FormatNumber(0, 2))
                    totBase = 0
                    rowNew("pICMS") = CDbl(FormatNumber(0, 2))
                    rowNew("vBcst") = CDbl(FormatNumber(0, 2))
                    totbaseST = 0
                    rowNew("vICMS") = CDbl(FormatNumber(0, 2))
                    totVicms = 0
                    rowNew("pICMSST") = CDbl(FormatNumber(0, 2))
                    rowNew("vICMSST") = CDbl(FormatNumber(0, 2))
                    totVicmsSt = 0
                    rowNew("pRedBC") = CDbl(FormatNumber(0, 2))

                    rowNew("pRedBcst") = 0
                    rowNew("cEnq") = "999"
                    rowNew("vBCIPI") = CDbl(FormatNumber(0, 2))
                    totVBASEIPI = 0
                    rowNew("pIPI") = FormatNumber(0, 2)
                    rowNew("vIPI") = FormatNumber(0, 2)
                    totVIPI = 0

                    rowNew("qUnid") = "0"
                    rowNew("vUnid") = "0"
                    rowNew("cstCOFINS") = cstCOFINS
                    rowNew("cstPIs") = cstPIs
                    rowNew("CUSTO") = FormatNumber(0, 2)
                    rowNew("LUCRO") = FormatNumber(0, 2)
                    rowNew("FEDERAIS") = FormatNumber(0, 2)
                    rowNew("vBCPis") = 0
                    rowNew("pPis") = 0
                    rowNew("VPis") = 0
                    rowNew("vBCCOFINS") = 0
                    rowNew("pCOFINS") = 0
                    rowNew("vCOFINS") = 0

                    ' Because totVIPI and totVicmsSt were just set to 0, the note total here
                    ' equals the product total.
                    TotVTotal = FormatNumber(TotProd + totVIPI + totVicmsSt, 2)

                    rowNew("vBCUFDest") = FormatNumber(0, 2)
                    rowNew("pFCPUFDest") = FormatNumber(0, 2)
                    rowNew("pICMSUFDest") = FormatNumber(0, 2)
                    rowNew("pICMSInter") = FormatNumber(0, 2)
                    rowNew("pICMSInterPart") = FormatNumber(0, 2)
                    rowNew("vFCPUFDest") = FormatNumber(0, 2)
                    rowNew("vICMSUFRemet") = FormatNumber(0, 2)
                End If

                ' origem1 is left empty for every row.
                rowNew("origem1") = ""
                ' Rows are added and committed one at a time, so each enters dtProdutosDGV with
                ' the Unchanged state rather than Added.
                If pB.Value = pB.Maximum Then pB.Value = 0
                pB.PerformStep()
                dtProdutosDGV.Rows.Add(rowNew)
                dtProdutosDGV.AcceptChanges()

            Next
        Catch ex As Exception

            ' On any failure the bar is hidden, the wait window is closed and the message is
            ' shown. Rows added before the error stay in dtProdutosDGV.
            pB.Value = 0
            pB.Visible = False
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.Enumeradores.TipoDeAlerta.Erro, Solar.Core.Enumeradores.TipoDeImagem.Nenhum, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The Finally block always writes the totals gathered so far and rebinds the grid,
            ' whether the loop finished or stopped on an error.
            pB.Value = 0
            pB.Visible = False
            txtVTotal.Text = FormatNumber(TotVTotal, 2)
            txtvDescT.Text = FormatNumber(TotVDesc, 2)
            txtTotalVProd.Text = FormatNumber(TotProd, 2)
            txtvSegT.Text = FormatNumber(TotVSeg, 2)
            txtvOutroT.Text = FormatNumber(TotVOutro, 2)
            txtvFreteT.Text = FormatNumber(TotVFrete, 2)
            txtvICMSSTT.Text = FormatNumber(totVicmsSt, 2)
            txtvBCSTT.Text = FormatNumber(totbaseST, 2)
            txtvBCT.Text = FormatNumber(totBase, 2)
            txtvICMST.Text = FormatNumber(totVicms, 2)
            txtvBC_IPIT.Text = FormatNumber(totVBASEIPI, 2)
            txtvIPIT.Text = FormatNumber(totVIPI, 2)
            dgvProdutos.DataSource = dtProdutosDGV
            Wait.BLL.Wait.Close()
        End Try

    End Sub


End Class
