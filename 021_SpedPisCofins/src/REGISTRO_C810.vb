''' <summary>
''' Holds one item line with its PIS and COFINS bases, rates and amounts, and turns it into a
''' pipe-delimited line starting "|C810|". String fields are appended as they stand, and VB
''' concatenation turns Nothing into an empty field. Each nullable value is written with two
''' decimals or, when empty, as an empty field, so later columns keep their positions.
''' </summary>
Public Class REGISTRO_C810
    Public Property CFOP As String
    Public Property VL_ITEM As Double
    Public Property COD_ITEM As String
    Public Property CST_PIS As String
    Public Property VL_BC_PIS As Double?
    Public Property ALIQ_PIS As Double?
    Public Property VL_PIS As Double?
    Public Property CST_COFINS As String
    Public Property VL_BC_COFINS As Double?
    Public Property ALIQ_COFINS As Double?
    Public Property VL_COFINS As Double?
    Public Property COD_CTA As String

    Public Function RetornaRegistro() As String
        Dim Reg As String = ""
        Reg += "|C810" + "|"
        Reg += Me.CFOP + "|"
        Reg += Format(Me.VL_ITEM, "0.00") + "|"
        Reg += Me.COD_ITEM + "|"
        Reg += Me.CST_PIS + "|"
        If Me.VL_BC_PIS.HasValue = True Then
            Reg += Format(Me.VL_BC_PIS, "0.00") + "|"
        Else
            Reg += "|"
        End If
        If Me.ALIQ_PIS.HasValue = True Then
            Reg += Format(Me.ALIQ_PIS, "0.00") + "|"
        Else
            Reg += "|"
        End If

        If Me.VL_PIS.HasValue = True Then
            Reg += Format(Me.VL_PIS, "0.00") + "|"
        Else
            Reg += "|"
        End If

        Reg += Me.CST_COFINS + "|"
        If Me.VL_BC_COFINS.HasValue = True Then
            Reg += Format(Me.VL_BC_COFINS, "0.00") + "|"
        Else
            Reg += "|"
        End If

        If Me.ALIQ_COFINS.HasValue = True Then
            Reg += Format(Me.ALIQ_COFINS, "0.00") + "|"
        Else
            Reg += "|"
        End If
        If Me.VL_COFINS.HasValue = True Then
            Reg += Format(Me.VL_COFINS, "0.00") + "|"
        Else
            Reg += "|"
        End If
        ' The line ends with a pipe after the last field and no line break is added.
        Reg += Me.COD_CTA + "|"
        Return Reg
    End Function
End Class
