' Computes the invoice-level ICMSTot totals of an NF-e from its item list. One method walks the
' items once, adding up ICMS, ST, interstate destination, IPI, II, PIS and COFINS amounts, partly
' in local accumulators and partly in the ICMSTot object. Which amounts an item adds depends on
' the exact runtime type of its tax groups. After the loop, the product-level sums are taken
' straight from the items, and vNF is derived from them and the tax totals. VersaoProcesso gates
' the fields written only for 4.00, and any failure is turned into one generic exception.
Option Explicit On
Imports NFe.Classes
Imports NFe.Classes.Informacoes
Imports NFe.Classes.Informacoes.Cobranca
Imports NFe.Classes.Informacoes.Destinatario
Imports NFe.Classes.Informacoes.Detalhe
Imports NFe.Classes.Informacoes.Detalhe.Tributacao
Imports NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual
Imports NFe.Classes.Informacoes.Detalhe.Tributacao.Federal
Imports NFe.Classes.Informacoes.Identificacao
Imports NFe.Utils.Tipos
Imports NFe.Classes.Informacoes.Transporte
Imports System.Xml.Serialization

Partial Public Class GerarXMLNF

#Region "Total"

    ''' <summary>
    ''' Returns a total whose ICMSTot holds sums over produtos. Each item needs prod, imposto, and
    ''' imposto.ICMS, PIS and COFINS with non-null Tipo objects, because any missing one throws
    ''' inside the Try and surfaces only as the generic exception at the end. With an empty list,
    ''' the LINQ sums and local accumulators are all zero. The version checks compare the trimmed
    ''' text with exactly "4.00", so " 4.00 " matches but "4.0" does not.
    ''' </summary>
    Protected Overridable Function GetTotal(produtos As List(Of det), Optional VersaoProcesso As String = "4.00", Optional _FinNfe As Integer = 1) As NFe.Classes.Informacoes.Total.total

        ' Set only when an ICMS90 item is seen. While it stays False, icms.vICMSDeson is forced to
        ' 0 after the loop, even if SN900 items added to the running local.
        Dim TemICMSDeson = False

        Try

            ' These locals collect per-item tax totals and are copied into icms only after the
            ' loop, so in-loop writes to icms.vIPI do not reach the result.
            Dim vII As Decimal = 0
            Dim vIPI As Decimal = 0
            Dim vPIS As Decimal = 0
            Dim vCOFINS As Decimal = 0
            Dim total As NFe.Classes.Informacoes.Total.total

            ' Running sums for interstate destination, desoneration and returned IPI. Most ICMS
            ' branches copy their current values into icms on each pass, and the Try at the end of
            ' the loop copies them again for every item.
            Dim vFCPUFDest As Decimal = 0
            Dim vICMSDeson As Decimal = 0
            Dim vICMSUFDest As Decimal = 0
            Dim vICMSUFRemet As Decimal = 0
            Dim vIPIDevol As Decimal = 0


            Dim icms = New NFe.Classes.Informacoes.Total.ICMSTot()

            ' These values are not read inside the loop and are all recomputed after it (vNF with
            ' more terms), so what is set here never reaches the result.
            icms.vProd = produtos.Sum(Function(p) p.prod.vProd)
            icms.vNF = produtos.Sum(Function(p) p.prod.vProd) - produtos.Sum(Function(p) p.prod.vDesc.GetValueOrDefault)
            icms.vDesc = produtos.Sum(Function(p) p.prod.vDesc.GetValueOrDefault)
            icms.vTotTrib = produtos.Sum(Function(p) p.imposto.vTotTrib.GetValueOrDefault)
            ' Starting at 0 rather than Nothing lets the null check in the ICMS90 branch pass on
            ' the first item, so that item's desoneration gets added.
            icms.vICMSDeson = 0


            ' The FCP fields are zeroed only for version 4.00. Otherwise they keep whatever value
            ' ICMSTot starts with, since nothing later in this method sets them.
            If (VersaoProcesso.Trim = "4.00") Then
                icms.vFCP = 0
                icms.vFCPST = 0
                icms.vFCPSTRet = 0
            End If

            ' Each ICMS branch compares the exact runtime type with GetType, so an instance of a
            ' subclass matches no branch and adds nothing. Because the types differ, at most one
            ' ICMS branch runs per item, even though the branches are separate Ifs.
            For Each item As det In produtos

                ' The three ICMSUFDest amounts are summed separately, each converted with CDec. An
                ' item without ICMSUFDest adds nothing to any of them.
                If item.imposto.ICMSUFDest IsNot Nothing Then
                    vICMSUFDest += CDec(item.imposto.ICMSUFDest.vICMSUFDest)
                End If

                If item.imposto.ICMSUFDest IsNot Nothing Then
                    vFCPUFDest += item.imposto.ICMSUFDest.vFCPUFDest
                End If

                If item.imposto.ICMSUFDest IsNot Nothing Then
                    vICMSUFRemet += CDec(item.imposto.ICMSUFDest.vICMSUFRemet)
                End If

                If item.imposto.IPI IsNot Nothing AndAlso item.imposto.IPI.TipoIPI.[GetType]() = GetType(IPITrib) Then
                    ' The two-argument If turns a Nothing sum into 0. This running value is
                    ' overwritten by the vIPI local after the loop.
                    icms.vIPI = If(icms.vIPI + DirectCast(item.imposto.IPI.TipoIPI, IPITrib).vIPI, 0)
                End If

                ' When impostoDevol is present, its IPI is read without a null check, so a
                ' devolution group without IPI ends in the generic exception.
                If item.impostoDevol IsNot Nothing Then
                    vIPIDevol += CDec(item.impostoDevol.IPI.vIPIDevol)
                End If

                'ICMS NORMAL
                If item.imposto.ICMS.TipoICMS.GetType() = GetType(ICMS00) Then
                    ' Adds the item's own base and ICMS. The ST totals are left unchanged by
                    ' adding 0.
                    icms.vBC = icms.vBC + DirectCast(item.imposto.ICMS.TipoICMS, ICMS00).vBC
                    icms.vICMS = icms.vICMS + DirectCast(item.imposto.ICMS.TipoICMS, ICMS00).vICMS
                    icms.vICMSDeson = vICMSDeson
                    icms.vFCPUFDest = vFCPUFDest
                    icms.vICMSUFDest = CDec(vICMSUFDest)
                    icms.vICMSUFRemet = CDec(vICMSUFRemet)
                    icms.vBCST = icms.vBCST + 0
                    icms.vST = icms.vST + 0
                End If

                ' Together with ICMS70, and ICMS90 when its fields pass the checks, this is one of
                ' the regular-regime types that feeds both the own ICMS totals and the ST totals.
                If item.imposto.ICMS.TipoICMS.GetType() = GetType(ICMS10) Then
                    icms.vBC = icms.vBC + DirectCast(item.imposto.ICMS.TipoICMS, ICMS10).vBC
                    icms.vICMS = icms.vICMS + DirectCast(item.imposto.ICMS.TipoICMS, ICMS10).vICMS
                    icms.vICMSDeson = vICMSDeson
                    icms.vFCPUFDest = vFCPUFDest
                    icms.vICMSUFDest = vICMSUFDest
                    icms.vICMSUFRemet = vICMSUFRemet
                    icms.vBCST = icms.vBCST + DirectCast(item.imposto.ICMS.TipoICMS, ICMS10).vBCST
                    icms.vST = icms.vST + DirectCast(item.imposto.ICMS.TipoICMS, ICMS10).vICMSST
                End If

                ' ICMS20 and ICMS51 add only vBC and vICMS.
                If item.imposto.ICMS.TipoICMS.GetType() = GetType(ICMS20) Then
                    icms.vBC = icms.vBC + DirectCast(item.imposto.ICMS.TipoICMS, ICMS20).vBC
                    icms.vICMS = icms.vICMS + DirectCast(item.imposto.ICMS.TipoICMS, ICMS20).vICMS
                    icms.vICMSDeson = vICMSDeson
                    icms.vFCPUFDest = vFCPUFDest
                    icms.vICMSUFDest = vICMSUFDest
                    icms.vICMSUFRemet = vICMSUFRemet
                    icms.vBCST = icms.vBCST + 0
                    icms.vST = icms.vST + 0
                End If

                ' ICMS30 contributes only to the ST totals.
                If item.imposto.ICMS.TipoICMS.GetType() = GetType(ICMS30) Then
                    icms.vBC = icms.vBC + 0
                    icms.vICMS = icms.vICMS + 0
                    icms.vBCST = icms.vBCST + DirectCast(item.imposto.ICMS.TipoICMS, ICMS30).vBCST
                    icms.vST = icms.vST + DirectCast(item.imposto.ICMS.TipoICMS, ICMS30).vICMSST
                    icms.vICMSDeson = vICMSDeson
                    icms.vFCPUFDest = vFCPUFDest
                    icms.vICMSUFDest = vICMSUFDest
                    icms.vICMSUFRemet = vICMSUFRemet
                End If

                ' ICMS40, ICMS60 and the SN101, SN102 and SN500 types add no amounts. Their
                ' branches only copy the running locals into icms.
                If item.imposto.ICMS.TipoICMS.GetType() = GetType(ICMS40) Then
                    icms.vBC = icms.vBC + 0
                    icms.vICMS = icms.vICMS + 0
                    icms.vICMSDeson = vICMSDeson
                    icms.vFCPUFDest = vFCPUFDest
                    icms.vICMSUFDest = vICMSUFDest
                    icms.vICMSUFRemet = vICMSUFRemet
                    icms.vBCST = icms.vBCST + 0
                    icms.vST = icms.vST + 0
                End If

                If item.imposto.ICMS.TipoICMS.GetType() = GetType(ICMS51) Then

                    icms.vBC = icms.vBC + DirectCast(item.imposto.ICMS.TipoICMS, ICMS51).vBC
                    icms.vICMS = icms.vICMS + DirectCast(item.imposto.ICMS.TipoICMS, ICMS51).vICMS
                    icms.vICMSDeson = vICMSDeson
                    icms.vFCPUFDest = vFCPUFDest
                    icms.vICMSUFDest = vICMSUFDest
                    icms.vICMSUFRemet = vICMSUFRemet
                    icms.vBCST = icms.vBCST + 0
                    icms.vST = icms.vST + 0

                End If

                If item.imposto.ICMS.TipoICMS.GetType() = GetType(ICMS60) Then
                    icms.vBC = icms.vBC + 0
                    icms.vICMS = icms.vICMS + 0
                    icms.vICMSDeson = vICMSDeson
                    icms.vFCPUFDest = vFCPUFDest
                    icms.vICMSUFDest = vICMSUFDest
                    icms.vICMSUFRemet = vICMSUFRemet
                    icms.vBCST = icms.vBCST + 0
                    icms.vST = icms.vST + 0
                End If

                If item.imposto.ICMS.TipoICMS.GetType() = GetType(ICMS70) Then
                    icms.vBC = icms.vBC + DirectCast(item.imposto.ICMS.TipoICMS, ICMS70).vBC
                    icms.vICMS = icms.vICMS + DirectCast(item.imposto.ICMS.TipoICMS, ICMS70).vICMS
                    icms.vICMSDeson = vICMSDeson
                    icms.vFCPUFDest = vFCPUFDest
                    icms.vICMSUFDest = vICMSUFDest
                    icms.vICMSUFRemet = vICMSUFRemet
                    icms.vBCST = icms.vBCST + DirectCast(item.imposto.ICMS.TipoICMS, ICMS70).vBCST
                    icms.vST = icms.vST + DirectCast(item.imposto.ICMS.TipoICMS, ICMS70).vICMSST
                End If

                ' ICMS90 is the only branch that reads per-item desoneration and sets
                ' TemICMSDeson. Its base and ICMS are added only when vBCST is present and
                ' isNumero on vICMS returns a positive value; otherwise only the desoneration is
                ' accumulated. For a single ICMS90 item with vICMSDeson 10 and totals at 0,
                ' icms.vICMSDeson becomes 10, the local becomes 0 + 10 = 10, and icms.vICMSDeson
                ' is set back to 10.
                If item.imposto.ICMS.TipoICMS.GetType() = GetType(ICMS90) Then

                    If Not DirectCast(item.imposto.ICMS.TipoICMS, ICMS90).vBCST Is Nothing Then

                        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(DirectCast(item.imposto.ICMS.TipoICMS, ICMS90).vICMS) > 0 Then

                            ' When either the running total or the item's value is Nothing, the
                            ' total is left unchanged instead of becoming Nothing through nullable
                            ' arithmetic.
                            If Not icms.vICMSDeson Is Nothing And Not DirectCast(item.imposto.ICMS.TipoICMS, ICMS90).vICMSDeson Is Nothing Then
                                icms.vICMSDeson = icms.vICMSDeson + DirectCast(item.imposto.ICMS.TipoICMS, ICMS90).vICMSDeson
                            Else
                                icms.vICMSDeson = icms.vICMSDeson
                            End If

                            ' Keeps the local and icms.vICMSDeson equal, so later branches that
                            ' copy the local into icms keep this item's amount.
                            vICMSDeson = vICMSDeson + icms.vICMSDeson
                            icms.vBC = icms.vBC + DirectCast(item.imposto.ICMS.TipoICMS, ICMS90).vBC
                            icms.vICMS = icms.vICMS + DirectCast(item.imposto.ICMS.TipoICMS, ICMS90).vICMS
                            icms.vICMSDeson = vICMSDeson
                            icms.vFCPUFDest = vFCPUFDest
                            icms.vICMSUFDest = vICMSUFDest
                            icms.vICMSUFRemet = vICMSUFRemet
                        Else

                            ' Same desoneration handling as above. Only the base and ICMS of this
                            ' item are skipped.
                            If Not icms.vICMSDeson Is Nothing And Not DirectCast(item.imposto.ICMS.TipoICMS, ICMS90).vICMSDeson Is Nothing Then
                                icms.vICMSDeson = icms.vICMSDeson + DirectCast(item.imposto.ICMS.TipoICMS, ICMS90).vICMSDeson
                            Else
                                icms.vICMSDeson = icms.vICMSDeson
                            End If

                            vICMSDeson = vICMSDeson + icms.vICMSDeson

                            icms.vBC = icms.vBC + 0
                            icms.vICMS = icms.vICMS + 0
                            icms.vICMSDeson = vICMSDeson
                            icms.vFCPUFDest = vFCPUFDest
                            icms.vICMSUFDest = vICMSUFDest
                            icms.vICMSUFRemet = vICMSUFRemet
                        End If
                    Else

                        ' With no vBCST, neither base nor ICMS is added, even if the item's vBC
                        ' and vICMS hold values.
                        If Not icms.vICMSDeson Is Nothing And Not DirectCast(item.imposto.ICMS.TipoICMS, ICMS90).vICMSDeson Is Nothing Then
                            icms.vICMSDeson = icms.vICMSDeson + DirectCast(item.imposto.ICMS.TipoICMS, ICMS90).vICMSDeson
                        Else
                            icms.vICMSDeson = icms.vICMSDeson
                        End If

                        vICMSDeson = vICMSDeson + icms.vICMSDeson
                        icms.vBC = icms.vBC + 0
                        icms.vICMS = icms.vICMS + 0
                        icms.vICMSDeson = vICMSDeson
                        icms.vFCPUFDest = vFCPUFDest
                        icms.vICMSUFDest = vICMSUFDest
                        icms.vICMSUFRemet = vICMSUFRemet
                    End If

                    ' The item's ST amounts are added only when vBCST is present and isNumero on
                    ' it is positive. This check is independent of the outcome of the own-ICMS
                    ' check above.
                    If Not DirectCast(item.imposto.ICMS.TipoICMS, ICMS90).vBCST Is Nothing Then

                        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(DirectCast(item.imposto.ICMS.TipoICMS, ICMS90).vBCST) > 0 Then
                            icms.vBCST = icms.vBCST + DirectCast(item.imposto.ICMS.TipoICMS, ICMS90).vBCST
                            icms.vST = icms.vST + DirectCast(item.imposto.ICMS.TipoICMS, ICMS90).vICMSST
                        Else
                            icms.vBCST = icms.vBCST + 0
                            icms.vST = icms.vST + 0
                        End If

                    Else
                        icms.vBCST = icms.vBCST + 0
                        icms.vST = icms.vST + 0
                    End If

                    ' Marks that desoneration may be present. This keeps the accumulated
                    ' vICMSDeson from being zeroed after the loop.
                    TemICMSDeson = True

                End If

                If item.imposto.ICMS.TipoICMS.GetType() = GetType(ICMSSN101) Then

                    icms.vBC = icms.vBC + 0
                    icms.vICMS = icms.vICMS + 0
                    icms.vICMSDeson = vICMSDeson
                    icms.vFCPUFDest = vFCPUFDest
                    icms.vICMSUFDest = vICMSUFDest
                    icms.vICMSUFRemet = vICMSUFRemet
                    icms.vBCST = icms.vBCST + 0
                    icms.vST = icms.vST + 0

                End If

                If item.imposto.ICMS.TipoICMS.GetType() = GetType(ICMSSN102) Then

                    icms.vBC = icms.vBC + 0
                    icms.vICMS = icms.vICMS + 0
                    icms.vICMSDeson = vICMSDeson
                    icms.vFCPUFDest = vFCPUFDest
                    icms.vICMSUFDest = vICMSUFDest
                    icms.vICMSUFRemet = vICMSUFRemet
                    icms.vBCST = icms.vBCST + 0
                    icms.vST = icms.vST + 0

                End If

                ' SN201 and SN202 add only to the ST totals. Unlike most branches, they do not
                ' copy the running locals into icms, but the Try at the end of the loop still
                ' does.
                If item.imposto.ICMS.TipoICMS.GetType() = GetType(ICMSSN201) Then
                    icms.vBC = icms.vBC + 0
                    icms.vICMS = icms.vICMS + 0
                    icms.vBCST = icms.vBCST + DirectCast(item.imposto.ICMS.TipoICMS, ICMSSN201).vBCST
                    icms.vST = icms.vST + DirectCast(item.imposto.ICMS.TipoICMS, ICMSSN201).vICMSST
                End If

                If item.imposto.ICMS.TipoICMS.GetType() = GetType(ICMSSN202) Then
                    icms.vBC = icms.vBC + 0
                    icms.vICMS = icms.vICMS + 0
                    icms.vBCST = icms.vBCST + DirectCast(item.imposto.ICMS.TipoICMS, ICMSSN202).vBCST
                    icms.vST = icms.vST + DirectCast(item.imposto.ICMS.TipoICMS, ICMSSN202).vICMSST
                End If

                If item.imposto.ICMS.TipoICMS.GetType() = GetType(ICMSSN500) Then

                    icms.vBC = icms.vBC + 0
                    icms.vICMS = icms.vICMS + 0
                    icms.vICMSDeson = vICMSDeson
                    icms.vFCPUFDest = vFCPUFDest
                    icms.vICMSUFDest = vICMSUFDest
                    icms.vICMSUFRemet = vICMSUFRemet
                    icms.vBCST = icms.vBCST + 0
                    icms.vST = icms.vST + 0

                End If

                ' SN900 follows the ICMS90 pattern without reading any per-item desoneration. Base
                ' and ICMS are added when vBC is present and isNumero on it is positive, and ST
                ' when the same holds for vBCST. It never sets TemICMSDeson, so anything it adds
                ' to the local desoneration is dropped after the loop.
                If item.imposto.ICMS.TipoICMS.GetType() = GetType(ICMSSN900) Then

                    If Not DirectCast(item.imposto.ICMS.TipoICMS, ICMSSN900).vBC Is Nothing Then

                        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(DirectCast(item.imposto.ICMS.TipoICMS, ICMSSN900).vBC) > 0 Then
                            icms.vICMSDeson = icms.vICMSDeson
                            vICMSDeson = vICMSDeson + icms.vICMSDeson
                            icms.vBC = icms.vBC + DirectCast(item.imposto.ICMS.TipoICMS, ICMSSN900).vBC
                            icms.vICMS = icms.vICMS + DirectCast(item.imposto.ICMS.TipoICMS, ICMSSN900).vICMS
                            icms.vICMSDeson = vICMSDeson
                            icms.vFCPUFDest = vFCPUFDest
                            icms.vICMSUFDest = vICMSUFDest
                            icms.vICMSUFRemet = vICMSUFRemet
                        Else

                            icms.vICMSDeson = icms.vICMSDeson
                            vICMSDeson = vICMSDeson + icms.vICMSDeson
                            icms.vBC = icms.vBC + 0
                            icms.vICMS = icms.vICMS + 0
                            icms.vICMSDeson = vICMSDeson
                            icms.vFCPUFDest = vFCPUFDest
                            icms.vICMSUFDest = vICMSUFDest
                            icms.vICMSUFRemet = vICMSUFRemet

                        End If

                    Else

                        icms.vICMSDeson = icms.vICMSDeson
                        vICMSDeson = vICMSDeson + icms.vICMSDeson
                        icms.vBC = icms.vBC + 0
                        icms.vICMS = icms.vICMS + 0
                        icms.vICMSDeson = vICMSDeson
                        icms.vFCPUFDest = vFCPUFDest
                        icms.vICMSUFDest = vICMSUFDest
                        icms.vICMSUFRemet = vICMSUFRemet

                    End If

                    If Not DirectCast(item.imposto.ICMS.TipoICMS, ICMSSN900).vBCST Is Nothing Then

                        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(DirectCast(item.imposto.ICMS.TipoICMS, ICMSSN900).vBCST) > 0 Then
                            icms.vBCST = icms.vBCST + DirectCast(item.imposto.ICMS.TipoICMS, ICMSSN900).vBCST
                            icms.vST = icms.vST + DirectCast(item.imposto.ICMS.TipoICMS, ICMSSN900).vICMSST
                        Else
                            icms.vBCST = icms.vBCST + 0
                            icms.vST = icms.vST + 0
                        End If

                    Else
                        icms.vBCST = icms.vBCST + 0
                        icms.vST = icms.vST + 0
                    End If

                End If

                ' II is also matched by exact type, so only an object whose runtime type is II is
                ' counted.
                If item.imposto.II IsNot Nothing AndAlso item.imposto.II.[GetType]() = GetType(II) Then
                    vII += CDec(item.imposto.II.vII)
                End If

                ' Separate from the in-loop icms.vIPI update. This local is the value that ends up
                ' in icms.vIPI.
                If item.imposto.IPI IsNot Nothing AndAlso item.imposto.IPI.TipoIPI.[GetType]() = GetType(IPITrib) Then
                    vIPI += DirectCast(item.imposto.IPI.TipoIPI, IPITrib).vIPI
                End If

                'PIS VAlORADO
                If item.imposto.PIS.TipoPIS.GetType() = GetType(PISAliq) Then
                    ' PIS and COFINS are each summed from their Aliq, ST, Qtde and Outr types; any
                    ' other runtime type adds nothing. imposto.PIS and imposto.COFINS are
                    ' dereferenced without null checks.
                    vPIS = vPIS + DirectCast(item.imposto.PIS.TipoPIS, PISAliq).vPIS
                End If

                If item.imposto.COFINS.TipoCOFINS.GetType() = GetType(COFINSAliq) Then
                    vCOFINS = vCOFINS + DirectCast(item.imposto.COFINS.TipoCOFINS, COFINSAliq).vCOFINS
                End If

                If item.imposto.PIS.TipoPIS.GetType() = GetType(PISST) Then
                    vPIS += DirectCast(item.imposto.PIS.TipoPIS, PISST).vPIS
                End If

                If item.imposto.COFINS.TipoCOFINS.GetType() = GetType(COFINSST) Then
                    vCOFINS += DirectCast(item.imposto.COFINS.TipoCOFINS, COFINSST).vCOFINS
                End If

                'PIS VOLUME
                If item.imposto.PIS.TipoPIS.GetType() = GetType(PISQtde) Then
                    vPIS = vPIS + DirectCast(item.imposto.PIS.TipoPIS, PISQtde).vPIS
                End If

                If item.imposto.COFINS.TipoCOFINS.GetType() = GetType(COFINSQtde) Then
                    vCOFINS = vCOFINS + DirectCast(item.imposto.COFINS.TipoCOFINS, COFINSQtde).vCOFINS
                End If

                'PIS Outro

                If item.imposto.PIS.TipoPIS.GetType() = GetType(PISOutr) Then
                    vPIS += DirectCast(item.imposto.PIS.TipoPIS, PISOutr).vPIS
                End If

                If item.imposto.COFINS.TipoCOFINS.GetType() = GetType(COFINSOutr) Then
                    vCOFINS += DirectCast(item.imposto.COFINS.TipoCOFINS, COFINSOutr).vCOFINS
                End If

                ' Copies the running locals again for every item, so items whose branch skips the
                ' copy (SN201, SN202 or no matching type) still leave icms current. Any exception
                ' here is swallowed.
                Try

                    icms.vICMSDeson = vICMSDeson
                    icms.vFCPUFDest = vFCPUFDest
                    icms.vICMSUFDest = vICMSUFDest
                    icms.vICMSUFRemet = vICMSUFRemet

                Catch ex As Exception

                End Try

            Next

            ' vIPIDevol is written only for version 4.00. Otherwise icms.vIPIDevol keeps its
            ' starting value, and the vNF formula counts a missing value as 0.
            If (VersaoProcesso.Trim = "4.00") Then
                icms.vIPIDevol = vIPIDevol
            End If

            ' Desoneration gathered without any ICMS90 item is discarded here. The same check is
            ' repeated after the sums below.
            If TemICMSDeson = False Then
                icms.vICMSDeson = 0
            End If


            ' vFrete, vSeg, vDesc and vOutro come straight from each item's prod, with missing
            ' optional values counted as 0. vII, vIPI, vPIS and vCOFINS take the loop locals,
            ' replacing any value set inside the loop.
            icms.vProd = produtos.Sum(Function(p) p.prod.vProd)
            icms.vFrete = produtos.Sum(Function(p) p.prod.vFrete.GetValueOrDefault)
            icms.vSeg = produtos.Sum(Function(p) p.prod.vSeg.GetValueOrDefault)
            icms.vDesc = produtos.Sum(Function(p) p.prod.vDesc.GetValueOrDefault)
            icms.vII = vII
            icms.vIPI = vIPI
            icms.vPIS = vPIS
            icms.vCOFINS = vCOFINS
            icms.vOutro = produtos.Sum(Function(p) p.prod.vOutro.GetValueOrDefault)

            If TemICMSDeson = False Then
                icms.vICMSDeson = 0
            End If

            ' vNF = vProd − vDesc + vST + vIPI + vIPIDevol (0 when absent) + vII + vOutro + vFrete
            ' + vSeg − vICMSDeson, and FCP amounts are not part of it. Example: vProd 100, vDesc
            ' 10, vST 5, vIPI 3, vFrete 2, vICMSDeson 4 and all other terms 0 give 100 − 10 + 5 +
            ' 3 + 2 − 4 = 96.
            icms.vNF = produtos.Sum(Function(p) p.prod.vProd) - produtos.Sum(Function(p) p.prod.vDesc.GetValueOrDefault) + icms.vST + icms.vIPI + If(icms.vIPIDevol.HasValue, icms.vIPIDevol, 0) + icms.vII + icms.vOutro + icms.vFrete + icms.vSeg - icms.vICMSDeson
            icms.vTotTrib = produtos.Sum(Function(p) p.imposto.vTotTrib.GetValueOrDefault)

            ' Only ICMSTot is filled in the returned total; no other member of total is set by
            ' this method.
            total = New NFe.Classes.Informacoes.Total.total() With {.ICMSTot = icms}

            Return total
        Catch ex As Exception
            ' The caught exception is neither wrapped nor rethrown, so callers see only this
            ' message, without the cause or stack trace of the failure.
            Throw New Exception("Não Conseguimos Totalizar seu Documento." & vbCrLf & "Informe ao Suporte falha no calculo Total do Documento.")
        End Try


    End Function

#End Region


End Class
