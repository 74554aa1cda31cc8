''' <summary>
''' Holds one PIS item and builds it as a single pipe-delimited C491 line in RetornaRegistro, in a
''' field order set by that method.
''' </summary>
Public Class REGISTRO_C491
    Public Property COD_ITEM As String

    Public Property CST_PIS As String

    Public Property CFOP As String

    Public Property VL_ITEM As Double

    Public Property VL_BC_PIS As Double?

    Public Property ALIQ_PIS As Double?

    Public Property QUANT_BC_PIS As Double?

    Public Property ALIQ_PIS_QUANT As Double?

    Public Property VL_PIS As Double?

    Public Property COD_CTA As String

    Public Function RetornaRegistro() As String
        Dim reg As String = ""

        reg &= "|C491|"
        reg &= COD_ITEM & "|"
        reg &= CST_PIS & "|"
        reg &= CFOP & "|"
        ' VL_ITEM is not nullable, so it is always written, and it prints as 0.00 if it was never
        ' set.
        reg &= Format(VL_ITEM, "0.00") & "|"
        ' Optional amounts become empty fields when unset, which keeps the field count the same. A
        ' set value is written with two decimals, so QUANT_BC_PIS 3 gives "3.00|".
        If VL_BC_PIS.HasValue Then
            reg &= Format(VL_BC_PIS, "0.00") & "|"
        Else
            reg &= "|"
        End If
        If ALIQ_PIS.HasValue Then
            reg &= Format(ALIQ_PIS, "0.00") & "|"
        Else
            reg &= "|"
        End If
        If QUANT_BC_PIS.HasValue Then
            reg &= Format(QUANT_BC_PIS, "0.00") & "|"
        Else
            reg &= "|"
        End If
        If ALIQ_PIS_QUANT.HasValue Then
            reg &= Format(ALIQ_PIS_QUANT, "0.00") & "|"
        Else
            reg &= "|"
        End If
        If VL_PIS.HasValue Then
            reg &= Format(VL_PIS, "0.00") & "|"
        Else
            reg &= "|"
        End If
        reg &= COD_CTA & "|"

        Return reg
    End Function
End Class
