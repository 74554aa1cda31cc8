''' <summary>
''' Holds one 1010 record and renders it as a pipe-delimited line, with a pipe after each field; the
''' enum prints as its number.
''' </summary>
Public Class REGISTRO_1010

    Public Property NUM_PROC As String
    Public Property ID_SEC_JUD As String
    Public Property ID_VARA As String
    Public Property IND_NAT_ACAO As T_IND_NAT_ACAO
    Public Property DESC_DEC_JUD As String
    Public Property DT_SENT_JUD As Nullable(Of DateTime)

    Public Function RetornaRegistro() As String
        Dim Reg As String = ""

        Reg = Reg & "|1010|"
        Reg = Reg & NUM_PROC & "|"
        Reg = Reg & ID_SEC_JUD & "|"
        Reg = Reg & ID_VARA & "|"
        Reg = Reg & IND_NAT_ACAO & "|"
        Reg = Reg & DESC_DEC_JUD & "|"
        ' A missing date leaves the field empty; ddMMyyy pads the year to at least three digits,
        ' so four-digit years print in full.
        If DT_SENT_JUD.HasValue Then
            Reg = Reg & Format(DT_SENT_JUD, "ddMMyyy") & "|"
        Else
            Reg = Reg & "|"
        End If

        Return Reg

    End Function

End Class
