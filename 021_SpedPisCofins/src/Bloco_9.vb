''' <summary>
''' Models the closing block 9 records, each serializing itself to one pipe-delimited line in the
''' same layout as the other blocks. BLOCO_9 creates one 9001, one 9990 and one 9999 object up
''' front, plus an empty 9900 list. Counts are held as strings and written as given; nothing here
''' computes them, so the caller must fill them in.
''' </summary>
Public Class BLOCO_9

    Public Property REG_9001 As New REGISTRO_9001
    Public Property REG_9900 As New List(Of REGISTRO_9900)
    Public Property REG_9990 As New REGISTRO_9990
    Public Property REG_9999 As New REGISTRO_9999


End Class

Public Class REGISTRO_9001

    Public Function RetornaRegistro() As String
        Dim vRetorno As String
        vRetorno = ""

        vRetorno = vRetorno & "|" & "9001" & "|"
        vRetorno = vRetorno & IND_MOV & "|"

        Return vRetorno
    End Function

    Public Property IND_MOV As T_IND_MOV

End Class

Public Class REGISTRO_9900

    Public Function RetornaRegistro() As String
        Dim vRetorno As String
        vRetorno = ""

        vRetorno = vRetorno & "|" & "9900" & "|"
        vRetorno = vRetorno & REG_BLC & "|"
        ' One 9900 line pairs a register code in REG_BLC with its line count.
        vRetorno = vRetorno & QTD_REG_BLC & "|"

        Return vRetorno
    End Function

    Public Property REG_BLC As String

    Public Property QTD_REG_BLC As String

End Class

Public Class REGISTRO_9990

    Public Function RetornaRegistro() As String
        Dim vRetorno As String
        vRetorno = ""

        vRetorno = vRetorno & "|" & "9990" & "|"
        vRetorno = vRetorno & QTD_LIN_9 & "|"

        Return vRetorno
    End Function

    Public Property QTD_LIN_9 As String

End Class

Public Class REGISTRO_9999
    Public Function RetornaRegistro() As String
        Dim vRetorno As String
        vRetorno = ""

        vRetorno = vRetorno & "|" & "9999" & "|"
        vRetorno = vRetorno & QTD_LIN & "|"

        Return vRetorno
    End Function
    Public Property QTD_LIN As String
End Class
