''' <summary>
''' Holds a 1300 record's values and turns them into one pipe-delimited line: the record code first,
''' then every field in fixed order, each closed by a pipe.
''' </summary>
Public Class REGISTRO_1300
    Public Property IND_NAT_RET As T_IND_NAT_RET
    Public Property PR_REC_RET As String
    Public Property VL_RET_APU As Double
    Public Property VL_RET_DED As Double
    Public Property VL_RET_PER As Double
    Public Property VL_RET_DCOMP As Double
    Public Property SLD_RET As Double

    Public Function RetornaRegistro() As String
        Dim strReg As String = ""
        Dim strCampos As String

        strReg += "|1300|"
        strCampos = Me.IND_NAT_RET & "|"
        strCampos += Me.PR_REC_RET & "|"
        ' The "0.00" pattern gives two decimals with no grouping, so 2500 is written as 2500.00;
        ' the decimal separator follows the current culture.
        strCampos += Format(Me.VL_RET_APU, "0.00") & "|"
        strCampos += Format(Me.VL_RET_DED, "0.00") & "|"
        strCampos += Format(Me.VL_RET_PER, "0.00") & "|"
        strCampos += Format(Me.VL_RET_DCOMP, "0.00") & "|"
        strCampos += Format(Me.SLD_RET, "0.00") & "|"
        strReg += strCampos

        Return strReg
    End Function
End Class
