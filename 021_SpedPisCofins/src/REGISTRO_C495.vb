''' <summary>
''' Holds one COFINS item and builds it as a pipe-delimited C495 line through RetornaRegistro. The
''' output order comes from that method, not from the order the properties are declared in.
''' </summary>
Public Class REGISTRO_C495
    Public Property COD_ITEM As String

    Public Property CST_COFINS As String

    Public Property VL_ITEM As Double

    Public Property VL_BC_COFINS As Double?

    Public Property ALIQ_COFINS As Double?

    Public Property QUANT_BC_COFINS As Double?

    Public Property ALIQ_COFINS_QUANT As Double?

    Public Property VL_COFINS As Double?

    Public Property COD_CTA As String

    Public Property CFOP As String

    Public Function RetornaRegistro() As String
        Dim reg As String = ""

        reg &= "|C495|"
        reg &= COD_ITEM & "|"
        reg &= CST_COFINS & "|"
        ' CFOP is declared after COD_CTA but written third, before VL_ITEM.
        reg &= CFOP & "|"
        ' VL_ITEM is a plain Double, so an unset value prints as 0.00 rather than as an empty
        ' field.
        reg &= Format(VL_ITEM, "0.00") & "|"
        ' Nullable amounts print with two decimals or as an empty field, so VL_BC_COFINS 100 gives
        ' "100.00|".
        If VL_BC_COFINS.HasValue Then
            reg &= Format(VL_BC_COFINS, "0.00") & "|"
        Else
            reg &= "|"
        End If
        If ALIQ_COFINS.HasValue Then
            reg &= Format(ALIQ_COFINS, "0.00") & "|"
        Else
            reg &= "|"
        End If
        If QUANT_BC_COFINS.HasValue Then
            reg &= Format(QUANT_BC_COFINS, "0.00") & "|"
        Else
            reg &= "|"
        End If
        If ALIQ_COFINS_QUANT.HasValue Then
            reg &= Format(ALIQ_COFINS_QUANT, "0.00") & "|"
        Else
            reg &= "|"
        End If
        If VL_COFINS.HasValue Then
            reg &= Format(VL_COFINS, "0.00") & "|"
        Else
            reg &= "|"
        End If
        reg &= COD_CTA & "|"

        Return reg
    End Function
End Class
