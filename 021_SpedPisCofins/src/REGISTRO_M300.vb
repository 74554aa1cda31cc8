''' <summary>
''' Renders one M300 record as a pipe-delimited text line: the tag, then each property in
''' declaration order, every field closed by "|".
''' </summary>
Public Class REGISTRO_M300
    Public Property COD_CONT As T_COD_CONT
    Public Property VL_CONT_APUR_DIFER As Double
    Public Property NAT_CRED_DESC As T_NAT_CRED_DESC
    Public Property VL_CRED_DESC_DIFER As String
    Public Property VL_CONT_DIFER_ANT As String
    Public Property PER_APUR As String
    Public Property DT_RECEB As String

    Public Function RetornaRegistro() As String
        Dim Reg = ""

        Reg = Reg & "|M300|"
        ' PadLeft only widens short values: a code rendering as "3" becomes "03", while values of
        ' three or more characters pass unchanged.
        Reg = Reg & COD_CONT.ToString.PadLeft(2, "0") & "|"
        Reg = Reg & Format(VL_CONT_APUR_DIFER, "0.00") & "|"
        Reg = Reg & NAT_CRED_DESC.ToString.PadLeft(2, "0") & "|"
        Reg = Reg & Format(VL_CRED_DESC_DIFER, "0.00") & "|"
        Reg = Reg & Format(VL_CONT_DIFER_ANT, "0.00") & "|"
        Reg = Reg & Format(PER_APUR, "MMyyyy") & "|"
        Reg = Reg & Format(DT_RECEB, "ddMMyyyy") & "|"

        Return Reg

    End Function


End Class
