''' <summary>
''' Builds the pipe-delimited 1700 line from seven stored values without doing any arithmetic, so
''' SLD_RET is written exactly as assigned and is not derived from the other amounts.
''' </summary>
Public Class REGISTRO_1700

    Public Property IND_NAT_RET As T_IND_NAT_RET
    Public Property PR_REC_RET As String
    Public Property VL_RET_APU As Double
    Public Property VL_RET_DED As Double
    Public Property VL_RET_PER As Double
    Public Property VL_RET_DCOMP As Double
    Public Property SLD_RET As Double

    Public Function RetornaRegistro() As String
        Dim Registro As String = ""

        Registro += "|1700|"
        Registro += Me.IND_NAT_RET & "|"
        Registro += Me.PR_REC_RET & "|"
        ' Each amount gets two decimals with rounding, so 10 prints as 10.00, and the decimal
        ' separator follows the current culture.
        Registro += Format(Me.VL_RET_APU, "0.00") & "|"
        Registro += Format(Me.VL_RET_DED, "0.00") & "|"
        Registro += Format(Me.VL_RET_PER, "0.00") & "|"
        Registro += Format(Me.VL_RET_DCOMP, "0.00") & "|"
        Registro += Format(Me.SLD_RET, "0.00") & "|"
        Return Registro
    End Function

End Class
