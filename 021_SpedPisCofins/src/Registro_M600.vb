''' <summary>
''' Holds the period totals of one M600 record and turns them into a single pipe-delimited line:
''' '|M600|' followed by twelve money fields, each closed by '|'. Every value is written with
''' Format(..., "0.00"), so 1234.5 becomes 1234.50, using the current culture's decimal separator.
''' RetornaRegistro reads only the twelve Double properties. The M605 to M630 child lists start
''' empty and are not read by it, so the returned line carries no child data.
''' </summary>
Public Class REGISTRO_M600
    Public Property VL_TOT_CONT_NC_PER() As Double
    Public Property VL_TOT_CRED_DESC() As Double
    Public Property VL_TOT_CRED_DESC_ANT() As Double
    Public Property VL_TOT_CONT_NC_DEV() As Double
    Public Property VL_RET_NC() As Double
    Public Property VL_OUT_DED_NC() As Double
    Public Property VL_CONT_NC_REC() As Double
    Public Property VL_TOT_CONT_CUM_PER() As Double
    Public Property VL_RET_CUM() As Double
    Public Property VL_OUT_DED_CUM() As Double
    Public Property VL_CONT_CUM_REC() As Double
    Public Property VL_TOT_CONT_REC() As Double

    Public Property REG_M605 As New List(Of REGISTRO_M605)
    Public Property REG_M610 As New List(Of REGISTRO_M610)
    Public Property REG_M611 As New List(Of REGISTRO_M611)
    Public Property REG_M620 As New List(Of REGISTRO_M620)
    Public Property REG_M630 As New List(Of REGISTRO_M630)

    Public Function RetornaRegistro() As String
        Dim strReg As String = ""

        strReg &= "|M600|"
        strReg &= Format(VL_TOT_CONT_NC_PER, "0.00") & "|"
        strReg &= Format(VL_TOT_CRED_DESC, "0.00") & "|"
        strReg &= Format(VL_TOT_CRED_DESC_ANT, "0.00") & "|"
        strReg &= Format(VL_TOT_CONT_NC_DEV, "0.00") & "|"
        strReg &= Format(VL_RET_NC, "0.00") & "|"
        strReg &= Format(VL_OUT_DED_NC, "0.00") & "|"
        strReg &= Format(VL_CONT_NC_REC, "0.00") & "|"
        strReg &= Format(VL_TOT_CONT_CUM_PER, "0.00") & "|"
        strReg &= Format(VL_RET_CUM, "0.00") & "|"
        strReg &= Format(VL_OUT_DED_CUM, "0.00") & "|"
        strReg &= Format(VL_CONT_CUM_REC, "0.00") & "|"
        strReg &= Format(VL_TOT_CONT_REC, "0.00") & "|"

        Return strReg
    End Function
End Class
