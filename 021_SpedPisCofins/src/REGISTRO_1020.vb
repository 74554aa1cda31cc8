''' <summary>
''' Renders one 1020 record as a pipe-delimited line; the enum prints as a number, and the date,
''' which cannot be null, is always written as ddMMyyy.
''' </summary>
Public Class REGISTRO_1020

    Public Property NUM_PROC As String
    Public Property IND_NAT_ACAO As T_IND_NAT_ACAO1
    Public Property DT_DEC_ADM As DateTime

    Public Function RetornaRegistro() As String
        Dim Reg As String = ""

        Reg = Reg & "|1020|"
        Reg = Reg & NUM_PROC & "|"
        Reg = Reg & IND_NAT_ACAO & "|"
        Reg = Reg & Format(DT_DEC_ADM, "ddMMyyy") & "|"

        Return Reg

    End Function

End Class
