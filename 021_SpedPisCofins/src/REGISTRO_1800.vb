''' <summary>
''' Produces the pipe-delimited 1800 line from this record's own fields; the REG_1809 list created
''' in the constructor is not written here. Only REC_FIN_RET is checked for a missing value before
''' it is formatted.
''' </summary>
Public Class REGISTRO_1800
    Public Property INC_IMOB As String
    Public Property REC_RECEB_RET As Double
    Public Property REC_FIN_RET As Double?
    Public Property BC_RET As Double
    Public Property ALIQ_RET As Double
    Public Property VL_REC_UNI As Double
    Public Property DT_REC_UNI As Date?
    Public Property COD_REC As String
    Public Property REG_1809() As List(Of REGISTRO_1809)

    Private Sub New()
        Me.REG_1809 = New List(Of REGISTRO_1809)
    End Sub

    Public Function RetornaRegistro() As String
        Dim Registro As String = ""

        Registro += "|1800|"
        Registro += Me.INC_IMOB & "|"
        Registro += Format(Me.REC_RECEB_RET, "0.00") & "|"

        ' When REC_FIN_RET is unset, only the separator is added, which leaves an empty field so
        ' BC_RET keeps its position.
        If Me.REC_FIN_RET.HasValue Then
            Registro += Format(Me.REC_FIN_RET, "0.00") & "|"
        Else
            Registro += "|"
        End If

        Registro += Format(Me.BC_RET, "0.00") & "|"
        Registro += Format(Me.ALIQ_RET, "0.00") & "|"
        Registro += Format(Me.VL_REC_UNI, "0.00") & "|"
        Registro += Format(Me.DT_REC_UNI, "ddMMyyy") & "|"
        Registro += Me.COD_REC & "|"

        Return Registro
    End Function

End Class
