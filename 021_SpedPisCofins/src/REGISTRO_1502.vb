''' <summary>
''' Holds three optional credit amounts and writes them as a |1502| line, each amount formatted with
''' two decimals and closed by a pipe.
''' </summary>
Public Class REGISTRO_1502
    Public Property VL_CRED_COFINS_TRIB_MI As Double?
    Public Property VL_CRED_COFINS_NT_MI As Double?
    Public Property VL_CRED_COFINS_EXP As Double?

    Public Function RetornaRegistro() As String
        Dim strReg As String = ""
        Dim strCampos As String

        strReg += "|1502|"
        strCampos = Format(Me.VL_CRED_COFINS_TRIB_MI, "0.00") & "|"
        strCampos += Format(Me.VL_CRED_COFINS_NT_MI, "0.00") & "|"
        strCampos += Format(Me.VL_CRED_COFINS_EXP, "0.00") & "|"
        strReg += strCampos

        Return strReg
    End Function
End Class
