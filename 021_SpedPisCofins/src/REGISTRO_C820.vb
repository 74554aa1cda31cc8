''' <summary>
''' Same field order as C810, but the PIS and COFINS bases and rates here are the quantity
''' fields. The properties, with the field descriptions, are in REGISTRO_C820.2.vb.
''' </summary>
Partial Public Class REGISTRO_C820
    Public Function RetornaRegistro() As String
        Dim Reg As String = ""
        Reg += "|C820" + "|"
        Reg += Me.CFOP + "|"
        Reg += Format(Me.VL_ITEM, "0.00") + "|"
        Reg += Me.COD_ITEM + "|"
        Reg += Me.CST_PIS + "|"
        ' Quantities are also rounded to two decimals, so 3.456 prints as "3,46" under pt-BR
        ' and finer quantities lose precision.
        If Me.QUANT_BC_PIS.HasValue = True Then
            Reg += Format(Me.QUANT_BC_PIS, "0.00") + "|"
        Else
            Reg += "|"
        End If
        If Me.ALIQ_PIS_QUANT.HasValue = True Then
            Reg += Format(Me.ALIQ_PIS_QUANT, "0.00") + "|"
        Else
            Reg += "|"
        End If
        If Me.VL_PIS.HasValue = True Then
            Reg += Format(Me.VL_PIS, "0.00") + "|"
        Else
            Reg += "|"
        End If

        Reg += Me.CST_COFINS + "|"

        If Me.QUANT_BC_COFINS.HasValue = True Then
            Reg += Format(Me.QUANT_BC_COFINS, "0.00") + "|"
        Else
            Reg += "|"
        End If

        If Me.ALIQ_COFINS_QUANT.HasValue = True Then
            Reg += Format(Me.ALIQ_COFINS_QUANT, "0.00") + "|"
        Else
            Reg += "|"
        End If
        If Me.VL_COFINS.HasValue = True Then
            Reg += Format(Me.VL_COFINS, "0.00") + "|"
        Else
            Reg += "|"
        End If
        ' The trailing "|" closes the line. No line break is added.
        Reg += Me.COD_CTA + "|"
        Return Reg

    End Function

End Class
