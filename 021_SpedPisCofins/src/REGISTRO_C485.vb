''' <summary>
''' Holds one COFINS item and builds it as a single pipe-delimited C485 line in RetornaRegistro. The
''' field order is fixed by that method, and unlike C495 it places COD_ITEM near the end.
''' </summary>
Public Class REGISTRO_C485
    Public Property CST_COFINS As String

    Public Property VL_ITEM As Double?

    Public Property VL_BC_COFINS As Double?

    Public Property ALIQ_COFINS As Double?

    Public Property QUANT_BC_COFINS As Double?

    Public Property ALIQ_COFINS_QUANT As Double?

    Public Property VL_COFINS As Double?

    Public Property COD_ITEM As String

    Public Property COD_CTA As String

    Public Function RetornaRegistro() As String
        Dim reg As String = ""

        reg &= "|C485|"
        reg &= CST_COFINS & "|"
        ' Each nullable amount is written with two decimals, or left empty when it has no value,
        ' so later fields keep their positions: VL_ITEM 12.5 gives "12.50|", and Nothing gives
        ' "|".
        If VL_ITEM.HasValue Then
            reg &= Format(VL_ITEM, "0.00") & "|"
        Else
            reg &= "|"
        End If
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
        ' String codes that are Nothing concatenate as empty fields.
        reg &= COD_ITEM & "|"
        reg &= COD_CTA & "|"

        Return reg
    End Function
End Class
