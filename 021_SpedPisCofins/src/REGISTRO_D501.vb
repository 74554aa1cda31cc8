''' <summary>
''' Holds the fields of a PIS item and turns them, through RetornaRegistro, into one pipe-delimited
''' line that starts with |D501| and ends with a pipe. Fields are written in declaration order.
''' </summary>
Public Class REGISTRO_D501

    Public Property CST_PIS As String

    Public Property VL_ITEM As Double

    Public Property NAT_BC_CRED As String

    Public Property VL_BC_PIS As Double?

    Public Property ALIQ_PIS As Double?

    Public Property VL_PIS As Double?

    Public Property COD_CTA As String

    Public Function RetornaRegistro() As String
        Dim _registro As String = ""
        _registro = _registro & "|D501|"
        _registro = _registro & Me.CST_PIS & "|"
        ' "0.00" rounds to two decimals and uses the current culture's separator, so 7.5 prints as
        ' 7.50, or 7,50 under a comma culture.
        _registro = _registro & Format(Me.VL_ITEM, "0.00") & "|"
        _registro = _registro & Me.NAT_BC_CRED & "|"

        ' A Nothing value appends only the closing pipe, so the field is empty but the field count
        ' stays the same.
        If Me.VL_BC_PIS IsNot Nothing Then
            _registro = _registro & Format(Me.VL_BC_PIS, "0.00") & "|"
        Else
            _registro = _registro & "|"
        End If

        If Me.ALIQ_PIS IsNot Nothing Then
            _registro = _registro & Format(Me.ALIQ_PIS, "0.00") & "|"
        Else
            _registro = _registro & "|"
        End If

        If Me.VL_PIS IsNot Nothing Then
            _registro = _registro & Format(Me.VL_PIS, "0.00") & "|"
        Else
            _registro = _registro & "|"
        End If

        _registro = _registro & Me.COD_CTA & "|"

        Return _registro
    End Function

End Class
