''' <summary>
''' Writes one 1620 record as a pipe-delimited line holding the period, credit origin, code and
''' amount, with the amount in two decimals.
''' </summary>
Public Class REGISTRO_1620

    Public Property PER_APU_CRED As String
    Public Property ORIG_CRED As T_ORIG_CRED
    Public Property COD_CRED As String
    Public Property VL_CRED As Double

    Public Function RetornaRegistro() As String
        Dim Registro As String = ""

        Registro += "|1620|"
        Registro += Me.PER_APU_CRED & "|"
        Registro += Me.ORIG_CRED & "|"
        Registro += Me.COD_CRED & "|"
        Registro += Format(Me.VL_CRED, "0.00") & "|"
        Return Registro
    End Function

End Class
