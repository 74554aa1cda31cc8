''' <summary>
''' Holds one C385 record of COFINS values for an item and renders it as one pipe-delimited line.
''' RetornaRegistro writes the tag and then each field in a fixed order, each followed by a pipe, so
''' the line starts and ends with a pipe. Numbers get two decimals, using the current culture's
''' decimal separator.
''' </summary>
Public Class REGISTRO_C385
    Public Property CST_COFINS As String
    Public Property COD_ITEM As String
    Public Property VL_ITEM As Double
    Public Property VL_BC_COFINS As Nullable(Of Double)
    Public Property ALIQ_COFINS As Nullable(Of Double)
    Public Property QUANT_BC_COFINS As Nullable(Of Double)
    Public Property ALIQ_COFINS_QUANT As Nullable(Of Double)
    Public Property VL_COFINS As Nullable(Of Double)
    Public Property COD_CTA As String


    Public Function RetornaRegistro() As String
        Dim Texto As String = ""

        Texto &= "|C385|"
        Texto &= Me.CST_COFINS & "|"
        Texto &= Me.COD_ITEM & "|"
        ' Worked example: VL_ITEM 10 gives "10.00".
        Texto &= Format(Me.VL_ITEM, ("0.00")) & "|"
        ' An unset nullable still writes its pipe, leaving an empty slot so later fields keep
        ' their positions. For example, with no base the line reads |C385|cst|item|10.00||…
        If (Me.VL_BC_COFINS.HasValue = True) Then
            Texto &= Format(Me.VL_BC_COFINS, ("0.00")) & "|"
        Else
            Texto &= "|"
        End If
        If (Me.ALIQ_COFINS.HasValue = True) Then
            Texto &= Format(Me.ALIQ_COFINS, ("0.00")) & "|"
        Else
            Texto &= "|"
        End If
        If (Me.QUANT_BC_COFINS.HasValue = True) Then
            Texto &= Format(Me.QUANT_BC_COFINS, ("0.00")) & "|"
        Else
            Texto &= "|"
        End If
        If (Me.ALIQ_COFINS_QUANT.HasValue = True) Then
            Texto &= Format(Me.ALIQ_COFINS_QUANT, ("0.00")) & "|"
        Else
            Texto &= "|"
        End If
        If (Me.VL_COFINS.HasValue = True) Then
            Texto &= Format(Me.VL_COFINS, ("0.00")) & "|"
        Else
            Texto &= "|"
        End If

        Texto &= Me.COD_CTA & "|"

        Return Texto
    End Function

End Class
