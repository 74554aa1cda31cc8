''' <summary>
''' Renders M400 and M410 records as pipe-delimited text lines, one line per object, each beginning
''' with its tag.
''' </summary>
Public Class REGISTRO_M400
    Public Property CST_PIS As T_COD_SIT_PIS
    Public Property VL_TOT_REC As Double
    Public Property COD_CTA As String
    Public Property DESC_COMPL As String

    ''' <summary>
    ''' Child M410 records kept here are not written into this line; each produces its own line
    ''' through its own RetornaRegistro.
    ''' </summary>
    Public Property REG_M410 As New List(Of REGISTRO_M410)

    Public Function RetornaRegistro() As String
        Dim Reg = ""

        Reg = Reg & "|M400|"
        ' A CST value of 6 is written as "06".
        Reg = Reg & Format(CDbl(CST_PIS), "00") & "|"
        Reg = Reg & Format(VL_TOT_REC, "0.00") & "|"
        Reg = Reg & COD_CTA & "|"
        Reg = Reg & DESC_COMPL & "|"

        Return Reg
    End Function
End Class

Public Class REGISTRO_M410
    Public Property NAT_REC As String
    Public Property VL_REC As Double
    Public Property COD_CTA As String
    Public Property DESC_COMPL As String

    Public Function RetornaRegistro() As String
        Dim Reg = ""

        Reg = Reg & "|M410|"
        Reg = Reg & NAT_REC & "|"
        Reg = Reg & Format(VL_REC, "0.00") & "|"
        Reg = Reg & COD_CTA & "|"
        Reg = Reg & DESC_COMPL & "|"

        Return Reg
    End Function
End Class
