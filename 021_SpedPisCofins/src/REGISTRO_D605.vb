''' <summary>
''' Holds one COFINS item that a REGISTRO_D600 keeps in its REG_D605 list, and renders it through
''' RetornaRegistro as a |D605|-prefixed, pipe-delimited line with a trailing pipe. Its layout
''' mirrors REGISTRO_D601.
''' </summary>
Public Class REGISTRO_D605

    Public Property COD_CLASS As String

    Public Property VL_ITEM As Double

    Public Property VL_DESC As Double?

    Public Property CST_COFINS As String

    Public Property VL_BC_COFINS As Double?

    Public Property ALIQ_COFINS As Double?

    Public Property VL_COFINS As Double?

    Public Property COD_CTA As String

    Public Function RetornaRegistro() As String
        Dim _registro As String = ""
        _registro = _registro & "|D605|"
        _registro = _registro & Me.COD_CLASS & "|"
        ' VL_ITEM is non-nullable, so it always prints with two decimals, for example 50 as 50.00.
        _registro = _registro & Format(Me.VL_ITEM, "0.00") & "|"

        If Me.VL_DESC IsNot Nothing Then
            _registro = _registro & Format(Me.VL_DESC, "0.00") & "|"
        Else
            _registro = _registro & "|"
        End If

        _registro = _registro & Me.CST_COFINS & "|"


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

        ' Base, rate and amount are each optional. Any that is Nothing yields an empty field, so
        ' all three unset give "|||" before COD_CTA.
        If Me.VL_COFINS IsNot Nothing Then
            _registro = _registro & Format(Me.VL_COFINS, "0.00") & "|"
        Else
            _registro = _registro & "|"
        End If

        _registro = _registro & Me.COD_CTA & "|"

        Return _registro
    End Function

End Class
