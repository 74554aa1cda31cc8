''' <summary>
''' Holds one C481 PIS record for an item and renders it as one pipe-delimited line. The tag comes
''' first, each field is followed by a pipe, numbers get two decimals and unset nullables become
''' empty slots.
''' </summary>
Public Class REGISTRO_C481
    Public Property CST_PIS As String
    Public Property VL_ITEM As Double
    Public Property VL_BC_PIS As Nullable(Of Double)
    Public Property ALIQ_PIS As Nullable(Of Double)
    Public Property QUANT_BC_PIS As Nullable(Of Double)
    Public Property ALIQ_PIS_QUANT As Nullable(Of Double)
    Public Property VL_PIS As Nullable(Of Double)
    Public Property COD_ITEM As String
    Public Property COD_CTA As String

    Public Function RetornaRegistro() As String
        Dim Texto As String = ""

        Texto &= "|C481|"
        ' CST comes first here, while COD_ITEM is written near the end, just before COD_CTA;
        ' changing this order changes the output columns.
        Texto &= Me.CST_PIS & "|"
        Texto &= Format(Me.VL_ITEM, ("0.00")) & "|"
        If (Me.VL_BC_PIS.HasValue = True) Then
            Texto &= Format(Me.VL_BC_PIS, ("0.00")) & "|"
        Else
            Texto &= "|"
        End If
        If (Me.ALIQ_PIS.HasValue = True) Then
            Texto &= Format(Me.ALIQ_PIS, ("0.00")) & "|"
        Else
            Texto &= "|"
        End If
        ' Quantity base and per-unit rate are formatted with two decimals like the money fields,
        ' so a quantity of 7 is written as "7.00".
        If (Me.QUANT_BC_PIS.HasValue = True) Then
            Texto &= Format(Me.QUANT_BC_PIS, ("0.00")) & "|"
        Else
            Texto &= "|"
        End If
        If (Me.ALIQ_PIS_QUANT.HasValue = True) Then
            Texto &= Format(Me.ALIQ_PIS_QUANT, ("0.00")) & "|"
        Else
            Texto &= "|"
        End If
        If (Me.VL_PIS.HasValue = True) Then
            Texto &= Format(Me.VL_PIS, ("0.00")) & "|"
        Else
            Texto &= "|"
        End If
        ' Nothing in COD_ITEM or COD_CTA writes an empty slot, so the line always ends with a
        ' pipe.
        Texto &= Me.COD_ITEM & "|"
        Texto &= Me.COD_CTA & "|"
        Return Texto
    End Function

End Class
