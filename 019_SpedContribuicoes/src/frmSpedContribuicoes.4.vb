' Builds the M-block records of a PIS/COFINS contribution file from the A170, C170 and C175 items
' already loaded into SPED. F_REGISTRO_M600_M and F_REGISTRO_M200_M read a percentage rate from
' the shared view dv, total contribution, base and item values, and reset and refill the shared
' field somaNaotributado with the value of items whose base is zero or less. That sum is turned
' into a reduction at the rate and subtracted from the period total. F_REGISTRO_M400_M and
' F_REGISTRO_M800_M only read somaNaotributado, so they must run after one of the two calculators,
' and they see whichever ran last.
Imports SpedPisCofins
Imports Solar.Core
Imports Key.BLL
Imports Key.Entidades

Partial Public Class frmSpedContribuicoes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a single M400 whose M410 child repeats the parent total, so parent and detail always
    ''' agree.
    ''' </summary>
    Public Function F_REGISTRO_M400_M() As List(Of REGISTRO_M400)
        Dim REGISTROM400 As New List(Of REGISTRO_M400)

        ' Format(4, "00") yields "04"; FormatNumber rounds somaNaotributado to two decimals as a
        ' string, which is converted back when assigned.
        REGISTROM400.Add(New REGISTRO_M400 With
        {
        .CST_PIS = Format(4, "00"),
        .VL_TOT_REC = FormatNumber(somaNaotributado, 2),
        .COD_CTA = Format(4, "00"),
        .REG_M410 = {
         New REGISTRO_M410 With
         {
            .NAT_REC = "003",
            .COD_CTA = Format(4, "00"),
            .VL_REC = FormatNumber(somaNaotributado, 2)
         }
        }.ToList
        })
        Return REGISTROM400
    End Function

    ''' <summary>
    ''' Mirrors F_REGISTRO_M400_M for COFINS: one M800 with one M810 child carrying the same total
    ''' and codes.
    ''' </summary>
    Public Function F_REGISTRO_M800_M() As List(Of REGISTRO_M800)
        Dim REGISTROM800 As New List(Of REGISTRO_M800)

        Dim RegM800 As New REGISTRO_M800 With
        {
        .CST_COFINS = Format(4, "00"),
        .VL_TOT_REC = FormatNumber(somaNaotributado, 2),
        .COD_CTA = Format(4, "00")
        }
        ' The child is appended after the parent is built rather than inside the initializer; the
        ' value is the same somaNaotributado either way.
        RegM800.REG_M810.Add(
         New REGISTRO_M810 With
         {
            .NAT_REC = "003",
            .COD_CTA = Format(4, "00"),
            .VL_REC = FormatNumber(somaNaotributado, 2)
         })
        REGISTROM800.Add(RegM800)
        Return REGISTROM800
    End Function

    ''' <summary>
    ''' Computes the COFINS summary and fills M605, M610 and M620 under one M600; no Try here, so a
    ''' failing conversion or missing block propagates to the caller.
    ''' </summary>
    Public Function F_REGISTRO_M600_M() As List(Of REGISTRO_M600)
        Dim aliq As Double = 0
        Dim REGISTROM600 As New List(Of REGISTRO_M600)
        REGISTROM600.Add(New REGISTRO_M600 With
                                        {
                                            .VL_TOT_CONT_NC_PER = 0.0,
                                            .VL_TOT_CRED_DESC = 0.0,
                                            .VL_TOT_CRED_DESC_ANT = 0.0,
                                            .VL_TOT_CONT_NC_DEV = 0.0,
                                            .VL_RET_NC = 0.0,
                                            .VL_OUT_DED_NC = 0.0,
                                            .VL_CONT_NC_REC = 0.0
                                        })

        ' The filter is set on the shared view and left in place, so later code that reads dv sees
        ' only this row.
        filtro = "CHAVE = 1109"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' The Dados text is implicitly converted to Double; with no matching row aliq stays 0
            ' and every reduction below becomes 0.
            aliq = dv(0).Row("Dados").ToString
        End If
        Dim Vl_Base As Double = 0
        Dim Vl_Cofins As Double = 0
        Dim Vl_Itens As Double = 0
        ' Reset before summing so repeated calls do not accumulate; this also discards the value
        ' left by F_REGISTRO_M200_M.
        somaNaotributado = 0
        'A
        For Each RegA010 In SPED.BLC_A.REG_A010
            For Each RegA100 In RegA010.REG_A100
                For Each RegA170 In RegA100.REG_A170
                    ' An item whose COFINS base is zero or less adds its VL_ITEM to the non-taxed
                    ' sum, yet its COFINS and base are still added to the totals below.
                    If RegA170.VL_BC_COFINS.Value <= 0 Then
                        somaNaotributado += RegA170.VL_ITEM
                    End If
                    Vl_Cofins += RegA170.VL_COFINS.Value
                    Vl_Base += RegA170.VL_BC_COFINS.Value
                    Vl_Itens += RegA170.VL_ITEM
                Next
            Next
        Next
        'C
        For Each RegC010 In SPED.BLC_C.REG_C010
            For Each regC100 In RegC010.REG_C100
                For Each Regc170 In regC100.REG_C170
                    If Regc170.VL_BC_COFINS.Value <= 0 Then
                        somaNaotributado += Regc170.VL_ITEM
                    End If
                    Vl_Cofins += Regc170.VL_COFINS.Value
                    Vl_Base += Regc170.VL_BC_COFINS.Value
                    Vl_Itens += Regc170.VL_ITEM
                Next
            Next
        Next
        ' Walks the same C010/C100 tree again, this time over C175 lines, which use VL_OPR in
        ' place of VL_ITEM.
        For Each RegC010 In SPED.BLC_C.REG_C010
            For Each regc100 In RegC010.REG_C100
                For Each Regc175 In regc100.REG_C175
                    If Regc175.VL_BC_COFINS.Value <= 0 Then
                        somaNaotributado += Regc175.VL_OPR.Value
                    End If
                    Vl_Cofins += Regc175.VL_COFINS.Value
                    Vl_Base += Regc175.VL_BC_COFINS.Value
                    Vl_Itens += Regc175.VL_OPR.Value
                Next
            Next
        Next
        ' Example: somaNaotributado 1000 and aliq 7.6 give 76.00; with Vl_Cofins 500 the period
        ' total becomes 424.
        Dim Vl_COFINS_Valor_Evrirex As Double = FormatNumber((somaNaotributado * aliq) / 100, 2)
        REGISTROM600(0).VL_TOT_CONT_CUM_PER = Vl_Cofins - Vl_COFINS_Valor_Evrirex

        REGISTROM600(0).VL_RET_CUM = 0
        REGISTROM600(0).VL_OUT_DED_CUM = 0
        ' Both receivable fields take the period total rounded to two decimals, since retention
        ' and other deductions are fixed at 0.
        REGISTROM600(0).VL_CONT_CUM_REC = FormatNumber(REGISTROM600(0).VL_TOT_CONT_CUM_PER, 2)
        REGISTROM600(0).VL_TOT_CONT_REC = FormatNumber(REGISTROM600(0).VL_TOT_CONT_CUM_PER, 2)

        ' M605 is only added for a positive receivable, so a zero or negative result produces no
        ' debit line.
        If REGISTROM600(0).VL_TOT_CONT_REC > 0 Then
            REGISTROM600(0).REG_M605.Add(
New REGISTRO_M605 With {
    .NUM_CAMPO = "",
     .COD_REC = "",
    .VL_DEBITO = CDbl(REGISTROM600(0).VL_TOT_CONT_REC)})
        End If

        ' Initializer members are set in order, so VL_CONT_PER can read the VL_CONT_APUR and
        ' VL_AJUS_REDUC assigned just above it; with the example numbers it is 500 - 76 = 424.
        REGISTROM600(0).REG_M610.Add(New REGISTRO_M610 With {
   .COD_CONT = Format(51, "00"),
   .VL_REC_BRT = FormatNumber(Vl_Base, 2),
  .VL_BC_CONT = FormatNumber(Vl_Base, 2),
   .ALIQ_COFINS = FormatNumber(aliq, 2),
   .VL_CONT_APUR = Vl_Cofins,
   .VL_AJUS_ACRES = 0.0,
    .VL_AJUS_REDUC = FormatNumber((somaNaotributado * aliq) / 100, 2),
   .VL_CONT_DIFER = 0.0,
   .VL_CONT_DIFER_ANT = 0.0,
    .VL_CONT_PER = (.VL_CONT_APUR - .VL_AJUS_REDUC)
                    })

        ' The adjustment record exists only when some item had a non-positive base, and its VL_AJ
        ' equals the M610 reduction.
        If somaNaotributado > 0 Then
            REGISTROM600(0).REG_M620.Add(
                       New REGISTRO_M620 With {
                       .COD_AJ = Format(6, "00"),
                       .DESCR_AJ = "SEGUEM_DESCRICAO",
                       .DT_REF = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString((Format(Me.dtFim.Value, "dd/MM/yyyy"))),
                           .IND_AJ = 0,
                       .NUM_DOC = "SEGUEM_DESCRICAO",
                       .VL_AJ = FormatNumber((somaNaotributado * aliq) / 100, 2)
                           })
        End If
        Return REGISTROM600


    End Function

    ''' <summary>
    ''' Same steps as F_REGISTRO_M600_M but on PIS fields, reading the row whose CHAVE is 1107 and
    ''' filling M205, M210 and M220.
    ''' </summary>
    Public Function F_REGISTRO_M200_M() As List(Of REGISTRO_M200)
        Try
            Dim aliq As Double = 0
            Dim REGISTROM200 As New List(Of REGISTRO_M200)
            REGISTROM200.Add(New REGISTRO_M200 With
                                            {
                                                .VL_TOT_CONT_NC_PER = 0.0,
                                                .VL_TOT_CRED_DESC = 0.0,
                                                .VL_TOT_CRED_DESC_ANT = 0.0,
                                                .VL_TOT_CONT_NC_DEV = 0.0,
                                                .VL_RET_NC = 0.0,
                                                .VL_OUT_DED_NC = 0.0,
                                                .VL_CONT_NC_REC = 0.0
                                            })
            filtro = "CHAVE = 1107"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                aliq = dv(0).Row("Dados").ToString
            End If
            Dim Vl_Base As Double = 0
            Dim Vl_Pis As Double = 0
            Dim Vl_Itens As Double = 0
            ' Overwrites the sum built from COFINS bases, so F_REGISTRO_M400_M and
            ' F_REGISTRO_M800_M reflect whichever calculator ran last.
            somaNaotributado = 0

            'A
            For Each RegA010 In SPED.BLC_A.REG_A010
                For Each RegA100 In RegA010.REG_A100
                    For Each RegA170 In RegA100.REG_A170
                        ' Here the non-taxed test uses the PIS base, so the sum can differ from
                        ' the COFINS run when the two bases differ per item.
                        If RegA170.VL_BC_PIS.Value <= 0 Then
                            somaNaotributado += RegA170.VL_ITEM
                        End If
                        Vl_Pis += RegA170.VL_PIS.Value
                        Vl_Base += RegA170.VL_BC_PIS.Value
                        Vl_Itens += RegA170.VL_ITEM
                    Next
                Next
            Next
            'C
            For Each RegC010 In SPED.BLC_C.REG_C010
                For Each regC100 In RegC010.REG_C100
                    For Each Regc170 In regC100.REG_C170
                        If Regc170.VL_BC_PIS.Value <= 0 Then
                            somaNaotributado += Regc170.VL_ITEM
                        End If
                        Vl_Pis += Regc170.VL_PIS.Value
                        Vl_Base += Regc170.VL_BC_PIS.Value
                        Vl_Itens += Regc170.VL_ITEM
                    Next
                Next
            Next
            For Each RegC010 In SPED.BLC_C.REG_C010
                For Each regc100 In RegC010.REG_C100
                    For Each Regc175 In regc100.REG_C175
                        If Regc175.VL_BC_PIS.Value <= 0 Then
                            somaNaotributado += Regc175.VL_OPR.Value
                        End If
                        Vl_Pis += Regc175.VL_PIS.Value
                        Vl_Base += Regc175.VL_BC_PIS.Value
                        Vl_Itens += Regc175.VL_OPR.Value
                    Next
                Next
            Next
            ' Despite its name, this holds the PIS reduction: somaNaotributado times the 1107
            ' rate, rounded to two decimals.
            Dim Vl_COFINS_Valor_Evrirex As Double = FormatNumber((somaNaotributado * aliq) / 100, 2)
            REGISTROM200(0).VL_TOT_CONT_CUM_PER = Vl_Pis - Vl_COFINS_Valor_Evrirex
            REGISTROM200(0).VL_RET_CUM = 0
            REGISTROM200(0).VL_OUT_DED_CUM = 0
            REGISTROM200(0).VL_CONT_CUM_REC = FormatNumber(REGISTROM200(0).VL_TOT_CONT_CUM_PER, 2)
            REGISTROM200(0).VL_TOT_CONT_REC = FormatNumber(REGISTROM200(0).VL_TOT_CONT_CUM_PER, 2)


            ' As on the COFINS side, the M205 debit is written only for a positive receivable
            ' total.
            If REGISTROM200(0).VL_TOT_CONT_REC > 0 Then
                REGISTROM200(0).REG_M205.Add(
    New REGISTRO_M205 With {
        .NUM_CAMPO = "",
         .COD_REC = "",
        .VL_DEBITO = CDbl(REGISTROM200(0).VL_TOT_CONT_REC)})
            End If

            ' VL_CONT_PER is apurated PIS minus the rounded reduction, relying on initializer
            ' order as in M610.
            REGISTROM200(0).REG_M210.Add(New REGISTRO_M210 With {
       .COD_CONT = Format(51, "00"),
       .VL_REC_BRT = FormatNumber(Vl_Base, 2),
      .VL_BC_CONT = FormatNumber(Vl_Base, 2),
       .ALIQ_PIS = FormatNumber(aliq, 2),
       .VL_CONT_APUR = Vl_Pis,
       .VL_AJUS_ACRES = 0.0,
        .VL_AJUS_REDUC = FormatNumber((somaNaotributado * aliq) / 100, 2),
       .VL_CONT_DIFER = 0.0,
       .VL_CONT_DIFER_ANT = 0.0,
        .VL_CONT_PER = (.VL_CONT_APUR - .VL_AJUS_REDUC)
                        })

            ' M220 is emitted only when a non-taxed sum exists; its VL_AJ equals VL_AJUS_REDUC in
            ' M210.
            If somaNaotributado > 0 Then
                REGISTROM200(0).REG_M220.Add(
                New REGISTRO_M220 With {
                .COD_AJ = Format(6, "00"),
                       .DESCR_AJ = "SEGUEM_DESCRICAO",
                .DT_REF = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString((Format(Me.dtFim.Value, "dd/MM/yyyy"))),
                 .IND_AJ = 0,
                       .NUM_DOC = "SEGUEM_DESCRICAO",
                .VL_AJ = FormatNumber((somaNaotributado * aliq) / 100, 2)
                           })
            End If
            Return REGISTROM200
        Catch ex As Exception
            ' After the dialog closes the function reaches End Function without a Return, so the
            ' caller receives Nothing.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Function
End Class
