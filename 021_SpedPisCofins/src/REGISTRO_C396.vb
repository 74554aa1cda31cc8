''' <summary>
''' Holds one C396 item line with its value, discount, credit-base nature and both PIS and COFINS
''' figures, and renders it as one pipe-delimited line. RetornaRegistro writes the tag and every
''' field in a fixed order, each followed by a pipe. Numeric values get two decimals, and an unset
''' nullable leaves an empty slot, so field positions never shift.
''' </summary>
Public Class REGISTRO_C396
    Public Property COD_ITEM As String
    Public Property VL_ITEM As Double
    Public Property VL_DESC As Nullable(Of Double)
    Public Property NAT_BC_CRED As String
    Public Property CST_PIS As String
    Public Property VL_BC_PIS As Nullable(Of Double)
    Public Property ALIQ_PIS As Nullable(Of Double)
    Public Property VL_PIS As Nullable(Of Double)
    Public Property CST_COFINS As String
    Public Property VL_BC_COFINS As Nullable(Of Double)
    Public Property ALIQ_COFINS As Nullable(Of Double)
    Public Property VL_COFINS As Nullable(Of Double)
    Public Property COD_CTA As String

    Public Function RetornaRegistro() As String
        Dim Texto As String = ""

        Texto &= "|C396|"
        Texto &= Me.COD_ITEM & "|"
        Texto &= Format(Me.VL_ITEM, ("0.00")) & "|"
        ' IsNot Nothing on a Nullable(Of Double) tests the same condition as the HasValue checks
        ' used in the other records.
        If (Me.VL_DESC IsNot Nothing) Then
            Texto &= Format(Me.VL_DESC, ("0.00")) & "|"
        Else
            Texto &= "|"
        End If
        ' A string field left as Nothing concatenates as empty text, so it also yields an empty
        ' slot instead of failing.
        Texto &= Me.NAT_BC_CRED & "|"
        Texto &= Me.CST_PIS & "|"
        If (Me.VL_BC_PIS IsNot Nothing) Then
            Texto &= Format(Me.VL_BC_PIS, ("0.00")) & "|"
        Else
            Texto &= "|"
        End If
        If (Me.ALIQ_PIS IsNot Nothing) Then
            Texto &= Format(Me.ALIQ_PIS, ("0.00")) & "|"
        Else
            Texto &= "|"
        End If
        If (Me.VL_PIS IsNot Nothing) Then
            Texto &= Format(Me.VL_PIS, ("0.00")) & "|"
        Else
            Texto &= "|"
        End If
        ' The COFINS fields repeat the PIS group's order of CST, base, rate and value, with no
        ' discount or nature field between them.
        Texto &= Me.CST_COFINS & "|"
        If (Me.VL_BC_COFINS IsNot Nothing) Then
            Texto &= Format(Me.VL_BC_COFINS, ("0.00")) & "|"
        Else
            Texto &= "|"
        End If
        If (Me.ALIQ_COFINS IsNot Nothing) Then
            Texto &= Format(Me.ALIQ_COFINS, ("0.00")) & "|"
        Else
            Texto &= "|"
        End If
        If (Me.VL_COFINS IsNot Nothing) Then
            Texto &= Format(Me.VL_COFINS, ("0.00")) & "|"
        Else
            Texto &= "|"
        End If
        Texto &= Me.COD_CTA & "|"

        Return Texto
    End Function

End Class
