''' <summary>
''' Renders the M350 record as one pipe-delimited line of five amounts, each passed through Format
''' with two fixed decimals and closed by "|".
''' </summary>
Public Class REGISTRO_M350
    Public Property VL_TOT_FOL As Double

    Public Property VL_EXC_BC As Double

    Public Property VL_TOT_BC As String

    Public Property ALIQ_PIS_FOL As String

    Public Property VL_TOT_CONT_FOL As String

    Public Function RetornaRegistro() As String
        Dim Reg = ""

        Reg = Reg & "|M350|"
        ' An amount of 1234.5 is written as "1234.50|".
        Reg = Reg & Format(VL_TOT_FOL, "0.00") & "|"
        Reg = Reg & Format(VL_EXC_BC, "0.00") & "|"
        Reg = Reg & Format(VL_TOT_BC, "0.00") & "|"
        Reg = Reg & Format(ALIQ_PIS_FOL, "0.00") & "|"
        Reg = Reg & Format(VL_TOT_CONT_FOL, "0.00") & "|"

        Return Reg
    End Function
End Class
