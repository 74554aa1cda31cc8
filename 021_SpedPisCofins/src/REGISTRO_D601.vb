''' <summary>
''' Holds one PIS item that a REGISTRO_D600 keeps in its REG_D601 list, and renders it through
''' RetornaRegistro as a |D601|-prefixed, pipe-delimited line ending in a pipe.
''' </summary>
Public Class REGISTRO_D601

    Public Property COD_CLASS As String

    Public Property VL_ITEM As Double

    Public Property VL_DESC As Double?

    Public Property CST_PIS As String

    Public Property VL_BC_PIS As Double?

    Public Property ALIQ_PIS As Double?

    Public Property VL_PIS As Double?

    Public Property COD_CTA As String

    Public Function RetornaRegistro() As String
        Dim _registro As String = ""
        _registro = _registro & "|D601|"
        _registro = _registro & Me.COD_CLASS & "|"
        _registro = _registro & Format(Me.VL_ITEM, "0.00") & "|"

        ' A Nothing discount becomes an empty field rather than 0.00. An item of 50 with no
        ' discount writes "50.00||" before CST_PIS.
        If Me.VL_DESC IsNot Nothing Then
            _registro = _registro & Format(Me.VL_DESC, "0.00") & "|"
        Else
            _registro = _registro & "|"
        End If

        _registro = _registro & Me.CST_PIS & "|"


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

        ' String fields are appended as they are. A Nothing COD_CTA concatenates as empty, leaving
        ' a blank last field before the closing pipe.
        _registro = _registro & Me.COD_CTA & "|"

        Return _registro
    End Function

End Class
