''' <summary>
''' Holds the fields of a COFINS item and serializes them, through RetornaRegistro, into one
''' pipe-delimited line prefixed |D505| with a trailing pipe. The layout matches REGISTRO_D501 field
''' for field.
''' </summary>
Public Class REGISTRO_D505

    Public Property CST_COFINS As String

    Public Property VL_ITEM As Double

    Public Property NAT_BC_CRED As String

    Public Property VL_BC_COFINS As Double?

    Public Property ALIQ_COFINS As Double?

    Public Property VL_COFINS As Double?

    Public Property COD_CTA As String

    Public Function RetornaRegistro() As String
        Dim _registro As String = ""
        _registro = _registro & "|D505|"
        _registro = _registro & Me.CST_COFINS & "|"
        _registro = _registro & Format(Me.VL_ITEM, "0.00") & "|"
        _registro = _registro & Me.NAT_BC_CRED & "|"

        ' Each nullable amount becomes an empty field when Nothing. For example, with no base set,
        ' the text after NAT_BC_CRED begins with "||".
        If Me.VL_BC_COFINS IsNot Nothing Then
            _registro = _registro & Format(Me.VL_BC_COFINS, "0.00") & "|"
        Else
            _registro = _registro & "|"
        End If

        If Me.ALIQ_COFINS IsNot Nothing Then
            _registro = _registro & Format(Me.ALIQ_COFINS, "0.00") & "|"
        Else
            _registro = _registro & "|"
        End If

        If Me.VL_COFINS IsNot Nothing Then
            _registro = _registro & Format(Me.VL_COFINS, "0.00") & "|"
        Else
            _registro = _registro & "|"
        End If

        ' A Nothing COD_CTA concatenates as an empty string, which leaves the last field blank
        ' before the closing pipe.
        _registro = _registro & Me.COD_CTA & "|"

        Return _registro
    End Function

End Class
